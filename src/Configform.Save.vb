' Copies every setting from the configuration form's editors into the shared Config object and
' applies it to the main window's grid, charts, sparklines, ticker and RSS timer. It then saves
' the config file and refreshes the data. If the user typed a different, existing data folder, it
' copies the settings and layout files there and tries to move the database. On success it
' repoints QCpath, the instance file and the connection. Finally it writes the chosen MinMax date
' to the DBstatus table, closes the form, rebuilds the second chart and restarts or stops
' auto-update.
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.Sparkline.Core
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraSplashScreen
Imports System.Xml.Serialization
Imports DevExpress.Utils.Design
Imports System.Security.Permissions
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.LookAndFeel

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Keeps the caller's binding context and dataset references in the form's fields; nothing is
    ''' copied or bound here.
    ''' </summary>
    Public Sub SetData(ByVal bmb As BindingContext, ByVal data As DataSet)
        QCDataset_BindingContext = bmb
        C_QCDataset = data
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' The connection takes connectionString as it is now. If the folder move below succeeds,
        ' its ConnectionString is reassigned, so the MinMax update at the end goes to the moved
        ' database.
        Dim MyConnection As SqlConnection = New SqlConnection(connectionString)
        Dim MyCommand As New SqlCommand("", MyConnection)
        Dim targetpath As String
        KeyClick()
        Config.KeyClick = KeyclickCheckEdit.Checked
        Config.ResultClick = ResultclickCheckEdit.Checked

        Config.UseProxy = UseProxyCheckEdit.Checked
        Config.ProxyName = Trim(ProxyNameTextEdit.Text)
        ' The port is taken only when the text parses as an integer. Otherwise the previous port
        ' is kept.
        Dim proxyPort As Integer
        If Integer.TryParse(Trim(ProxyPortTextEdit.Text), proxyPort) Then Config.ProxyPort = proxyPort
        Config.ProxyUsername = Trim(ProxyUsernameTextEdit.Text)
        Config.ProxyPassword = Trim(ProxyPasswordTextEdit.Text)
        Config.autoupdate24 = RadioGroup4.EditValue
        Config.autoupdatefrom = TimeEdit1.EditValue
        Config.autoupdateto = TimeEdit2.EditValue
        Config.exportafterupdate = CheckEdit30.Checked
        Config.allow_negative_quotes = CheckEdit36.Checked
        Config.onstart_updateview = CheckEdit37.Checked
        Config.onstart_updateall = CheckEdit38.Checked

        ' The export type is stored as the radio group's zero-based index, so the order of its
        ' items decides the stored number.
        Config.exporttype = RadioGroup1.SelectedIndex
        Config.exportformat_quicken = Trim(TextEdit1.Text)
        Config.exportheader_quicken = Trim(TextEdit2.Text)
        Config.exportfooter_quicken = Trim(TextEdit3.Text)
        Config.exportformat_custom1 = Trim(TextEdit6.Text)
        Config.exportheader_custom1 = Trim(TextEdit5.Text)
        Config.exportfooter_custom1 = Trim(TextEdit4.Text)
        Config.exportformat_custom2 = Trim(TextEdit9.Text)
        Config.exportheader_custom2 = Trim(TextEdit8.Text)
        Config.exportfooter_custom2 = Trim(TextEdit7.Text)
        Config.exportformat_custom3 = Trim(TextEdit12.Text)
        Config.exportheader_custom3 = Trim(TextEdit11.Text)
        Config.exportfooter_custom3 = Trim(TextEdit10.Text)
        Config.exportoverwrite = CheckEdit1.Checked
        Config.exportall = CheckEdit2.Checked
        Config.exportintraday = CheckEdit3.Checked
        Config.exportseparate = CheckEdit4.Checked
        Config.exportlaunchParam_quicken = CheckEdit11.Checked
        Config.exportlaunchParam_custom1 = CheckEdit12.Checked
        Config.exportlaunchParam_custom2 = CheckEdit13.Checked
        Config.exportlaunchParam_custom3 = CheckEdit10.Checked
        Config.exportlaunch_quicken = CheckEdit5.Checked
        Config.exportlaunch_custom1 = CheckEdit6.Checked
        Config.exportlaunch_custom2 = CheckEdit8.Checked
        Config.exportlaunch_custom3 = CheckEdit9.Checked
        Config.exportexe_quicken = ButtonEdit2.Text
        Config.exportexe_custom1 = ButtonEdit3.Text
        Config.exportexe_custom2 = ButtonEdit5.Text
        Config.exportexe_custom3 = ButtonEdit6.Text
        ' Chart parameters are assigned from the raw, untrimmed text, unlike the export and import
        ' format fields, which are trimmed.
        Config.Chart_MA5_Days = TextEdit36.Text
        Config.Chart_MA38_Days = TextEdit37.Text
        Config.Chart_MA90_Days = TextEdit38.Text
        Config.Chart_MA200_Days = TextEdit39.Text
        Config.Chart_BB_Factor = TextEdit51.Text
        Config.Chart_BB_Days = TextEdit50.Text
        Config.Chart_Envelope_Factor = TextEdit40.Text
        Config.Chart_Envelope_Days = TextEdit41.Text
        Config.Chart_MAchannel_Dist1 = TextEdit53.Text
        Config.Chart_MAchannel_Dist2 = TextEdit52.Text
        Config.Chart_MAchannel_Days = TextEdit54.Text
        Config.Chart_BMmax = TextEdit55.Text
        Config.importfile1 = ButtonEdit7.Text
        Config.importfile2 = ButtonEdit17.Text
        Config.importfile3 = ButtonEdit18.Text
        Config.importfile4 = ButtonEdit19.Text
        Config.importtype = RadioGroup3.SelectedIndex
        ' Each import slot gets a header and footer count, but the editors are not in numeric
        ' order: slot 1 uses SpinEdit4 for header and SpinEdit3 for footer, slot 2 uses SpinEdit6
        ' and SpinEdit5, and so on.
        Config.importHeader0 = SpinEdit1.Value
        Config.importFooter0 = SpinEdit2.Value
        Config.importHeader1 = SpinEdit4.Value
        Config.importFooter1 = SpinEdit3.Value
        Config.importHeader2 = SpinEdit6.Value
        Config.importFooter2 = SpinEdit5.Value
        Config.importHeader3 = SpinEdit8.Value
        Config.importFooter3 = SpinEdit7.Value
        Config.importformat0 = Trim(TextEdit25.Text)
        Config.importformat1 = Trim(TextEdit26.Text)
        Config.importformat2 = Trim(TextEdit27.Text)
        Config.importformat3 = Trim(TextEdit28.Text)
        Config.autoupdatetime = SpinEdit9.EditValue
        ' A running Counter larger than the new interval is lowered to it. For example, a counter
        ' of 30 with a new interval of 10 becomes 10, while a counter of 5 is left alone.
        If Counter > Config.autoupdatetime Then
            Counter = Config.autoupdatetime
        End If
        Config.AutoUpdate = CheckEdit22.EditValue

        Config.BGcolor_plus = ColorEdit1.EditValue
        Config.BGcolor_pluslight = ColorEdit2.EditValue
        Config.BGcolor_null = ColorEdit3.EditValue
        Config.BGcolor_minuslight = ColorEdit4.EditValue
        Config.BGcolor_minus = ColorEdit5.EditValue
        Config.X = SpinEdit10.Value
        Config.FGcolor_plus = ColorEdit11.EditValue
        Config.FGcolor_minus = ColorEdit12.EditValue
        Config.FGcolor_on = CheckEdit31.EditValue
        Config.Chart_MA5_Color = ColorEdit13.EditValue
        Config.Chart_MA38_Color = ColorEdit14.EditValue
        Config.Chart_MA90_Color = ColorEdit15.EditValue
        Config.Chart_MA200_Color = ColorEdit16.EditValue
        Config.Chart_BB_Color = ColorEdit24.EditValue
        Config.Chart_Envelope_Color = ColorEdit17.EditValue
        Config.Chart_MAchannel_Color = ColorEdit25.EditValue

        Config.Chart_paid_Color = ColorEdit18.EditValue
        Config.Chart_sl_Color = ColorEdit19.EditValue
        Config.Chart_sb_Color = ColorEdit20.EditValue
        Config.Chart_iv_Color = ColorEdit21.EditValue
        Config.Chart_st_Color = ColorEdit22.EditValue
        Config.Chart_AreaColor = ColorEdit23.EditValue
        Config.Chart_AreaChart = CheckEdit35.Checked
        Config.Chart_Workdaysonly = CheckEdit39.Checked
        ' The workdays-only choice is mirrored onto the main window's toggle so the two stay in
        ' step.
        Start.BarToggleSwitchItem16.Checked = CheckEdit39.Checked
        If Config.Chart_RightMargin <> TrackBarControl1.EditValue Then
            Config.Chart_RightMargin = TrackBarControl1.EditValue
        End If
        ' Palettes for both charts are rebuilt only after all chart colours above are stored, then
        ' the chart is redrawn, so any new colour setting must be assigned before these calls.
        Start.Define_Palettes(Start.ChartControl2)
        Start.Define_Palettes(Chart.ChartControl1)

        Start.Drawchartnow()

        Config.Quote_Decimal_Main = SpinEdit14.EditValue
        Config.Quote_Decimal_Hist = SpinEdit15.EditValue

        ' Five ticker slots, indices 0 to 4, each get an enable flag, a trimmed URL and a colour
        ' from matching editors.
        Config.Ticker(0) = CheckEdit23.EditValue
        Config.Ticker(1) = CheckEdit24.EditValue
        Config.Ticker(2) = CheckEdit25.EditValue
        Config.Ticker(3) = CheckEdit26.EditValue
        Config.Ticker(4) = CheckEdit27.EditValue

        Config.Ticker_url(0) = Trim(TextEdit29.Text)
        Config.Ticker_url(1) = Trim(TextEdit30.Text)
        Config.Ticker_url(2) = Trim(TextEdit31.Text)
        Config.Ticker_url(3) = Trim(TextEdit32.Text)
        Config.Ticker_url(4) = Trim(TextEdit33.Text)

        Config.Ticker_Color(0) = ColorEdit6.EditValue
        Config.Ticker_Color(1) = ColorEdit7.EditValue
        Config.Ticker_Color(2) = ColorEdit8.EditValue
        Config.Ticker_Color(3) = ColorEdit9.EditValue
        Config.Ticker_Color(4) = ColorEdit10.EditValue


        Config.TickerSpeed = SpinEdit11.EditValue
        Config.TickerReload = SpinEdit12.EditValue

        Config.AutoSize = CheckEdit28.EditValue
        Config.ShowFilter = CheckEdit29.EditValue
        Config.Skin = Start.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName
        Config.Sparkdays = SpinEdit16.EditValue
        Config.Sparkcolor = ColorEdit26.EditValue
        ' The new sparkline colour is pushed straight into the shared repository item used by the
        ' main grid.
        Start.RepositoryItemSparklineEdit1.view.Color = Config.Sparkcolor

        ' The filter panel is either always shown or never shown; no automatic mode is used.
        If Config.ShowFilter Then
            Start.GridView1.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.ShowAlways
        Else
            Start.GridView1.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.Never
        End If

        If Config.AutoSize Then
            Start.GridView1.BestFitColumns()

        End If

        Config.Bank = TextEdit34.Text

        Config.Backup_Directory = ButtonEdit13.Text
        Config.Backup_Frequency = RadioGroup5.EditValue

        Config.Ticker_on = CheckEdit34.EditValue
        Config.Ticker_DisplayTime = SpinEdit13.EditValue
        ' TickerChanged is raised on every save, whether or not any ticker setting actually
        ' changed.
        TickerChanged = True
        ' init_RSS_Timer gets True only when RSS is newly switched on, meaning the box is checked
        ' and it was off before. In every other case, including when RSS stays on, it gets False.
        If CheckEdit33.EditValue And (Not Config.RSS_Enabled) Then
            Config.RSS_Enabled = CheckEdit33.EditValue
            Start.init_RSS_Timer(True)
        Else
            Config.RSS_Enabled = CheckEdit33.EditValue
            Start.init_RSS_Timer(False)
        End If

        Start.ResizeForm()
        Start.Quote_Decimal_Main(Config.Quote_Decimal_Main)
        save_Configfile()
        updateAll()
        ' The typed path is compared as raw text, so "D:\Data" against a QCpath of "D:\Data\"
        ' counts as a change. A path that does not exist is ignored without a message, and any
        ' exception is logged by the outer Try.
        If QCpath <> ButtonEdit12.Text Then
            Try
                If Directory.Exists(ButtonEdit12.Text) Then
                    ' The target folder typed by the user, not the current QCpath.
                    targetpath = ButtonEdit12.Text
                    If Not targetpath.EndsWith("\") Then targetpath &= "\"
                    FileClose()
                    ' The folder and file name are joined without a separator, so a backslash is
                    ' appended to the target above when missing. For example, "D:\Data\" plus "QC.ini" gives
                    ' "D:\Data\QC.ini".
                    If File.Exists(file_Ini) Then File.Copy(file_Ini, targetpath & "QC.ini", True)
                    If File.Exists(file_Layout) Then File.Copy(file_Layout, targetpath & "Layout.xml", True)
                    If File.Exists(file_Layout_Transgrid) Then File.Copy(file_Layout_Transgrid, targetpath & "Layout_Transgrid.xml", True)
                    If File.Exists(file_LayoutPanels) Then File.Copy(file_LayoutPanels, targetpath & "LayoutPanels.xml", True)
                    If Not Directory.Exists(targetpath & "QC_Layouts\") Then Directory.CreateDirectory(targetpath & "\QC_Layouts\")
                    Try
                        ' Every .xml file under path_Layouts, subfolders included, is copied flat
                        ' into QC_Layouts by file name. Same-named files from different subfolders
                        ' overwrite each other, and the last one found wins. A failure here is
                        ' logged and does not stop the database move.
                        For Each layoutFile As String In Directory.GetFiles(path_Layouts, "*.xml", SearchOption.AllDirectories)
                            If File.Exists(layoutFile) Then File.Copy(layoutFile, Path.Combine(targetpath & "QC_Layouts", Path.GetFileName(layoutFile)), True)
                        Next
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    ' QCpath, the instance file, the paths set by Set_Path and the connection
                    ' string are switched only when moveDB reports success. On failure QCpath
                    ' stays as it was and a different message is logged. In both cases the DB list
                    ' and tables are reloaded.
                    If moveDB(QCpath, targetpath) Then
                        QCpath = targetpath
                        ' WriteAllText replaces the whole instance file with the new path.
                        File.WriteAllText(file_instance, QCpath)
                        Start.Set_Path()
                        MyConnection.ConnectionString = connectionString
                        List_DBs()
                        Log(q(405) & "(" & QCpath & ")")
                    Else
                        List_DBs()
                        Log(q(418) & " (" & QCpath & ")")
                    End If
                    Start.Fill_Tables()
                    ResultClick()
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try
        End If
        ' Both branches clear the existing format conditions and rules first so they do not pile
        ' up across saves. The colour flag then chooses ExtraConditions or Conditions.
        If Config.FGcolor_on Then
            Start.GridView1.FormatConditions.Clear()
            Start.GridView1.FormatRules.Clear()
            ExtraConditions()
        Else
            Start.GridView1.FormatConditions.Clear()
            Start.GridView1.FormatRules.Clear()
            Conditions()
        End If
        ' Columns are best-fitted here on every save, even when AutoSize is off; the AutoSize
        ' setting above only adds an earlier fit.
        Start.GridView1.BestFitColumns()

        Try
            MyConnection.Open()
            MyCommand.CommandText = "Update DBstatus Set MinMax = @MinMax"
            ' The date is sent as a parameter formatted as "yyyyMMdd HH:mm:ss" text, so the column
            ' receives that string form rather than a typed date value.
            MyCommand.Parameters.AddWithValue("@MinMax", Format(DateEdit2.EditValue, "yyyyMMdd HH:mm:ss"))
            MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            LogExc(ex)
        Finally
            MyConnection.Close()
        End Try
        Close()
        ' DoEvents lets pending window messages, such as those from closing the form, be handled
        ' before the chart is rebuilt.
        Application.DoEvents()
        Start.Init_Chart2()
        ' Auto-update is either restarted through AutoUpdate_On or turned off by disabling Timer2.
        If Config.AutoUpdate Then Start.AutoUpdate_On() Else Start.Timer2.Enabled = False
    End Sub
End Class
End Namespace
