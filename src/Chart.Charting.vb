' Renders one quoted item's price history from the Hist table into a DevExpress ChartControl,
' driven by Config flags and a Range preset. Charting first guards against re-entry, clears the
' datasets and returns early for ID 0. Otherwise it styles panes and axes, derives a date window
' from Range, and scales x-axis aggregation to the window length. It then fills DS11.ChartHist
' through SqlDataAdapter1, rescales everything to percent of the first quote when
' IndexBenchmarkList holds benchmark IDs, and adds level lines, transaction markers and
' indicators. The DrawingChart flag and the Factor, Factor2 and Factor3 fields are state that
' outlives a single call.
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Draws the chart for item ID into Chart1. isPanel selects the Start form's date editors,
    ''' smaller fonts and thinner benchmark lines instead of this form's own. Range picks the date
    ''' window: 0 takes the editors' dates, 1 is today intraday, and higher values are growing
    ''' look-back periods. The window actually used is written back to the editors and to Config
    ''' before the overlays are drawn.
    ''' </summary>
    Sub Charting(isPanel As Boolean, ByRef DS11 As DataSet1, ByRef QCDS As QCDataSet, ByRef Chart1 As ChartControl, ID As Long, Range As Integer, ResetChart As Boolean)
        Dim Series1 As New Series()
        Dim Series2 As New Series()
        Dim Series3 As New Series()
        Dim Series4 As New Series()
        Dim Series5 As New Series()
        Dim Series6 As New Series()
        Dim datefrom As Date
        Dim dateto As Date
        Dim datefromSQL As Date
        Dim datefromTrans As Date
        Dim Currency1 As String
        Dim Currency2 As DateInterval
        ' One connection and command are reused by the scalar queries below. Each block opens and
        ' closes con itself and clears cmd.Parameters before adding new ones, so a query does not
        ' pick up parameters left by the previous one.
        Dim con As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", con)
        Dim index As New Integer
        ' Re-entry guard: a redraw requested while one is running, or before the form has loaded,
        ' is dropped. DrawingChart is set back to False on the ID 0 return, when the first min/max
        ' query fails, and at the end.
        If DrawingChart = True Or Loaded = False Then Exit Sub

        DrawingChart = True
        Start.ChartControl2.Visible = True
        ' Data and benchmark series are emptied before the ID check, so even the ID 0 path leaves
        ' no old rows bound to the chart.
        DS11.ChartHist.Clear()
        DS11.ChartHistBenchmark.Clear()
        DeleteBenchmarks(Chart1, DS11)

        Dim xyDiagram As XYDiagram = CType(Chart1.Diagram, XYDiagram)

        ' ID 0 means no item. The chart is emptied (legend hidden, titles and drawings removed,
        ' the fixed named series cleared), the y-axis returns to automatic range, and the method
        ' exits without touching the database.
        If ID = 0 Then
            Chart1.Legend.Visibility = DevExpress.Utils.DefaultBoolean.False
            Chart1.RefreshData()
            Chart1.Refresh()
            Chart1.Titles.Clear()
            DeleteDrawings(Chart1, isPanel)
            Chart1.Series("Paid").Points.Clear()
            Chart1.Series("SL").Points.Clear()
            Chart1.Series("SB").Points.Clear()
            Chart1.Series("IV").Points.Clear()
            Chart1.Series("ST").Points.Clear()
            Chart1.Series("Buy").Points.Clear()
            Chart1.Series("Sell").Points.Clear()
            Chart1.Series("Div").Points.Clear()

            xyDiagram.AxisY.WholeRange.Auto = True

            DrawingChart = False
            Exit Sub
        End If

        If Config.Chart_Legend Then
            Chart1.Legend.Visibility = DevExpress.Utils.DefaultBoolean.True
        Else
            Chart1.Legend.Visibility = DevExpress.Utils.DefaultBoolean.False
        End If


        Try
            ' The currency code comes from the Currencies row matching the item's CurID. If either
            ' lookup finds nothing, the exception is swallowed, Currency1 stays Nothing and the
            ' palette is left unchanged. VB string concatenation then treats Currency1 as empty
            ' text in the label patterns built below.
            Currency1 = QCDS.Currencies.FindByCurID(QCDS.QCview.FindById(ID).CurID).Currency
            ' Only EUR and USD are shortened to symbols; any other code is shown as stored.
            If Currency1 = "EUR" Then Currency1 = "€"
            If Currency1 = "USD" Then Currency1 = "$"

            If Config.Chart_Dark Then
                Chart1.PaletteName = "Light Palette"
            Else
                Chart1.PaletteName = "Dark Palette"
            End If

        Catch ex As Exception

        End Try

        ' Manual scale mode with Financial aggregation merges all rows that fall into one measure
        ' unit into a single open/high/low/close point. The hourly unit set here is only a
        ' starting value. The span thresholds further down replace it for windows over 20 days,
        ' and Range 1 switches to Continuous so intraday rows are drawn without aggregation.
        xyDiagram.AxisX.DateTimeScaleOptions.ScaleMode = ScaleMode.Manual
        xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Hour
        xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnitMultiplier = 1
        xyDiagram.AxisX.DateTimeScaleOptions.AggregateFunction = DevExpress.XtraCharts.AggregateFunction.Financial

        ' WorkdaysOnly removes weekends from the axis. The tempdatefrom/tempdateto shift below
        ' keeps the level lines' end points on visible days to match.
        xyDiagram.AxisX.DateTimeScaleOptions.WorkdaysOnly = Config.Chart_Workdaysonly

        xyDiagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"

        xyDiagram.AxisY.LogarithmicBase = 10


        ' The linear axis uses fixed absolute side margins of 5 value units and does not force
        ' zero into view. The logarithmic axis (base 10, set just above) leaves its margins
        ' automatic and draws 10 minor ticks per major step.
        If Config.Chart_Linear Then
            xyDiagram.AxisY.Logarithmic = False 'False: linear
            xyDiagram.AxisY.WholeRange.SideMarginSizeUnit = SideMarginSizeUnit.Absolute
            xyDiagram.AxisY.MinorCount = 2

            xyDiagram.AxisY.WholeRange.AlwaysShowZeroLevel = False

            xyDiagram.AxisY.WholeRange.AutoSideMargins = False
            xyDiagram.AxisY.WholeRange.EndSideMargin = 5
            xyDiagram.AxisY.WholeRange.StartSideMargin = 5
        Else
            xyDiagram.AxisY.Logarithmic = True
            xyDiagram.AxisY.MinorCount = 10
            xyDiagram.AxisY.WholeRange.AutoSideMargins = True
        End If


        ' SecondaryAxesY(0) is addressed by index, so the chart must already carry at least one
        ' secondary y-axis.
        If isPanel Then Chart1.Padding.Left = 10 Else Chart1.Padding.Left = 15
        xyDiagram.SecondaryAxesY(0).Alignment = AxisAlignment.Near

        If isPanel Then
            xyDiagram.SecondaryAxesY(0).Label.Font = New Font("Tahoma", 6, FontStyle.Regular)
        Else
            xyDiagram.AxisY.Label.Font = New Font("Tahoma", 8, FontStyle.Regular)
        End If

        xyDiagram.EnableAxisXScrolling = True
        xyDiagram.DefaultPane.ScrollBarOptions.XAxisScrollBarVisible = True


        ' The volume pane is shown only when volume is enabled and no benchmarks are compared,
        ' because benchmark mode draws percentages. While the pane is visible, the x-axis labels
        ' move from the default pane to the volume pane and scrolling is enabled on Panes(0)
        ' instead of the default pane. The else branch restores the single-pane layout.
        If Config.Chart_Volume And IndexBenchmarkList.Count = 0 Then
            CType(xyDiagram.Panes.GetPaneByName("Volume"), XYDiagramPane).Visibility = ChartElementVisibility.Visible
            xyDiagram.AxisX.SetVisibilityInPane(False, xyDiagram.DefaultPane)
            xyDiagram.AxisX.SetVisibilityInPane(True, xyDiagram.Panes.GetPaneByName("Volume"))
            xyDiagram.DefaultPane.EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.False
            xyDiagram.Panes(0).EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.True

            Chart1.Series("Volume").ShowInLegend = False
            Chart1.Series("Volume").LegendText = q(49)
        Else
            CType(xyDiagram.Panes.GetPaneByName("Volume"), XYDiagramPane).Visibility = ChartElementVisibility.Hidden
            xyDiagram.AxisX.SetVisibilityInPane(True, xyDiagram.DefaultPane)
            xyDiagram.DefaultPane.EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.Default
            xyDiagram.Panes(0).EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.False

            Chart1.Series("Volume").ShowInLegend = False
        End If


        xyDiagram.ScrollingOptions.UseKeyboard = True
        xyDiagram.ScrollingOptions.UseMouse = True
        xyDiagram.ScrollingOptions.UseScrollBars = True
        xyDiagram.ScrollingOptions.UseTouchDevice = True

        xyDiagram.AxisX.GridLines.LineStyle.Thickness = 1
        xyDiagram.AxisX.GridLines.MinorLineStyle.Thickness = 1

        ' Earliest quote date of the item, needed only for Range 10. The 20-year fallback is
        ' assigned before the query runs. If the query fails, or MIN returns NULL for an item
        ' without rows (converting DBNull to Date throws), the fallback survives the swallowed
        ' exception.
        cmd.CommandText = "SELECT  Min(QuoteDate) frOM Hist WHERE ID=@ID"
        cmd.Parameters.AddWithValue("@ID", ID)
        Try
            datefromSQL = DateAdd(DateInterval.Year, -20, Now)
            con.Open()
            datefromSQL = cmd.ExecuteScalar
        Catch ex As Exception

        End Try
        ' Closing sits outside the Try, so the connection is released whether or not the query
        ' succeeded. Closing an already closed SqlConnection does nothing.
        con.Close()


        ' Range presets. 0 reads the two date editors and 1 runs from midnight today until now. 2
        ' to 9 go back 7 days, 1, 3 and 6 months, then 1, 3, 5 and 10 years from now. 10 starts at
        ' the first stored quote, and any other value goes back 20 years. Most cases end at the
        ' last second of today; cases 1 and 7 end at Now.
        Select Case Range
            Case 0
                If isPanel Then
                    datefrom = Start.BarEditItem3.EditValue
                    dateto = Start.BarEditItem7.EditValue
                Else
                    datefrom = BarEditItem1.EditValue
                    dateto = BarEditItem2.EditValue
                End If
                datefrom = datefrom.Date
                ' End-of-day rule: add one day, cut to midnight, then step back one second. An end
                ' day picked at 10:30 becomes that same day at 23:59:59, so quotes stamped later
                ' that day still pass QuoteDate<=@To.
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, dateto).Date)
            Case 1
                datefrom = Now.Date
                dateto = Now
                xyDiagram.AxisX.DateTimeScaleOptions.ScaleMode = ScaleMode.Continuous
            Case 2
                datefrom = DateAdd(DateInterval.Day, -7, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 3
                datefrom = DateAdd(DateInterval.Month, -1, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 4
                datefrom = DateAdd(DateInterval.Month, -3, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 5
                datefrom = DateAdd(DateInterval.Month, -6, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 6
                datefrom = DateAdd(DateInterval.Year, -1, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 7
                datefrom = DateAdd(DateInterval.Year, -3, Now)
                dateto = Now
            Case 8
                datefrom = DateAdd(DateInterval.Year, -5, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 9
                datefrom = DateAdd(DateInterval.Year, -10, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case 10
                datefrom = datefromSQL
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
            Case Else
                datefrom = DateAdd(DateInterval.Year, -20, Now)
                dateto = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Now).Date)
        End Select


        'x-Achse
        Dim tempdateto As Date = dateto
        Dim tempdatefrom As Date = datefrom

        ' Weekend shifts apply to the level-line end points only. An end on Saturday or Sunday
        ' moves back to Friday (-1 or -2 days), and a start on Sunday or Saturday moves forward to
        ' Monday (+1 or +2 days). datefrom and dateto themselves are unchanged and still drive
        ' every query.
        If Config.Chart_Workdaysonly Then
            If dateto.DayOfWeek = DayOfWeek.Saturday Then 'Sa
                tempdateto = DateAdd(DateInterval.Day, -1, dateto)
            End If
            If dateto.DayOfWeek = DayOfWeek.Sunday Then 'So
                tempdateto = DateAdd(DateInterval.Day, -2, dateto)
            End If
            If datefrom.DayOfWeek = DayOfWeek.Sunday Then 'So
                tempdatefrom = DateAdd(DateInterval.Day, 1, datefrom)
            End If
            If datefrom.DayOfWeek = DayOfWeek.Saturday Then 'Sa
                tempdatefrom = DateAdd(DateInterval.Day, 2, datefrom)
            End If
        End If

        ' DateDiff is the window length in days. The blocks below are tested in ascending order,
        ' and each later match overwrites what an earlier one set. Example: Range 6 (one year,
        ' about 365 days) passes the 20, 90 and 185 thresholds. With Chart_Timeframe unset it ends
        ' with the Week unit from the 185 block, Month grid alignment from the 90 block and 3
        ' minor ticks.
        Dim DateDiff As Integer = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Day, datefrom, dateto)
        xyDiagram.AxisY.MinorCount = 4 'default gridlines

        ' These settings hold for windows of at most one day: an hourly grid and time-of-day
        ' labels. Larger spans replace them below.
        xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = DevExpress.XtraCharts.DateTimeGridAlignment.Hour
        xyDiagram.AxisX.Label.TextPattern = "{A:HH:mm}"
        xyDiagram.AxisX.MinorCount = 5

        If DateDiff > 1 Then
            xyDiagram.AxisX.MinorCount = 4
            xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = DevExpress.XtraCharts.DateTimeGridAlignment.Day
            xyDiagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
        End If

        If DateDiff > 7 Then
            xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = DevExpress.XtraCharts.DateTimeGridAlignment.Day
            xyDiagram.AxisX.MinorCount = 1
            xyDiagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
        End If

        ' Chart_Timeframe 1 to 4 forces Hour, Day, Week or Month aggregation. Any other value
        ' falls back to a default that grows with the window: Day here and above 90 days, Week
        ' above 185, Month above 1500.
        If DateDiff > 20 Then
            Select Case Config.Chart_Timeframe
                Case 1 'Hour
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Hour
                Case 2 'Day
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Day
                Case 3 'Week
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Week
                Case 4 'Month
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Month
                Case Else
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Day
            End Select
            ' Math.Max compares the two enums by numeric value, and both list hour, day, week and
            ' month in the same order. The grid therefore uses the coarser of a week and the
            ' measure unit: Month aggregation gives a monthly grid, while Hour or Day keep a
            ' weekly grid.
            xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = Math.Max(DevExpress.XtraCharts.DateTimeGridAlignment.Week, xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit)
            xyDiagram.AxisX.MinorCount = 6
            xyDiagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
        End If

        If DateDiff > 90 Then
            Select Case Config.Chart_Timeframe
                Case 1 'Hour
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Hour
                Case 2 'Day
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Day
                Case 3 'Week
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Week
                Case 4 'Month
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Month
                Case Else
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Day
            End Select
            xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = DevExpress.XtraCharts.DateTimeGridAlignment.Month
            xyDiagram.AxisX.MinorCount = 3
            xyDiagram.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
        End If

        ' Above 185 days only the measure unit changes, with Week as the new default. The Month
        ' grid alignment and 3 minor ticks set for more than 90 days stay in force.
        If DateDiff > 185 Then
            Select Case Config.Chart_Timeframe
                Case 1 'Hour
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Hour
                Case 2 'Day
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Day
                Case 3 'Week
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Week
                Case 4 'Month
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Month
                Case Else
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Week
            End Select

        End If

        ' Above 730 days the grid and labels switch to years, while the measure unit from the
        ' previous blocks is kept. Above 1500 days the default unit becomes Month as well.
        If DateDiff > 730 Then
            xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = DevExpress.XtraCharts.DateTimeGridAlignment.Year
            xyDiagram.AxisX.MinorCount = 3
            xyDiagram.AxisX.Label.TextPattern = "{A:yyyy}"
        End If

        If DateDiff > 1500 Then
            Select Case Config.Chart_Timeframe
                Case 1 'Hour
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Hour
                Case 2 'Day
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Day
                Case 3 'Week
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Week
                Case 4 'Month
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Month
                Case Else
                    xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit = DevExpress.XtraCharts.DateTimeMeasureUnit.Month
            End Select
            xyDiagram.AxisX.DateTimeScaleOptions.GridAlignment = DevExpress.XtraCharts.DateTimeGridAlignment.Year
            xyDiagram.AxisX.MinorCount = 3
            xyDiagram.AxisX.Label.TextPattern = "{A:yyyy}"
        End If

        'y-Achse
        xyDiagram.AxisY.ConstantLines(0).AxisValue = 0

        ' ConstantLines(0), zeroed just above, is the baseline line; benchmark mode moves it to
        ' 100. Constant lines from index 1 on are rescaled near the end whenever the chart
        ' switches between price and percent.
        If isPanel Then
            xyDiagram.AxisX.Label.Font = New Font("Tahoma", 6, FontStyle.Regular)
        Else
            xyDiagram.AxisX.Label.Font = New Font("Tahoma", 8, FontStyle.Regular)
        End If

        If isPanel Then
            xyDiagram.AxisY.Label.Font = New Font("Tahoma", 6, FontStyle.Regular)
        Else
            xyDiagram.AxisY.Label.Font = New Font("Tahoma", 8, FontStyle.Regular)
        End If

        If isPanel Then
            Chart1.Legend.Font = New Font("Tahoma", 7, FontStyle.Regular)
        Else
            xyDiagram.AxisY.Label.Font = New Font("Tahoma", 8, FontStyle.Regular)
        End If


        If isPanel Then
            Chart1.Legend.MarkerSize = New Size(20, 14)
        Else
            Chart1.Legend.MarkerSize = New Size(20, 16)
        End If


        Chart1.CrosshairOptions.ShowOnlyInFocusedPane = False

        ' Intraday and line charts show the date with time and a single value. Candlestick and
        ' stock charts add the open, high, low and close of the aggregated point through the OV,
        ' HV, LV and CV placeholders.
        If Range = 1 Or Config.Chart_Type = 0 Then
            Chart1.Series(0).CrosshairLabelPattern = "{A:dd.MM.yy HH:mm} : {V:n} " & Currency1
        Else
            Chart1.Series(0).CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n} " & Currency1 & vbCrLf & vbCrLf & q(50) & ": {OV:0.00} " & Currency1 & vbCrLf & q(53) & ": {HV:0.00} " & Currency1 & vbCrLf & q(52) & ": {LV:0.00} " & Currency1 & vbCrLf & q(51) & ": {CV:0.00} " & Currency1
        End If


        xyDiagram.AxisY.Label.TextPattern = "{V:n}"
        xyDiagram.AxisY.CrosshairAxisLabelOptions.Pattern = "{V:G}"
        Chart1.Series("Paid").CrosshairLabelPattern = q(62) & ": {V:n} " & Currency1
        Chart1.Series("SL").CrosshairLabelPattern = q(59) & ": {V:n} " & Currency1
        Chart1.Series("SB").CrosshairLabelPattern = q(60) & ": {V:n} " & Currency1
        Chart1.Series("Buy").CrosshairLabelPattern = "{HINT}"
        Chart1.Series("Sell").CrosshairLabelPattern = "{HINT}"
        Chart1.Series("Div").CrosshairLabelPattern = "{HINT}"
        Chart1.Series("Volume").CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n0}"

        Chart1.Series(0).LegendText = q(385)
        Chart1.Series(0).Visible = True

        '++++++++++++++++Title +++++++++++++++++++++
        Chart1.Titles.Clear()
        ' titleLeft is the first title added after clearing, so it is Titles(0). Benchmark mode
        ' later appends " [%]" through that index.
        Dim titleLeft As New DevExpress.XtraCharts.ChartTitle()
        Chart1.Titles.Add(titleLeft)
        If isPanel Then
            titleLeft.Font = New Font("Tahoma", 7, FontStyle.Regular)
        Else
            titleLeft.Font = New Font("Tahoma", 10, FontStyle.Regular)
        End If

        titleLeft.Alignment = StringAlignment.Near
        Dim quotesName As String

        Try
            ' The title prefix reflects the final scale settings chosen above: Continuous mode
            ' means intraday, otherwise the aggregation unit is named. Any other measure unit
            ' leaves quotesName as Nothing, which concatenates as an empty prefix.
            If xyDiagram.AxisX.DateTimeScaleOptions.ScaleMode = DevExpress.XtraCharts.ScaleMode.Continuous Then
                quotesName = "Intraday"
            Else
                Select Case xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit
                    Case DevExpress.XtraCharts.DateTimeMeasureUnit.Hour
                        quotesName = q(674) & " (H)"
                    Case DevExpress.XtraCharts.DateTimeMeasureUnit.Day
                        quotesName = q(675) & " (D)"
                    Case DevExpress.XtraCharts.DateTimeMeasureUnit.Week
                        quotesName = q(676) & " (W)"
                    Case DevExpress.XtraCharts.DateTimeMeasureUnit.Month
                        quotesName = q(677) & " (M)"
                End Select
                quotesName = quotesName
            End If

            ' The title text uses the chart's HTML-like tags for bold and colour. It is assigned
            ' in one statement, so a missing item row makes the exception leave the title empty
            ' rather than half-built.
            titleLeft.Text = "<b><color=#ff8000>" & quotesName & "</color>  " & QCDS.QCview.FindById(ID).Item & " [" & Currency1 & "] </b>   " & q(39) & ": " & QCDS.QCview.FindById(ID).QuoteDate & "  " & q(38) & ": " & QCDS.QCview.FindById(ID).Quote & " " & Currency1
            If Config.Chart_BenchmarkType = 1 Then titleLeft.Text += "     <b><color=#0080ff>" & q(681)
            If Config.Chart_BenchmarkType = 2 Then titleLeft.Text += "     <b><color=#0080ff>" & q(682)


        Catch ex As Exception

        End Try

        Dim titleRight As New DevExpress.XtraCharts.ChartTitle()

        ' The right-hand footer is built in both modes but attached to the chart only outside the
        ' panel. Its text joins the assembly name, the product version and the time of drawing.
        If Not isPanel Then Chart1.Titles.Add(titleRight)
        titleRight.Font = New Font("Tahoma", 7, FontStyle.Regular)

        titleRight.Text = "© QuoteCompiler by Vendorsite.example, " & My.Application.Info.AssemblyName & " " & Application.ProductVersion & ", " & Now
        titleRight.Alignment = StringAlignment.Far
        titleRight.Dock = ChartTitleDockStyle.Bottom

        '++++++++++++++++Crosshair settings+++++++++++++++++++++
        Dim r_customPosition As New DevExpress.XtraCharts.CrosshairMousePosition()
        ' The common crosshair label floats 20 pixels right of and below the mouse, and one label
        ' is shown for each series.
        r_customPosition.OffsetX = 20
        r_customPosition.OffsetY = 20

        Chart1.CrosshairEnabled = DevExpress.Utils.DefaultBoolean.True

        Chart1.CrosshairOptions.CommonLabelPosition = r_customPosition
        Chart1.CrosshairOptions.ShowArgumentLine = True
        Chart1.CrosshairOptions.ShowArgumentLabels = True
        Chart1.CrosshairOptions.ShowValueLabels = True
        Chart1.CrosshairOptions.ShowValueLine = True
        Chart1.CrosshairOptions.ValueLineColor = Color.Gray
        Chart1.CrosshairOptions.ArgumentLineColor = Color.Gray
        Chart1.CrosshairOptions.CrosshairLabelMode = DevExpress.XtraCharts.CrosshairLabelMode.ShowForEachSeries
        '++++++++++++++++end Crosshair settings+++++++++++++++++++++


        Dim lv As New LineSeriesView()
        lv.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
        lv.LineStyle.Thickness = 2
        lv.LineMarkerOptions.Size = 7
        lv.Indicators.Clear()

        ' Three views are prepared, but only the one matching Chart_Type (0 line, 1 candlestick, 2
        ' stock) is assigned to Series(0). The moving-average indicators further down are added to
        ' these same view objects using the same Chart_Type test.
        If Config.Chart_Type = 0 Then Chart1.Series(0).View = lv

        Dim cv As New CandleStickSeriesView()
        cv.Indicators.Clear()
        cv.LineThickness = 1
        cv.ReductionOptions.ColorMode = DevExpress.XtraCharts.ReductionColorMode.PreviousCloseToCurrentClose
        cv.ReductionOptions.Color = Color.CornflowerBlue
        If Config.Chart_Dark Then
            cv.Color = Color.LimeGreen
        Else
            cv.Color = Color.ForestGreen
        End If

        If Config.Chart_Type = 1 Then Chart1.Series(0).View = cv

        Dim sv As New StockSeriesView()
        With sv
            .Indicators.Clear()
            .LineThickness = 2
            .ReductionOptions.ColorMode = DevExpress.XtraCharts.ReductionColorMode.PreviousCloseToCurrentClose
            .ReductionOptions.Color = Color.CornflowerBlue

            If Config.Chart_Dark Then
                .Color = Color.LimeGreen
            Else
                .Color = Color.ForestGreen
            End If

        End With

        If Config.Chart_Type = 2 Then Chart1.Series(0).View = sv

        ' Financial views need four value members in the order low, high, open, close, taken from
        ' the ChartHist columns. The line view needs only the closing Quote.
        If Config.Chart_Type = 0 Then
            Chart1.Series(0).ValueDataMembersSerializable = "ChartHist.Quote"
        Else
            Chart1.Series(0).ValueDataMembersSerializable = "ChartHist.Low;ChartHist.High;ChartHist.Open1;ChartHist.Quote"
        End If


        Dim AreaView As New AreaSeriesView

        ' Transparency runs on a 0–255 scale, so 160 makes the area fill mostly see-through.
        AreaView.Transparency = 160
        Chart1.Series("QuoteArea").View = AreaView
        If Config.Chart_AreaChart Then
            Chart1.Series("QuoteArea").Visible = True
        Else
            Chart1.Series("QuoteArea").Visible = False
        End If


        Dim lv2 As New LineSeriesView()
        lv2.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
        lv2.LineStyle.Thickness = 2
        lv2.Color = Color.DarkGoldenrod
        lv2.LineMarkerOptions.Size = 7
        lv2.Indicators.Clear()

        SqlDataAdapter1.SelectCommand.Connection.ConnectionString = connectionString

        ' datefrom2 extends the data query back by the longest enabled indicator period in days,
        ' so moving averages already have history at the left edge of the window. Example: MA200
        ' on with 200 days and MA38 on with 38 gives max 200, so rows load from 200 days before
        ' datefrom. Intraday (Range 1) is not extended.
        Dim datefrom2 As Date = datefrom
        Dim max As Integer = 0

        If Range = 1 Then

        Else
            If Config.Chart_MA5 AndAlso max < Config.Chart_MA5_Days Then max = Config.Chart_MA5_Days
            If Config.Chart_MA38 AndAlso max < Config.Chart_MA38_Days Then max = Config.Chart_MA38_Days
            If Config.Chart_MA90 AndAlso max < Config.Chart_MA90_Days Then max = Config.Chart_MA90_Days
            If Config.Chart_MA200 AndAlso max < Config.Chart_MA200_Days Then max = Config.Chart_MA200_Days
            If Config.Chart_Envelope AndAlso max < Config.Chart_Envelope_Days Then max = Config.Chart_Envelope_Days
            If Config.Chart_BB AndAlso max < Config.Chart_BB_Days Then max = Config.Chart_BB_Days
            If Config.Chart_MAchannel AndAlso max < Config.Chart_MAchannel_Days Then max = Config.Chart_MAchannel_Days

            datefrom2 = DateAdd(DateInterval.Day, -max, datefrom)
        End If

        ' Price extremes over the visible window only (datefrom, not datefrom2), used later as the
        ' fixed y-range when Chart_Normalized is on. Each query takes the larger of the Quote and
        ' High aggregates (or the smaller of Quote and Low) through a VALUES table. Coalesce
        ' yields 0 when the window has no rows, and QuoteDate>@From excludes a quote stamped
        ' exactly at datefrom.
        Dim Max_MA5_MA38_MA90_MA200 As Double
        Dim Min_MA5_MA38_MA90_MA200 As Double
        Try
            con.Open()
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.Parameters.AddWithValue("@From", datefrom)
            cmd.Parameters.AddWithValue("@To", dateto)
            cmd.CommandText = "SELECT (SELECT Coalesce(MAX(MyMaxName),0) FROM ( VALUES (MAX(Quote)),(MAX(High))) MyAlias(MyMaxName)) FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To"
            Max_MA5_MA38_MA90_MA200 = cmd.ExecuteScalar
            cmd.CommandText = "SELECT (SELECT Coalesce(MIN(MyMaxName),0) FROM ( VALUES (MIN(Quote)),(MIN(Low))) MyAlias(MyMaxName)) FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To"
            Min_MA5_MA38_MA90_MA200 = cmd.ExecuteScalar
            con.Close()
        Catch ex As Exception
            ' Unlike the other queries, a failure here propagates to the caller. The connection is
            ' therefore closed and DrawingChart cleared first, so the next redraw is not blocked.
            If con.State = ConnectionState.Open Then con.Close()
            DrawingChart = False
            Throw
        End Try

        SqlDataAdapter1.SelectCommand.Parameters.Clear()
        SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@ID", ID)
        SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@From", datefrom2)
        SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@To", dateto)

        ' Line charts read Open1, High and Low as stored, NULLs included. Candlestick and stock
        ' charts replace each missing value with the closing Quote, so a row holding only a close
        ' is drawn as a flat bar at that price.
        If Config.Chart_Type = 0 Then
            SqlDataAdapter1.SelectCommand.CommandText = "SELECT QuoteDate,Coalesce(Volume,0) as Volume, Quote, Open1,  High, Low FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To ORDER BY QuoteDate"
        End If

        If Config.Chart_Type = 1 Or Config.Chart_Type = 2 Then
            SqlDataAdapter1.SelectCommand.CommandText = "SELECT QuoteDate,Coalesce(Volume,0) as Volume, Quote, Coalesce(Open1, Quote) as Open1,  Coalesce(High,Quote) as High, Coalesce(Low,Quote) as Low FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To ORDER BY QuoteDate"
        End If
        ' Rows are appended to ChartHist, which was cleared at the start, and RefreshData rebinds
        ' the chart to the new rows.
        SqlDataAdapter1.Fill(DS11.ChartHist)
        Chart1.RefreshData()

        ' The effective window is written back to the editors belonging to the caller, so presets
        ' display their computed dates. It is also stored in Config and saved, so it persists.
        If isPanel Then
            Start.BarEditItem3.EditValue = datefrom
            Start.BarEditItem7.EditValue = dateto
        Else
            BarEditItem1.EditValue = datefrom
            BarEditItem2.EditValue = dateto
        End If


        Config.Chart_Start = datefrom
        Config.Chart_End = dateto
        Call save_Configfile()

        xyDiagram.AxisY.CrosshairAxisLabelOptions.Pattern = "{V:n}"

        drawmode = 0
        Call setZeiger()

        ' Factor is the divisor for percent scaling; 1 means plain prices. The previous value is
        ' kept in Factor3 so that constant lines can be converted between price and percent once
        ' the new mode is known.
        Factor3 = Factor
        Factor = 1

        ' Benchmark mode shows the item and each benchmark as a percent of their own first quote
        ' in the window, so all lines start near 100. Example: an item whose first quote is 50 and
        ' a later quote is 60 is drawn at 120 at that later point.
        If IndexBenchmarkList.Count > 0 Then
            Chart1.Series(0).CrosshairLabelPattern = QCDS.QCview.FindById(ID).Item & ": {A:dd.MM.yy HH:mm} : {V:n1} %"
            xyDiagram.AxisY.CrosshairAxisLabelOptions.Pattern = "{V:n1}"
            xyDiagram.AxisY.Label.TextPattern = "{V:n1}"
            Chart1.Titles(0).Text += " [%]"
            xyDiagram.AxisY.ConstantLines(0).AxisValue = 100

            ' Points before datefrom come from the indicator warm-up rows loaded through
            ' datefrom2, so the first point strictly after datefrom supplies Factor. Values(0) is
            ' the first value member: Quote for line charts, Low for candlestick and stock charts.
            ' If no point qualifies, Factor stays 1.
            For i = 0 To Chart1.Series(0).Points.Count - 1 Step 1
                If DateTime.Compare(Chart1.Series(0).Points(i).DateTimeArgument, datefrom) > 0 Then
                    Factor = Chart1.Series(0).Points(i).Values(0)
                    Exit For
                End If
            Next

            ' Seeds for accumulating extremes across the item and all benchmarks in percent. The
            ' large minimum seed is replaced by the first successful MIN query.
            Max_MA5_MA38_MA90_MA200 = 0
            Min_MA5_MA38_MA90_MA200 = 9999999999999


            ' One table per benchmark is added to DS11 and renamed to "x" plus its index. The
            ' benchmark series bind to DS11 through those "x" names.
            Dim DS11Local(IndexBenchmarkList.Count - 1) As DataTable

            For n As Short = 0 To IndexBenchmarkList.Count - 1
                DS11Local(n) = DS11.Tables.Add("ChartHistBenchmark" & n)
                DS11Local(n).Columns.Add("QuoteDate", GetType(Date))
                DS11Local(n).Columns.Add("Quote", GetType(Double))
                DS11Local(n).TableName = "x" & n
                ' The first pass loads raw benchmark quotes over the visible window only to take
                ' Factor2 from the first row. The table is then cleared and refilled in percent
                ' further down.
                Dim SqlDataAdapter2 As New SqlDataAdapter()
                Dim cmd2 As New SqlCommand("", con)
                SqlDataAdapter2.SelectCommand = cmd2
                SqlDataAdapter2.SelectCommand.CommandText = "SELECT QuoteDate,Quote FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To ORDER BY QuoteDate"
                SqlDataAdapter2.SelectCommand.Parameters.AddWithValue("@ID", IndexBenchmarkList.Item(n))
                SqlDataAdapter2.SelectCommand.Parameters.AddWithValue("@From", datefrom)
                SqlDataAdapter2.SelectCommand.Parameters.AddWithValue("@To", dateto)
                SqlDataAdapter2.Fill(DS11Local(n))

                If DS11Local(n).Rows.Count > 0 Then
                    Factor2 = DS11Local(n).Rows(0).Item("Quote")
                End If

                ' The item's rows are reloaded with every value divided by Factor and multiplied
                ' by 100. The load starts at datefrom2 so indicators keep their warm-up rows. It
                ' runs on every benchmark iteration with the same parameters, so ChartHist is
                ' cleared first to avoid duplicate rows. When Factor is 0 the fill is skipped to
                ' avoid dividing by zero in SQL, which leaves ChartHist empty.
                SqlDataAdapter1.SelectCommand.CommandText = "SELECT QuoteDate,Coalesce(Volume,0) as Volume, Quote/@Factor *100  as Quote,Coalesce(Open1, Quote)/@Factor *100 as Open1,  Coalesce(High,Quote)/@Factor *100 as High, Coalesce(Low,Quote)/@Factor *100  as Low FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To ORDER BY QuoteDate"
                SqlDataAdapter1.SelectCommand.Parameters.Clear()
                SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@Factor", Factor)
                SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@ID", ID)
                SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@From", datefrom2)
                SqlDataAdapter1.SelectCommand.Parameters.AddWithValue("@To", dateto)

                DS11.ChartHist.Clear()
                If Not Factor = 0 Then
                    Try

                        SqlDataAdapter1.Fill(DS11.ChartHist)
                        If n = 0 Then
                            ' The legend shows the item's last percent value, set on the first
                            ' pass only. Example: a last scaled Quote of 120.04 appears as
                            ' {120.0%}.
                            Chart1.Series(0).LegendText = q(38) & " [%] (" & QCDS.QCview.FindById(ID).Item & ") {" & Format(DS11.ChartHist.Rows(DS11.ChartHist.Rows.Count - 1).Item("Quote"), "f1") & "%}"
                        End If

                        ' Scaled extremes over the visible window are merged into the running
                        ' maximum and minimum. A failure here only closes the connection, and the
                        ' loop continues.
                        con.Open()

                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@Factor", Factor)
                        cmd.Parameters.AddWithValue("@ID", ID)
                        cmd.Parameters.AddWithValue("@From", datefrom)
                        cmd.Parameters.AddWithValue("@To", dateto)
                        cmd.CommandText = "SELECT (SELECT Coalesce(MAX(MyMaxName),0) FROM ( VALUES (MAX(Quote)/@Factor *100),(MAX(High)/@Factor *100)) MyAlias(MyMaxName)) FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To"
                        Max_MA5_MA38_MA90_MA200 = Math.Max(Max_MA5_MA38_MA90_MA200, cmd.ExecuteScalar)
                        cmd.CommandText = "SELECT (SELECT Coalesce(MIN(MyMaxName),0) FROM ( VALUES (MIN(Quote)/@Factor *100),(MIN(Low)/@Factor *100)) MyAlias(MyMaxName)) FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To"
                        Min_MA5_MA38_MA90_MA200 = Math.Min(Min_MA5_MA38_MA90_MA200, cmd.ExecuteScalar)
                        con.Close()
                    Catch ex As Exception
                        If con.State = ConnectionState.Open Then con.Close()
                    End Try
                End If

                ' The second pass reuses the same adapter. Its command keeps @ID, @From and @To
                ' from the first fill and gains @Factor, so benchmark quotes come back as a
                ' percent of their first quote. The fill is skipped when Factor2 is 0. The
                ' extremes query still runs, and any SQL error is logged and ignored.
                SqlDataAdapter2.SelectCommand.CommandText = "SELECT QuoteDate,Quote/@Factor *100  as Quote FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To ORDER BY QuoteDate"
                SqlDataAdapter2.SelectCommand.Parameters.AddWithValue("@Factor", Factor2)
                DS11Local(n).Clear()
                Try
                    If Not Factor2 = 0 Then
                        SqlDataAdapter2.Fill(DS11Local(n))
                    End If

                    con.Open()

                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@Factor", Factor2)
                    cmd.Parameters.AddWithValue("@ID", IndexBenchmarkList.Item(n))
                    cmd.Parameters.AddWithValue("@From", datefrom)
                    cmd.Parameters.AddWithValue("@To", dateto)
                    cmd.CommandText = "SELECT (SELECT Coalesce(MAX(MyMaxName),0) FROM ( VALUES (MAX(Quote)/@Factor *100),(MAX(High)/@Factor *100)) MyAlias(MyMaxName)) FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To"
                    Max_MA5_MA38_MA90_MA200 = Math.Max(Max_MA5_MA38_MA90_MA200, cmd.ExecuteScalar)
                    cmd.CommandText = "SELECT (SELECT Coalesce(MIN(MyMaxName),0) FROM ( VALUES (MIN(Quote)/@Factor *100),(MIN(Low)/@Factor *100)) MyAlias(MyMaxName)) FROM Hist WHERE ID=@ID AND QuoteDate>@From AND QuoteDate<=@To"
                    Min_MA5_MA38_MA90_MA200 = Math.Min(Min_MA5_MA38_MA90_MA200, cmd.ExecuteScalar)
                    con.Close()
                Catch ex As Exception
                    If con.State = ConnectionState.Open Then con.Close()
                    LogExc(ex)
                End Try


                Try
                    Dim singleSeries As Series
                    ' Each benchmark becomes a new line series bound to DS11 through its "x"
                    ' table. When the table is empty no argument member is set and the legend
                    ' omits the last-value figure. The crosshair shows time of day only for Range
                    ' 1.
                    singleSeries = New Series("Series18", ViewType.Line)

                    Dim benchView As New LineSeriesView()
                    If isPanel Then
                        benchView.LineStyle.Thickness = 1
                    Else
                        benchView.LineStyle.Thickness = 2
                    End If


                    singleSeries.DataSource = DS11
                    If DS11.Tables("x" & n).Rows.Count > 0 Then
                        singleSeries.ArgumentDataMember = "x" & n & ".QuoteDate"
                        singleSeries.LegendText = q(421) & " [%] (" & QCDS.QCview.FindById(IndexBenchmarkList.Item(n)).Item & ") {" & Format(DS11.Tables("x" & n).Rows(DS11.Tables("x" & n).Rows.Count - 1).Item("Quote"), "f1") & "%}"
                        If Range = 1 Then
                            singleSeries.CrosshairLabelPattern = QCDS.QCview.FindById(IndexBenchmarkList.Item(n)).Item & ": {A:dd.MM.yy HH:mm} : {V:n1} %"
                        Else
                            singleSeries.CrosshairLabelPattern = QCDS.QCview.FindById(IndexBenchmarkList.Item(n)).Item & ": {A:dd.MM.yy} : {V:n1} %"
                        End If
                    Else
                        singleSeries.LegendText = q(421) & " [%] (" & QCDS.QCview.FindById(IndexBenchmarkList.Item(n)).Item & ")"
                    End If
                    singleSeries.ValueDataMembersSerializable = "x" & n & ".Quote"
                    singleSeries.View = benchView

                    Chart1.Series.Add(singleSeries)
                    singleSeries.Visible = True

                Catch ex As Exception
                    LogExc(ex)
                End Try
                Chart1.RefreshData()
            Next n

        Else
            ' Without benchmarks, the benchmark tables and series are removed again.
            DeleteBenchmarks(Chart1, DS11)
        End If

        Dim myResultSeriesPoint As New SeriesPoint
        Dim paid As Double
        Dim SL As Double
        Dim sb As Double
        Dim iv As Double
        Dim St As Double

        ' Level values come from the item's QCview row. If the row is missing they stay 0, and
        ' each level line below is shown only when its value is above 0.
        Try
            paid = QCDS.QCview.FindById(ID).Paid
            SL = QCDS.QCview.FindById(ID).SL
            sb = QCDS.QCview.FindById(ID).SB
            iv = QCDS.QCview.FindById(ID).IV
            St = QCDS.QCview.FindById(ID).ST
        Catch ex As Exception

        End Try


        ' Each level line is a two-point horizontal series running from the weekend-adjusted start
        ' to the end of the window. Bench receives the current Factor, which is 1 without
        ' benchmarks.
        If Config.Chart_Trans Then
            Chart1.Series("Paid").LegendText = q(62)
            Chart1.Series("Paid").Points.Clear()
            myResultSeriesPoint = New SeriesPoint(tempdatefrom, New Double() {paid})
            Chart1.Series("Paid").Points.Add(myResultSeriesPoint)
            myResultSeriesPoint = New SeriesPoint(tempdateto, New Double() {paid})
            Chart1.Series("Paid").Points.Add(myResultSeriesPoint)
            If paid > 0 Then
                Chart1.Series("Paid").Visible = True
            Else
                Chart1.Series("Paid").Visible = False
            End If

            Dim sv2 As New LineSeriesView()
            sv2.LineStyle.Thickness = 2
            sv2.LineMarkerOptions.Size = 5
            sv2.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            Chart1.Series("Paid").View = sv2
            Chart1.Series("Paid").ShowInLegend = True

            Bench(Chart1.Series("Paid"), Factor)
        Else
            Chart1.Series("Paid").Visible = False
        End If

        If Config.Chart_slsb Then

            Chart1.Series("SL").Points.Clear()
            Chart1.Series("SB").Points.Clear()

            ' The SL, SB, IV and ST lines start at midnight of the adjusted start day, whereas the
            ' Paid line starts at its exact time.
            myResultSeriesPoint = New SeriesPoint(tempdatefrom.Date, New Double() {SL})
            Chart1.Series("SL").Points.Add(myResultSeriesPoint)
            myResultSeriesPoint = New SeriesPoint(tempdateto, New Double() {SL})
            Chart1.Series("SL").Points.Add(myResultSeriesPoint)

            myResultSeriesPoint = New SeriesPoint(tempdatefrom.Date, New Double() {sb})
            Chart1.Series("SB").Points.Add(myResultSeriesPoint)
            myResultSeriesPoint = New SeriesPoint(tempdateto, New Double() {sb})
            Chart1.Series("SB").Points.Add(myResultSeriesPoint)

            If SL > 0 Then
                Chart1.Series("SL").Visible = True
            Else
                Chart1.Series("SL").Visible = False
            End If

            If sb > 0 Then
                Chart1.Series("SB").Visible = True
            Else
                Chart1.Series("SB").Visible = False
            End If

            Dim sv2 As New LineSeriesView()
            Dim sv3 As New LineSeriesView()

            sv2.LineStyle.Thickness = 2
            sv2.LineMarkerOptions.Size = 5
            sv2.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            sv3.LineStyle.Thickness = 2
            sv3.LineMarkerOptions.Size = 5
            sv3.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            Chart1.Series("SL").View = sv2
            Chart1.Series("SL").ShowInLegend = True

            Bench(Chart1.Series("SL"), Factor)

            Chart1.Series("SB").View = sv3
            Chart1.Series("SB").ShowInLegend = True

            Bench(Chart1.Series("SB"), Factor)
        Else
            Chart1.Series("SL").Visible = False
            Chart1.Series("SB").Visible = False
        End If

        If Config.Chart_ivst Then

            Chart1.Series("IV").LegendText = q(93)
            Chart1.Series("ST").LegendText = q(94)
            Chart1.Series("IV").Points.Clear()
            Chart1.Series("ST").Points.Clear()

            myResultSeriesPoint = New SeriesPoint(tempdatefrom.Date, New Double() {iv})
            Chart1.Series("IV").Points.Add(myResultSeriesPoint)
            myResultSeriesPoint = New SeriesPoint(tempdateto, New Double() {iv})
            Chart1.Series("IV").Points.Add(myResultSeriesPoint)

            myResultSeriesPoint = New SeriesPoint(tempdatefrom.Date, New Double() {St})
            Chart1.Series("ST").Points.Add(myResultSeriesPoint)
            myResultSeriesPoint = New SeriesPoint(tempdateto, New Double() {St})
            Chart1.Series("ST").Points.Add(myResultSeriesPoint)

            If iv > 0 Then
                Chart1.Series("IV").Visible = True
            Else
                Chart1.Series("IV").Visible = False
            End If

            If St > 0 Then
                Chart1.Series("ST").Visible = True
            Else
                Chart1.Series("ST").Visible = False
            End If

            Dim sviv As New LineSeriesView()
            Dim svst As New LineSeriesView()

            sviv.LineStyle.Thickness = 2
            sviv.LineMarkerOptions.Size = 5
            sviv.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            svst.LineStyle.Thickness = 2
            svst.LineMarkerOptions.Size = 5
            svst.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            Chart1.Series("IV").View = sviv
            Chart1.Series("IV").ShowInLegend = True

            Bench(Chart1.Series("IV"), Factor)

            Chart1.Series("ST").View = svst
            Chart1.Series("ST").ShowInLegend = True

            Bench(Chart1.Series("ST"), Factor)
        Else
            Chart1.Series("IV").Visible = False
            Chart1.Series("ST").Visible = False
        End If

        Try

            If Config.Chart_Trans Then
                Chart1.Series("Buy").LegendText = q(126)
                Chart1.Series("Sell").LegendText = q(127)
                Chart1.Series("Div").LegendText = q(128) & "/" & q(129)
                Chart1.Series("Buy").Visible = False
                Chart1.Series("Sell").Visible = False
                Chart1.Series("Div").Visible = False
                Chart1.Series("Buy").Points.Clear()
                Chart1.Series("Sell").Points.Clear()
                Chart1.Series("Div").Points.Clear()

                ' GetTrans1 fills the Buy, Sell and Div point series for the window. Each marker
                ' series is made visible only when it received at least one point.
                GetTrans1(ID, datefrom, dateto, Chart1.Series("Buy"), Chart1.Series("Sell"), Chart1.Series("Div"), Currency1)
                If Chart1.Series("Buy").Points.Count > 0 Then
                    If DateTime.Compare(datefromTrans, Chart1.Series("Buy").Points(0).DateTimeArgument) > 0 Then datefromTrans = Chart1.Series("Buy").Points(0).DateTimeArgument
                    Chart1.Series("Buy").Visible = True
                End If
                If Chart1.Series("Sell").Points.Count > 0 Then
                    If DateTime.Compare(datefromTrans, Chart1.Series("Sell").Points(0).DateTimeArgument) > 0 Then datefromTrans = Chart1.Series("Sell").Points(0).DateTimeArgument
                    Chart1.Series("Sell").Visible = True
                End If
                If Chart1.Series("Div").Points.Count > 0 Then
                    If DateTime.Compare(datefromTrans, Chart1.Series("Div").Points(0).DateTimeArgument) > 0 Then datefromTrans = Chart1.Series("Div").Points(0).DateTimeArgument
                    Chart1.Series("Div").Visible = True
                End If

                Dim buypointView As New PointSeriesView
                Dim sellpointView As New PointSeriesView
                Dim divpointView As New PointSeriesView


                buypointView.PointMarkerOptions.Size = 10
                buypointView.PointMarkerOptions.BorderVisible = True
                buypointView.PointMarkerOptions.BorderColor = Color.Black

                sellpointView.PointMarkerOptions.BorderVisible = True
                sellpointView.PointMarkerOptions.BorderColor = Color.Black
                sellpointView.PointMarkerOptions.Size = 10

                divpointView.PointMarkerOptions.BorderVisible = True
                divpointView.PointMarkerOptions.BorderColor = Color.Black
                divpointView.PointMarkerOptions.Size = 10


                Chart1.Series("Buy").View = buypointView
                Chart1.Series("Buy").ShowInLegend = True
                Chart1.Series("Sell").View = sellpointView
                Chart1.Series("Sell").ShowInLegend = True
                Chart1.Series("Div").View = divpointView
                Chart1.Series("Div").ShowInLegend = True

                Bench(Chart1.Series("Sell"), Factor)
                Bench(Chart1.Series("Buy"), Factor)
                Bench(Chart1.Series("Div"), Factor)

            Else
                Chart1.Series("Buy").Visible = False
                Chart1.Series("Sell").Visible = False
                Chart1.Series("Div").Visible = False
            End If

            ' Each enabled moving average becomes an indicator on the view chosen for Series(0),
            ' with its period taken from Config. Crosshair values show percent in benchmark mode
            ' and the currency otherwise.
            Dim sma200 As New SimpleMovingAverage()

            If Config.Chart_MA200 Then

                sma200.Name = q(378) & " " & Config.Chart_MA200_Days 'SMA200
                sma200.Color = Config.Chart_MA200_Color
                sma200.ShowInLegend = True
                sma200.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
                sma200.LineStyle.Thickness = 1
                sma200.PointsCount = Config.Chart_MA200_Days

                If IndexBenchmarkList.Count > 0 Then sma200.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} %" Else sma200.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} " & Currency1
                If Config.Chart_Type = 0 Then lv.Indicators.Add(sma200)
                If Config.Chart_Type = 1 Then cv.Indicators.Add(sma200)
                If Config.Chart_Type = 2 Then sv.Indicators.Add(sma200)
            End If

            Dim sma90 As New SimpleMovingAverage()
            If Config.Chart_MA90 Then
                sma90.Name = q(378) & " " & Config.Chart_MA90_Days '"SMA90"
                sma90.Color = Config.Chart_MA90_Color
                sma90.ShowInLegend = True
                sma90.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
                sma90.LineStyle.Thickness = 1
                sma90.PointsCount = Config.Chart_MA90_Days
                If IndexBenchmarkList.Count > 0 Then sma90.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} %" Else sma90.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} " & Currency1
                If Config.Chart_Type = 0 Then lv.Indicators.Add(sma90)
                If Config.Chart_Type = 1 Then cv.Indicators.Add(sma90)
                If Config.Chart_Type = 2 Then sv.Indicators.Add(sma90)
            End If

            Dim sma38 As New SimpleMovingAverage()
            If Config.Chart_MA38 Then
                sma38.Name = q(378) & " " & Config.Chart_MA38_Days '"SMA38"
                sma38.Color = Config.Chart_MA38_Color
                sma38.ShowInLegend = True
                sma38.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
                sma38.LineStyle.Thickness = 1
                sma38.PointsCount = Config.Chart_MA38_Days
                If IndexBenchmarkList.Count > 0 Then sma38.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} %" Else sma38.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} " & Currency1
                If Config.Chart_Type = 0 Then lv.Indicators.Add(sma38)
                If Config.Chart_Type = 1 Then cv.Indicators.Add(sma38)
                If Config.Chart_Type = 2 Then sv.Indicators.Add(sma38)
            End If


            Dim sma5 As New SimpleMovingAverage()
            If Config.Chart_MA5 Then
                sma5.Name = q(378) & " " & Config.Chart_MA5_Days '"SMA5"
                sma5.Color = Config.Chart_MA5_Color
                sma5.ShowInLegend = True
                sma5.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
                sma5.LineStyle.Thickness = 1
                sma5.PointsCount = Config.Chart_MA5_Days
                If IndexBenchmarkList.Count > 0 Then sma5.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} %" Else sma5.CrosshairLabelPattern = "{A:dd.MM.yy} : {AV:n} " & Currency1
                If Config.Chart_Type = 0 Then lv.Indicators.Add(sma5)
                If Config.Chart_Type = 1 Then cv.Indicators.Add(sma5)
                If Config.Chart_Type = 2 Then sv.Indicators.Add(sma5)
            End If


            Dim sma_ENV As New SimpleMovingAverage()
            Dim Percent As Double
            If Config.Chart_Envelope Then

                sma_ENV.Color = Config.Chart_Envelope_Color
                sma_ENV.ShowInLegend = True
                sma_ENV.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
                sma_ENV.LineStyle.Thickness = 1
                sma_ENV.PointsCount = Config.Chart_Envelope_Days
                sma_ENV.Kind = DevExpress.XtraCharts.MovingAverageKind.Envelope
                ' The envelope width is ten times the configured factor; a result outside the
                ' range above 0 up to 100 is replaced by 20. Example: factor 1.5 gives a 15% band
                ' and the name shows 1.5. Factor 0 falls back to 20, and the name shows 2.0.
                Percent = 10 * Config.Chart_Envelope_Factor
                If Percent <= 0 Or Percent > 100 Then Percent = 20
                sma_ENV.EnvelopePercent = Percent
                sma_ENV.Name = q(573) & " " & Config.Chart_Envelope_Days & " / " & Format(Percent / 10, "f1")
                If IndexBenchmarkList.Count > 0 Then sma_ENV.CrosshairLabelPattern = "[{I}] {A:dd.MM.yy} : {UV:n} / {LV:n} %" Else sma_ENV.CrosshairLabelPattern = "[{I}] {A:dd.MM.yy} : {UV:n} / {LV:n} " & Currency1
                If Config.Chart_Type = 0 Then lv.Indicators.Add(sma_ENV)
                If Config.Chart_Type = 1 Then cv.Indicators.Add(sma_ENV)
                If Config.Chart_Type = 2 Then sv.Indicators.Add(sma_ENV)
            End If

            ' A second, dashed moving average over the same period draws the envelope's centre
            ' line. It is kept out of the legend and added to the line view lv.
            Dim sma_ENV2 As New SimpleMovingAverage()
            If Config.Chart_Envelope Then
                sma_ENV2.Name = q(573) & " " & Config.Chart_Envelope_Days
                sma_ENV2.Color = Config.Chart_Envelope_Color
                sma_ENV2.ShowInLegend = False
                sma_ENV2.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
                sma_ENV2.LineStyle.Thickness = 1
                sma_ENV2.PointsCount = Config.Chart_Envelope_Days
                sma_ENV2.Kind = DevExpress.XtraCharts.MovingAverageKind.MovingAverage

                If IndexBenchmarkList.Count > 0 Then sma_ENV2.CrosshairLabelPattern = "[{I}] {A:dd.MM.yy} : {AV:n} %" Else sma_ENV2.CrosshairLabelPattern = "[{I}] {A:dd.MM.yy} : {AV:n} " & Currency1
                lv.Indicators.Add(sma_ENV2)

            End If

            ' Bollinger bands and the moving-average channel are computed into their own named
            ' series by Calculate_BB_Bands and Calculate_MA_Channel. The else branches only hide
            ' those series.
            If Config.Chart_BB Then
                Calculate_BB_Bands(Chart1)
                Chart1.Series("UpperBand").Visible = True
                Chart1.Series("MiddleBand").Visible = True
                Chart1.Series("LowerBand").Visible = True
            Else
                Chart1.Series("UpperBand").Visible = False
                Chart1.Series("MiddleBand").Visible = False
                Chart1.Series("LowerBand").Visible = False
            End If


            If Config.Chart_MAchannel Then
                Calculate_MA_Channel(Chart1)
                Chart1.Series("MA_UpperBand").Visible = True
                Chart1.Series("MA_MiddleBand").Visible = True
                Chart1.Series("MA_LowerBand").Visible = True
            Else
                Chart1.Series("MA_UpperBand").Visible = False
                Chart1.Series("MA_MiddleBand").Visible = False
                Chart1.Series("MA_LowerBand").Visible = False
            End If

            ' Constant lines from index 1 on are converted when the mode changes. From percent
            ' back to price (previous Factor3 not 1, Factor now 1): a line at 110 with Factor3 50
            ' moves to 55. From price to percent (benchmarks now, Factor3 1): 55 with Factor 50
            ' becomes 110. Between two percent drawings with different factors, neither block
            ' runs.
            If Not Factor3 = 1 And Factor = 1 Then

                For i = 1 To xyDiagram.AxisY.ConstantLines.Count - 1 Step 1
                    xyDiagram.AxisY.ConstantLines(i).AxisValue = xyDiagram.AxisY.ConstantLines(i).AxisValue * Factor3 / 100
                Next
            End If

            If IndexBenchmarkList.Count > 0 And Factor3 = 1 Then

                For i = 1 To xyDiagram.AxisY.ConstantLines.Count - 1 Step 1
                    xyDiagram.AxisY.ConstantLines(i).AxisValue = xyDiagram.AxisY.ConstantLines(i).AxisValue / Factor * 100
                Next

            End If

            ' Series colours are applied by Start.set_chart_colors after all series and views
            ' exist; RefreshData then redraws with them.
            Start.set_chart_colors(Chart1)
            Chart1.RefreshData()

            Try
                ' The intraday window runs from the first loaded point (or datefrom if there is
                ' none) to now, plus a right margin of Chart_RightMargin percent of the elapsed
                ' minutes. Example: first point at 09:00, now 15:00 and margin 10 give 360 minutes
                ' and an axis end 36 minutes after now.
                If Range = 1 Then
                    '+++++++ automatic scrolling intraday +++++++
                    Dim MinutesDifference As Long
                    MinutesDifference = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Minute, datefrom, Now)
                    If Chart1.Series(0).Points.Count > 0 Then
                        xyDiagram.AxisX.WholeRange.MinValue = Chart1.Series(0).Points(0).DateTimeArgument
                        MinutesDifference = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Minute, Chart1.Series(0).Points(0).DateTimeArgument, Now)
                    End If
                    xyDiagram.AxisX.WholeRange.MaxValue = DateAdd(DateInterval.Minute, Math.Round(MinutesDifference * Config.Chart_RightMargin / 100, 0), Now)
                    '+++++++ end of automatic scrolling ++++++++++
                Else
                    ' Other ranges extend past dateto by Chart_RightMargin percent of the window
                    ' length in hours. Example: 720 hours with margin 10 adds 72 hours. The
                    ' assignment order depends on the current maximum, so the new minimum is never
                    ' set above a maximum that is still in force.
                    Dim HourDifference As Long
                    HourDifference = Microsoft.VisualBasic.DateAndTime.DateDiff(DateInterval.Hour, datefrom, dateto)

                    If datefrom < xyDiagram.AxisX.WholeRange.MaxValue Then
                        xyDiagram.AxisX.WholeRange.MinValue = datefrom
                        If dateto > datefrom Then xyDiagram.AxisX.WholeRange.MaxValue = DateAdd(DateInterval.Hour, (HourDifference * Config.Chart_RightMargin / 100), dateto)
                    Else
                        If dateto > datefrom Then xyDiagram.AxisX.WholeRange.MaxValue = DateAdd(DateInterval.Hour, (HourDifference * Config.Chart_RightMargin / 100), dateto)
                        xyDiagram.AxisX.WholeRange.MinValue = datefrom
                    End If
                End If

                ' The visible part of the axis ends where the whole range ends, so the newest data
                ' sits at the right edge.
                xyDiagram.AxisX.VisualRange.MaxValue = xyDiagram.AxisX.WholeRange.MaxValue


                ' This sets the start of the visible range for financial charts. Currency2 is the
                ' DateInterval matching the measure unit (numeric cases 3 to 6 are Hour, Day,
                ' Week, Month), and -150 is multiplied by the numeric value of MyIntervall. With
                ' the Day unit MyIntervall stays Quarter (value 1), so the view starts 150 days
                ' before now. With Week it is WeekOfYear (value 5), giving 750 days.
                Dim MyIntervall As DateInterval = DateInterval.Quarter
                Select Case xyDiagram.AxisX.DateTimeScaleOptions.MeasureUnit
                    Case 4 '= day
                        Currency2 = DateInterval.Day
                    Case 5 '= week
                        Currency2 = DateInterval.Day
                        MyIntervall = DateInterval.WeekOfYear
                    Case 6 '= Month
                        Currency2 = DateInterval.Month
                    Case 3 'hour
                        Currency2 = DateInterval.Hour
                End Select

                ' Line charts show the whole loaded window. Candlestick and stock charts open on
                ' the recent part and leave the rest to scrolling.
                If Config.Chart_Type > 0 Then
                    xyDiagram.AxisX.VisualRange.MinValue = DateAdd(Currency2, -150 * MyIntervall, Now)
                Else
                    xyDiagram.AxisX.VisualRange.MinValue = xyDiagram.AxisX.WholeRange.MinValue
                End If

            Catch ex As Exception
                LogErr("Date1/Date2 Error: " & ex.Message)
                LogExc(ex)
            End Try


        Catch ex As Exception
            ' Failures in markers, indicators or ranges are logged, and drawing continues, so the
            ' y-range setup and the DrawingChart reset still run.
            LogExc(ex)
        End Try

        ' Normalized mode fixes the y-range to the extremes queried above: in price, or with
        ' benchmarks, in percent across all lines. Otherwise the axis scales itself.
        If Config.Chart_Normalized Then
            xyDiagram.AxisY.WholeRange.MaxValue = Max_MA5_MA38_MA90_MA200
            xyDiagram.AxisY.WholeRange.MinValue = Min_MA5_MA38_MA90_MA200
            xyDiagram.AxisY.WholeRange.Auto = False
        Else
            xyDiagram.AxisY.WholeRange.Auto = True
        End If

        ' Releases the re-entry guard so the next redraw can proceed.
        DrawingChart = False
    End Sub

End Class
End Namespace
