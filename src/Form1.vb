Imports Microsoft.Win32
Imports System.Threading
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Runs a tray-resident form that checks internet access on a repeating count and enforces a trial
''' limit. A counter in usrTxt drives the connectivity check: Button1 loads a search page in Web1
''' and judges the result by the page title. Trial state lives in registry keys under the current
''' user and in form controls: paidbox marks a paid copy, wnvrsn holds the install-folder flag, and
''' dattdyTextBox, datusedTextBox and localregval carry dates and file names between methods. Order
''' matters: testwindowsversion must run before anything that builds a path from wnvrsn,
''' checkforuser fills localregval before remotelookup reads it, and savedatoday fills dattdyTextBox
''' before checklstdateused compares it or savethedatoday encodes it.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Cleared by Button1_Click just before navigating and set by Web1_DocumentCompleted, so the
    ''' wait loop there ends only once a page has finished loading.
    ''' </summary>
    Private pageloaded As Boolean

    ''' <summary>
    ''' Each tick adds one to txtTime; writing the text raises txtTime_TextChanged, which applies
    ''' the trial limits.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim m As String
        m = txtTime.Text
        txtTime.Text = (CInt(m) + 1)

    End Sub

    Private Sub txtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged

        Dim t As Integer
        Dim n As String
        n = txtTime.Text
        t = CInt(n)

        ' A paid copy stops counting once the count reaches 10, so the unpaid thresholds below are
        ' never reached.
        If t >= 10 And paidbox.CheckState = CheckState.Checked Then
            Timer1.Stop()
            Timer1.Enabled = 0
        End If

        ' For an unpaid copy the count triggers in order: a notice at 600, the purchase page at
        ' 620, then End at 630 or above, which ends the process at once without running
        ' FormClosing.
        If t = 600 And paidbox.CheckState = CheckState.Unchecked Then
            MsgBox("Sorry, time is expired. Buy now online" & vbCr & "to use Unplugged without limitations.")
        End If

        If t = 620 And paidbox.CheckState = CheckState.Unchecked Then
            BuyMenuItem1.PerformClick()
        End If

        If t >= 630 And paidbox.CheckState = CheckState.Unchecked Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Validates the local clock against the text of the page in WebDateBrowser, and ends the
    ''' program if the page is empty or the day or year disagree.
    ''' </summary>
    Sub cheksystemdate()

        Dim c As Integer
        Dim mm As String
        Dim mm1 As String
        Dim dd As String
        Dim dd1 As Integer
        Dim yr As Integer
        Dim yr1 As String
        Dim OpTest5 As String
        Dim remnant As String
        Dim vslen As Integer
        Dim vslen2 As Integer
        Dim vslen3 As Integer
        Dim rmndr3 As Integer
        Dim rmndr1 As Integer
        Dim rmndr As Integer
        Dim dayname As String
        Dim dayname1 As String
        Dim monthname As String
        Dim yrname As String
        Dim myrs As String
        Dim dys As String

        OpTest5 = WebDateBrowser.Document.Body.OuterText.ToString   'currentdate

        If OpTest5 = "" Then
            MsgBox("Please try again later.")
            End
        End If

        OpTest5 = Trim(OpTest5)
        vslen = Len(OpTest5)
        ' The first space marks the end of the leading word; dayname is the text after it.
        c = InStr(OpTest5, " ")  'get day of week
        c = (c - 1)
        vslen = vslen - c - 1
        dayname = Microsoft.VisualBasic.Right(OpTest5, vslen)
        ' The last four characters of the page text are taken as the year and later compared with
        ' the year of the local clock.
        yrname = Microsoft.VisualBasic.Right(OpTest5, 4)  'get year
        rmndr = InStr(OpTest5, ":")  'month
        ' remnant keeps the leading part of the text (its length is the text after the first word
        ' minus the colon position) with the year appended; two more cuts drop the first and then
        ' the second space-separated token.
        remnant = Microsoft.VisualBasic.Left(OpTest5, (vslen - rmndr)) & " " & yrname.ToString
        rmndr1 = InStr(remnant, " ")
        vslen2 = Len(remnant.ToString)
        vslen2 = (vslen2 - rmndr1)
        dayname1 = Microsoft.VisualBasic.Right(remnant, vslen2)
        rmndr3 = InStr(dayname1, " ")
        vslen3 = Len(dayname1)
        vslen3 = vslen3 - rmndr3
        monthname = Microsoft.VisualBasic.Right(dayname1, vslen3)
        rmndr = InStr(monthname, " ")  'get day
        ' Despite its name, monthname ends as the token after those two, and it is this token that
        ' is compared with today's day of the month below.
        monthname = Microsoft.VisualBasic.Left(monthname, rmndr - 1)
        ' dattdyTextBox receives remnant minus its first token, replacing whatever it held.
        dattdyTextBox.Text = dayname1.ToString

        dd = Today.Date.Day.ToString    'test day of month
        If monthname.ToString <> dd.ToString Then
            MsgBox("What day is it?")
            End
        End If

        yr = System.DateTime.Today.Year  'test year
        If Microsoft.VisualBasic.Right(yr.ToString, 4).ToString <> yrname.ToString Then
            myrs = System.DateTime.Today.Year.ToString
            MsgBox("What year is it?")
            End
        End If

    End Sub

    Private Sub Web1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Web1.DocumentCompleted

        pageloaded = True

        If Web1.DocumentTitle = "Google" Then
            Me.BackColor = Color.Green
        End If

    End Sub

    Sub checkfornag()

    End Sub

    ''' <summary>
    ''' Base64-encodes the UTF-8 bytes of dattdyTextBox in place, so calling it twice encodes twice
    ''' and decryptdate then restores only one layer.
    ''' </summary>
    Sub EncryptData()
        Dim byt() As Byte
        Dim dt1 As String
        Dim dttxt As Object
        dttxt = dattdyTextBox.Text
        byt = System.Text.Encoding.UTF8.GetBytes(dttxt)
        dt1 = Convert.ToBase64String(byt)
        dattdyTextBox.Text = dt1.ToString
    End Sub

    ''' <summary>
    ''' Encodes today's value and stores it as lstdateis; the key is created when it cannot be
    ''' opened for writing. Afterwards dattdyTextBox holds the encoded form, not the plain one.
    ''' </summary>
    Sub savethedatoday()
        EncryptData()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\Date", True)   'try
        If regKey Is Nothing Then
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\\Unplugged\\Date")
        End If
        regKey.SetValue("lstdateis", dattdyTextBox.Text.ToString)
        regKey.Close()
    End Sub

    ''' <summary>
    ''' Keeps the text before the first space of today's date string (the date part of a
    ''' date-and-time string such as d/m/yyyy 00:00:00) and removes slashes, giving dmyyyy; the
    ''' result depends on the current culture's date format.
    ''' </summary>
    Sub savedatoday()
        Dim offstt As String
        Dim ofstt As String
        Dim chrtp As Integer
        offstt = Today.Date.ToString
        ofstt = Today.Date.ToString
        chrtp = InStr(offstt, " ")
        chrtp = chrtp - 1
        offstt = Microsoft.VisualBasic.Left(offstt, chrtp).ToString
        offstt = Replace(offstt, "/", "")
        dattdyTextBox.Text = offstt.ToString
    End Sub

    ''' <summary>
    ''' Reverses EncryptData on datusedTextBox in place; FromBase64String raises FormatException
    ''' when the text is not valid Base64.
    ''' </summary>
    Sub decryptdate()
        Dim bytt() As Byte
        Dim dt1 As String
        bytt = System.Convert.FromBase64String(datusedTextBox.Text.ToString)
        datusedTextBox.Text = System.Text.Encoding.UTF8.GetString(bytt)
    End Sub

    ''' <summary>
    ''' Reads the stored last-use value; when no key exists the method returns and the daily check
    ''' is skipped.
    ''' </summary>
    Sub checklstdateused()
        Dim key4 As RegistryKey
        Dim rcrd As String
        key4 = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\Date", False)
        If key4 Is Nothing Then
            Exit Sub
        End If
        ' GetValue falls back to the integer 0 when the value is absent, which ToString turns into
        ' "0".
        Dim st As String = key4.GetValue("lstdateis", 0).ToString
        rcrd = st.ToString
        datusedTextBox.Text = rcrd.ToString
        decryptdate()
        key4.Close()
        ' The comparison needs dattdyTextBox to hold today's plain form from savedatoday, not yet
        ' encoded by savethedatoday; a match means the program already ran today, so it opens the
        ' purchase page and ends.
        If dattdyTextBox.Text.ToString = datusedTextBox.Text.ToString Then
            BuyMenuItem1.PerformClick()
            MsgBox("Unplugged has already been used today!" & vbCr & "Order online now to get unlimited program access.", MsgBoxStyle.Information)
            End
        End If
        If st = "" Then
            Exit Sub
        End If
        If st = "0" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Yes ends the process immediately through End; No sets e.Cancel so the form stays open. Any
    ''' other result leaves closing unchanged.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim message, caption
        Dim myButtons, result
        message = "Are you sure you want to Exit?"
        myButtons = MsgBoxStyle.YesNo
        caption = "Exit now?"
        result = MsgBox(message, myButtons, caption)
        If (result = MsgBoxResult.Yes) Then
            ' Simply close the form.
            End
        ElseIf (result = MsgBoxResult.No) Then
            ' Stop the closing of the form.
            e.Cancel = True
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' testwindowsversion runs first because setpermissions picks its folder from the wnvrsn
        ' flag it sets.
        testwindowsversion()
        setpermissions()
        MsgBox("To open Unplugged click the system tray icon")

    End Sub

    ''' <summary>
    ''' On NT-family systems reads the install folder's full access rules, adds an Allow rule
    ''' letting the Users group create files in that folder only (no inheritance), and writes the
    ''' rules back.
    ''' </summary>
    Sub setpermissions()
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            Exit Sub
        End If
        Dim strPath As String = "C:\Program Files\Unplugged"
        If wnvrsn.Text = "64" Then
            strPath = "C:\Program Files (x86)\Unplugged"
        End If

        Dim fi As New System.IO.DirectoryInfo(strPath)
        Dim ds As System.Security.AccessControl.DirectorySecurity = New System.Security.AccessControl.DirectorySecurity(strPath, System.Security.AccessControl.AccessControlSections.All)
        ds.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Users", System.Security.AccessControl.FileSystemRights.CreateFiles, System.Security.AccessControl.InheritanceFlags.None, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
        fi.SetAccessControl(ds)

    End Sub

    ''' <summary>
    ''' Sets the folder flag used by setpermissions, remotelookup and Windowsstart: "64" when the
    ''' startup path contains x86, as under Program Files (x86), otherwise "32".
    ''' </summary>
    Sub testwindowsversion()
        If Application.StartupPath.Contains("x86") Then
            wnvrsn.Text = "64"
        Else
            wnvrsn.Text = "32"
        End If
    End Sub

    ''' <summary>
    ''' The presence of the First key alone marks a previous run; its values are not read.
    ''' </summary>
    Sub getfirsttryregvalue()
        Dim testKey As Microsoft.Win32.RegistryKey
        testKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\First", False)
        If testKey Is Nothing Then
            firsttime()
            Exit Sub
        End If
        testKey.Close()
    End Sub

    ''' <summary>
    ''' Creates the First key if needed, reopens it for writing and stores Used, so the next
    ''' getfirsttryregvalue finds the key and skips this method.
    ''' </summary>
    Sub firsttime()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\First", True)   'try
        If regKey Is Nothing Then
            regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\\Unplugged\\First")
        End If
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\First", True)
        regKey.SetValue("Used", "Yes")
        regKey.Close()
        MsgBox("To open Unplugged click the system tray icon. Unplugged is active for 5 minutes" & vbCr & "in demo. Buying Unplugged online now will remove the time limit. Unplugged is now active. Thank you for trying Unplugged!")

    End Sub

    ''' <summary>
    ''' Builds a file name from the stored user value and passes it on to remotelookup through
    ''' localregval.
    ''' </summary>
    Sub checkforuser()
        Dim strA As String
        Dim testKey As Object
        Dim objateghp As String = ""
        testKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\Username", False)
        If testKey Is Nothing Then
            Exit Sub
        End If
        strA = ""
        testKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Unplugged\\Username", False)
        ' If the value is absent the 0 fallback gives "0", so the lookup still runs with "0.txt";
        ' only an empty string stops it.
        strA = testKey.GetValue("p58d89fh5mzqnt7z", 0).ToString
        testKey.Close()
        objateghp = strA.ToString & ".txt"
        localregval.Text = ""
        localregval.Text = objateghp
        If strA = "" Then
            Exit Sub
        End If
        remotelookup()

    End Sub

    ''' <summary>
    ''' Downloads the named file from the vendor site into the install folder and marks the copy
    ''' paid once the download finishes without an exception; the file's content is not examined.
    ''' </summary>
    Sub remotelookup()
        Dim remotefile As String
        Dim lclfile As String
        Dim prt1 As String
        prt1 = "http://www.appvendor.example/".ToString
        Dim pth As String
        Dim ttlrgval As String
        ttlrgval = localregval.Text
        remotefile = prt1.ToString & ttlrgval.ToString
        lclfile = "C:\Program Files\Unplugged\" & ttlrgval.ToString
        If wnvrsn.Text.ToString = "64".ToString Then
            lclfile = "C:\Program Files (x86)\Unplugged\" & ttlrgval.ToString
        End If

        Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(remotefile)
        Dim response As System.Net.HttpWebResponse = request.GetResponse
        Dim readerStream As IO.Stream = response.GetResponseStream
        ' The array bound of 100000 gives 100001 bytes; reading stops when the stream ends or the
        ' buffer is full, so a larger file is cut at that size.
        Dim data(100000) As Byte
        Dim totBytes, bytesRemaining, BytesRead As Integer
        bytesRemaining = data.Length
        totBytes = 0
        Do While bytesRemaining > 0
            BytesRead = readerStream.Read(data, totBytes, bytesRemaining)
            If BytesRead = 0 Then
                Exit Do
            Else
                totBytes += BytesRead
                bytesRemaining = bytesRemaining - BytesRead
            End If
        Loop
        ' OpenOrCreate does not truncate, so an existing longer file keeps its bytes beyond
        ' totBytes.
        Dim localStream As New System.IO.FileStream(lclfile.ToString, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
        localStream.Write(data, 0, totBytes) ' write the data to the local stream 
        readerStream.Close() ' close streams 
        localStream.Close()
        paidbox.CheckState = CheckState.Checked
    End Sub

    Private Sub StartToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem1.Click
        ' Starts the counter that drives the periodic connectivity check through
        ' usrTxt_TextChanged.
        usrTimer.Enabled = True
        If paidbox.CheckState = CheckState.Checked Then
            MsgBox("Unplugged active.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.CheckState = CheckState.Checked Then
            Windowsstart()
        End If
        If CheckBox1.CheckState = CheckState.Unchecked Then
            nowindowstart()
        End If
    End Sub

    ''' <summary>
    ''' Adds the program to the current user's Run key so it starts with Windows; the path follows
    ''' wnvrsn, and nothing is written when the flag is neither "32" nor "64".
    ''' </summary>
    Sub Windowsstart()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)  'try
        If wnvrsn.Text = "32" Then
            regKey.SetValue("Unplugged.exe", "C:\Program Files\Unplugged\Unplugged.exe")
        End If
        If wnvrsn.Text = "64" Then
            regKey.SetValue("Unplugged.exe", "C:\Program Files (x86)\Unplugged\Unplugged.exe")
        End If
        regKey.Close()

    End Sub

    ''' <summary>
    ''' DeleteValue raises an exception when the Run entry is not present.
    ''' </summary>
    Sub nowindowstart()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)  'try
        If regKey Is Nothing Then
            Exit Sub
        End If
        regKey.DeleteValue("Unplugged.exe")
        regKey.Close()
    End Sub

    ''' <summary>
    ''' Restores the form hidden by Form1_SizeChanged when it was minimized.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        WindowState = FormWindowState.Normal
        Activate()
        Me.Focus()
    End Sub

    Private Sub codeentryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codeentryToolStripMenuItem.Click
        Dim uk As New unlocker
        uk.Show()
    End Sub

    ''' <summary>
    ''' Opens the purchase page with the default browser; the trial checks reach it through
    ''' PerformClick.
    ''' </summary>
    Private Sub BuyMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyMenuItem1.Click
        Dim strPath As String = "http://www.appvendor.example/unplugged.html"
        System.Diagnostics.Process.Start(strPath)
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        Dim ab As New AboutBox1
        ab.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim hl As New zhelp
        hl.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' Runs on every count. With timeTextBox at "30" the check fires when the count reaches 30,
    ''' then the count resets to "0", which raises this handler again with the new value.
    ''' </summary>
    Private Sub usrTxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrTxt.TextChanged

        Dim tmValue As String
        Dim tmRefresh As String
        tmValue = usrTxt.Text
        tmRefresh = timeTextBox.Text

        ' A setting of "1" fires the check on every change of the count, including the reset to
        ' "0".
        If timeTextBox.Text = "1" Then
            Button1.PerformClick()
        End If

        If tmValue = tmRefresh Then
            Button1.PerformClick()
            usrTxt.Text = "0"
        End If

    End Sub

    Private Sub usrTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrTimer.Tick
        usrTxt.Text = CInt(usrTxt.Text) + 1
    End Sub

    ''' <summary>
    ''' Disabling the button keeps it from being clicked again while the loop below pumps messages.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim currentpage As String
        Button1.Enabled = False

        currentpage = Web1.Document.Url.ToString
        ' The flag must be cleared before Navigate; otherwise a flag left true from an earlier
        ' load would end the wait at once.
        pageloaded = False
        Web1.Navigate("google.com")
        ' Application.DoEvents lets the DocumentCompleted event run on this thread; the 50 ms
        ' sleep keeps the loop from spinning.
        Do Until pageloaded
            Application.DoEvents()
            Thread.Sleep(50)
        Loop

        If Web1.Document.Title = "Google" Then
            MsgBox("Internet connection confirmed!", MsgBoxStyle.Exclamation)
        End If

        ' Any title other than the expected one is treated as no connection: the form turns red
        ' and a Warning window opens.
        If Web1.Document.Title <> "Google" Then
            Me.BackColor = Color.Red
            Dim warningwindow As New Warning
            warningwindow.Show()
            Button1.Enabled = True
        End If
        Button1.Enabled = True

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Removes every non-digit character; setting Text raises this handler again, but that second
    ''' pass finds nothing to remove.
    ''' </summary>
    Private Sub timeTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeTextBox.TextChanged
        Dim x As Integer
        Dim validChars As String = "0123456789"
        Dim tbText As String

        Dim ch As String
        Dim selSt As Integer
        tbText = timeTextBox.Text
        selSt = timeTextBox.SelectionStart
        For a As Integer = 0 To timeTextBox.Text.Length - 1
            ch = timeTextBox.Text.Substring(a, 1)
            ' Replace drops every occurrence of that character, and x becomes 1 whenever anything
            ' is removed.
            If Not validChars.Contains(ch) Then
                tbText = tbText.Replace(ch, String.Empty)
                x = 1
            End If
        Next
        timeTextBox.Text = tbText
        ' Moves the caret back one place: typing "a" after "12" leaves the caret at 3, and the
        ' result is "12" with the caret at 2.
        timeTextBox.Select(selSt - x, 0)


    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = Windows.Forms.FormWindowState.Normal Then
            ' The halves are Doubles rounded when assigned: a 300-wide form and a 75-wide button
            ' give 150 - 37.5 = 112.5, stored as 112.
            Button1.Left = (Me.Width / 2) - (Button1.Width / 2)
        End If
    End Sub

    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Hiding on minimize leaves only the tray icon; a double-click on it restores the form.
        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then
            Me.Visible = False
        End If
    End Sub
End Class
