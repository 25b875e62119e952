' Event handlers on the main form that switch the interface language, delete, rename and add
' portfolios in the SQL database, drive status-bar and chart timers, and draw the portfolio value
' chart. Each handler identifies the current portfolio by the DepotID stored in the selected tab
' page's Tooltip, and the Pos column holds the tab order. After a change, the handlers refill the
' Depots table and call Tabs() to rebuild the pages, then ResultClick() refreshes the view. Timers
' 4 and 6 switch themselves off before drawing, so each time something enables them produces
' exactly one redraw.
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports System.Deployment.Application
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts


Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

#Region "sbSORTSQL"

    ''' <summary>
    ''' Cycles Config.Language through the entries of the first line of file_Lng, which are
    ''' separated by "#", then saves the config and rebuilds every language-dependent dropdown. The
    ''' splash progress bar only reports progress and is closed on both the success and the failure
    ''' path.
    ''' </summary>
    Private Sub BarButtonItem7_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick

        ' Because of this, a failing statement does not stop the handler. Failures are detected
        ' only through the explicit Err.Number check after opening the file.
        On Error Resume Next
        WaitOn()


        SplashScreen1.Show()
        SplashScreen1.Version.Text = q(31)
        SplashScreen1.Prog.Properties.Minimum = 0
        SplashScreen1.Prog.Properties.Maximum = 10
        Application.DoEvents()
        SplashScreen1.Prog.EditValue = 1
        Application.DoEvents()

        Dim file As Short
        Dim Temp As String
        Dim Scht() As String

        ' FreeFile supplies an unused file number for the legacy FileOpen/LineInput/FileClose
        ' calls.
        file = FreeFile()

        'Lies Dateien
        Err.Clear()
        FileOpen(file, file_Lng, OpenMode.Input)

        If Err.Number <> 0 Then
            WaitOff()
        Else

            Temp = LineInput(file)
            Scht = Split(Temp, "#")

            FileClose(file)

            ' The value also wraps whenever it passes 1, so it alternates between 0 and 1. With
            ' three entries (UBound 2), the sequence is 0, 1, 0. With a single entry (UBound 0), 0
            ' goes to 1, which exceeds UBound, and wraps back to 0.
            Config.Language += 1
            If Config.Language > UBound(Scht) Or Config.Language > 1 Then Config.Language = 0
            save_Configfile()

            SplashScreen1.Prog.EditValue = 2
            Application.DoEvents()

            Set_Language()

            SplashScreen1.Prog.EditValue = 3
            Application.DoEvents()

            RepositoryItemComboBox3.Properties.Items.Clear() 'Chart Time Dropdown Params
            ' The items at q(363) to q(363 + TimeRange) fill the chart range list. The preselected
            ' entry is offset by Config.Chart_Range in the same way, so Chart_Range must stay
            ' within 0..TimeRange.
            For i As Integer = 0 To TimeRange
                RepositoryItemComboBox3.Properties.Items.Add(q(363 + i))
            Next i

            BarEditItem4.EditValue = q(363 + Config.Chart_Range)


            ComboBoxEdit2.Properties.Items.Clear() 'Chart Time Dropdown Params
            SplashScreen1.Prog.EditValue = 4
            Application.DoEvents()

            ' Same rebuild for the value chart range list. ValueChart later reads its
            ' SelectedIndex.
            For i As Integer = 0 To TimeRange2
                ComboBoxEdit2.Properties.Items.Add(q(498 + i))
            Next i
            ComboBoxEdit2.EditValue = q(498 + Config.Chart_Range2)

            XtraTabControl1.TabPages(0).Text = q(13) 'Portfolio

            SplashScreen1.Prog.EditValue = 9
            Application.DoEvents()
            WaitOff()
            ResultClick()

            SplashScreen1.Prog.EditValue = 9
            Application.DoEvents()

        End If

        If SplashScreen1.Visible Then SplashScreen1.Close()

    End Sub


    ''' <summary>
    ''' Deleting a portfolio first looks up items in this depot that other items use as a benchmark
    ''' (Benchmarks.BM), and lists those links in the confirmation text. On OK, it removes those
    ''' benchmark rows, the depot row and the gap in Pos, then rebuilds the database and reloads the
    ''' tables.
    ''' </summary>
    Private Sub Delete_Portfolio(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        Dim cn As New SqlClient.SqlConnection(connectionString)
        Dim cmdSQL As New SqlClient.SqlCommand("", cn)
        Dim erg As Integer
        Dim question As String = ""
        Dim Reader As SqlClient.SqlDataReader
        Dim BMSlist As New List(Of BMS)
        Dim BMS As New BMS
        Try
            cn.Open()

            ' A failure while reading the benchmark links is only logged. The confirmation is
            ' still shown, just without the list.
            Try
                cmdSQL.CommandText = "Select Items.ID,Items.Item,Benchmarks.ID, (Select Item from Items  where ID=Benchmarks.ID ) FROM Benchmarks  join Items on Items.ID=Benchmarks.BM where items.DepotID =" & CInt(XtraTabControl1.SelectedTabPage.Tooltip)
                Reader = cmdSQL.ExecuteReader()
                BMSlist.Clear()
                While Reader.Read()
                    BMS.ItemID = Reader.GetInt32(0)
                    BMS.Item = Reader.GetString(1)
                    BMS.BenchmarkID = Reader.GetInt32(2)
                    BMS.Benchmark = Reader.GetString(3)
                    BMSlist.Add(BMS)
                End While
                Reader.Close()
                LogSQL(erg, cmdSQL.CommandText)
                If erg > 0 Then Log(erg.ToString + " " + q(684))
            Catch ex As Exception
                LogExc(ex)
            End Try


            question = q(22) + XtraTabControl1.SelectedTabPage.Text + "?"

            If BMSlist.Count > 0 Then question = question & vbCrLf & vbCrLf & q(686) & vbCrLf & vbCrLf

            ' BMSlist is read from index 0, so the 1-based loop uses i - 1.
            For i = 1 To BMSlist.Count
                Try
                    question = question & q(421) & ": " & CStr(BMSlist(i - 1).ItemID) & ":" & BMSlist(i - 1).Item & " --> " & q(315) & ": " & CStr(BMSlist(i - 1).BenchmarkID) & ":" & BMSlist(i - 1).Benchmark & vbCrLf
                Catch ex As Exception
                    LogExc(ex)
                End Try
            Next

            If XtraMessageBox.Show(question, "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then


                'Löschen

                For i = 1 To BMSlist.Count
                    Try

                        ' The link rows are removed before the depot itself.
                        cmdSQL.CommandText = "Delete from Benchmarks where BM=" & CStr(BMSlist(i - 1).ItemID)
                        cmdSQL.ExecuteNonQuery()
                        Log(q(421) & ": " & CStr(BMSlist(i - 1).ItemID) & ":" & BMSlist(i - 1).Item & " --> " & q(315) & ": " & CStr(BMSlist(i - 1).BenchmarkID) & ":" & BMSlist(i - 1).Benchmark & " " & q(687))
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                Next


                Try
                    cmdSQL.CommandText = "DELETE FROM Depots WHERE DepotID=" & CInt(XtraTabControl1.SelectedTabPage.Tooltip)
                    erg = cmdSQL.ExecuteNonQuery()
                    If erg > 0 Then LogSQL(erg, cmdSQL.CommandText) : Log(erg.ToString + " " + q(21))

                Catch ex As Exception
                    LogExc(ex)
                End Try
                My.Application.DoEvents()
                Try
                    ' This closes the gap left in the tab order. New depots get Pos = count + 1,
                    ' so Pos counts from 1 while the tab index counts from 0. Deleting the third
                    ' tab (index 2, Pos 3) therefore moves Pos 4 and 5 down to 3 and 4.
                    cmdSQL.CommandText = "Update Depots Set Pos=Pos-1 WHERE Pos>" & XtraTabControl1.SelectedTabPageIndex
                    cmdSQL.ExecuteNonQuery()

                Catch ex As Exception
                    ' If the shift fails, Reset_DepotPos is left to renumber the positions
                    ' instead.
                    Reset_DepotPos()
                End Try

                ' The connection is released before Rebuild_Database and Fill_Tables run. Calling
                ' Close again in Finally is harmless for a SqlConnection.
                cn.Close()

                Configform.Rebuild_Database()
                Fill_Tables()
            End If
        Catch ex As Exception
            LogExc(ex)
        Finally
            cn.Close()
        End Try

        ResultClick()
    End Sub
    ''' <summary>
    ''' Renames the selected portfolio. Action is set to "Change" before the Depotname dialog opens,
    ''' and a blank Action afterwards is treated as a cancel.
    ''' </summary>
    Private Sub BarButtonItem10_ItemClick_1(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem10.ItemClick

        Dim cn As New SqlClient.SqlConnection(connectionString)
        Dim cmdSQL As New SqlClient.SqlCommand("", cn)

        Dim erg As Integer

        KeyClick()

        Bar1.Reset()
        Application.DoEvents()


        Action = "Change"
        Depotname.ShowDialog()

        If Trim(Action) <> "" Then

            Try

                ' The new name is passed as the @DepotName parameter. The DepotID comes from the
                ' tab Tooltip, and CInt fails on a non-numeric value, which lands in the Catch
                ' block.
                cmdSQL.CommandText = "UPDATE Depots SET DepotName=@DepotName WHERE DepotID='" & CInt(XtraTabControl1.SelectedTabPage.Tooltip) & "'"
                cmdSQL.Parameters.AddWithValue("@DepotName", Trim(Action))
                cn.Open()
                erg = cmdSQL.ExecuteNonQuery()
                Log(q(3) & " " & Trim(Action) & " " + q(28))
                LogSQL(erg, cmdSQL.CommandText)
                ' The selected index is saved before Tabs() rebuilds the pages, then restored, so
                ' the renamed tab stays selected.
                erg = XtraTabControl1.SelectedTabPageIndex
                Me.DepotsTableAdapter.Fill(Me.QCDataSet.Depots)
                Tabs()
                XtraTabControl1.SelectedTabPageIndex = erg
                ResultClick()
            Catch ex As Exception

                LogExc(ex)
            Finally
                cn.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Adds a portfolio using the name left in Action by the Depotname dialog. A blank name means
    ''' nothing is inserted.
    ''' </summary>
    Private Sub BarButtonItem9_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem9.ItemClick

        Dim cn As New SqlClient.SqlConnection(connectionString)
        Dim cmdSQL As New SqlClient.SqlCommand("", cn)

        Dim erg As Integer

        Bar1.Reset()
        Application.DoEvents()


        Action = "New"


        Depotname.ShowDialog()

        If Trim(Action) <> "" Then
            Try
                cn.Open()

                ' The current depot count, plus 1, becomes the new Pos, which puts the portfolio
                ' at the end of the tab order. With 4 depots, the new one gets Pos 5.
                cmdSQL.CommandText = "Select Count(DepotID) FROM Depots"
                erg = cmdSQL.ExecuteScalar

                cmdSQL.CommandText = "INSERT Depots (DepotName, Pos) VALUES (@DepotName, " & CStr(erg + 1) & ")"
                cmdSQL.Parameters.AddWithValue("@DepotName", Trim(Action))

                erg = cmdSQL.ExecuteNonQuery
                Log(q(3) & " " & Trim(Action) & " " + q(27))
                LogSQL(erg, cmdSQL.CommandText)

                Me.DepotsTableAdapter.Fill(Me.QCDataSet.Depots)
                Tabs()
                ' The new tab is the last page after the rebuild, so it is selected.
                XtraTabControl1.SelectedTabPageIndex = XtraTabControl1.TabPages.Count - 1
            Catch ex As Exception
                LogExc(ex)
            Finally
                cn.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the status bar with network availability and, when auto update is on, the current
    ''' Counter value next to the configured update time.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

        If My.Computer.Network.IsAvailable = True Then
            Me.BarStaticItem3.Caption = q(29)
        Else
            Me.BarStaticItem3.Caption = q(30)
        End If

        If Config.AutoUpdate Then
            Me.BarStaticItem6.Caption = q(281) & " " & CStr(Counter) & " [" & CStr(Config.Autoupdatetime) & "]"
        Else
            Me.BarStaticItem6.Caption = q(280)
        End If

    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself before drawing, so the next draw happens only when
    ''' another piece of code enables it again.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False

        Drawchartnow()

    End Sub


    ''' <summary>
    ''' One-shot timer like Timer4, redrawing the value chart with the three series flags stored in
    ''' Config.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer6.Tick
        Timer6.Enabled = False
        ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
    End Sub

    ''' <summary>
    ''' Runs Get_DLversion, then re-arms the timer with an interval of 60 * 60 * 1000 = 3,600,000
    ''' ms. The first check uses whatever interval the timer already had, and every later check
    ''' follows hourly. On Error Resume Next ensures the re-arm still happens if the check raises an
    ''' error.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        Get_DLversion()
        Timer5.Interval = 60 * 60 * 1000
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Charts the item in the focused row of GridView1, using its colID value and
    ''' Config.Chart_Range.
    ''' </summary>
    Public Sub DrawChartNow1()


        Dim ID As Integer

        ID = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
        Chart.Charting(True, Me.Dataset11, Me.QCDataSet, Me.ChartControl2, ID, Config.Chart_Range, True)

    End Sub

    ''' <summary>
    ''' Fills the value chart range list from q(498) onward and disables typing in it, so
    ''' SelectedIndex always points to a list entry. It then loads the series checkboxes and the
    ''' dark-mode checkbox from Config.
    ''' </summary>
    Public Sub Init_Chart2()


        ChartControl1.CrosshairEnabled = DevExpress.Utils.DefaultBoolean.True

        ComboBoxEdit2.Properties.TextEditStyle = TextEditStyles.DisableTextEditor

        ComboBoxEdit2.Properties.Items.Clear() 'Chart Time Dropdown Params

        For i As Integer = 0 To TimeRange2
            ComboBoxEdit2.Properties.Items.Add(q(498 + i))
        Next i
        ComboBoxEdit2.EditValue = q(498 + Config.Chart_Range2)

        CheckValue.Text = q(497)
        CheckValue.ToolTip = q(497)
        CheckInvest.Text = q(509)
        CheckInvest.ToolTip = q(509)
        CheckProfit.Text = q(510)
        CheckProfit.ToolTip = q(510)

        CheckValue.Checked = Config.Diagram_value
        CheckInvest.Checked = Config.Diagram_invest
        CheckProfit.Checked = Config.Diagram_profit
        CheckEdit3.Checked = Config.Chart2_Dark
        CheckEdit3.Text = q(586)

    End Sub

    ''' <summary>
    ''' Builds the portfolio value chart from up to three line series, filled by valcalc over a day
    ''' span taken from ComboBoxEdit2. Only the series whose flag is True get a view and are added
    ''' to the chart.
    ''' </summary>
    Public Sub ValueChart(value1 As Boolean, invest1 As Boolean, profit1 As Boolean)

        Dim ID As Long
        Dim series1 As New Series
        Dim series2 As New Series
        Dim series3 As New Series
        Dim Currency As String

        Cursor = Cursors.WaitCursor

        Dim view1 As New LineSeriesView
        Dim view2 As New LineSeriesView
        Dim view3 As New LineSeriesView

        Dim diagram As XYDiagram

        Currency = Configform.BaseCurrency
        ' Only EUR and USD are replaced with a symbol. Any other base currency code is appended as
        ' it is.
        If Currency = "EUR" Then Currency = "€"
        If Currency = "USD" Then Currency = "$"

        ' A chart with no series is not allowed. The value series is forced on, saved to Config
        ' and checked, and nothing is drawn on this call.
        If value1 = False And invest1 = False And profit1 = False Then
            Config.Diagram_value = True
            save_Configfile()
            value1 = True
            CheckValue.Checked = True
            Cursor = Cursors.Default
            Return
        End If

        'Einstellungen Chart 2

        ChartControl1.CrosshairOptions.ShowArgumentLine = True
        ChartControl1.CrosshairOptions.ShowArgumentLabels = True
        ChartControl1.CrosshairOptions.ShowValueLabels = True
        ChartControl1.CrosshairOptions.ShowValueLine = True

        ChartControl1.CrosshairOptions.ValueLineColor = Color.Gray
        ChartControl1.CrosshairOptions.ArgumentLineColor = Color.Gray

        series1.Name = q(497)
        series2.Name = q(509)
        series3.Name = q(510)

        series1.ChangeView(ViewType.Line)
        series2.ChangeView(ViewType.Line)
        series3.ChangeView(ViewType.Line)

        series1.CrosshairLabelPattern = "{A:dd.MM.yy}: {V:n0}" & Currency
        series2.CrosshairLabelPattern = "{A:dd.MM.yy}: {V:n0}" & Currency
        series3.CrosshairLabelPattern = "{A:dd.MM.yy}: {V:n0}" & Currency

        ChartControl1.CrosshairOptions.ValueLineColor = Color.Gray
        ChartControl1.CrosshairOptions.ArgumentLineColor = Color.Gray


        DirectCast(view1.LineMarkerOptions, SimpleMarker).Size = 6
        view1.LineStyle.Thickness = 2
        view1.Color = Color.LightCoral
        view1.MarkerVisibility = DevExpress.Utils.DefaultBoolean.True

        DirectCast(view2.LineMarkerOptions, SimpleMarker).Size = 6
        view2.LineStyle.Thickness = 2
        view2.Color = Color.DarkSeaGreen
        view2.MarkerVisibility = DevExpress.Utils.DefaultBoolean.True

        DirectCast(view3.LineMarkerOptions, SimpleMarker).Size = 6
        view3.LineStyle.Thickness = 2
        view3.Color = Color.SteelBlue
        view3.MarkerVisibility = DevExpress.Utils.DefaultBoolean.True

        If value1 = True Then series1.View = view1
        If invest1 = True Then series2.View = view2
        If profit1 = True Then series3.View = view3

        diagram = DirectCast(ChartControl1.Diagram, XYDiagram)


        Try
            ' Nothing is recalculated while the dock panel is hidden.
            If DockPanel1.Visibility = DockVisibility.Visible Then


                ChartControl1.Series.Clear()

                ' ID stays 0 when no tab is selected or its Tooltip is empty.
                If Not IsNothing(XtraTabControl1.SelectedTabPage) Then
                    If XtraTabControl1.SelectedTabPage.Tooltip <> "" Then
                        ID = CInt(XtraTabControl1.SelectedTabPage.Tooltip)
                    End If
                End If

                ' Depot_Rendite is divided by 100 because the "p" format multiplies by 100. For
                ' example, 12.5 becomes 0.125 and displays as 12.50 %.
                DockPanel1.Text = q(508) & " [" & q(75) & ": " & Format(Depot_Rendite(ID) / 100, "p") & "]"

                diagram.AxisX.GridLines.MinorColor = ColorTranslator.FromHtml("#e0e0e8")
                diagram.AxisX.GridLines.Color = ColorTranslator.FromHtml("#b0b0b8")
                diagram.AxisX.GridLines.LineStyle.Thickness = 1
                diagram.AxisX.GridLines.MinorLineStyle.Thickness = 1

                diagram.AxisY.InterlacedColor = ColorTranslator.FromHtml("#f1f1f8")

                diagram.AxisX.DateTimeScaleOptions.MeasureUnit = DateTimeMeasureUnit.Minute

                Dim Days As Integer = 1
                Dim Timex As Date

                ' If no list entry matches (for example SelectedIndex -1), Days stays 1, which
                ' gives the hourly axis below.
                Select Case ComboBoxEdit2.SelectedIndex
                    Case 0 'Woche
                        Days = 7
                    Case 1 'Monat
                        Days = 30
                    Case 2 'Quartal
                        Days = 91
                    Case 3 'Halbjahr
                        Days = 182
                    Case 4 'Jahr
                        Days = 365
                    Case 5 '2 Jahre
                        Days = 365 * 2
                    Case 6 '3 Jahre
                        Days = 365 * 3
                    Case 7 '5 Jahre
                        Days = 365 * 5
                    Case 8 '10 Jahre
                        Days = 365 * 10
                    Case 9 'Seit Beginn
                        ' "Since start" measures whole days from the portfolio's first transaction
                        ' up to now.
                        Timex = firstTransaction(ID)
                        Days = DateDiff(DateInterval.Day, Timex, Now)

                End Select

                ' Days is narrowed to Short here.
                valcalc(CShort(Days), ID, series1, series2, series3, value1, invest1, profit1, Config.ShowHidden)

                'Funktionalität
                diagram.AxisY.MinorCount = 4

                ' These hourly settings apply to a one-day span. The threshold checks below run in
                ' order, and each later match overrides the earlier ones. For 7 days, only Days >
                ' 1 applies (Day grid, MinorCount 4). For 91 days, the > 90 block wins (Month, 3).
                ' For 1095 days, the > 730 block wins (Year, 11). For 1825 days, the > 1500 block
                ' wins (Year, 3).
                diagram.AxisX.MinorCount = 1
                diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Hour
                diagram.AxisX.Label.TextPattern = "{A:HH:mm}"
                diagram.AxisX.MinorCount = 3



                If Days > 1 Then
                    diagram.AxisX.MinorCount = 4
                    diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Day
                    diagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"

                End If

                If Days > 7 Then
                    diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Day
                    diagram.AxisX.MinorCount = 1
                    diagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"

                End If

                If Days > 20 Then
                    diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Week
                    diagram.AxisX.MinorCount = 6
                    diagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"

                End If

                If Days > 90 Then
                    diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Month
                    diagram.AxisX.MinorCount = 3
                    diagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"

                End If

                If Days > 730 Then
                    diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Year
                    diagram.AxisX.MinorCount = 11
                    diagram.AxisX.Label.TextPattern = "{A:yyyy}"
                End If

                If Days > 1500 Then
                    diagram.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Year
                    diagram.AxisX.MinorCount = 3
                    diagram.AxisX.Label.TextPattern = "{A:yyyy}"
                End If

                diagram.AxisX.VisualRange.AutoSideMargins = False
                ' Zero side margins make the lines start and end at the edges of the plot.
                diagram.AxisX.VisualRange.SideMarginsValue = 0.0

                If value1 = True Then ChartControl1.Series.Add(series1)

                If invest1 = True Then ChartControl1.Series.Add(series2)

                If profit1 = True Then ChartControl1.Series.Add(series3)


                set_chart2_colors(ChartControl1)

                ChartControl1.RefreshData()

            End If



        Catch ex As Exception
            LogExc(ex)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


#End Region

End Class
End Namespace
