' Runs the main form's start-up sequence: it sets file paths, opens the log, records a line of
' system details, and reads the language file to size the text table q. It then fixes the grid
' column order, builds the database connection string, checks or creates the database file, and
' wires up grid summaries, lookup tables, timers, charts and panel layouts. The splash screen's
' progress bar moves from 1 to 10 as these stages finish, and the splash is disposed near the end.
' Fields declared outside this method, such as Config, q and the file paths, are set early and
' read by later stages, so the order of steps matters. A missing language file ends the
' application, while failures in system-info logging or layout restore are only logged.
Imports QC3x.Module1
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs once when the form loads. Every later step depends on earlier ones, because later
    ''' stages read the paths, Config and q that earlier stages prepare.
    ''' </summary>
    Private Sub Start_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The two default grid layouts and the language file come from the program folder, while
        ' the temp, log and instance files below go to the user's local application data folder.
        file_Layout1 = Application.StartupPath + "\Layout1.xml"
        file_Layout2 = Application.StartupPath + "\Layout2.xml"
        file_Lng = Application.StartupPath + "\QC.lng"
        ' Lng_Counter is a Short, so entry numbers in the language file must fit in -32768..32767
        ' or the conversion in the loop below throws.
        Dim Counter As Integer, Lng_Counter As Short
        Dim tmp_Zeile As String
        Dim tmp_text As String
        Dim FileNr As Integer

        Dim s As Short
        ' Puts Bar2 on dock row 1 and Bar4 on row 2, so the two toolbars stack in a fixed order.
        Bar2.DockRow = 1
        Bar4.DockRow = 2
        ' Creates one label per slot of TickerLabel. Each label is added to the form, made bold
        ' and clickable through Ticker_Click, and parked at -3000,-3000 so nothing shows until the
        ' ticker positions it.
        For Counter = 0 To TickerLabel.GetUpperBound(0)
            TickerLabel(Counter) = New DevExpress.XtraEditors.LabelControl
            Controls.Add(TickerLabel(Counter))
            TickerLabel(Counter).BackColor = Label2.BackColor
            TickerLabel(Counter).AutoSize = True
            ' On the first pass TickerLabel(0) is the label just created, so every label takes the
            ' family and size of label 0's default font and only the style changes to bold.
            TickerLabel(Counter).Appearance.Font = New Font(TickerLabel(0).Appearance.Font.FontFamily, TickerLabel(0).Appearance.Font.Size, FontStyle.Bold)
            TickerLabel(Counter).Cursor = Cursors.Hand
            TickerLabel(Counter).Left = -3000
            TickerLabel(Counter).Top = -3000
            AddHandler TickerLabel(Counter).Click, AddressOf Ticker_Click
        Next Counter
        Stopp = False
        ' The second button (index 1) of this button editor starts out disabled and hidden.
        Me.RepositoryItemButtonEdit1.Buttons.Item(1).Enabled = False
        Me.RepositoryItemButtonEdit1.Buttons.Item(1).Visible = False

        ' The splash progress runs up to a maximum of 10. Each later stage raises EditValue and
        ' sets a localized status text.
        SplashScreen1.Show()
        ' Disables the Windows Forms check that throws InvalidOperationException when a control is
        ' accessed from a thread other than the one that created it.
        CheckForIllegalCrossThreadCalls = False 'cross thread firewall off!
        SplashScreen1.Prog.Properties.Maximum = 10
        SplashScreen1.Prog.EditValue = 1
        SplashScreen1.Status.Text = "Starting..."
        file_Tmp = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\QCtmp.txt"
        file_Log = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\QC.log"
        file_instance = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\QC.instance"
        ' The log has to be open before the first Log call below.
        OpenLog()
        Log(" ")
        Log("------------------------------------ starting up ------------------------------------")
        Log(" ")
        ' Cleared first so that a blank value after GetLocalDBInstances means no instance was
        ' reported, which is the case the check below logs.
        SQL_Instances = ""
        GetLocalDBInstances()
        If SQL_Instances = "" Then
            Log("No SQL-Instance found. Either first installation or SQL LocalDB  not available.")
        Else
            Log("SQL-Instances: " & SQL_Instances)
        End If
        ' Builds a one-line system summary for the log. Any exception here, for example from the
        ' management query, is logged and start-up continues.
        Try
            'lets check CPU info 1st
            Dim tmp_Zeile2 As String = ""
            Dim tmp_Zeile3 As String = ""
            Dim objMOS As New System.Management.ManagementObject
            Dim objManagementObject As System.Management.ManagementObject
            Dim objMOC As New System.Management.ManagementClass("Win32_Processor")


            Dim tmp_OSinfo As String
            tmp_OSinfo = My.Computer.Info.OSFullName.ToString
            ' Shortens the OS name, so "Microsoft Windows 10 Pro" becomes "MS Win 10 Pro", and
            ' then appends the bitness.
            tmp_OSinfo = Replace(tmp_OSinfo, "Microsoft", "MS")
            tmp_OSinfo = Replace(tmp_OSinfo, "Windows", "Win")
            If Environment.Is64BitOperatingSystem = True Then
                tmp_OSinfo = tmp_OSinfo + " (64-bit)"
            Else
                tmp_OSinfo = tmp_OSinfo + " (32-bit)"
            End If

            ' With several processors, each pass overwrites both values, so the last instance
            ' returned is the one logged. MaxClockSpeed is in MHz, and Str adds a leading space
            ' for non-negative numbers.
            For Each objManagementObject In objMOC.GetInstances
                tmp_Zeile2 = Str(Convert.ToInt32(objManagementObject.GetPropertyValue("MaxClockSpeed")))
                tmp_Zeile3 = Trim(objManagementObject.GetPropertyValue("Name").ToString)
            Next

            ' The finished line reads "name version, CPU name, clock, memory, WxH, OS (bits)".
            tmp_Zeile = My.Application.Info.AssemblyName & " " & Application.ProductVersion

            tmp_Zeile = tmp_Zeile & ", " & tmp_Zeile3
            tmp_Zeile = tmp_Zeile & ", " & tmp_Zeile2
            ' Total physical memory is given in MiB and truncated: 17179869184 bytes / 1024 / 1024
            ' gives 16384.
            tmp_Zeile = tmp_Zeile & ", " & Int(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString
            tmp_Zeile = tmp_Zeile & ", " & My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
            tmp_Zeile = tmp_Zeile & ", " & tmp_OSinfo

            Log(tmp_Zeile)

        Catch ex As Exception
            LogExc(ex)
        End Try
        ' The language file is read with the legacy VB file functions through a free file number.
        ' It has to be read before q can be sized.
        FileNr = FreeFile()
        Try
            FileOpen(FileNr, file_Lng, OpenMode.Input)
        Catch ex As Exception
            LogExc(ex)
            XtraMessageBox.Show(ex.Message + ". Can not load language file : " & file_Lng & " , Terminating...", "QuoteCompiler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Application.DoEvents()
            Application.DoEvents()
            End
        End Try
        ' The first line is the header. Its '#'-separated fields are counted through UBound, so a
        ' header with two fields gives s = 1.
        tmp_text = LineInput(FileNr)
        s = UBound(Split(tmp_text, "#"))
        ' A negative bound is treated as an unreadable file and ends the program.
        If s < 0 Then
            XtraMessageBox.Show(" Can not load language file : " & file_Lng & " , Terminating...", "QuoteCompiler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If
        ' A header with more than two fields only raises a warning, and loading continues.
        If s > 1 Then XtraMessageBox.Show("Wrong number of Languages in qc.lng." & vbNewLine & "Please contact the developer if you want to add a further language to QuoteCompiler.", "QuoteCompiler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ' Each remaining line that is not blank and does not start with an apostrophe is an entry,
        ' and its field before the first '#' is its number. Every entry overwrites Lng_Counter, so
        ' the last entry's number decides the size. A non-numeric leading field throws here.
        Do Until EOF(FileNr)
            tmp_text = LineInput(FileNr)
            If Trim(tmp_text) <> "" And Mid(Trim(tmp_text), 1, 1) <> "'" Then Lng_Counter = Split(tmp_text, "#")(0)
        Loop
        ' q gets indexes 0 to Lng_Counter, so a last entry numbered 812 gives 813 slots. The last
        ' entry therefore has to carry the highest number used.
        ReDim q(Lng_Counter)
        FileClose(FileNr)

        ' These absolute indexes fix each main-grid column's position. The loop further down
        ' copies them to VisibleIndex, so they also set the on-screen order before a saved layout
        ' is restored.
        colDepotID.AbsoluteIndex = 0
        colID.AbsoluteIndex = 1
        colItem.AbsoluteIndex = 2
        colWKN.AbsoluteIndex = 3
        colISIN.AbsoluteIndex = 4
        colTICKER.AbsoluteIndex = 5
        colQuote.AbsoluteIndex = 6
        colQuoteDate.AbsoluteIndex = 7
        colLast.AbsoluteIndex = 8
        colLastx.AbsoluteIndex = 9
        colCurID.AbsoluteIndex = 10
        colCurRate.AbsoluteIndex = 11
        colIntraday.AbsoluteIndex = 12
        colIntradayPro.AbsoluteIndex = 13
        colPlusminus.AbsoluteIndex = 14
        colPlusminusPro.AbsoluteIndex = 15
        colUpdated.AbsoluteIndex = 16
        colVolume.AbsoluteIndex = 17
        colOpen1.AbsoluteIndex = 18
        colClose1.AbsoluteIndex = 19
        colLow.AbsoluteIndex = 20
        colHigh.AbsoluteIndex = 21
        colW52Low.AbsoluteIndex = 22
        colW52High.AbsoluteIndex = 23
        colMin.AbsoluteIndex = 24
        colMax.AbsoluteIndex = 25
        colVolatility.AbsoluteIndex = 26
        colSL.AbsoluteIndex = 27
        colSB.AbsoluteIndex = 28
        colQuantity.AbsoluteIndex = 29
        colPaid.AbsoluteIndex = 30
        colInvest.AbsoluteIndex = 31
        colInvestX.AbsoluteIndex = 32
        colValue.AbsoluteIndex = 33
        colValueX.AbsoluteIndex = 34
        colDividends.AbsoluteIndex = 35
        colDividendsX.AbsoluteIndex = 36
        colFees.AbsoluteIndex = 37
        colFeesX.AbsoluteIndex = 38
        colTaxes.AbsoluteIndex = 39
        colTaxesX.AbsoluteIndex = 40
        colChangeId.AbsoluteIndex = 41
        colChange.AbsoluteIndex = 42
        colGain.AbsoluteIndex = 43
        colGainPro.AbsoluteIndex = 44
        colAPR.AbsoluteIndex = 45
        colShare.AbsoluteIndex = 46
        colServerID.AbsoluteIndex = 47
        colComments.AbsoluteIndex = 48
        colStatus.AbsoluteIndex = 49
        colHide.AbsoluteIndex = 50
        colExcludeFromExport.AbsoluteIndex = 51
        colSkip.AbsoluteIndex = 52
        colStockExchange.AbsoluteIndex = 53
        colCategoryTypeID.AbsoluteIndex = 54
        colCategoryRegionID.AbsoluteIndex = 55
        colCategorySectorID.AbsoluteIndex = 56
        colCategoryCustomID.AbsoluteIndex = 57
        colLink.AbsoluteIndex = 58
        colLink2.AbsoluteIndex = 59
        colDocs1.AbsoluteIndex = 60
        colTaxes.AbsoluteIndex = 61
        colTaxesX.AbsoluteIndex = 62
        colIV.AbsoluteIndex = 63
        colST.AbsoluteIndex = 64
        colTrend.AbsoluteIndex = 65
        colDiv.AbsoluteIndex = 66
        colDivYield.AbsoluteIndex = 67

        ' When the environment variable QC_SQLSERVER is set, it replaces the default LocalDB
        ' instance. If with two arguments returns the first one unless it is Nothing.
        Instance = If(Environment.GetEnvironmentVariable("QC_SQLSERVER"), "(LocalDB)\MSSQLLocalDB")
        ' Get_FilePath has to run before the connection string is built, because file_DB and DB
        ' are used in it.
        Get_FilePath()
        connectionString = SqlLogin("Data Source=" & Instance & ";AttachDbFilename=" & file_DB & ";Database=" & DB & "; Integrated Security=True;Connect Timeout=90;User Instance=False")

        Log("Application path: " & Application.StartupPath & "\")
        ' Only on a first run, with no ini file yet, is the user asked for a language. Any
        ' negative answer is clamped to 0.
        If Not System.IO.File.Exists(file_Ini) Then Config.Language = Math.Max(0, Ask_for_Language())
        ' Localized text from q is used from here on, so the language-dependent defaults below can
        ' only be filled after this call.
        Set_Language()
        Log("Language set.")

        ' "<>" in a Config name marks an unset value. Each one is replaced by its localized
        ' default and the config is saved right away, so up to eight saves can happen here. Import
        ' and export names share q(208) to q(211).
        If Config.exportname_quicken = "<>" Then
            Config.exportname_quicken = q(208)
            save_Configfile()
        End If
        If (Config.exportname_custom1 = "<>") Then
            Config.exportname_custom1 = q(209)
            save_Configfile()
        End If

        If Config.exportname_custom2 = "<>" Then
            Config.exportname_custom2 = q(210)
            save_Configfile()
        End If
        If (Config.exportname_custom3 = "<>") Then
            Config.exportname_custom3 = q(211)
            save_Configfile()
        End If
        If Config.importname_quicken = "<>" Then
            Config.importname_quicken = q(208)
            save_Configfile()
        End If
        If (Config.importname_custom1 = "<>") Then
            Config.importname_custom1 = q(209)
            save_Configfile()
        End If
        If (Config.importname_custom2 = "<>") Then
            Config.importname_custom2 = q(210)
            save_Configfile()
        End If
        If (Config.importname_custom3 = "<>") Then
            Config.importname_custom3 = q(211)
            save_Configfile()
        End If

        ' DLversion starts out one year before the current time.
        DLversion = DateAdd(DateInterval.Year, -1, Now)

        DefaultLookAndFeel1.LookAndFeel.SkinName = Config.Skin
        ' An existing database file goes through DBok; otherwise CreateDB_File creates a new one.
        If System.IO.File.Exists(file_DB) Then DBok() Else CreateDB_File()


        'load and initialize DB
        SplashScreen1.Prog.EditValue = 2
        ' In this sequence Backup runs after the database file is known to exist and before
        ' ALTERDB.
        SplashScreen1.Status.Text = q(408)
        Backup()

        MeText()

        SplashScreen1.Prog.EditValue = 3
        SplashScreen1.Status.Text = q(443)

        ALTERDB()
        ' An existing layout folder only gets whichever of Watchlist.xml and Depot.xml is missing.
        ' A new folder gets both, plus Custom.xml when file_LayoutCustom exists, so Custom.xml is
        ' copied only when the folder is created.
        If System.IO.Directory.Exists(path_Layouts) Then
            If Not System.IO.File.Exists(path_Layouts & "Watchlist.xml") Then
                FileCopy(file_Layout1, path_Layouts & "Watchlist.xml")
            End If
            If Not System.IO.File.Exists(path_Layouts & "Depot.xml") Then
                FileCopy(file_Layout2, path_Layouts & "Depot.xml")
            End If
        Else
            System.IO.Directory.CreateDirectory(path_Layouts)
            FileCopy(file_Layout1, path_Layouts & "Watchlist.xml")
            FileCopy(file_Layout2, path_Layouts & "Depot.xml")
            If System.IO.File.Exists(file_LayoutCustom) Then
                FileCopy(file_LayoutCustom, path_Layouts & "Custom.xml")
            End If
        End If

        SplashScreen1.Prog.EditValue = 4
        SplashScreen1.Status.Text = q(444)

        'parse depot data
        Dim d0 As Date = Now
        ' Resets every main-grid column to its absolute position and makes it read-only. A few
        ' columns are then made editable or hidden below.
        For Counter = 0 To Me.GridView1.Columns.Count - 1
            Me.GridView1.Columns(Counter).VisibleIndex = Me.GridView1.Columns(Counter).AbsoluteIndex
            Me.GridView1.Columns(Counter).OptionsColumn.AllowEdit = False

        Next
        ' Both link columns take the item column's visible position, which moves the item column
        ' one place to the right. colLink2 is then hidden but stays editable.
        colLink.VisibleIndex = colItem.VisibleIndex
        colLink2.VisibleIndex = colItem.VisibleIndex
        colLink2.Visible = False
        colLink.OptionsColumn.AllowEdit = True
        colLink2.OptionsColumn.AllowEdit = True
        colDocs1.Visible = False
        colDocs1.OptionsColumn.AllowEdit = True

        colTaxes.Visible = False
        colTaxesX.Visible = False

        colIV.Visible = False
        colST.Visible = False
        ' colTrend takes the volatility column's position.
        colTrend.VisibleIndex = colVolatility.VisibleIndex


        ' Prog is registered in the bar manager's repository before it becomes BarEditItem1's
        ' editor. It shows a percentage, formatted a few lines below as "{0:0} %".
        BarManager1.RepositoryItems.Add(Prog)
        BarEditItem1.Edit = Prog
        Prog.PercentView = True
        Prog.ShowTitle = True


        ' The depot selector lists Depots by DepotName and stores DepotID. Null input is refused,
        ' and the hidden text editor means a value can only be picked from the popup.
        DepotLookUpEdit.DataSource = QCDataSet.Depots
        DepotLookUpEdit.DisplayMember = "DepotName"
        DepotLookUpEdit.ValueMember = "DepotID"
        DepotLookUpEdit.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        DepotLookUpEdit.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        DepotLookUpEdit.ShowPopupShadow = True

        ' The dock layout is saved as the default before any saved layout is restored. This way
        ' file_LayoutPanels_Default holds the designer layout, which is restored further down when
        ' DockNewsPanel or DockValuePanel is set.
        Call DockManager1.SaveLayoutToXml(file_LayoutPanels_Default)

        Quote_Decimal_Main(Config.Quote_Decimal_Main)

        Prog.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Prog.DisplayFormat.FormatString = "{0:0} %"
        XtraTabControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 6.8!, System.Drawing.FontStyle.Bold)

        'load latest grouplayout
        Format_Gridview1()
        ' set_Showhidden is applied here and again after the grid layout is restored, because a
        ' restore replaces column settings.
        set_Showhidden()

        'set some GroupSummary for Main grid
        Dim GridGroupSummaryItem1 As New DevExpress.XtraGrid.GridGroupSummaryItem
        ' Each group row gets an item count and sums of the money columns, each shown in its own
        ' column's group footer.
        GridGroupSummaryItem1.FieldName = colItem.FieldName
        GridGroupSummaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridGroupSummaryItem1.DisplayFormat = "{0:n0}"
        GridGroupSummaryItem1.ShowInGroupColumnFooter = colItem
        GridView1.GroupSummary.Add(GridGroupSummaryItem1)

        Dim GridGroupSummaryItem2 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem2.FieldName = "Value"
        GridGroupSummaryItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem2.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem2.ShowInGroupColumnFooter = GridView1.Columns("Value")
        GridView1.GroupSummary.Add(GridGroupSummaryItem2)

        Dim GridGroupSummaryItem3 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem3.FieldName = "Invest"
        GridGroupSummaryItem3.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem3.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem3.ShowInGroupColumnFooter = GridView1.Columns("Invest")
        GridView1.GroupSummary.Add(GridGroupSummaryItem3)

        Dim GridGroupSummaryItem4 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem4.FieldName = "Change"
        GridGroupSummaryItem4.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem4.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem4.ShowInGroupColumnFooter = GridView1.Columns("Change")
        GridView1.GroupSummary.Add(GridGroupSummaryItem4)

        Dim GridGroupSummaryItem5 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem5.FieldName = "ChangeId"
        GridGroupSummaryItem5.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem5.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem5.ShowInGroupColumnFooter = GridView1.Columns("ChangeId")
        GridView1.GroupSummary.Add(GridGroupSummaryItem5)

        Dim GridGroupSummaryItem6 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem6.FieldName = "Fees"
        GridGroupSummaryItem6.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem6.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem6.ShowInGroupColumnFooter = GridView1.Columns("Fees")
        GridView1.GroupSummary.Add(GridGroupSummaryItem6)

        Dim GridGroupSummaryItem7 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem7.FieldName = "Dividends"
        GridGroupSummaryItem7.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem7.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem7.ShowInGroupColumnFooter = GridView1.Columns("Dividends")
        GridView1.GroupSummary.Add(GridGroupSummaryItem7)

        Dim GridGroupSummaryItem8 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem8.FieldName = "Gain"
        GridGroupSummaryItem8.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem8.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem8.ShowInGroupColumnFooter = GridView1.Columns("Gain")
        GridView1.GroupSummary.Add(GridGroupSummaryItem8)

        Dim GridGroupSummaryItem9 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem9.FieldName = colGainPro.FieldName
        ' With the Custom summary type the grid does not compute this value itself. It raises its
        ' custom summary event, where the group's gain percentage has to be calculated.
        GridGroupSummaryItem9.SummaryType = DevExpress.Data.SummaryItemType.Custom
        GridGroupSummaryItem9.DisplayFormat = "{0:0.00} %"
        GridGroupSummaryItem9.ShowInGroupColumnFooter = colGainPro
        GridView1.GroupSummary.Add(GridGroupSummaryItem9)

        Dim GridGroupSummaryItem10 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem10.FieldName = colShare.FieldName
        GridGroupSummaryItem10.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem10.DisplayFormat = "{0:0.00} %"
        GridGroupSummaryItem10.ShowInGroupColumnFooter = colShare
        GridView1.GroupSummary.Add(GridGroupSummaryItem10)
        ' Total summaries are recalculated automatically when a cell value changes.
        GridView1.OptionsBehavior.AutoUpdateTotalSummary = True

        Dim GridGroupSummaryItem11 As New DevExpress.XtraGrid.GridGroupSummaryItem
        GridGroupSummaryItem11.FieldName = "Taxes"
        GridGroupSummaryItem11.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridGroupSummaryItem11.DisplayFormat = "{0:n2}"
        GridGroupSummaryItem11.ShowInGroupColumnFooter = GridView1.Columns("Taxes")
        GridView1.GroupSummary.Add(GridGroupSummaryItem11)

        SplashScreen1.Prog.EditValue = 5
        SplashScreen1.Status.Text = q(445)

        Define_Palettes(ChartControl2)
        Define_Palettes(Chart.ChartControl1)

        Check_Servers()

        SplashScreen1.Prog.EditValue = 6
        SplashScreen1.Status.Text = q(446)

        BarCheckItem2.Checked = Config.Chart_Benchmark

        ' DoEvents lets pending messages, such as the splash screen's repaint, be processed around
        ' Fill_Tables.
        My.Application.DoEvents()
        Fill_Tables()
        SplashScreen1.Status.Text = q(568)
        SplashScreen1.Prog.EditValue = 7
        My.Application.DoEvents()

        ' Both branches clear the existing conditions and rules first, so rules never pile up.
        ' Config.FGcolor_on picks ExtraConditions, otherwise Conditions is used.
        If Config.FGcolor_on Then
            GridView1.FormatConditions.Clear()
            GridView1.FormatRules.Clear()
            ExtraConditions()
        Else
            GridView1.FormatConditions.Clear()
            GridView1.FormatRules.Clear()
            Conditions()
        End If
        GridView1.OptionsFilter.AllowFilterEditor = True
        GridView1.OptionsFilter.UseNewCustomFilterDialog = True

        DevExpress.XtraEditors.WindowsFormsSettings.UseAdvancedFilterEditorControl = DevExpress.Utils.DefaultBoolean.True

        ' A saved user layout takes precedence; otherwise the shipped Layout2.xml is used. A
        ' failed restore is only logged, which leaves the grid as configured above.
        Try
            If System.IO.File.Exists(file_Layout) Then
                GridView1.RestoreLayoutFromXml(file_Layout)
            Else
                GridView1.RestoreLayoutFromXml(file_Layout2)
            End If
        Catch ex As Exception
            LogExc(ex)
        End Try
        set_Showhidden()
        ResizeForm()
        BarButtonItem26.Down = Config.ShowHidden
        ItemCount()
        ' Timer1 (every 2 s), Timer4 (every 0.6 s) and Timer5 (every 6 s) start running now.
        ' Timer2 (60 s) and Timer6 (0.6 s) get their intervals but stay off here.
        Timer1.Enabled = True 'depot timer
        Timer1.Interval = 2000
        Timer2.Interval = 60000 'extern news timer. check for new RSS feeds
        Timer2.Enabled = False
        Timer4.Interval = 600
        Timer4.Enabled = True

        Timer6.Interval = 600
        Timer6.Enabled = False
        Timer5.Interval = 6000
        Timer5.Enabled = True
        Module1.Counter = 0
        TickerLoad = 0

        ' The ticker starts at type 0, with its first label just past the form's right edge at
        ' Width + 10 and iT at Width - 10.
        TickerType = 0
        iT = Width - 10
        TickerLabel(0).Left = Width + 10
        If Config.AutoUpdate Then
            AutoUpdate_On()
        End If

        ' ExpandAllGroups opens the current groups once, and AutoExpandAllGroups keeps new groups
        ' expanded when the grouping changes later.
        GridView1.RefreshData()
        GridView1.ExpandAllGroups()
        GridView1.OptionsBehavior.AutoExpandAllGroups = True

        If Config.AutoSize Then GridView1.BestFitColumns()

        'define border-width of additional link column
        colLink.Width = 15
        colLink2.Width = 15

        ' Stock exchange lookup: Nr -1 shows the localized q(669), and Nr 0 to 21 show fixed
        ' names. Nr is Int16, so values must stay within the Short range.
        TypeTable1.Columns.Add("Nr", Type.GetType("System.Int16"))
        TypeTable1.Columns.Add("Name")

        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = -1
        typeRow1.Item(1) = q(669)
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 0
        typeRow1.Item(1) = "Xetra[6]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 1
        typeRow1.Item(1) = "Frankfurt[1]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 2
        typeRow1.Item(1) = "Stuttgart[5]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 3
        typeRow1.Item(1) = "München[4]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 4
        typeRow1.Item(1) = "Düsseldorf[0]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 5
        typeRow1.Item(1) = "Berlin-Bremen[17]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 6
        typeRow1.Item(1) = "Index[85]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 7
        typeRow1.Item(1) = "Wien[6]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 8
        typeRow1.Item(1) = "Fonds[170]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 9
        typeRow1.Item(1) = "Währung[130]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 10
        typeRow1.Item(1) = "Frankfurt Zertifikate[39]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 11
        typeRow1.Item(1) = "ETFs[12]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 12
        typeRow1.Item(1) = "Bundesbank[34]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 13
        typeRow1.Item(1) = "EZB[48]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 14
        typeRow1.Item(1) = "Tradegate[131]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 15
        typeRow1.Item(1) = "Gettex[207]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 16
        typeRow1.Item(1) = "Quotrix[162]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 17
        typeRow1.Item(1) = "L&S[16]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 18
        typeRow1.Item(1) = "NYSE[21]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 19
        typeRow1.Item(1) = "AMEX[41]"
        TypeTable1.Rows.Add(typeRow1)
        typeRow1 = TypeTable1.NewRow()
        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 20
        typeRow1.Item(1) = "NASDAQ[40]"
        TypeTable1.Rows.Add(typeRow1)

        typeRow1 = TypeTable1.NewRow()
        typeRow1.Item(0) = 21
        typeRow1.Item(1) = "NASDAQ OTC[83]"
        TypeTable1.Rows.Add(typeRow1)
        ' This editor finds its data in TypeDS1 by the table name "StockExchangeTable". It shows
        ' Name and stores Nr.
        Dim RepositoryItemLookUpEdit7 = New RepositoryItemLookUpEdit
        RepositoryItemLookUpEdit7.DataSource = TypeDS1.Tables("StockExchangeTable")
        RepositoryItemLookUpEdit7.DisplayMember = "Name"
        RepositoryItemLookUpEdit7.ValueMember = "Nr"

        ' Second lookup: Nr 0 shows q(491), and Nr 1 to 3 show q(490) followed by the number, so
        ' Nr 2 shows q(490) + " 2".
        TypeTable2.Columns.Add("Nr", Type.GetType("System.Int32"))
        TypeTable2.Columns.Add("Name")
        typeRow1 = TypeTable2.NewRow()
        typeRow1.Item(0) = 0
        typeRow1.Item(1) = q(491)
        TypeTable2.Rows.Add(typeRow1)
        typeRow1 = TypeTable2.NewRow()
        typeRow1.Item(0) = 1
        typeRow1.Item(1) = q(490) + " 1"
        TypeTable2.Rows.Add(typeRow1)
        typeRow1 = TypeTable2.NewRow()
        typeRow1.Item(0) = 2
        typeRow1.Item(1) = q(490) + " 2"
        TypeTable2.Rows.Add(typeRow1)
        typeRow1 = TypeTable2.NewRow()
        typeRow1.Item(0) = 3
        typeRow1.Item(1) = q(490) + " 3"
        TypeTable2.Rows.Add(typeRow1)

        Dim RepositoryItemLookUpEdit4 = New RepositoryItemLookUpEdit
        RepositoryItemLookUpEdit4.DataSource = TypeDS1.Tables("HistSourceTable")
        RepositoryItemLookUpEdit4.DisplayMember = "Name"
        RepositoryItemLookUpEdit4.ValueMember = "Nr"
        ' GridView6 is editable as a view, but every column configured below is made non-editable
        ' and non-focusable, and column moving, filtering and grouping are turned off.
        GridView6.OptionsBehavior.Editable = True
        GridView6.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
        GridView6.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        colDocID.Visible = False
        colDocDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colDocID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colFileName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        colFileType.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        colName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

        colDocDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        colDocDate.DisplayFormat.FormatString = "d"
        GridView6.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        colDocID.OptionsColumn.AllowEdit = False
        colDocID.OptionsColumn.AllowFocus = False

        colName.OptionsColumn.AllowEdit = False
        colName.OptionsColumn.AllowFocus = False

        colFileType.OptionsColumn.AllowEdit = False
        colFileType.OptionsColumn.AllowFocus = False

        colFileName.OptionsColumn.AllowEdit = False
        colFileName.OptionsColumn.AllowFocus = False

        colDocDate.OptionsColumn.AllowEdit = False
        colDocDate.OptionsColumn.AllowFocus = False

        colFileType.OptionsColumn.AllowSize = False
        colFileType.OptionsColumn.FixedWidth = True
        ' The file type column is fixed at 22 pixels and cannot be resized by the user.
        colFileType.Width = 22

        ' Captions come from q, so Set_Language must already have run.
        colDocID.Caption = q(459)
        colDocDate.Caption = q(460)
        colFileType.Caption = q(461)
        colFileName.Caption = q(462)
        colName.Caption = q(463)

        GridView6.ActiveFilter.Clear()

        ' The ID column is hidden, and the file type column moves to position 1.
        GridView6.Columns.Item("ID").Visible = False
        GridView6.Columns.Item("FileType").VisibleIndex = 1
        GridView6.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GridView6.OptionsCustomization.AllowColumnMoving = False
        GridView6.OptionsCustomization.AllowFilter = False
        GridView6.OptionsCustomization.AllowGroup = False
        GridView6.OptionsView.ShowGroupPanel = False

        Item.Build_RepositoryImagecombobox(RepositoryItemImageComboBox1)
        RepositoryItemImageComboBox1.HotTrackItems = True
        RepositoryItemImageComboBox2.HotTrackItems = True
        GridView1.Focus()

        check_QCfetcher()


        ' GridView6 is filtered to rows whose ID equals the focused main-grid row's ID, so an ID
        ' of 5 gives the criteria [ID]='5'. A Nothing cell value becomes 0 when assigned to the
        ' Integer.
        Dim l As Integer
        l = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
        GridView6.ActiveFilter.Clear()
        GridView6.ActiveFilter.Add(
    GridView6.Columns("ID"),
    New DevExpress.XtraGrid.Columns.ColumnFilterInfo("[ID]='" & l & "'"))


        Init_Chart1()
        Init_Chart2()


        SplashScreen1.Status.Text = q(447)


        SplashScreen1.Prog.EditValue = 10
        My.Application.DoEvents()


        ' Window state and bounds come from Config before the dock layout is restored.
        Me.WindowState = Config.WindowState
        Me.Left = Config.WindowLeft
        Me.Top = Config.WindowTop
        Me.Width = Config.WindowWidth
        Me.Height = Config.WindowHeight
        Try
            ' The user's saved dock layout is restored only when neither DockNewsPanel nor
            ' DockValuePanel is set. If either one is set, the default captured earlier is
            ' restored instead. Failures are only logged.
            If (Not DockNewsPanel) And (Not DockValuePanel) Then
                If System.IO.File.Exists(file_LayoutPanels) Then
                    Call DockManager1.RestoreLayoutFromXml(file_LayoutPanels)
                End If
            Else
                If System.IO.File.Exists(file_LayoutPanels_Default) Then
                    Call DockManager1.RestoreLayoutFromXml(file_LayoutPanels_Default)
                End If
            End If
        Catch ex As Exception
            LogExc(ex)
        End Try


        ' Resets the bar progress editor to 0.
        Me.BarEditItem1.EditValue = 0

        My.Application.DoEvents()


        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        FilterTab()

        SplashScreen1.Status.Text = ""
        ' The splash screen is disposed only after every stage has reported. Nothing below touches
        ' it.
        SplashScreen1.Dispose()


        My.Application.DoEvents()


        ' The chart toggles mirror Config, except that the first toggle is the inverse of
        ' Chart_Linear.
        BarToggleSwitchItem1.Checked = Not Config.Chart_Linear
        BarToggleSwitchItem15.Checked = Config.Chart_AreaChart
        BarToggleSwitchItem4.Checked = Config.Chart_Legend
        BarToggleSwitchItem3.Checked = Config.Chart_MA5
        BarToggleSwitchItem5.Checked = Config.Chart_MA38
        BarToggleSwitchItem6.Checked = Config.Chart_MA90
        BarToggleSwitchItem7.Checked = Config.Chart_MA200
        BarToggleSwitchItem8.Checked = Config.Chart_Envelope
        BarToggleSwitchItem9.Checked = Config.Chart_BB
        BarToggleSwitchItem10.Checked = Config.Chart_MAchannel
        BarToggleSwitchItem11.Checked = Config.Chart_Trans
        BarToggleSwitchItem12.Checked = Config.Chart_Volume
        BarToggleSwitchItem13.Checked = Config.Chart_slsb
        BarToggleSwitchItem14.Checked = Config.Chart_ivst
        BarToggleSwitchItem16.Checked = Config.Chart_Workdaysonly
        BarToggleSwitchItem17.Checked = Config.Chart_Normalized
        BarEditItem3.EditValue = Config.Chart_Start
        BarEditItem7.EditValue = Config.Chart_End

        ' Chart_Type 0, 1 and 2 check items 3, 4 and 5. Any other value falls back to item 3, the
        ' same as 0.
        Select Case Config.Chart_Type
            Case 0
                BarCheckItem3.Checked = True
            Case 1
                BarCheckItem4.Checked = True
            Case 2
                BarCheckItem5.Checked = True
            Case Else
                BarCheckItem3.Checked = True
        End Select

        ' Timeframe 1 to 4 checks items 6 to 9. Any other value, including 0, checks item 10.
        Select Case Config.Chart_Timeframe
            Case 1
                BarCheckItem6.Checked = True
            Case 2
                BarCheckItem7.Checked = True
            Case 3
                BarCheckItem8.Checked = True
            Case 4
                BarCheckItem9.Checked = True
            Case Else
                BarCheckItem10.Checked = True
        End Select

        ' Benchmark type 0, 1 and 2 checks items 12, 13 and 14. Other values fall back to item 12.
        Select Case Config.Chart_BenchmarkType
            Case 0
                BarCheckItem12.Checked = True
            Case 1
                BarCheckItem13.Checked = True
            Case 2
                BarCheckItem14.Checked = True
            Case Else
                BarCheckItem12.Checked = True
        End Select

        ' Loaded is set only after every control is configured, just before the optional start-up
        ' updates run.
        Loaded = True

        ' Update_All takes precedence: Update_View runs only when onstart_updateall is off, so at
        ' most one of the two runs.
        If Config.onstart_updateview And (Not Config.onstart_updateall) Then Update_View()
        If Config.onstart_updateall Then Update_All()

        My.Application.DoEvents()
        Drawchartnow()

        'refresh RSS feed now and start auto refresh
        init_RSS_Timer(True)
        LayoutList()
        ' The version is logged again as the final start-up entry.
        Log("QuoteCompiler " + Application.ProductVersion)

    End Sub
End Class
End Namespace
