Imports Microsoft.Win32

Public Class DialogTests

    <Fact>
    Public Sub AboutShowsTheProductVersionAndDescription()
        OnUi(Sub() MainForm.AboutToolStripMenuItem1.PerformClick())
        ' OpenForm polls the open forms on the UI thread until an AboutBox1 appears, or throws
        ' after 30 seconds.
        Dim about = OpenForm(Of AboutBox1)()
        Assert.Equal("About Unplugged", OnUi(Function() about.Text))
        Assert.Equal("Unplugged", OnUi(Function() about.LabelProductName.Text))
        Assert.Equal("Version 1.0.0.0", OnUi(Function() about.LabelVersion.Text))
        Assert.Equal("Watches the internet connection from the system tray and warns aloud when it is lost.",
                     OnUi(Function() about.TextBoxDescription.Text))
        OnUi(Sub() about.OKButton.PerformClick())
        ' PerformClick runs synchronously on the UI thread, so the box is already disposed when
        ' this is read.
        Assert.True(OnUi(Function() about.IsDisposed))
    End Sub

    <Fact>
    Public Sub HelpShowsItsTextAndCloseClosesIt()
        OnUi(Sub() MainForm.HelpToolStripMenuItem.PerformClick())
        Dim help = OpenForm(Of zhelp)()
        Dim text = OnUi(Function() help.RichTextBox1.Text)
        Assert.StartsWith("Unplugged watches your internet connection", text)
        Assert.Contains("Check Status", text)
        OnUi(Sub() help.Button1.PerformClick())
        Assert.True(OnUi(Function() help.IsDisposed))
    End Sub

    <Fact>
    Public Sub AWrongUnlockCodeIsCountedAndChangesNothingElseAndCancelHides()
        ' A lambda, so that the key is opened afresh at each read.
        Dim user = Function() Registry.CurrentUser.OpenSubKey("SOFTWARE\Unplugged\Username")
        ' The key may already exist from earlier runs, so the test checks only that one wrong code
        ' leaves its presence unchanged.
        Dim userBefore = user() IsNot Nothing
        OnUi(Sub() MainForm.codeentryToolStripMenuItem.PerformClick())
        Dim unlock = OpenForm(Of unlocker)()
        OnUi(Sub()
                 unlock.TextBox1.Text = "not the code"
                 unlock.Button1.PerformClick()
             End Sub)
        Assert.Equal("1", OnUi(Function() unlock.counttries.Text))
        ' After a single wrong code, both buttons stay usable and Timer1 stays off.
        Assert.True(OnUi(Function() unlock.Button1.Enabled AndAlso unlock.Button2.Enabled AndAlso Not unlock.Timer1.Enabled))
        Assert.Equal(userBefore, user() IsNot Nothing)
        Assert.Equal(CheckState.Unchecked, OnUi(Function() MainForm.paidbox.CheckState))
        OnUi(Sub() unlock.Button2.PerformClick())
        ' Cancel hides the form instead of disposing it, and it clears the entered code.
        Assert.False(OnUi(Function() unlock.Visible))
        Assert.Equal("", OnUi(Function() unlock.TextBox1.Text))
    End Sub
End Class
