' Runs a repeating announcement cycle driven by a counter in txtTime that Timer1 raises on each
' tick from load. At 1 it speaks a warning if Form1 is red, at 7 it loads a page in Form1.Web1, at
' 12 it announces and at 17 closes only if that page loaded, and at 18 the count restarts.
Imports SpeechLib
Imports Microsoft.Win32
Imports System.Net.NetworkInformation

Public Class Warning
    Public myCaller As Form1

    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
       
        End
    End Sub

 
   
    Private Sub voicebox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles voicebox.TextChanged
        Dim speaker As New SpVoice
        Dim v As SpObjectToken
        Dim voicenumber As Integer = 1

        ' Only the first voice returned speaks; later voices are assigned but stay silent.
        For Each v In speaker.GetVoices("", "") 'changes all voice types
            speaker.Voice = v 'Setting the speak voice to a specific value
            If voicenumber = 1 Then
                speaker.Speak(voicebox.Text)
            End If
            voicenumber = voicenumber + 1
        Next
        speaker = Nothing

    End Sub

    Private Sub Warning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Timer1.Start()

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        txtTime.Text = CInt(txtTime.Text) + 1
    End Sub

    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged

        Dim seconds As Integer = CInt(txtTime.Text)
        If seconds = 1 And Form1.BackColor = Color.Red Then
            ' Clearing first makes TextChanged fire even when the same message is set again.
            voicebox.Text = ""
            voicebox.Text = "Warning. This is to notify you that your internet connection is not enabled. "
        End If
        If seconds = 7 Then
            Form1.Web1.Navigate("http://google.com")
        End If
        If seconds = 12 And Form1.Web1.DocumentTitle = "Google" Then


            voicebox.Text = ""
            voicebox.Text = "Internet connection restored"
        End If
        If seconds = 17 And Form1.Web1.DocumentTitle = "Google" Then
            Me.Close()
        End If
        If seconds = 18 Then
            ' Resetting to 0 restarts the cycle, so the red check repeats while the form stays
            ' open.
            txtTime.Text = "0"
        End If
    End Sub

End Class
