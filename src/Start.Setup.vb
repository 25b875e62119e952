' Sets up the main form: chart palettes, the news ticker timer, the portfolio grid's layout and
' formats, and the database connection. Set_Adapters builds the shared connectionString field and
' hands it to every table adapter. DBok also reads that field, so Set_Adapters has to run before
' DBok, or DBok opens a connection built from whatever connectionString held before.
' Define_Palettes refills the form's palette_dark and palette_light fields and registers both on a
' chart. Format_Gridview1 configures GridView1 and attaches a sparkline editor to its trend
' column.
Imports System.Data.SqlClient
Imports System.Deployment.Application
Imports System.Management
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Sparkline

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds both palettes from scratch on the given chart, so it can be called again after the
    ''' configured colors change. The repository is cleared first, and each palette list is cleared
    ''' before it is refilled, so repeated calls do not pile up duplicate entries or registrations.
    ''' </summary>
    Sub Define_Palettes(ByRef Charty As DevExpress.XtraCharts.ChartControl)
        ' A failing step is skipped and execution goes on with the next line, so a partial palette
        ' can still be registered.
        On Error Resume Next

        Charty.PaletteRepository.Clear()

        ' The first entry differs between the two palettes. Entries 2 to 13 come from Config in
        ' the same order in both: the area color, three slots of one band color, three slots of
        ' one channel color, then five single colors. This keeps each configured color at the same
        ' index whichever palette is active.
        palette_dark.Clear()
        palette_dark.Add(Color.FromArgb(-16777216))
        palette_dark.Add(Config.Chart_AreaColor)
        palette_dark.Add(Config.Chart_BB_Color)
        palette_dark.Add(Config.Chart_BB_Color)
        palette_dark.Add(Config.Chart_BB_Color)
        palette_dark.Add(Config.Chart_MAchannel_Color)
        palette_dark.Add(Config.Chart_MAchannel_Color)
        palette_dark.Add(Config.Chart_MAchannel_Color)
        palette_dark.Add(Config.Chart_paid_Color)
        palette_dark.Add(Config.Chart_sl_Color)
        palette_dark.Add(Config.Chart_sb_Color)
        palette_dark.Add(Config.Chart_iv_Color)
        palette_dark.Add(Config.Chart_st_Color)

        ' Fixed colors follow the configured ones. After three leading entries and one single
        ' entry, a run of sixteen colors is repeated three times. Both palettes end up with 65
        ' entries.
        palette_dark.Add(Color.FromArgb(-16711809))
        palette_dark.Add(Color.FromArgb(-360334))
        palette_dark.Add(Color.FromArgb(-10496))
        palette_dark.Add(Color.FromArgb(-65536))
        palette_dark.Add(Color.FromArgb(-4323308))
        palette_dark.Add(Color.FromArgb(-16088768))
        palette_dark.Add(Color.FromArgb(-16777011))
        palette_dark.Add(Color.FromArgb(-2448096))
        palette_dark.Add(Color.FromArgb(-302842))
        palette_dark.Add(Color.FromArgb(-8115230))
        palette_dark.Add(Color.FromArgb(-8224126))
        palette_dark.Add(Color.FromArgb(-65281))
        palette_dark.Add(Color.FromArgb(-6798312))
        palette_dark.Add(Color.FromArgb(-15763537))
        palette_dark.Add(Color.FromArgb(-3302501))
        palette_dark.Add(Color.FromArgb(-10027213))
        palette_dark.Add(Color.FromArgb(-16717854))
        palette_dark.Add(Color.FromArgb(-65536))
        palette_dark.Add(Color.FromArgb(-16742400))
        palette_dark.Add(Color.FromArgb(-10066177))
        palette_dark.Add(Color.FromArgb(-4323308))
        palette_dark.Add(Color.FromArgb(-16088768))
        palette_dark.Add(Color.FromArgb(-16777011))
        palette_dark.Add(Color.FromArgb(-2448096))
        palette_dark.Add(Color.FromArgb(-302842))
        palette_dark.Add(Color.FromArgb(-8115230))
        palette_dark.Add(Color.FromArgb(-8224126))
        palette_dark.Add(Color.FromArgb(-65281))
        palette_dark.Add(Color.FromArgb(-6798312))
        palette_dark.Add(Color.FromArgb(-15763537))
        palette_dark.Add(Color.FromArgb(-3302501))
        palette_dark.Add(Color.FromArgb(-10027213))
        palette_dark.Add(Color.FromArgb(-16717854))
        palette_dark.Add(Color.FromArgb(-65536))
        palette_dark.Add(Color.FromArgb(-16742400))
        palette_dark.Add(Color.FromArgb(-10066177))
        palette_dark.Add(Color.FromArgb(-4323308))
        palette_dark.Add(Color.FromArgb(-16088768))
        palette_dark.Add(Color.FromArgb(-16777011))
        palette_dark.Add(Color.FromArgb(-2448096))
        palette_dark.Add(Color.FromArgb(-302842))
        palette_dark.Add(Color.FromArgb(-8115230))
        palette_dark.Add(Color.FromArgb(-8224126))
        palette_dark.Add(Color.FromArgb(-65281))
        palette_dark.Add(Color.FromArgb(-6798312))
        palette_dark.Add(Color.FromArgb(-15763537))
        palette_dark.Add(Color.FromArgb(-3302501))
        palette_dark.Add(Color.FromArgb(-10027213))
        palette_dark.Add(Color.FromArgb(-16717854))
        palette_dark.Add(Color.FromArgb(-65536))
        palette_dark.Add(Color.FromArgb(-16742400))
        palette_dark.Add(Color.FromArgb(-10066177))

        ' Mirrors the dark palette slot for slot. Only the first entry and the fixed tail differ,
        ' so index-based color lookups line up across the two palettes.
        palette_light.Clear()
        palette_light.Add(Color.FromArgb(-1))
        palette_light.Add(Config.Chart_AreaColor)
        palette_light.Add(Config.Chart_BB_Color)
        palette_light.Add(Config.Chart_BB_Color)
        palette_light.Add(Config.Chart_BB_Color)
        palette_light.Add(Config.Chart_MAchannel_Color)
        palette_light.Add(Config.Chart_MAchannel_Color)
        palette_light.Add(Config.Chart_MAchannel_Color)

        palette_light.Add(Config.Chart_paid_Color)
        palette_light.Add(Config.Chart_sl_Color)
        palette_light.Add(Config.Chart_sb_Color)
        palette_light.Add(Config.Chart_iv_Color)
        palette_light.Add(Config.Chart_st_Color)

        palette_light.Add(Color.FromArgb(-16711809))
        palette_light.Add(Color.FromArgb(-360334))
        palette_light.Add(Color.FromArgb(-10496))
        palette_light.Add(Color.FromArgb(-16776961))
        palette_light.Add(Color.FromArgb(-1358801))
        palette_light.Add(Color.FromArgb(-11688664))
        palette_light.Add(Color.FromArgb(-14786305))
        palette_light.Add(Color.FromArgb(-4096))
        palette_light.Add(Color.FromArgb(-89848))
        palette_light.Add(Color.FromArgb(-2243850))
        palette_light.Add(Color.FromArgb(-1973791))
        palette_light.Add(Color.FromArgb(-65281))
        palette_light.Add(Color.FromArgb(-275320))
        palette_light.Add(Color.FromArgb(-14184505))
        palette_light.Add(Color.FromArgb(-15935))
        palette_light.Add(Color.FromArgb(-10027213))
        palette_light.Add(Color.FromArgb(-10027009))
        palette_light.Add(Color.FromArgb(-65536))
        palette_light.Add(Color.FromArgb(-12255420))
        palette_light.Add(Color.FromArgb(-10066177))
        palette_light.Add(Color.FromArgb(-1358801))
        palette_light.Add(Color.FromArgb(-11688664))
        palette_light.Add(Color.FromArgb(-14786305))
        palette_light.Add(Color.FromArgb(-4096))
        palette_light.Add(Color.FromArgb(-89848))
        palette_light.Add(Color.FromArgb(-2243850))
        palette_light.Add(Color.FromArgb(-1973791))
        palette_light.Add(Color.FromArgb(-65281))
        palette_light.Add(Color.FromArgb(-275320))
        palette_light.Add(Color.FromArgb(-14184505))
        palette_light.Add(Color.FromArgb(-15935))
        palette_light.Add(Color.FromArgb(-10027213))
        palette_light.Add(Color.FromArgb(-10027009))
        palette_light.Add(Color.FromArgb(-65536))
        palette_light.Add(Color.FromArgb(-12255420))
        palette_light.Add(Color.FromArgb(-10066177))
        palette_light.Add(Color.FromArgb(-1358801))
        palette_light.Add(Color.FromArgb(-11688664))
        palette_light.Add(Color.FromArgb(-14786305))
        palette_light.Add(Color.FromArgb(-4096))
        palette_light.Add(Color.FromArgb(-89848))
        palette_light.Add(Color.FromArgb(-2243850))
        palette_light.Add(Color.FromArgb(-1973791))
        palette_light.Add(Color.FromArgb(-65281))
        palette_light.Add(Color.FromArgb(-275320))
        palette_light.Add(Color.FromArgb(-14184505))
        palette_light.Add(Color.FromArgb(-15935))
        palette_light.Add(Color.FromArgb(-10027213))
        palette_light.Add(Color.FromArgb(-10027009))
        palette_light.Add(Color.FromArgb(-65536))
        palette_light.Add(Color.FromArgb(-12255420))
        palette_light.Add(Color.FromArgb(-10066177))


        ' Both palettes are registered after being filled, so the chart receives the complete
        ' lists.
        Charty.PaletteRepository.RegisterPalette(palette_light)
        Charty.PaletteRepository.RegisterPalette(palette_dark)

    End Sub

    ''' <summary>
    ''' Sets the ticker timer's pace for the current mode and switches it on or off according to
    ''' Config.RSS_Enabled. The ticker text is refreshed whether the timer runs or not.
    ''' </summary>
    Sub init_RSS_Timer(ByVal updNews As Boolean)
        If Config.Ticker_on Then
            ' Scrolling mode uses a fast tick with a floor of 20 ms. For example, TickerSpeed 1
            ' gives 8, which is raised to 20; TickerSpeed 5 gives 40 ms.
            Timer3.Interval = Math.Max(Config.TickerSpeed * 8, 20)

        Else
            ' Non-scrolling mode switches items on a per-item display time given in seconds. For
            ' example, Ticker_DisplayTime 6 gives a 6000 ms interval.
            Timer3.Interval = Config.Ticker_DisplayTime * 1000
        End If


        If Config.RSS_Enabled Then
            Timer3.Enabled = True
            ' News is fetched only when the caller asks for it, so the pace can be changed without
            ' triggering a download.
            If updNews Then Update_News()
        Else
            Timer3.Enabled = False
        End If
        ' Runs even when RSS is disabled, so the ticker text is rebuilt either way.
        getTickerText(TickerType, False)
    End Sub

    ''' <summary>
    ''' Shows the bar button only when a click-once application shortcut exists in the user's Start
    ''' menu Programs folder, and hides it otherwise.
    ''' </summary>
    Private Sub check_QCfetcher()
        If IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\evnomex.de\QuoteCompiler QCfetcher 3.x.appref-ms") Then
            BarButtonItem54.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Else
            BarButtonItem54.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        End If
    End Sub

    ''' <summary>
    ''' Applies GridView1's column layout, display formats, footer summaries, appearance and trend
    ''' sparkline. Every setting is assigned outright, so running it again gives the same result.
    ''' </summary>
    Private Sub Format_Gridview1()



        ' Pins these four columns to the left edge so they stay visible while the other columns
        ' scroll horizontally.
        colDepotID.Fixed = FixedStyle.Left
        colLink.Fixed = FixedStyle.Left
        colLink2.Fixed = FixedStyle.Left
        colItem.Fixed = FixedStyle.Left

        ' Hides the grid's new-item row, so rows are not added by typing into the grid even though
        ' editing is enabled below.
        GridView1.OptionsView.NewItemRowPosition = NewItemRowPosition.None


        colDepotID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colWKN.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colISIN.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colTICKER.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCurID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCurRate.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colStockExchange.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colUpdated.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colQuoteDate.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colServerID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCategoryTypeID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCategoryRegionID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCategorySectorID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCategoryCustomID.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colDocs1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

        colTaxes.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        colTaxesX.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        ' "g" shows the short date plus short time. "n0" shows a grouped integer, e.g. 1234567
        ' becomes "1,234,567" in an English culture.
        colUpdated.DisplayFormat.FormatType = FormatType.DateTime
        colUpdated.DisplayFormat.FormatString = "g"
        colQuoteDate.DisplayFormat.FormatType = FormatType.DateTime
        colQuoteDate.DisplayFormat.FormatString = "g"
        colVolume.DisplayFormat.FormatType = FormatType.Numeric
        colVolume.DisplayFormat.FormatString = "n0"
        ' The custom format "0.####" drops trailing zeros and keeps up to four decimals, e.g. 12.5
        ' shows as "12.5" and 3 shows as "3".
        colQuantity.DisplayFormat.FormatType = FormatType.Custom
        colQuantity.DisplayFormat.FormatString = "0.####"
        colIntraday.DisplayFormat.FormatType = FormatType.Numeric
        colIntraday.DisplayFormat.FormatString = "n"
        colInvest.DisplayFormat.FormatType = FormatType.Numeric
        colInvest.DisplayFormat.FormatString = "n2"
        colInvestX.DisplayFormat.FormatType = FormatType.Numeric
        colInvestX.DisplayFormat.FormatString = "n2"

        colPaid.DisplayFormat.FormatType = FormatType.Custom
        colPaid.DisplayFormat.FormatString = "0.###"
        colFees.DisplayFormat.FormatType = FormatType.Numeric
        colFees.DisplayFormat.FormatString = "n2"
        colFeesX.DisplayFormat.FormatType = FormatType.Numeric
        colFeesX.DisplayFormat.FormatString = "n2"

        colTaxes.DisplayFormat.FormatType = FormatType.Numeric
        colTaxes.DisplayFormat.FormatString = "n2"
        colTaxesX.DisplayFormat.FormatType = FormatType.Numeric
        colTaxesX.DisplayFormat.FormatString = "n2"

        colDividends.DisplayFormat.FormatType = FormatType.Numeric
        colDividends.DisplayFormat.FormatString = "n2"
        colDividendsX.DisplayFormat.FormatType = FormatType.Numeric
        colDividendsX.DisplayFormat.FormatString = "n2"

        colValue.DisplayFormat.FormatType = FormatType.Numeric
        colValue.DisplayFormat.FormatString = "n2"
        colValueX.DisplayFormat.FormatType = FormatType.Numeric
        colValueX.DisplayFormat.FormatString = "n2"
        colChange.DisplayFormat.FormatType = FormatType.Numeric
        colChange.DisplayFormat.FormatString = "n"
        colChangeId.DisplayFormat.FormatType = FormatType.Numeric
        colChangeId.DisplayFormat.FormatString = "n"
        colGain.DisplayFormat.FormatType = FormatType.Numeric
        colGain.DisplayFormat.FormatString = "n2"
        colPlusminus.DisplayFormat.FormatType = FormatType.Numeric
        colPlusminus.DisplayFormat.FormatString = "n"
        ' The percent sign sits outside the braces, so it is literal text and the value is not
        ' multiplied by 100. The stored value must already be a percentage, e.g. 4.567 shows as
        ' "4.57 %".
        colIntradayPro.DisplayFormat.FormatType = FormatType.Custom
        colIntradayPro.DisplayFormat.FormatString = "{0:0.00} %"
        colPlusminusPro.DisplayFormat.FormatType = FormatType.Custom
        colPlusminusPro.DisplayFormat.FormatString = "{0:0.00} %"
        colGainPro.DisplayFormat.FormatType = FormatType.Custom
        colGainPro.DisplayFormat.FormatString = "{0:0.00} %"

        colAPR.DisplayFormat.FormatType = FormatType.Custom
        colAPR.DisplayFormat.FormatString = "{0:0.00} %"
        colShare.DisplayFormat.FormatType = FormatType.Custom
        colShare.DisplayFormat.FormatString = "{0:0.0} %"
        colVolatility.DisplayFormat.FormatType = FormatType.Custom
        colVolatility.DisplayFormat.FormatString = "{0:0.0} %"

        colDiv.DisplayFormat.FormatType = FormatType.Numeric
        colDiv.DisplayFormat.FormatString = "n2"
        colDivYield.DisplayFormat.FormatType = FormatType.Custom
        colDivYield.DisplayFormat.FormatString = "{0:0.0} %"

        ' Sum summaries total the column across the visible rows and appear in the footer enabled
        ' below.
        colInvest.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colInvest.SummaryItem.DisplayFormat = "{0:n2}"
        colValue.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colValue.SummaryItem.DisplayFormat = "{0:n2}"
        colChange.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colChange.SummaryItem.DisplayFormat = "{0:n2}"
        colChangeId.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colChangeId.SummaryItem.DisplayFormat = "{0:n2}"
        colGain.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colGain.SummaryItem.DisplayFormat = "{0:n2}"
        colFees.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colFees.SummaryItem.DisplayFormat = "{0:n2}"
        colTaxes.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colTaxes.SummaryItem.DisplayFormat = "{0:n2}"
        colDividends.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colDividends.SummaryItem.DisplayFormat = "{0:n2}"
        ' With a Custom summary type the grid does not compute these two values itself; they come
        ' from the grid's custom summary calculation event. colItem's display text comes from
        ' q(16).
        colItem.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Custom
        colItem.SummaryItem.DisplayFormat = q(16)
        colGainPro.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Custom
        colGainPro.SummaryItem.DisplayFormat = "{0:0.00} %"
        ' Shares are summed, so the footer shows the total of the per-row percentages.
        colShare.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        colShare.SummaryItem.DisplayFormat = "{0:0.00} %"

        GridView1.Appearance.FooterPanel.Font = New Font("Tahoma", 6.8!, FontStyle.Bold)
        GridView1.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8!, FontStyle.Bold)
        GridView1.Appearance.GroupFooter.Font = New Font("Tahoma", 6.8!, FontStyle.Bold)

        ' Turning these Use* flags off lets the active skin supply the colors instead of the fixed
        ' appearance values.
        GridView1.Appearance.HeaderPanel.Options.UseForeColor = False
        GridView1.Appearance.FooterPanel.Options.UseForeColor = False
        GridView1.Appearance.GroupFooter.Options.UseForeColor = False

        ' Odd and even rows alternate between a light tint and white.
        GridView1.Appearance.OddRow.BackColor = Color.FromArgb(241, 241, 248)
        GridView1.Appearance.EvenRow.BackColor = Color.White
        GridView1.Appearance.GroupRow.Options.UseBackColor = False
        GridView1.Appearance.GroupRow.Options.UseBorderColor = False
        GridView1.Appearance.GroupRow.Options.UseForeColor = False
        GridView1.Appearance.Empty.Options.UseBackColor = False
        GridView1.Appearance.GroupPanel.Options.UseBackColor = False
        GridView1.Appearance.GroupPanel.Options.UseForeColor = False

        GridView1.Appearance.SelectedRow.BackColor = Color.Blue


        GridView1.OptionsView.ShowFooter = True
        ' Keeps footer totals current as cell values change.
        GridView1.OptionsBehavior.AutoUpdateTotalSummary = True
        ' Columns keep their own widths instead of being squeezed to fit, so the pinned columns
        ' and many numeric columns scroll horizontally.
        GridView1.OptionsView.ColumnAutoWidth = False

        GridView1.OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.SmartTag
        GridView1.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleAlways
        GridView1.OptionsBehavior.Editable = True


        ' Shows the filter panel permanently or never, according to Config.ShowFilter.
        If Config.ShowFilter Then
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Else
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        End If



        ' A new view is created on each call and then read back through the editor, so the
        ' settings below apply to the instance the editor actually holds.
        Dim view As AreaSparklineView = New AreaSparklineView()
        RepositoryItemSparklineEdit1.View = view

        Dim view2 As AreaSparklineView = CType(RepositoryItemSparklineEdit1.View, AreaSparklineView)
        view2.HighlightEndPoint = False
        ' Only the minimum and maximum points are marked, in red and green. Start and end colors
        ' are set but not shown while their highlight flags are off.
        view2.HighlightMaxPoint = True
        view2.HighlightMinPoint = True
        view2.HighlightStartPoint = False
        view2.EndPointColor = Color.OrangeRed
        view2.StartPointColor = Color.OrangeRed
        view2.MaxPointColor = Color.Green
        view2.MinPointColor = Color.Red
        view2.Color = Config.Sparkcolor
        ' An opacity of 128 out of 255 fills the area at about half transparency.
        view2.AreaOpacity = 128
        GridControl1.RepositoryItems.Add(RepositoryItemSparklineEdit1)

        ' The trend column is unbound and typed as Object, so its sparkline values are supplied to
        ' the grid rather than read from a data field.
        colTrend.UnboundDataType = GetType(Object)
        colTrend.ColumnEdit = RepositoryItemSparklineEdit1


    End Sub

    ''' <summary>
    ''' Returns True when the database opened and either already had the Items table or the user
    ''' agreed to reset it. Returns False if any exception occurs.
    ''' </summary>
    Private Function DBok() As Boolean

        ' Test DB ok

        Dim connection As New SqlConnection(connectionString)

        ' The command is created empty and gets its text after the connection opens.
        Dim command As New SqlCommand("", connection)
        Dim retVal As Integer


        ' The result starts as False, so any exception in the Try block leaves it False.
        DBok = False

        Log("DB ok?")
        Try
            connection.Open()
            ' The query returns 7 only when a sysobjects entry named Items exists. Otherwise it
            ' produces no result set, ExecuteScalar returns Nothing, and assigning that to the
            ' Integer gives 0, which leads to the reset prompt.
            command.CommandText = "if exists (select * from sysobjects where name = 'Items') Select 7"

            retVal = command.ExecuteScalar()


            If Not retVal = 7 Then
                ' OK rebuilds the database through Ini_DB. Cancel shows a notice, and End then
                ' stops the whole process at once, so nothing after it runs.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Database empty. Reset? ", "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.OK Then
                    Ini_DB()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Terminating...", "QuoteCompiler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End
                End If
            End If
            ' Also reached after a reset, so a freshly initialised database counts as ok.
            DBok = True
            Log("DB ok!")


        Catch ex As Exception
            ' Exceptions are logged rather than rethrown, so callers learn of failure only through
            ' the False result.
            LogExc(ex)


        Finally
            ' The connection is closed on every path that returns, whether the check passed or
            ' failed.
            connection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Builds the connection string once and gives it to every table adapter, so all of them use
    ''' the same database. DBok also uses the stored connectionString field, so this method has to
    ''' run first.
    ''' </summary>
    Sub Set_Adapters()

        ' The string attaches the database file to the given instance with Windows authentication
        ' and a 90-second connect timeout. It is then passed through SqlLogin before being stored.
        connectionString = SqlLogin("Data Source=" & Instance & ";AttachDbFilename=" & file_DB & ";Database=" & DB & "; Integrated Security=True;Connect Timeout=90;User instance=False")

        ' Each adapter's connection gets the same string. An adapter missing from this list would
        ' keep its previous connection string.
        ItemsTableAdapter.Connection.ConnectionString = connectionString
        ServersTableAdapter.Connection.ConnectionString = connectionString
        HistTableAdapter.Connection.ConnectionString = connectionString
        TransTableAdapter.Connection.ConnectionString = connectionString
        DepotsTableAdapter.Connection.ConnectionString = connectionString
        CurrenciesTableAdapter.Connection.ConnectionString = connectionString
        CategoryTypeTableAdapter.Connection.ConnectionString = connectionString
        CategoryRegionTableAdapter.Connection.ConnectionString = connectionString
        CategorySectorTableAdapter.Connection.ConnectionString = connectionString
        CategoryCustomTableAdapter.Connection.ConnectionString = connectionString
        QCviewTableAdapter.Connection.ConnectionString = connectionString
        DocsTableAdapter1.Connection.ConnectionString = connectionString

    End Sub


End Class
End Namespace
