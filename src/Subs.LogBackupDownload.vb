' Writes timestamped entries to a shared log file while echoing them in the main form's status
' field, and archives and trims that log at startup. It also sets the thread culture, creates and
' restores SQL Server backups, downloads web pages and checks in with an update server. Most
' routines swallow their own errors and report through Log, LogErr or LogExc rather than throwing.
' The backup and update checks are time-gated by values in Config and DLversion, and those values
' are updated only after a successful run. The two HtmlConvert routines reduce markup text in
' place.
Imports DevExpress
Imports DevExpress.Charts.Native
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils
Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Deployment.Application
Imports System.Data.SqlClient
Imports System.Management

Namespace QC3x
Partial Module Subs

    ''' <summary>
    ''' Shows the message on a salmon background and appends a line tagged EXC with the stack trace.
    ''' The stack trace is not stripped of line breaks, so one entry can span several lines of the
    ''' file.
    ''' </summary>
    Public Sub LogExc(Exc As Exception)
        ' With On Error Resume Next, a locked log file or missing form never makes logging throw
        ' back into the caller's error handler.
        On Error Resume Next
        Start.RepositoryItemButtonEdit1.Appearance.BackColor = Color.FromArgb(255, 212, 192)
        Start.BarEditItem2.EditValue = Now & " - " & Exc.Message
        Dim filenr As Short = FreeFile()
        FileOpen(filenr, file_Log, OpenMode.Append)
        Print(filenr, Now & " - EXC - " & Exc.Message & " :" & Exc.StackTrace & vbNewLine)
        FileClose(filenr)
    End Sub

    ''' <summary>
    ''' Does nothing for a count of zero or less, so callers can pass a row count straight through
    ''' without checking it.
    ''' </summary>
    Public Sub LogSQL(a As Long, Text As String)
        On Error Resume Next
        If a > 0 Then
            Start.RepositoryItemButtonEdit1.Appearance.BackColor = Color.FromArgb(255, 255, 160)
            Start.BarEditItem2.EditValue = a.ToString & q(130)
            Dim filenr As Short = FreeFile()
            FileOpen(filenr, file_Log, OpenMode.Append)
            Print(filenr, Now & " - SQL - " & a.ToString & q(130) & " : " & Text & vbNewLine)
            FileClose(filenr)
        End If
    End Sub

    Public Sub LogErr(Text As String)
        On Error Resume Next
        ' Line breaks are removed so each entry stays on one line, starting with the timestamp
        ' that OpenLog parses.
        Text = Replace(Text, vbNewLine, "")
        ' The salmon colour marks errors. Plain Log and LogSQL use pale yellow.
        Start.RepositoryItemButtonEdit1.Appearance.BackColor = Color.FromArgb(255, 212, 192)
        Start.BarEditItem2.EditValue = Now & " - " & Text
        Dim filenr As Short = FreeFile()
        FileOpen(filenr, file_Log, OpenMode.Append)
        Dim SaveString As String = Now & " - ERR - " & Text
        Print(filenr, SaveString & vbNewLine)
        FileClose(filenr)
    End Sub

    Public Sub Log(Text As String)
        On Error Resume Next
        Text = Replace(Text, vbNewLine, "")
        Start.RepositoryItemButtonEdit1.Appearance.BackColor = Color.FromArgb(255, 255, 160)
        Start.BarEditItem2.EditValue = Text
        Dim filenr As Short = FreeFile()
        FileOpen(filenr, file_Log, OpenMode.Append)
        Dim SaveString As String = Now & " - LOG - " & Text
        Print(filenr, SaveString & vbNewLine)
        FileClose(filenr)
    End Sub

    ''' <summary>
    ''' At startup, copies the current log to a dated archive and starts a fresh log once the first
    ''' entry is more than 15 days old.
    ''' </summary>
    Sub OpenLog()
        On Error Resume Next
        If File.Exists(file_Log) Then
            Dim filenr As Short = FreeFile()
            FileOpen(filenr, file_Log, OpenMode.Input)
            ' The first 10 characters of the first line are read as a date, which relies on Now's
            ' text form in the current culture being 10 characters wide.
            Dim datum As Date = Left(LineInput(filenr), 10)
            FileClose(filenr)
            ' Removes the last four characters, such as ".log", and appends the first entry's
            ' date. For example, a log starting on 3 March 2025 is archived as name_250303.log.
            Dim LogDest As String = Mid(file_Log, 1, Len(file_Log) - 4) & "_" & Format(datum, "yyMMdd") & ".log"
            If File.Exists(LogDest) Then
                File.Delete(LogDest)
            End If
            File.Copy(file_Log, LogDest, True)
            ' DateDiff from Now to the older date is negative. At -16 days or earlier, the live
            ' log is deleted and the next write starts a new one.
            If DateDiff(DateInterval.Day, Now, datum) < -15 Then
                Kill(file_Log)
                ' The wildcard deletes all archives of the previous two-digit year. In 2025 that
                ' means name_24????.log.
                Kill(Mid(file_Log, 1, Len(file_Log) - 4) & "_" & Format((Format(Now, "yy") - 1), "00") & "????.log")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies one specific culture, such as "de" becoming "de-DE", to this thread and as the
    ''' default for threads created later, so formatting and resource lookup agree everywhere.
    ''' </summary>
    Public Sub deflang(lang As String)
        Dim Culture As Object = CultureInfo.CreateSpecificCulture(lang)
        Thread.CurrentThread.CurrentUICulture = Culture
        Thread.CurrentThread.CurrentCulture = Culture
        CultureInfo.DefaultThreadCurrentCulture = Culture
        CultureInfo.DefaultThreadCurrentUICulture = Culture
    End Sub

    ''' <summary>
    ''' Maps the frequency setting to an interval in days. For 0 to 3 that is 0, 1, 7 and 30, and
    ''' any other value also gives 0, which disables automatic backups.
    ''' </summary>
    Public Sub Backup()
        Dim t As Short = 0
        Select Case Config.Backup_Frequency
            Case 0
                t = 0
            Case 1
                t = 1
            Case 2
                t = 7
            Case 3
                t = 30
        End Select
        Dim DateDiffs
        DateDiffs = DateDiff(DateInterval.Day, Config.Backup_Last, Now)
        If t > 0 Then
            ' For example, with weekly frequency and the last backup 8 days ago, 8 >= 7 triggers a
            ' backup. Because Backup_Last changes only on success, a failed backup is retried on
            ' the next call.
            If DateDiff(DateInterval.Day, Config.Backup_Last, Now) >= t Then
                QCbackup()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes a full backup of the application database to a timestamped .bak file and records the
    ''' time of success in Config.
    ''' </summary>
    Public Sub QCbackup()
        Dim DBConn As New SqlConnection(connectionString)
        Dim DBConstr = SqlLogin("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=60;User instance=False")
        Dim DBConnMaster As New SqlConnection(DBConstr)
        Dim cmd As New SqlCommand("", DBConn)
        Dim BackupFile As String
        Dim Datum As Date = Now
        If Directory.Exists(Config.Backup_Directory) Then
            BackupFile = Config.Backup_Directory & "\" & "QC_" & Format(Datum, "yyMMddHHmmss") & ".bak"
        Else
            ' If the configured folder is missing, falls back to the user's local application data
            ' folder and saves that choice so later backups use it.
            Config.Backup_Directory = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            save_Configfile()
            BackupFile = Config.Backup_Directory & "\" & "QC_" & Format(Datum, "yyMMddHHmmss") & ".bak"
        End If

        Try
            DBConn.Open()
            ' COPY_ONLY keeps this backup out of SQL Server's differential backup chain. FORMAT
            ' overwrites any existing media header in the target file.
            cmd.CommandText = "BACKUP DATABASE " & DB & " TO DISK = @BackupFile WITH COPY_ONLY, Format"
            cmd.Parameters.AddWithValue("@BackupFile", BackupFile)
            ' On a failed backup the error is logged and the method exits; Finally still closes
            ' the connection, and Backup_Last stays unchanged.
            Try : cmd.ExecuteNonQuery() : Catch ex As Exception : LogErr(ex.Message) : Exit Sub : End Try
            Log(q(406) & ": " & BackupFile)
            Config.Backup_Last = Datum
            save_Configfile()
        Catch ex As Exception
            LogExc(ex)
        Finally
            DBConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a .bak file, confirms the overwrite, then restores through a connection
    ''' to master, because the target database has to be taken offline.
    ''' </summary>
    Public Sub QCrestore()
        Dim DBstr = SqlLogin("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=240;User instance=False")
        Dim DBConnMaster As New SqlConnection(DBstr)
        Dim cmd As New SqlCommand("", DBConnMaster)
        KeyClick()
        Dim [OF] As New OpenFileDialog
        Try

            [OF].DefaultExt = "bak"
            [OF].Filter = q(415) & " (*.bak)|*.bak"
            [OF].InitialDirectory = Config.Backup_Directory
            [OF].ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so the File.Exists test also handles
            ' cancellation.
            If File.Exists([OF].FileName) Then
                Log("Backup File :" & [OF].FileName & " found.")
            Else
                Log("Backup File :" & [OF].FileName & " not found.")
                Exit Sub
            End If
        Catch ex As Exception
            LogExc(ex)
            Exit Sub
        End Try

        My.Application.DoEvents()
        Log("Warning.")


        If XtraMessageBox.Show(q(417), "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Log("Restoring.")
            Dim restoreOK As Boolean = False
            My.Application.DoEvents()
            Try
                DBConnMaster.Open()
                Try
                    ' ROLLBACK IMMEDIATE disconnects other sessions so the restore can get
                    ' exclusive access. A failure here is only logged and the restore is still
                    ' attempted.
                    cmd.CommandText = "ALTER DATABASE " & DB & " SET OFFLINE WITH ROLLBACK IMMEDIATE"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    LogExc(ex)
                End Try
                cmd.Parameters.AddWithValue("@BackupFile", [OF].FileName)
                cmd.Parameters.AddWithValue("@DBFile", file_DB)
                cmd.Parameters.AddWithValue("@DBLogFile", file_DBlog)
                cmd.CommandText = "Restore DATABASE " & DB & "  From DISK = @BackupFile WITH REPLACE"
                ' The MOVE clauses relocate the backup's logical files 'QC' and 'QC_log' to the
                ' configured data and log paths, so the restore works even when the backup came
                ' from a machine with different paths.
                cmd.CommandText = "Restore DATABASE " & DB & "  From DISK = @BackupFile WITH REPLACE, MOVE 'QC' TO @DBFile, MOVE 'QC_log' TO @DBLogFile"
                Try
                    cmd.ExecuteNonQuery()
                    restoreOK = True
                Catch ex As Exception
                    LogExc(ex)
                End Try
                ' Parameters are cleared before reusing the command. The database is brought back
                ' online whether or not the restore succeeded.
                cmd.Parameters.Clear()
                cmd.CommandText = "ALTER DATABASE " & DB & " SET ONLINE"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
                Exit Sub
            Finally
                DBConnMaster.Close()
            End Try
            ' The schema update and grid reload run only after a successful restore in which no
            ' outer exception occurred.
            If Not restoreOK Then Exit Sub
            ' After the restore, ALTERDB runs, then the tables are reloaded and the main grid is
            ' refreshed so the UI shows the restored data.
            ALTERDB()
            Start.Fill_Tables()
            Start.GridView1.RefreshData()
            Log(q(414) & ": " & [OF].FileName)
            ResultClick()
        End If
    End Sub

    ''' <summary>
    ''' Loads a page in a hidden WebBrowser control and returns its document text through strText.
    ''' It pumps the message loop until the page reports Complete, and the page only loads while
    ''' messages are being processed.
    ''' </summary>
    Public Sub DL1(ByVal Urli As String, ByRef strText As String)
        Dim Opt As Byte() = New Byte(1) {}
        Opt(0) = 0
        Dim WB As New WebBrowser
        Application.DoEvents()
        WB.DocumentText = ""
        strText = ""
        Try
            WB.Navigate(Urli, "", Opt, "User-Agent: Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; SV1; .NET CLR 1.1.4322; .NET CLR 2.0.50727")
            Do While WB.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop
            strText = WB.DocumentText
        Catch ex As Exception
            ' A failure shows a message box and leaves strText empty.
            MsgBox(ex.Message)
        Finally
            WB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fetches a URL over HTTP and returns the body wrapped in double quotes through strText. The
    ''' function result is empty unless the request setup itself throws, in which case it is the
    ''' exception message.
    ''' </summary>
    Public Function DL2(Urlink As String, ByRef strText As String) As String
        Application.DoEvents()
        DL2 = ""
        Try
            Dim Request As HttpWebRequest = WebRequest.Create(Urlink)
            ' The proxy is used only when it is enabled and has both a non-blank host and a
            ' positive port.
            If Config.UseProxy And Trim(Config.ProxyName) <> "" And Config.ProxyPort > 0 Then
                Dim MyProxy As New WebProxy(Trim(Config.ProxyName), Config.ProxyPort)
                MyProxy.Credentials = New NetworkCredential(Trim(Config.ProxyUsername), Trim(Config.ProxyPassword))
                Request.Proxy = MyProxy
            End If
            strText = ""
            Request.UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; SV1; .NET CLR 1.1.4322; .NET CLR 2.0.50727)"
            Request.Timeout = 60000
            Dim Response As WebResponse = Nothing
            Dim loSR As StreamReader = Nothing
            Try
                Response = Request.GetResponse()
                loSR = New StreamReader(Response.GetResponseStream, System.Text.Encoding.Default)
                ' For example, a body of abc becomes "abc" with the quote characters included. The
                ' body is decoded with the system's default ANSI code page.
                strText = Chr(34) & loSR.ReadToEnd & Chr(34)
            Catch ex As Exception
                Log("URL: " & Urlink)
                LogExc(ex)
            Finally
                If loSR IsNot Nothing Then loSR.Close()
                If Response IsNot Nothing Then Response.Close()
            End Try
            My.Application.DoEvents()
            DL2 = ""
        Catch ex As Exception
            LogExc(ex)
            DL2 = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Contacts the primary update server and falls back to the mirror when DLversion did not
    ''' change, which is how an unsuccessful first attempt shows up.
    ''' </summary>
    Public Sub Get_DLversion()
        Dim fehler As Boolean
        fehler = False
        Dim before = DLversion
        Get_DLversion_1("https://updates-primary.example/version.txt", fehler)
        If DLversion = before Then fehler = True
        If fehler Then Get_DLversion_1("https://updates-mirror.example/version.txt", fehler)
    End Sub

    ''' <summary>
    ''' Checks in at most once every 8 hours, using DLversion as the time of the last successful
    ''' contact. All errors are swallowed, so DLversion changes only when the request succeeds.
    ''' </summary>
    Public Sub Get_DLversion_1(Urli As String, fehler As Boolean)
        Dim response As WebResponse = Nothing
        Dim read As StreamReader = Nothing
        Dim pLines As Integer = 0
        If DateDiff(DateInterval.Hour, DLversion, Now) > 8 Then
            Try
                Dim request As WebRequest = WebRequest.Create(Urli)
                Dim speed = ""
                Dim cpu = ""
                Dim osn = "OSunknown"
                Try
                    Dim win32Processor As New ManagementObject()
                    Dim win32ProcessorClass As New ManagementClass("Win32_Processor")
                    ' Each processor instance overwrites speed and cpu, so on multi-socket
                    ' machines the last one reported wins.
                    For Each download As ManagementObject In win32ProcessorClass.GetInstances
                        speed = Str$(Convert.ToInt32(download.GetPropertyValue("MaxClockSpeed")))
                        cpu = Trim(download.GetPropertyValue("Name").ToString)
                    Next
                    osn = My.Computer.Info.OSFullName.ToString
                Catch ex As Exception
                    LogExc(ex)
                End Try
                ' Shortens the OS name, for example "Microsoft Windows 10 Pro" becomes "MS Win 10
                ' Pro", before the bitness is appended.
                osn = Replace(osn, "Microsoft", "MS")
                osn = Replace(osn, "Windows", "Win")
                If Environment.Is64BitOperatingSystem Then
                    osn = osn + " (64-bit)"
                Else
                    osn = osn + " (32-bit)"
                End If

                ' The User-Agent carries the assembly name, version, a caption from the main form,
                ' user and machine name, CPU, clock speed, RAM, screen size and OS.
                Dim ua As String
                ua = My.Application.Info.AssemblyName & " " & Application.ProductVersion & "-" & Start.BarButtonItem7.Caption
                ua = ua & ", " & Environment.UserName & "," & Environment.MachineName
                ua = ua & ", " & cpu
                ua = ua & ", " & speed
                ' Bytes are converted to whole megabytes. For example, 17179869184 bytes gives
                ' 16384.
                ua = ua & ", " & Int(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString
                ua = ua & ", " & My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
                ua = ua & ", " & osn
                CType(request, HttpWebRequest).UserAgent = ua
                response = request.GetResponse()
                read = New StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)
                Dim Returntext = read.ReadToEnd()
                My.Application.DoEvents()
                DLversion = Now
            Catch
            Finally
                If read IsNot Nothing Then read.Close()
                If response IsNot Nothing Then response.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs only while DLversion is empty, and stores the server's response text in DLversion.
    ''' Unlike Get_DLversion_1, it applies the configured proxy.
    ''' </summary>
    Sub Get_DLversion_old_only_when_updateall()
        Dim response As WebResponse
        Dim read As StreamReader
        Dim Urli As String = "http://updates-mirror.example/version.txt"
        Dim pLines As Integer = 0
        If DLversion = "" Then
            Try
                Dim request As WebRequest = WebRequest.Create(Urli)
                If Config.UseProxy And Trim(Config.ProxyName) <> "" And Config.ProxyPort > 0 Then
                    Dim MyProxy As New WebProxy(Trim(Config.ProxyName), Config.ProxyPort)
                    MyProxy.Credentials = New NetworkCredential(Trim(Config.ProxyUsername), Trim(Config.ProxyPassword))
                    request.Proxy = MyProxy
                End If
                Dim speed = ""
                Dim cpu = ""
                Dim win32Processor As New ManagementObject()
                Dim win32ProcessorClass As New ManagementClass("Win32_Processor")
                For Each download As ManagementObject In win32ProcessorClass.GetInstances
                    speed = Str$(Convert.ToInt32(download.GetPropertyValue("MaxClockSpeed")))
                    cpu = Trim(download.GetPropertyValue("Name").ToString)
                Next
                Dim ua As String
                ua = My.Application.Info.AssemblyName & " " & Application.ProductVersion & "-" & Start.BarButtonItem7.Caption
                ua = ua & ", " & Environment.UserName & "," & Environment.MachineName
                ua = ua & ", " & cpu
                ua = ua & ", " & speed
                ua = ua & ", " & Int(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString
                ua = ua & ", " & My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
                ua = ua & ", " & My.Computer.Info.OSVersion.ToString
                CType(request, HttpWebRequest).UserAgent = ua
                response = request.GetResponse()
                read = New StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)
                Dim Returntext = read.ReadToEnd()
                My.Application.DoEvents()
                DLversion = Returntext
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps text outside tags and drops the characters between angle brackets, but keeps the
    ''' brackets themselves. For example, "a&lt;b&gt;c" becomes "a&lt;&gt;c".
    ''' </summary>
    Public Sub HtmlConvert1(ByRef sourcetext As String)
        Dim Now1 As DateTimeOffset = Now
        sourcetext = sourcetext
        Dim HTMLout As String = ""
        Dim Akl As String
        Dim Zkl As String
        Dim i%
        Dim lpos% = 0
        Akl = "<"
        Zkl = ">"
        For i% = 1 To Len(sourcetext)
            If Mid(sourcetext, i%, 1) <> Akl Then
                If Mid(sourcetext, i%, 1) <> Zkl Then
                    If lpos% = 0 Then HTMLout = HTMLout & Mid(sourcetext, i%, 1)
                Else : lpos% = 0 : HTMLout = HTMLout & Mid(sourcetext, i%, 1)
                End If
            Else : lpos% = 1 : HTMLout = HTMLout & Mid(sourcetext, i%, 1)
            End If
        Next
        sourcetext = HTMLout
    End Sub

    ''' <summary>
    ''' Copies each stretch from the previous '&gt;' up to and including the next '&lt;'. For
    ''' example, "a&lt;b&gt;c&lt;d&gt;e" gives "a&lt;" then "&gt;c&lt;", so the result is
    ''' "a&lt;&gt;c&lt;".
    ''' </summary>
    Public Sub HtmlConvert(ByRef sourcetext As String)
        On Error Resume Next
        Dim startpos As Integer, endpos As Integer
        Dim tHTML As String, tHTML1 As String
        startpos = 1
        tHTML1 = ""
        Do
            endpos = InStr(startpos, sourcetext, "<")
            If endpos <= 0 Then Exit Do
            tHTML1 = tHTML1 & Mid$(sourcetext, startpos, endpos - startpos + 1)
            ' When no closing '>' follows, InStr returns 0, which ends the loop through the While
            ' condition.
            endpos = InStr(endpos, sourcetext, ">")
            startpos = endpos
        Loop While startpos > 0
        tHTML = tHTML1
        sourcetext = tHTML
    End Sub

End Module
End Namespace
