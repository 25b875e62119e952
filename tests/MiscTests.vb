Imports System.Drawing
Imports QC3x

<Collection("QC"), Tidy>
Public Class MiscTests
    Private Shared ReadOnly Tmp As String = Path.Combine(Path.GetTempPath(), "qcmisc" & Guid.NewGuid().ToString("N").Substring(0, 8)) & "/"

    Shared Sub New()
        Directory.CreateDirectory(Tmp)
    End Sub

    ' A portfolio with items (WKN each) of this test's own, loaded into the main window; returns the DepotID.
    Private Function NewDepot(name As String, ParamArray wkns() As String) As Integer
        Dim n = CInt(Sql("SELECT COUNT(*) FROM Depots")) + 1
        Sql("INSERT Depots (DepotName, Pos) VALUES ('" & name & "', " & n & ")")
        Dim id = CInt(Sql("SELECT DepotID FROM Depots WHERE DepotName='" & name & "'"))
        For Each w In wkns
            Sql("INSERT Items (DepotID,Item,WKN,ISIN,TICKER,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & id & ",'" & w & " AG','" & w & "','','',0,0,0,0)")
        Next
        UI(Sub() Start().Fill_Tables())
        Return id
    End Function

    Private Function ItemID(wkn As String) As Integer
        Return CInt(Sql("SELECT ID FROM Items WHERE WKN='" & wkn & "'"))
    End Function

    Private Sub ShowDepot(id As Integer)
        UI(Sub()
               Dim t = Start().XtraTabControl1
               t.SelectedTabPageIndex = Enumerable.Range(0, t.TabPages.Count).First(Function(i) t.TabPages(i).Tooltip = CStr(id))
               Start().GridView1.FocusedRowHandle = 0
           End Sub)
    End Sub

    ' Import settings of the first template (QC.ini importformat0/importfile1/importheader0).
    Private Function ImportFile(ParamArray lines() As String) As String
        Dim f = Tmp & Guid.NewGuid().ToString("N") & ".txt"
        File.WriteAllLines(f, {"WKN;Quote;Date"}.Concat(lines))
        UI(Sub()
               Config.importtype = 0 : Config.importformat0 = "[&WKN];[&Quote];[&Date]" : Config.importfile1 = f
               Config.importHeader0 = 1 : Config.importFooter0 = 0
           End Sub)
        Return f
    End Function

    Private Function Splash() As Boolean
        Return Application.OpenForms.OfType(Of SplashScreen1).Any(Function(x) x.Visible)
    End Function

    Private Function LogText() As String
        Return File.ReadAllText(file_Log)
    End Function

    ' Mode 1: each line goes to the items with its WKN; a line whose quote does not parse is left out and logged.
    <Fact>
    Public Sub Import_into_all_matching_items()
        NewDepot("Misc J36a", "M36A1", "M36A2")
        ImportFile("M36A1;12;2026-01-15", "M36A2;7;2026-01-15", "M36A1;x1;2026-01-16", "M36A1;13;2026-01-17")
        Click(UI(Function() Start().BarButtonItem29))
        WaitFor(Function() LogText().Contains("[&Quote]: x1"), "parse failure logged")
        WaitFor(Function() CInt(Sql("SELECT SUM(Quote) FROM Hist WHERE ID=" & ItemID("M36A1"))) = 25, "the line after it imported")
        Assert.Equal(7, CInt(Sql("SELECT Quote FROM Hist WHERE ID=" & ItemID("M36A2"))))
    End Sub

    ' Mode 0: every line goes to the item selected in the grid, whatever its WKN.
    <Fact>
    Public Sub Import_into_the_selected_item()
        ShowDepot(NewDepot("Misc J36b", "M36B1"))
        ImportFile("OTHER;21;2026-02-02", "OTHER;22;2026-02-03")
        Click(UI(Function() Start().BarButtonItem28))
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & ItemID("M36B1"))) = 2, "two quotes")
    End Sub

    ' Mode 2: a new portfolio "Import"; lines of one WKN make one new item with all their quotes.
    <Fact>
    Public Sub Import_as_new_portfolio_makes_one_item_per_code()
        ImportFile("M36C1;5;2026-03-02", "M36C1;6;2026-03-03", "M36C2;9;2026-03-02")
        Click(UI(Function() Start().BarButtonItem46))
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Hist INNER JOIN Items ON Items.ID=Hist.ID WHERE WKN='M36C2'")) = 1, "import done")
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Items WHERE WKN='M36C1'")))
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & ItemID("M36C1"))))
        Assert.Equal("Import", CStr(Sql("SELECT DepotName FROM Depots INNER JOIN Items ON Items.DepotID=Depots.DepotID WHERE WKN='M36C1'")))
    End Sub

    ' Header, the last quote of each day of the period (no intraday), footer.
    <Fact>
    Public Sub Export_quotes_of_the_period()
        Dim id = NewDepot("Misc J37", "M37A1")
        For Each v In {"1,'2026-04-01 10:00:00'", "2,'2026-04-01 15:00:00'", "3,'2026-04-02 10:00:00'", "4,'2026-05-20 10:00:00'"}
            Sql("INSERT Hist (ID,Quote,QuoteDate) VALUES (" & ItemID("M37A1") & "," & v & ")")
        Next
        UI(Sub() Start().Fill_Tables())
        ShowDepot(id)
        Dim f = Tmp & "export.txt"
        UI(Sub()
               Config.exporttype = 0 : Config.exportfile1 = f : Config.exportformat_quicken = "[&WKN];[&Quote]"
               Config.exportheader_quicken = "H" : Config.exportfooter_quicken = "F" : Config.exportlaunch_quicken = 0
               Config.exportall = True : Config.exportintraday = 0 : Config.exportseparate = 0 : Config.exportoverwrite = -1
               Config.exportFrom = #4/1/2026# : Config.exportTo = #4/30/2026#
           End Sub)
        Click(UI(Function() Start().BarButtonItem25))
        WaitFor(Function() File.Exists(f) AndAlso File.ReadAllText(f).Contains("F"), "export file")
        Assert.Equal({"H", "M37A1;2", "M37A1;3", "F"}, File.ReadAllLines(f))
    End Sub

    ' One line per quote source in the servers.txt layout (7 fields, 11 groups of 6, "__").
    <Fact>
    Public Sub Export_quote_sources()
        Sql("INSERT Servers (ZID, Name, URL, String1) VALUES (9038, 'Misc J38', 'https://q.example/[&wkn]', 'Kurs')")
        UI(Sub() Start().Fill_Tables())
        Dim f = Tmp & "server.txt"
        Click(UI(Function() Start().BarButtonItem34))
        FileDialog(f)
        WaitFor(Function() File.Exists(f) AndAlso LogText().Contains(q(323)), "export")
        Dim l = File.ReadAllLines(f).Single(Function(x) x.StartsWith(":9038:"))
        Assert.StartsWith(":9038:Misc J38||https://q.example/[&wkn]||||.||,||0||0||Kurs||", l)
        Assert.EndsWith("||__", l)
        Assert.Equal(74, Split(l, "||").Length)
    End Sub

    ' The reports window opens from its menu item.
    <Fact>
    Public Sub Reports_window_opens()
        Click(UI(Function() Start().BarButtonItem53))
        Dim f = WaitForm(Of QC3x.report)()
        UI(Sub() f.Close())
    End Sub

    ' Manual: a backup file in the backup folder, and the date of the last backup.
    <Fact>
    Public Sub Backup_writes_a_bak_file()
        Dim d = Tmp & "bak1"
        Directory.CreateDirectory(d)
        UI(Sub() Config.Backup_Directory = d)
        Click(UI(Function() Start().BarButtonItem48))
        WaitFor(Function() Directory.GetFiles(d, "QC_*.bak").Length = 1, "backup file")
        Assert.True(UI(Function() Config.Backup_Last) > Now.AddMinutes(-1))
    End Sub

    ' On start: weekly backups run once 7 days have passed, not before.
    <Fact>
    Public Sub Automatic_backup_follows_its_frequency()
        Dim d = Tmp & "bak2"
        Directory.CreateDirectory(d)
        UI(Sub()
               Config.Backup_Directory = d : Config.Backup_Frequency = 2
               Config.Backup_Last = Now.AddDays(-6) : Backup()
           End Sub)
        Assert.Empty(Directory.GetFiles(d))
        UI(Sub()
               Config.Backup_Last = Now.AddDays(-7) : Backup()
               Config.Backup_Frequency = 0
           End Sub)
        Assert.Single(Directory.GetFiles(d, "QC_*.bak"))
    End Sub

    ' A restore brings the database back to the backup (a portfolio made after it is gone).
    <Fact>
    Public Sub Restore_returns_to_the_backup()
        Dim d = Tmp & "bak3"
        Directory.CreateDirectory(d)
        UI(Sub()
               Config.Backup_Directory = d : QCbackup()
           End Sub)
        NewDepot("Misc J43")
        Click(UI(Function() Start().BarButtonItem49))
        FileDialog(Directory.GetFiles(d).Single())
        Answer("OK")
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Depots WHERE DepotName='Misc J43'")) = 0 AndAlso LogText().Contains(q(414)), "restore")
        WaitFor(Function() Start().QCDataSet.Depots.Select("DepotName='Misc J43'").Length = 0, "tables refilled")
    End Sub

    ' The language button switches English <-> German: captions, culture, QC.ini.
    <Fact>
    Public Sub Language_button_switches_the_language()
        Dim before = UI(Function() Start().BarSubItem1.Caption)
        ' The value chart's timer may tick while the switch lets events in: its colour routine skips
        ' a missing title under On Error Resume Next and leaves that error set. (An empty portfolio:
        ' the grid's cell style handler would clear it.)
        ShowDepot(NewDepot("Misc lang"))
        Click(UI(Function() Start().BarButtonItem7))
        Post(Sub() Start().set_chart2_colors(Start().ChartControl1))
        WaitFor(Function() Config.Language = 1 AndAlso Start().BarSubItem1.Caption = "Datei" AndAlso Not Splash(), "German")
        Assert.Contains("language=1", File.ReadAllText(file_Ini))
        Assert.Equal("de-DE", UI(Function() Threading.Thread.CurrentThread.CurrentCulture.Name))
        Assert.Equal("Dunkler Hintergrund", UI(Function() Start().CheckEdit3.Text))
        Click(UI(Function() Start().BarButtonItem7))
        WaitFor(Function() Config.Language = 0 AndAlso Start().BarSubItem1.Caption = before AndAlso Not Splash(), "English again")
    End Sub

    ' B1: the first-start language choice returns the language picked in the Language dialog.
    <Fact>
    Public Sub First_start_asks_for_the_language()
        Dim r As Integer = -1
        Post(Sub() r = Start().Ask_for_Language())
        Dim f = WaitForm(Of QC3x.Language)()
        UI(Sub()
               Assert.Equal({"English", "Deutsch"}, f.ComboBoxEdit1.Properties.Items.Cast(Of Object).Select(Function(x) CStr(x)).Take(2))
               f.ComboBoxEdit1.SelectedIndex = 1
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() r <> -1, "answer")
        Assert.Equal(1, r)
    End Sub

    ' B2/D2: load_Configfile reads back every value save_Configfile writes, and gives the
    ' defaults the start relies on when keys are missing.
    <Fact>
    Public Sub Settings_file_round_trip()
        Dim text = File.ReadAllText(file_Ini)
        UI(Sub()
               Dim keep = Config
               Try
                   File.WriteAllText(file_Ini, "QC Ini File" & vbLf)
                   load_Configfile()
                   Assert.Equal("<>", Config.exportname_quicken)
                   Assert.True(Config.Ticker_DisplayTime >= 1 AndAlso Config.WindowWidth > 0 AndAlso Config.Ticker_url.Length = TickerMax + 1)
                   Dim def As ValueType = Config, o As ValueType = Config, i = 0
                   Dim skip = {"Instance", "Diagram", "Chart_Benchmark", "Ticker", "Ticker_url", "Ticker_Color"}
                   Dim fields = GetType(Configtype).GetFields().Where(Function(x) Not skip.Contains(x.Name)).ToList()
                   For Each fi In fields
                       i += 1
                       Dim v = fi.GetValue(def)
                       Select Case True
                           Case TypeOf v Is String : v = "v" & i
                           Case TypeOf v Is Boolean : v = Not CBool(v)
                           Case TypeOf v Is Color : v = Color.FromArgb(-16777216 + i * 1001)
                           Case TypeOf v Is Date : v = New Date(2020, 1 + i Mod 12, 1 + i Mod 28, i Mod 24, i Mod 60, 7)
                           Case TypeOf v Is Double : v = CDbl(v) + 1.5
                           Case Else : v = Convert.ChangeType((CLng(v) + 1) Mod 200, fi.FieldType)
                       End Select
                       fi.SetValue(o, v)
                   Next
                   Config = CType(o, Configtype)
                   Config.Language = 0
                   Config.Ticker_url(4) = "https://x.example/?a=1&b=2"
                   Config.Ticker_Color(2) = Color.FromArgb(-123456)
                   Dim want = Config
                   save_Configfile()
                   load_Configfile()
                   For Each fi In fields
                       Dim a = fi.GetValue(want), b = fi.GetValue(Config)
                       If TypeOf a Is Color Then a = CType(a, Color).ToArgb() : b = CType(b, Color).ToArgb()
                       If TypeOf a Is Date AndAlso CDate(b).Date = Date.MinValue Then a = CDate(a).TimeOfDay : b = CDate(b).TimeOfDay
                       Assert.True(Equals(a, b), String.Format("{0}: {1} <> {2}", fi.Name, a, b))
                   Next
                   Assert.Equal(want.Ticker_url(4), Config.Ticker_url(4))
                   Assert.Equal(-123456, Config.Ticker_Color(2).ToArgb())
               Finally
                   Config = keep
                   File.WriteAllText(file_Ini, text)
               End Try
           End Sub)
    End Sub

    ' Runs body on the settings window opened from its menu item (on its Database tab), then closes it.
    Private Sub InSettings(body As Action(Of Configform))
        Click(UI(Function() Start().BarButtonItem20))
        Dim f = WaitForm(Of Configform)()
        Try
            UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage21)
            body(f)
        Finally
            UI(Sub() f.Close())
        End Try
    End Sub

    ' The settings window opens from its menu item and shows the current settings.
    <Fact>
    Public Sub Settings_window_opens()
        InSettings(Sub(f) Assert.Equal(UI(Function() Config.Sparkdays), UI(Function() CInt(f.SpinEdit16.EditValue))))
    End Sub

    ' Reset settings ends the program (Application.Exit), so only its cancelled confirmation
    ' runs here: the settings file stays and no copy is made.
    <Fact>
    Public Sub Reset_settings_cancelled_keeps_the_file()
        Dim n = Directory.GetFiles(Data, "QC.ini*").Length
        InSettings(Sub(f)
                       Post(Sub() f.SimpleButton11.PerformClick())
                       Answer("Cancel")
                   End Sub)
        Assert.Equal(n, Directory.GetFiles(Data, "QC.ini*").Length)
    End Sub

    ' Importing a QCI file also ends the program, so only the cancelled confirmation runs:
    ' QC.ini stays as it is.
    <Fact>
    Public Sub Import_QCI_cancelled_keeps_the_file()
        Dim qci = Tmp & "other.ini"
        File.WriteAllText(qci, "QC Ini File" & vbLf)
        InSettings(Sub(f)
                       Post(Sub() f.SimpleButton13.PerformClick())
                       FileDialog(qci)
                       Answer("Cancel")
                   End Sub)
        Assert.Contains("[Download]", File.ReadAllText(file_Ini))
    End Sub

    ' The manual the Help menu opens lies next to the program.
    <Fact>
    Public Sub Manual_lies_next_to_the_program()
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "QuoteCompilerManual_deu.pdf")))
    End Sub

    ' The update dialog shows the version in version.txt and offers the download when newer.
    <Fact>
    Public Sub Update_dialog_shows_the_available_version()
        Serve("https://updates-primary.example/version.txt", "99.1.2" & vbLf)
        Click(UI(Function() Start().BarButtonItem52))
        Dim f = WaitForm(Of QC3x.Update1)()
        Try
            WaitFor(Function() f.LabelControl2.Text.Contains("99.1.2"), "version read")
            Assert.True(UI(Function() f.SimpleButton1.Visible))
        Finally
            UI(Sub() f.SimpleButton2.PerformClick())
        End Try
    End Sub

    ' Closing the main window saves its size to QC.ini and the layouts (the close is cancelled here).
    <Fact>
    Public Sub Closing_saves_window_and_layouts()
        File.Delete(file_Layout)
        Dim stay As FormClosingEventHandler = Sub(s, e) e.Cancel = True
        UI(Sub()
               AddHandler Start().FormClosing, stay
               Start().Width -= 3
               Start().Close()
               RemoveHandler Start().FormClosing, stay
           End Sub)
        Assert.Contains("windowwidth=" & UI(Function() Start().Width), File.ReadAllText(file_Ini))
        Assert.True(File.Exists(file_Layout) AndAlso File.Exists(file_LayoutPanels))
        Assert.True(UI(Function() Start().Visible))
    End Sub

    ' The status bar counts the rows of the portfolio shown.
    <Fact>
    Public Sub Status_bar_counts_the_items()
        ShowDepot(NewDepot("Misc J55", "M55A1", "M55A2"))
        Assert.Equal(q(12) & "2 [2]", UI(Function() Start().BarStaticItem11.Caption))
    End Sub

    ' D3: log lines go to QC.log and the status bar.
    <Fact>
    Public Sub Log_writes_file_and_status_bar()
        UI(Sub() LogErr("misc log test"))
        Assert.Contains("- ERR - misc log test", LogText())
        Assert.Contains("misc log test", UI(Function() CStr(Start().BarEditItem2.EditValue)))
    End Sub

    ' D5: List_DBs logs the database's files from master.
    <Fact>
    Public Sub List_DBs_logs_the_database_files()
        UI(Sub() List_DBs())
        Assert.Contains("DB: QC, Status: ONLINE, File: ", LogText())
    End Sub
End Class
