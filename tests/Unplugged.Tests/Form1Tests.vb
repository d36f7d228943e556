Imports System.Reflection
Imports Microsoft.Win32

Public Class Form1Tests

    ''' <summary>
    ''' Form1 starts minimized, and minimizing hides it to the tray. (A bare X server has no window
    ''' manager, so a minimize later in the run would not reach the form.)
    ''' </summary>
    <Fact>
    Public Sub StartsMinimizedToTheTrayWithItsMessage()
        Assert.NotNull(MainForm)
        Assert.Equal("To open Unplugged click the system tray icon", StartMessage)
        Assert.True(StartedInTray)
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheTrayIconShowsTheWindow()
        Dim form = MainForm
        OnUi(Sub() form.Hide())
        Dim doubleClick = GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        OnUi(Sub() doubleClick.Invoke(form.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)}))
        Assert.True(OnUi(Function() form.Visible AndAlso form.WindowState = FormWindowState.Normal))
    End Sub

    <Fact>
    Public Sub SecondsBoxKeepsOnlyDigitsWhenALetterIsTyped()
        Dim form = MainForm
        Dim box = form.timeTextBox
        OnUi(Sub()
                 box.Text = "30"
                 box.SelectionStart = 1
                 box.SelectedText = "x"
             End Sub)
        Assert.Equal("30", OnUi(Function() box.Text))
        Assert.Equal(1, OnUi(Function() box.SelectionStart))
    End Sub

    <Fact>
    Public Sub StartWithWindowsWritesTheRunValueAndUncheckingDeletesIt()
        Dim form = MainForm
        ' The program's own spelling of the key: Mono's registry keeps one cache a spelling.
        Dim run = Function() Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run").GetValue("Unplugged.exe")
        For Each time In {1, 2}
            OnUi(Sub() form.CheckBox1.Checked = True)
            Assert.Equal("C:\Program Files\Unplugged\Unplugged.exe", run())
            OnUi(Sub() form.CheckBox1.Checked = False)
            Assert.Null(run())
        Next
    End Sub

    <Fact>
    Public Sub AnsweringNoToExitKeepsTheWindowOpen()
        Dim form = MainForm
        Post(Sub() form.Close())
        Assert.Equal("Are you sure you want to Exit?", Answer("No"))
        Assert.False(OnUi(Function() form.IsDisposed))
        Assert.Contains(form, OnUi(Function() Application.OpenForms.Cast(Of Form)().ToList()))
    End Sub
End Class
