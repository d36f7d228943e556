Imports System.Net.Sockets
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("Unplugged.Tests.TrialLast", "Unplugged.Tests")>

''' <summary>
''' Unplugged, started once for all tests as its start script starts it: the web engine stand-in,
''' the Run key that Windows always has, and My.Application running Form1 on a UI thread of its own.
''' "The internet" is a local HTTP server reached through the proxy setting.
''' </summary>
Public Module App
    Public ReadOnly Internet As New LocalInternet
    Private main As Form1
    Public StartMessage As String
    Public StartedInTray As Boolean

    Public ReadOnly Property MainForm As Form1
        Get
            SyncLock Internet
                If main Is Nothing Then Start()
            End SyncLock
            Return main
        End Get
    End Property

    Private Sub Start()
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) &
            "/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run")
        Internet.Up = True
        Dim ui As New Thread(Sub() Global.Unplugged.My.MyProject.Application.Run(New String() {})) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        StartMessage = Answer("OK")
        main = WaitFor(Function() Application.OpenForms.OfType(Of Form1)().FirstOrDefault())
        WaitFor(Function() OnUi(Function() main.Web1.ReadyState = WebBrowserReadyState.Complete))
        Try
            StartedInTray = WaitFor(Function() OnUi(Function() main.WindowState = FormWindowState.Minimized AndAlso Not main.Visible), 10)
        Catch ex As TimeoutException
        End Try
    End Sub

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Public Sub OnUi(ByVal action As Action)
        MainForm.Invoke(action)
    End Sub

    Public Function OnUi(Of T)(ByVal read As Func(Of T)) As T
        Return CType(MainForm.Invoke(read), T)
    End Function

    ''' <summary>Starts the action on the UI thread without waiting, for one that shows a modal box.</summary>
    Public Sub Post(ByVal action As Action)
        MainForm.BeginInvoke(action)
    End Sub

    Public Function WaitFor(Of T)(ByVal found As Func(Of T), Optional ByVal seconds As Integer = 30) As T
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            Dim value As T = found()
            If value IsNot Nothing AndAlso Not value.Equals(False) Then Return value
            If Now > deadline Then Throw New TimeoutException("waited " & seconds & " s")
            Thread.Sleep(100)
        Loop
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return WaitFor(Function() OnUi(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault()))
    End Function

    ''' <summary>Waits for a message box, presses its button and returns the message.</summary>
    Public Function Answer(ByVal button As String) As String
        Dim box As Form = WaitFor(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm"))
        Dim message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        box.Invoke(Sub() box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick())
        WaitFor(Function() box.IsDisposed OrElse Not box.Visible)
        Return message
    End Function
End Module

''' <summary>"The internet": a page titled Google for every request that reaches it as a proxy.</summary>
Public Class LocalInternet
    Private ReadOnly server As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly deadPort As Integer

    Public Sub New()
        Dim unused As New TcpListener(IPAddress.Loopback, 0)
        unused.Start()
        deadPort = CType(unused.LocalEndpoint, IPEndPoint).Port
        unused.Stop()
        server.Start()
        Dim serving As New Thread(AddressOf Serve) With {.IsBackground = True}
        serving.Start()
    End Sub

    ''' <summary>Up, requests go through the proxy setting to this server; down, to a port where nothing listens.</summary>
    Public WriteOnly Property Up As Boolean
        Set(ByVal value As Boolean)
            Dim port As Integer = If(value, CType(server.LocalEndpoint, IPEndPoint).Port, deadPort)
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        End Set
    End Property

    Private Sub Serve()
        Do
            Using client As TcpClient = server.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim request As New IO.StreamReader(stream)
                Do While request.ReadLine() <> ""
                Loop
                Dim page = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & vbCrLf &
                    "<html><head><title>Google</title></head><body></body></html>")
                stream.Write(page, 0, page.Length)
            End Using
        Loop
    End Sub
End Class

''' <summary>The trial's test runs last: past its message the trial ends the process.</summary>
Public Class TrialLast
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName.Contains("Trial"))
    End Function
End Class
