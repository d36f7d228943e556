' Stand-in for the SAPI speech interop (SpeechLib) that Warning imports. There is no COM here:
' SpVoice hands its text to espeak-ng (Debian's package), and an SpObjectToken names an espeak-ng voice.

''' <summary>One voice; an empty Id is espeak-ng's default voice.</summary>
Public Class SpObjectToken
    Public ReadOnly Property Id As String

    Public Sub New(ByVal id As String)
        Me.Id = id
    End Sub
End Class

Public Class SpVoice
    Public Property Voice As SpObjectToken

    ''' <summary>espeak-ng's default voice first, then every voice that espeak-ng lists.</summary>
    Public Function GetVoices(ByVal RequiredAttributes As String, ByVal OptionalAttributes As String) As List(Of SpObjectToken)
        Dim voices As New List(Of SpObjectToken) From {New SpObjectToken("")}
        For Each line As String In RunEspeak("--voices", "").Split(ControlChars.Lf).Skip(1)
            Dim columns() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            If columns.Length > 1 Then voices.Add(New SpObjectToken(columns(1)))
        Next
        Return voices
    End Function

    ''' <summary>Speaks the text and returns when it has been spoken, as SAPI's synchronous Speak does.</summary>
    Public Sub Speak(ByVal Text As String)
        Dim arguments As String = "--stdin"
        If Voice IsNot Nothing AndAlso Voice.Id <> "" Then arguments = "-v " & Voice.Id & " --stdin"
        RunEspeak(arguments, Text)
    End Sub

    Private Shared Function RunEspeak(ByVal arguments As String, ByVal input As String) As String
        Dim start As New ProcessStartInfo("espeak-ng", arguments) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Using espeak As Process = Process.Start(start)
            espeak.StandardInput.Write(input)
            espeak.StandardInput.Close()
            Dim output As String = espeak.StandardOutput.ReadToEnd()
            espeak.WaitForExit()
            Return output
        End Using
    End Function
End Class
