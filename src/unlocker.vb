' Unlocks the program: Button1 counts attempts and, when the entered code matches, disables both
' buttons and starts Timer1. Each tick raises txtTime by one, and its TextChanged handler saves
' the name at 1, then at 5 stops the timer and re-enables Button2.
Imports Microsoft.Win32

Public Class unlocker

    Sub saveinfo()
' Joins both name fields with no separator, so "Ann" and "Lee" are stored as "AnnLee".
Dim namestring As String = firstnamebox.Text.ToString + secndnambox.Text.ToString

        Dim MyKey As RegistryKey
        MyKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\Username", True)
        ' The name value is written only when the key is newly created; an existing key is opened
        ' and closed unchanged.
        If MyKey Is Nothing Then
            MyKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Unplugged\\Username")
            MyKey.SetValue("p58d89fh5mzqnt7z", namestring)
        End If
        MyKey.Close()

        MsgBox("Program unlocked. Congratulations" & vbCr & "Please restart the progam.")
   

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        Me.Hide()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' counttries must hold integer text for CInt; the count rises before the code is checked,
        ' so the fifth click ends the program whatever was typed.
        Dim counttoo As Integer = CInt(counttries.Text)
        counttoo = counttoo + 1
        counttries.Text = counttoo
        If counttoo = 5 Then
            End
        End If
        If TextBox1.Text = "ty758!fa*97O^ndyw" Then
            Button1.Enabled = False
            Button2.Enabled = False
            Timer1.Start()
        End If
    End Sub

    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged
        Dim strTemp As String = txtTime.Text
        Select Case CInt(strTemp)
            Case 1
                saveinfo()
            Case 5
                Timer1.Stop()
                ' Resetting to "0" raises this handler again, but 0 matches no case, so it simply
                ' returns.
                txtTime.Text = "0"
                Button2.Enabled = True

        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim strTemp As String = txtTime.Text
        Dim intTemp As Integer = CInt(strTemp)
        Dim intAdd As Integer = intTemp + 1

        txtTime.Text = intAdd
    End Sub

    Private Sub unlocker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
