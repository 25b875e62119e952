' Builds indicator overlays and transaction markers for the chart form, and handles its toolbar
' and window events. Calculate_MA_Channel and Calculate_BB_Bands read the first series of a chart
' and style three named band series. They then clear those series and refill them with a
' rolling-window calculation, so either can be rerun after the price series changes. GetTrans1
' reads the transactions for one ID in a date range and routes each row by type into one of three
' series supplied by the caller. The range and date editors write Config, save it, and then call
' Redraw_Chart, which passes Config.Chart_Range to Charting, so Config is updated before the
' redraw reads it.
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Menu
Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Removes every series named "Series18" together with the DataSet1 table it is bound to. The
    ''' loop runs from the last index down to 0, so removing a series does not shift the indices
    ''' still to be visited.
    ''' </summary>
    Private Sub DeleteBenchmarks(ByRef chart1 As DevExpress.XtraCharts.ChartControl, DS11 As DataSet1)
        Try
            For x As Int16 = chart1.Series.Count - 1 To 0 Step -1
                If chart1.Series(x).Name = "Series18" Then
                    Dim BezugsTab As String = chart1.Series(x).ValueDataMembers.ToString
                    ' The table name is the part of the value data member before the first "."; a
                    ' member such as "Bench1.Value" gives "Bench1". If there is no "." then InStr
                    ' returns 0, Mid gets a length of -1 and throws, and the Catch ends the whole
                    ' loop.
                    BezugsTab = Mid(BezugsTab, 1, InStr(BezugsTab, ".") - 1)
                    ' The table is removed before the series, while the series is still at index x
                    ' and its member can still be read.
                    DS11.Tables.Remove(BezugsTab)
                    chart1.Series.Remove(chart1.Series(x))
                End If
            Next
        Catch E As Exception
            LogExc(E)
        End Try
    End Sub
    Public Sub Calculate_MA_Channel(ByRef Charty As DevExpress.XtraCharts.ChartControl)
        Try
            ' Every band is computed from value 0 of the points of the first series, so that
            ' series must already be filled before this runs.
            Dim myPoints As SeriesPointCollection = Charty.Series(0).Points
            Charty.Series("MA_UpperBand").ShowInLegend = True
            ' Dist2 is shown multiplied by -1, so the legend displays the lower distance as a
            ' negative percentage, for example "5.0% , -3.0%".
            Charty.Series("MA_UpperBand").LegendText = q(574) + " " & Config.Chart_MAchannel_Days & " / " & Format(Config.Chart_MAchannel_Dist1, "f1") & "% , " & Format(Config.Chart_MAchannel_Dist2 * -1, "f1") & "%"
            Charty.Series("MA_UpperBand").ArgumentScaleType = ScaleType.DateTime
            Charty.Series("MA_UpperBand").LabelsVisibility = DevExpress.Utils.DefaultBoolean.False
            Dim lineview8 As LineSeriesView = Charty.Series("MA_UpperBand").View
            lineview8.LineStyle.DashStyle = DashStyle.Solid
            lineview8.LineStyle.Thickness = 2
            lineview8.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            '-----
            Charty.Series("MA_MiddleBand").ShowInLegend = False
            Charty.Series("MA_MiddleBand").ArgumentScaleType = ScaleType.DateTime
            Charty.Series("MA_MiddleBand").LabelsVisibility = DevExpress.Utils.DefaultBoolean.False
            Dim lineview9 As LineSeriesView = Charty.Series("MA_MiddleBand").View
            lineview9.LineStyle.DashStyle = DashStyle.Dash
            lineview9.LineStyle.Thickness = 2
            lineview9.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            '----
            Charty.Series("MA_LowerBand").ShowInLegend = False
            Charty.Series("MA_LowerBand").ArgumentScaleType = ScaleType.DateTime
            Charty.Series("MA_LowerBand").LabelsVisibility = DevExpress.Utils.DefaultBoolean.False
            Dim lineview10 As LineSeriesView = Charty.Series("MA_LowerBand").View
            lineview10.LineStyle.DashStyle = DashStyle.Solid
            lineview10.LineStyle.Thickness = 2
            lineview10.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            '----------
            Charty.Series("MA_MiddleBand").CrosshairLabelPattern = Charty.Series(0).CrosshairLabelPattern
            Charty.Series("MA_UpperBand").CrosshairLabelPattern = Charty.Series(0).CrosshairLabelPattern
            Charty.Series("MA_LowerBand").CrosshairLabelPattern = Charty.Series(0).CrosshairLabelPattern
            ' The old band points are cleared before the refill, so repeated calls do not append
            ' duplicate points.
            Charty.Series("MA_MiddleBand").Points.Clear()
            Charty.Series("MA_UpperBand").Points.Clear()
            Charty.Series("MA_LowerBand").Points.Clear()
            Dim MeanValue As Double
            MeanValue = 0
            ' MeanValue holds a running sum over a window of Chart_MAchannel_Days points. The
            ' first Days points only fill the window; after that each step drops the point Days
            ' positions back and adds the current one. With Days=3 and 5 points, output starts at
            ' i=3 as the average of points 1..3, and i=4 averages points 2..4. With fewer points
            ' than Days, the bands stay empty.
            For i As Integer = 0 To myPoints.Count - 1
                Dim spm As SeriesPoint
                If i < Config.Chart_MAchannel_Days Then
                    spm = myPoints(i)
                    MeanValue = MeanValue + spm.Values(0)
                Else
                    spm = myPoints(i - Config.Chart_MAchannel_Days)
                    MeanValue = MeanValue - spm.Values(0)
                    spm = myPoints(i)
                    MeanValue = MeanValue + spm.Values(0)
                    Dim AverageValue As Double = MeanValue / Config.Chart_MAchannel_Days
                    Charty.Series("MA_MiddleBand").Points.Add(New SeriesPoint(spm.Argument, New Double() {AverageValue}))
                    ' The upper and lower bands are fixed percentages of the average, with
                    ' separate distances. An average of 100 with Dist1=5 and Dist2=3 gives 105 and
                    ' 97.
                    Charty.Series("MA_UpperBand").Points.Add(New SeriesPoint(spm.Argument, New Double() {AverageValue + (Config.Chart_MAchannel_Dist1 / 100) * AverageValue}))
                    Charty.Series("MA_LowerBand").Points.Add(New SeriesPoint(spm.Argument, New Double() {AverageValue - (Config.Chart_MAchannel_Dist2 / 100) * AverageValue}))
                End If
            Next
        Catch E As Exception
            LogExc(E)
        End Try
    End Sub
    Public Sub Calculate_BB_Bands(ByRef Charty As DevExpress.XtraCharts.ChartControl)
        Try
            ' Works the same way as the moving-average channel, but also keeps a running sum of
            ' squares, so the standard deviation of each window is found without rescanning it.
            Dim myPoints As SeriesPointCollection = Charty.Series(0).Points
            Charty.Series("UpperBand").ArgumentScaleType = ScaleType.DateTime
            Charty.Series("UpperBand").LabelsVisibility = DevExpress.Utils.DefaultBoolean.False
            Charty.Series("UpperBand").ShowInLegend = True
            ' The legend is set only on the upper band; the middle and lower bands are hidden from
            ' the legend, so the three appear as one entry.
            Charty.Series("UpperBand").LegendText = q(386) & " " & Config.Chart_BB_Days & " / " & Format(Config.Chart_BB_Factor, "f1")
            Dim lineview7 As LineSeriesView = Charty.Series("UpperBand").View
            lineview7.LineStyle.DashStyle = DashStyle.Solid
            lineview7.LineStyle.Thickness = 2
            lineview7.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False

            Charty.Series("MiddleBand").ArgumentScaleType = ScaleType.DateTime
            Charty.Series("MiddleBand").LabelsVisibility = DevExpress.Utils.DefaultBoolean.False
            Charty.Series("MiddleBand").ShowInLegend = False
            Dim lineview8 As LineSeriesView = Charty.Series("MiddleBand").View
            lineview8.LineStyle.DashStyle = DashStyle.Dash
            lineview8.LineStyle.Thickness = 2
            lineview8.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False

            Charty.Series("LowerBand").ArgumentScaleType = ScaleType.DateTime
            Charty.Series("LowerBand").LabelsVisibility = DevExpress.Utils.DefaultBoolean.False
            Charty.Series("LowerBand").ShowInLegend = False
            Dim lineview9 As LineSeriesView = Charty.Series("LowerBand").View
            lineview9.LineStyle.DashStyle = DashStyle.Solid
            lineview9.LineStyle.Thickness = 2
            lineview9.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False


            Charty.Series("MiddleBand").CrosshairLabelPattern = Charty.Series(0).CrosshairLabelPattern
            Charty.Series("UpperBand").CrosshairLabelPattern = Charty.Series(0).CrosshairLabelPattern
            Charty.Series("LowerBand").CrosshairLabelPattern = Charty.Series(0).CrosshairLabelPattern

            Charty.Series("MiddleBand").Points.Clear()
            Charty.Series("UpperBand").Points.Clear()
            Charty.Series("LowerBand").Points.Clear()

            Dim MeanValue, Standarddev As Double
            MeanValue = 0 : Standarddev = 0
            For i As Integer = 0 To myPoints.Count - 1
                Dim spm As SeriesPoint
                If i < Config.Chart_BB_Days Then
                    spm = myPoints(i)
                    MeanValue = MeanValue + spm.Values(0)
                    Standarddev += spm.Values(0) ^ 2
                Else
                    spm = myPoints(i - Config.Chart_BB_Days)
                    MeanValue = MeanValue - spm.Values(0)
                    Standarddev -= spm.Values(0) ^ 2
                    spm = myPoints(i)
                    MeanValue = MeanValue + spm.Values(0)
                    Standarddev += spm.Values(0) ^ 2
                    Dim AverageValue As Double = MeanValue / Config.Chart_BB_Days
                    Charty.Series("MiddleBand").Points.Add(New SeriesPoint(spm.Argument, New Double() {AverageValue}))
                    ' This is the population standard deviation of the window, sqrt(n·Σx² −
                    ' (Σx)²)/n. For n=3 and values 10, 12, 14: Σx=36 and Σx²=440, so 1320−1296=24,
                    ' sqrt(24)/3≈1.633. Math.Max(0, …) keeps floating-point rounding on a flat
                    ' window from passing a small negative number to Sqrt.
                    Dim BetragAbw As Double = (Math.Sqrt(Math.Max(0, (Config.Chart_BB_Days * Standarddev) - (MeanValue * MeanValue)))) / Config.Chart_BB_Days
                    ' The bands lie Chart_BB_Factor deviations above and below the average. With
                    ' an average of 12, a deviation of 1.633 and a factor of 2, they are about
                    ' 15.27 and 8.73.
                    Charty.Series("UpperBand").Points.Add(New SeriesPoint(spm.Argument, New Double() {AverageValue + (BetragAbw * Config.Chart_BB_Factor)}))
                    Charty.Series("LowerBand").Points.Add(New SeriesPoint(spm.Argument, New Double() {AverageValue - (BetragAbw * Config.Chart_BB_Factor)}))
                End If
            Next
        Catch S As Exception
            LogExc(S)
        End Try
    End Sub
    ''' <summary>
    ''' Rescales each point to a percentage of Fac, but only while IndexBenchmarkList has entries. A
    ''' value of 50 with Fac 40 becomes 125. BenchCustomReverse applies the inverse, under the
    ''' opposite condition.
    ''' </summary>
    Private Sub Bench(ByRef ser As DevExpress.XtraCharts.Series, Fac As Double)
        Dim benchpoint As New SeriesPoint
        If IndexBenchmarkList.Count > 0 Then
            For i As Integer = 0 To ser.Points.Count - 1
                ser.Points(i).Values(0) = (ser.Points(i).Values(0) / Fac) * 100
            Next
            ' The Buy, Sell and Div marker series keep their existing crosshair text and gain a
            ' percent line. All other series have their pattern replaced by date and percent.
            If ser.Name = "Buy" Or ser.Name = "Sell" Or ser.Name = "Div" Then
                ser.CrosshairLabelPattern = ser.CrosshairLabelPattern + vbNewLine + "{A:dd.MM.yy}" & " : " & "{V:n1}" & " %"
            Else
                ser.CrosshairLabelPattern = "{A:dd.MM.yy}" & " : " & "{V:n1}" & " %"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The inverse of Bench, used only when IndexBenchmarkList is empty. It turns a percentage back
    ''' into a value, so 125 with Fac 40 gives 50, and the crosshair returns to a plain two-decimal
    ''' value.
    ''' </summary>
    Private Sub BenchCustomReverse(ByRef ser As DevExpress.XtraCharts.Series, Fac As Double)
        Dim benchpoint As New SeriesPoint
        If IndexBenchmarkList.Count = 0 Then
            For i As Integer = 0 To ser.Points.Count - 1
                ser.Points(i).Values(0) = (ser.Points(i).Values(0) * Fac) / 100
            Next
            ser.CrosshairLabelPattern = "{A:dd.MM.yy}" & " : " & "{V:n2}"
        End If
    End Sub
    ''' <summary>
    ''' Loads the transactions for ID between Date1 and Date2 inclusive, in date order. Type 1 rows
    ''' go to s1 and type 2 rows to s2, both plotted at their price. Types 3 and 4 go to s3, and
    ''' rows of any other type are skipped. Points are only added, so the caller clears the series
    ''' first if needed.
    ''' </summary>
    Public Sub GetTrans1(ID As Long, Date1 As DateTime, Date2 As DateTime, ByRef s1 As DevExpress.XtraCharts.Series, ByRef s2 As DevExpress.XtraCharts.Series, ByRef s3 As DevExpress.XtraCharts.Series, meCur As String)
        Dim con As New SqlClient.SqlConnection(connectionString)
        Dim cmd As New SqlClient.SqlCommand("", con)
        ' A second connection is used because con stays busy with the open READER1 while quotes
        ' are looked up for individual rows.
        Dim con2 As New SqlClient.SqlConnection(connectionString)
        Dim cmd2 As New SqlClient.SqlCommand("", con2)
        Dim READER1 As SqlClient.SqlDataReader = Nothing
        Dim RateVal As Double
        Dim BaseCur As String = Configform.BaseCurrency
        ' EUR and USD are turned into symbols before the comparison with meCur, which decides
        ' whether each tooltip gets a second section in the base currency.
        If BaseCur = "EUR" Then BaseCur = "€"
        If BaseCur = "USD" Then BaseCur = "$"
        Try
            con.Open()
            ' Columns by ordinal: 0 date, 1 type (read as a byte), 2 shares, 3 price with NULL
            ' turned into 0, 4 fee, 5 currency rate.
            cmd.CommandText = "SELECT TransDate,Type,Shares,Coalesce(Price,0), Fee, CurrencyRate FROM Trans WHERE ID=@ID AND TransDate >= @Date1 AND TransDate <= @Date2 ORDER BY TransDate"
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.Parameters.AddWithValue("@Date1", Date1)
            cmd.Parameters.AddWithValue("@Date2", Date2)
            READER1 = cmd.ExecuteReader()
            While READER1.Read()
                Dim spm As New SeriesPoint
                Select Case READER1.GetByte(1)
                    Case 1
                        spm = New SeriesPoint(READER1.GetDateTime(0), New Double() {READER1.GetDouble(3)})
                        ' The total is shares × price + fee, so 10 shares at 20 with a fee of 5
                        ' gives 205.00. With a rate of 1.1 the base-currency line shows 225.50.
                        spm.ToolTipHint = q(126) & ": " & Format(READER1.GetDateTime(0), "dd.MM.yy") & vbNewLine & q(114) & ": " & READER1.GetDouble(3) & " " & meCur & vbNewLine & q(112) & ": " & READER1.GetDouble(2) & vbNewLine & q(115) & ": " & Format(READER1.GetDouble(2) * READER1.GetDouble(3) + READER1.GetDouble(4), "##,##0.00") & " " & meCur
                        If BaseCur <> meCur Then spm.ToolTipHint = spm.ToolTipHint & vbNewLine & "--------------" & vbNewLine & q(43) & ": " & READER1.GetDouble(5) & vbNewLine & q(115) & ": " & Format((READER1.GetDouble(2) * READER1.GetDouble(3) + READER1.GetDouble(4)) * READER1.GetDouble(5), "##,##0.00") & " " & BaseCur
                        s1.Points.Add(spm)
                    Case 2
                        spm = New SeriesPoint(READER1.GetDateTime(0), New Double() {READER1.GetDouble(3)})
                        spm.ToolTipHint = q(127) & ": " & Format(READER1.GetDateTime(0), "dd.MM.yy") & vbNewLine & q(114) & ": " & READER1.GetDouble(3) & " " & meCur & vbNewLine & q(112) & ": " & READER1.GetDouble(2) & vbNewLine & q(115) & ": " & Format(READER1.GetDouble(2) * READER1.GetDouble(3) + READER1.GetDouble(4), "##,##0.00") & " " & meCur
                        If BaseCur <> meCur Then spm.ToolTipHint = spm.ToolTipHint & vbNewLine & "--------------" & vbNewLine & q(43) & ": " & READER1.GetDouble(5) & vbNewLine & q(115) & ": " & Format((READER1.GetDouble(2) * READER1.GetDouble(3) + READER1.GetDouble(4)) * READER1.GetDouble(5), "##,##0.00") & " " & BaseCur
                        s2.Points.Add(spm)
                    Case 3
                        con2.Open()
                        ' Looks up the latest Hist quote on or before the transaction date, so a
                        ' type 3 point sits at the quote of that day, or of the last earlier day
                        ' that has one.
                        cmd2.CommandText = "Select Quote from Hist Where ID=@ID And QuoteDate <= @QuoteDate AND QuoteDate=(Select Max(QuoteDate) FROM Hist WHERE (ID =@ID And QuoteDate <= @QuoteDate))"
                        ' cmd2 is reused for every row, so its parameters are cleared before the
                        ' same names are added again.
                        cmd2.Parameters.Clear()
                        cmd2.Parameters.AddWithValue("@ID", ID)
                        cmd2.Parameters.AddWithValue("@QuoteDate", READER1.GetDateTime(0))
                        RateVal = cmd2.ExecuteScalar
                        spm = New SeriesPoint(READER1.GetDateTime(0), New Double() {RateVal})
                        spm.ToolTipHint = q(128) & ": " & Format(READER1.GetDateTime(0), "dd.MM.yy") & vbNewLine & q(638) & ": " & READER1.GetDouble(3) & " " & meCur
                        If BaseCur <> meCur Then spm.ToolTipHint = spm.ToolTipHint & vbNewLine & "--------------" & vbNewLine & q(43) & ": " & READER1.GetDouble(5) & vbNewLine & q(638) & ": " & Format(READER1.GetDouble(3) * READER1.GetDouble(5), "##,##0.00") & " " & BaseCur
                        s3.Points.Add(spm)
                        con2.Close()
                    Case 4
                        con2.Open()
                        cmd2.CommandText = "Select Quote from Hist Where ID=@ID And QuoteDate <= @QuoteDate AND QuoteDate=(Select Max(QuoteDate) FROM Hist WHERE (ID =@ID And QuoteDate <= @QuoteDate))"
                        cmd2.Parameters.Clear()
                        cmd2.Parameters.AddWithValue("@ID", ID)
                        cmd2.Parameters.AddWithValue("@QuoteDate", READER1.GetDateTime(0))
                        ' A type 4 row is plotted at its own price when that price is non-zero. A
                        ' price of 0, which includes NULL turned into 0 by Coalesce, falls back to
                        ' the Hist quote.
                        If READER1.GetDouble(3) = 0 Then
                            RateVal = cmd2.ExecuteScalar()
                        Else
                            RateVal = READER1.GetDouble(3)
                        End If
                        spm = New SeriesPoint(READER1.GetDateTime(0), New Double() {RateVal})
                        spm.ToolTipHint = q(129) & ": " & Format(READER1.GetDateTime(0), "dd.MM.yy") & vbNewLine & q(114) & ": " & RateVal & " " & meCur & vbNewLine & q(112) & ": " & READER1.GetDouble(2) & vbNewLine & q(115) & ": " & Format(READER1.GetDouble(2) * READER1.GetDouble(3) + READER1.GetDouble(4), "##,##0.00") & meCur
                        If BaseCur <> meCur Then spm.ToolTipHint = spm.ToolTipHint & vbNewLine & "--------------" & vbNewLine & q(43) & ": " & READER1.GetDouble(5) & vbNewLine & q(638) & ": " & Format(READER1.GetDouble(3) * READER1.GetDouble(5) * READER1.GetDouble(2), "##,##0.00") & " " & BaseCur
                        s3.Points.Add(spm)
                        con2.Close()
                End Select
            End While
        Catch E As Exception
            LogExc(E)
        Finally
            ' The reader is closed before the connections, and both connections are closed even
            ' after an exception.
            If READER1 IsNot Nothing Then READER1.Close()
            con.Close()
            con2.Close()
        End Try
    End Sub
    Private Sub Chart_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub
    Private Sub Chart_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The Escape key closes the chart form.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub RepositoryItemComboBox1_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemComboBox1.EditValueChanged
        ' With On Error Resume Next, a failing step is skipped and the remaining steps still run,
        ' so the config is saved and the chart redrawn even if an earlier step fails.
        On Error Resume Next
        KeyClick()
        Dim i, i0 As Integer
        ' Finds the position of the selected text among items 0..TimeRange. If several items
        ' match, the last one wins; if none matches, Chart_Range becomes 0.
        For i = 0 To TimeRange
            If sender.editvalue = RepositoryItemComboBox1.Items(i) Then i0 = i
        Next
        Config.Chart_Range = i0
        save_Configfile()
        ' The selection is copied to the editor on Start so both forms show the same range, and
        ' then both charts are redrawn.
        Start.BarEditItem4.EditValue = sender.editvalue
        Redraw_Chart()
        Start.Drawchartnow()
    End Sub
    Private Sub RepositoryItemDateEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemDateEdit1.EditValueChanged
        On Error Resume Next
        KeyClick()
        ' A new start date is accepted only if it is strictly before Chart_End. Otherwise the
        ' editor is set back to the stored start, so start always stays before end.
        If sender.editvalue < Config.Chart_End Then
            BarEditItem3.EditValue = q(363)
            BarEditItem1.EditValue = sender.editvalue
            Config.Chart_Start = sender.editvalue
            ' Chart_Range is reset to 0 after an explicit date is entered, and BarEditItem3 is
            ' updated to match.
            Config.Chart_Range = 0
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        Else
            sender.editvalue = Config.Chart_Start
        End If
    End Sub
    Private Sub RepositoryItemDateEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemDateEdit2.EditValueChanged
        On Error Resume Next
        KeyClick()
        ' The mirror of the start-date handler: an end date is accepted only if it is strictly
        ' after Chart_Start, otherwise the editor reverts to Chart_End.
        If sender.editvalue > Config.Chart_Start Then
            BarEditItem3.EditValue = q(363)
            BarEditItem2.EditValue = sender.editvalue
            Config.Chart_End = sender.editvalue
            Config.Chart_Range = 0
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        Else
            sender.editvalue = Config.Chart_End
        End If
    End Sub
    Public Sub Redraw_Chart()
        ' Redraws for the row focused in Start.GridView1, using the current Config.Chart_Range.
        Charting(False, Dataset11, C_QCDataset, ChartControl1, Start.GridView1.GetFocusedRowCellValue("ID"), Config.Chart_Range, False)
        ' DoEvents lets pending window messages, including painting, be processed before control
        ' returns to the caller.
        My.Application.DoEvents()
    End Sub
    Private Sub Chartcontrol1x_MouseMove(sender As Object, e As MouseEventArgs)
        ChartControl1.Cursor = CURS
    End Sub
    Private Sub BarButtonItem15_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    End Sub
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs)
        KeyClick()
        ' ElementCount is decremented only while it is above zero, so it never goes negative, and
        ' the chart data is then refreshed.
        If ElementCount > 0 Then
            ElementCount -= 1
            Dim Erg As Integer = ElementCount
            ChartControl1.RefreshData()
        End If
    End Sub
    Private Sub Chart_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' The size and position after a resize or move are stored in Config and written out at
        ' once, so the next time the form opens it can use them.
        Config.Chart_Width = sender.width
        Config.Chart_Height = sender.height
        Config.Chart_Left = sender.left
        Config.Chart_Top = sender.top
        save_Configfile()
    End Sub
End Class
End Namespace
