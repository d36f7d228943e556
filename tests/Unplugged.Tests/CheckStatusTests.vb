''' <summary>
''' Tests the Check Status button through the shared started application: each test reaches Form1
''' through MainForm, sets Internet.Up to point the proxy at the local page server or at a dead
''' port, and clicks on the UI thread. A click that opens a message box is started with Post and
''' answered with Answer, since a waiting Invoke would block behind the modal box. TrialTests sits
''' in its own "Trial" collection, which TrialLast orders after every other collection.
''' </summary>
Public Class CheckStatusTests

    ''' <summary>Check Status is clicked in the open window, as a user opens it from the tray.</summary>
    Public Sub New()
        OnUi(Sub() MainForm.Show())
    End Sub

    Private Shared Function OpenWarning() As Warning
        Return OnUi(Function() Application.OpenForms.OfType(Of Warning)().FirstOrDefault())
    End Function

    <Fact>
    Public Sub WithTheConnectionUpItSaysConfirmedAndTurnsGreen()
        Dim form = MainForm
        Internet.Up = True
        ' Stopping the watch through OnUi queues behind the posted click, so it runs only once the
        ' UI thread pumps messages again; the check at the end requires that to happen within one
        ' second.
        Dim busy = Diagnostics.Stopwatch.StartNew()
        Post(Sub() form.Button1.PerformClick())
        OnUi(Sub() busy.Stop())
        Assert.Equal("Internet connection confirmed!", Answer("OK"))
        Assert.Equal(Color.Green, OnUi(Function() form.BackColor))
        Assert.Null(OpenWarning())
        Assert.InRange(busy.ElapsedMilliseconds, 0, 1000)
    End Sub

    <Fact>
    Public Sub WithTheConnectionDownItTurnsRedAndOpensASpokenWarning()
        Dim form = MainForm
        Internet.Up = False
        ' OnUi can wait here because the down path opens the Warning form rather than a modal box.
        OnUi(Sub() form.Button1.PerformClick())
        Assert.Equal(Color.Red, OnUi(Function() form.BackColor))
        Dim warning = OpenWarning()
        Assert.NotNull(warning)
        ' The comparison yields a Boolean, and WaitFor keeps polling while it is False, for up to
        ' 30 seconds.
        WaitFor(Function() OnUi(Function() warning.voicebox.Text) = "Warning. This is to notify you that your internet connection is not enabled. ")
        OnUi(Sub() warning.Close())
        ' Puts the connection back up so later tests start online.
        Internet.Up = True
    End Sub

    <Fact>
    Public Sub TheWarningStaysOpenWhileDownAndClosesItselfOnceTheConnectionIsBack()
        Dim form = MainForm
        Internet.Up = False
        OnUi(Sub() form.Button1.PerformClick())
        Dim warning = OpenWarning()
        Dim second = Function() OnUi(Function() CInt(warning.txtTime.Text))
        ' Seeing the counter at 17 and then below 17 shows that it is counting while the warning
        ' stays open.
        WaitFor(Function() second() = 17)
        WaitFor(Function() second() < 17)
        Assert.False(OnUi(Function() warning.IsDisposed))
        Internet.Up = True
        WaitFor(Function() OnUi(Function() warning.voicebox.Text = "Internet connection restored"))
        WaitFor(Function() OnUi(Function() warning.IsDisposed))
        Assert.Equal(Color.Green, OnUi(Function() form.BackColor))
    End Sub

    <Fact>
    Public Sub StartClicksCheckStatusWhenTheCounterReachesTheSecondsBoxAndStartsAgain()
        Dim form = MainForm
        Internet.Up = True
        OnUi(Sub()
                 form.timeTextBox.Text = "2"
                 form.StartToolStripMenuItem1.PerformClick()
             End Sub)
        Assert.Equal("Internet connection confirmed!", Answer("OK"))
        ' The counter returning to "0" after the answered check shows that it started again.
        WaitFor(Function() OnUi(Function() form.usrTxt.Text = "0"))
        OnUi(Sub()
                 ' Stops the timer and restores 30 so later tests get no timed clicks.
                 form.usrTimer.Enabled = False
                 form.timeTextBox.Text = "30"
             End Sub)
    End Sub
End Class

<Collection("Trial")>
Public Class TrialTests

    <Fact>
    Public Sub TheTrialMessageAppearsWhenTheCounterReaches600Unpaid()
        Dim form = MainForm
        ' One short of 600, so the next count reaches the limit.
        OnUi(Sub() form.txtTime.Text = "599")
        Assert.Equal("Sorry, time is expired. Buy now online" & vbCr & "to use Unplugged without limitations.", Answer("OK"))
        Assert.Equal(CheckState.Unchecked, OnUi(Function() form.paidbox.CheckState))
    End Sub
End Class
