''' <summary>
''' Help form: Button1 closes it, and clicking the link label opens a fixed web page through
''' Process.Start, which hands the address to the system's default handler.
''' </summary>
Public Class zhelp

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim strURL As String = "http://www.appmaker.example/unplugged.html"
        System.Diagnostics.Process.Start(strURL)
    End Sub

    Private Sub zhelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
