Imports SpeechLib
Imports Microsoft.Win32
Imports System.Net.NetworkInformation

Public Class Warning
    Public myCaller As Form1

    ''' <summary>
    ''' End stops the whole application, not just this window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
       
        End
    End Sub

 
   
    ''' <summary>
    ''' Every text change speaks, including the clearing to "". Callers clear first so that
    ''' repeating the same message still raises TextChanged. Only the first installed voice speaks.
    ''' </summary>
    Private Sub voicebox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles voicebox.TextChanged
        Dim spokentext As New SpVoice
        Dim v As SpObjectToken
        Dim countaa As Integer = 1

        For Each v In (spokentext.GetVoices("", "")) 'changes all voice types
            spokentext.Voice = v 'Setting the speak voice to a specific value
            If countaa = 1 Then
                spokentext.Speak(voicebox.Text.ToString)
            End If
            countaa = countaa + 1
        Next
        spokentext = Nothing

    End Sub

    Private Sub Warning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Timer1.Start()

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim strTemp As String = txtTime.Text
        Dim intTemp As Integer = CInt(strTemp)
        Dim intAdd As Integer = intTemp + 1
        txtTime.Text = intAdd
    End Sub

    ''' <summary>
    ''' One-second ticks drive an 18-step cycle. At 1 it warns if Form1 is red, and at 7 it loads
    ''' Google. At 12 it announces recovery and at 17 it closes when the title is "Google". At 18 it
    ''' restarts from 0.
    ''' </summary>
    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged

        Dim strTemp As String = txtTime.Text
        Dim intTemp As Integer = CInt(strTemp)
        If intTemp = 1 And Form1.BackColor = Color.Red Then
            voicebox.Text = ""
            voicebox.Text = "Warning. This is to notify you that your internet connection is not enabled. "
        End If
        If intTemp = 7 Then
            Form1.Web1.Navigate("http://google.com")
        End If
        If intTemp = 12 And Form1.Web1.DocumentTitle = "Google" Then


            voicebox.Text = ""
            voicebox.Text = "Internet connection restored"
        End If
        If intTemp = 17 And Form1.Web1.DocumentTitle = "Google" Then
            Me.Close()
        End If
        If intTemp = 18 Then
            txtTime.Text = "0".ToString
        End If
    End Sub

End Class
