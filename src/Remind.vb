''' <summary>
''' Counts down the number in txtTime once per timer tick and closes the form when that number
''' reaches zero; on load it centres Label1 and places txtTime just below it.
''' </summary>
Public Class remind

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged
        Dim intA As String
        intA = txtTime.Text

        Dim intTime As Integer = intA
        If intTime = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim intA As String
        intA = txtTime.Text

        Dim intTime As Integer = intA
        ' Writing the value back raises TextChanged, which closes the form at zero, e.g. 1 becomes
        ' 0.
        txtTime.Text = intTime - 1
    End Sub

    Private Sub remind_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Integer division centres the label horizontally, e.g. a form width of 400 and a label
        ' width of 100 give x = 150.
        Label1.Location = New Point(Width \ 2 - Label1.Width \ 2, Height \ 3)

        txtTime.Location = New Point(Width \ 2 - txtTime.Width \ 2, _
            Height \ 3 + Label1.Height)
    End Sub
End Class
