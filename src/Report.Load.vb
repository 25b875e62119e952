Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Namespace QC3x
Partial Class report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' DepotIDs(i) is the portfolio of entry i+1 of the portfolio combos; entry 0 is all portfolios.
    ''' </summary>
    Dim DepotIDs As New List(Of Integer)

    ''' <summary>
    ''' Sets every caption and list from the q texts and the saved Config, then fills the overview
    ''' table. Loaded1 stays False throughout, so the SelectedIndex and Checked assignments below
    ''' raise change events whose handlers do nothing yet.
    ''' </summary>
    Private Sub report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs again at every ShowDialog of the default instance, so the lists start empty.
        Loaded1 = False
        Me.Text = q(458)
        ' c holds pairs: an even slot is a control or column and the next slot is its caption.
        ' Adding an entry means adding both halves, or every later pair shifts. Elements are
        ' Object, so Caption is bound late, and an entry without that property fails at run time.
        Dim c() As Object = {NavBarGroup1, q(458), NavBarItem1, q(313), NavBarItem5, q(564), NavBarGroup2, q(315), NavBarItem2, q(508),
            NavBarItem6, q(84), NavBarItem7, q(85), NavBarItem8, q(86), NavBarItem9, q(87), colDepot, q(3), colISIN, q(36),
            colTransDate, q(110), colType, q(461), colShares, q(112), colPrice, q(114), colFee, q(113), colTax, q(91), colTotal, q(115),
            colCurrencyRate, q(43)}
        ' Step 2 walks the pairs: i = 0 gives NavBarGroup1 the caption q(458), and i = 2 gives
        ' NavBarItem1 q(313).
        For i As Integer = 0 To c.Length - 1 Step 2
            c(i).Caption = c(i + 1)
        Next
        ' Same pairing as c, for controls that take Text instead of Caption.
        Dim t() As Object = {XtraTabPage1, q(313), XtraTabPage2, q(508), XtraTabPage3, q(564), XtraTabPage4, q(291), LabelControl1, q(277),
            LabelControl2, q(278), LabelControl3, q(3), LabelControl4, q(34), LabelControl5, q(3), LabelControl6, q(3), SimpleButton1, q(595),
            CheckValue, q(497), CheckInvest, q(509), CheckProfit, q(510), ShowHiddenButton, q(268)}
        For i As Integer = 0 To t.Length - 1 Step 2
            t(i).Text = t(i + 1)
        Next
        SimpleButton13.ToolTip = q(317)
        SimpleButton12.ToolTip = q(318)
        SimpleButton11.ToolTip = q(319)

        ComboBoxEdit2.Properties.Items.Clear()
        ' One entry per time range, with texts q(498) to q(498 + TimeRange2). valueChart reads
        ' only the index: 0 to 8 pick fixed lengths from Ranges and 9 runs from the first
        ' transaction, so this order must match there.
        For i As Integer = 0 To TimeRange2
            ComboBoxEdit2.Properties.Items.Add(q(498 + i))
        Next i
        ComboBoxEdit2.SelectedIndex = Config.Chart_Range2
        ' DepotIDs is rebuilt together with the three combos, so that each position stays one
        ' behind the combo entries.
        DepotIDs.Clear()
        For Each cb As ComboBoxEdit In {ComboBoxEdit1, ComboBoxEdit3, ComboBoxEdit4}
            cb.Properties.Items.Clear()
            ' Entry 0 of each combo, q(13), stands for all portfolios; DepotOf maps it to 0.
            cb.Properties.Items.Add(q(13))
        Next
        ' An empty filter with sort "Pos" returns every portfolio ordered by Pos. Example:
        ' DepotIDs 7 and 3 at Pos 1 and 2 give DepotIDs = {7, 3}, and the combos read all, name of
        ' 7, name of 3.
        For Each d As QCDataSet.DepotsRow In Start.QCDataSet.Depots.Select("", "Pos")
            DepotIDs.Add(d.DepotID)
            For Each cb As ComboBoxEdit In {ComboBoxEdit1, ComboBoxEdit3, ComboBoxEdit4}
                cb.Properties.Items.Add(d.DepotName)
            Next
        Next
        For Each cb As ComboBoxEdit In {ComboBoxEdit1, ComboBoxEdit3, ComboBoxEdit4}
            cb.SelectedIndex = 0
        Next

        CheckValue.Checked = Config.Diagram_value
        CheckInvest.Checked = Config.Diagram_invest
        CheckProfit.Checked = Config.Diagram_profit
        ShowHiddenButton.Checked = Config.ShowHidden
        ' The overview period defaults to the year up to today, and today itself is included
        ' because Fill_Overview adds a day to the end date.
        DateEdit1.DateTime = DateAdd(DateInterval.Year, -1, Today)
        DateEdit2.DateTime = Today
        XtraTabControl1.SelectedTabPageIndex = 0
        PreviewBar1.Visible = False
        ' Only the overview is filled here; the report, value chart and pie charts are built when
        ' their navigation links are clicked.
        Fill_Overview()
        ' From here on the handlers of the check boxes, combos and dates redraw.
        Loaded1 = True
    End Sub

    ''' <summary>
    ''' Entry 0, or no selection (index -1), gives 0, which the query and charts read as all
    ''' portfolios. Selecting entry 2 returns DepotIDs(1), the second portfolio by Pos.
    ''' </summary>
    Private Function DepotOf(cb As ComboBoxEdit) As Integer
        If cb.SelectedIndex > 0 Then Return DepotIDs(cb.SelectedIndex - 1)
        Return 0
    End Function

    ''' <summary>
    ''' Fills the overview table with the transactions from DateEdit1 to DateEdit2 (whole days) of
    ''' the portfolio chosen for the report (ComboBoxEdit3), the hidden items only when
    ''' ShowHiddenButton is down, and only items whose name, ISIN or WKN contains ButtonEdit1's text.
    ''' </summary>
    Private Sub Fill_Overview()
        ' Type 3 rows get Total = -Price and other types Shares * Price + Fee + Tax. The type
        ' names and every filter value are parameters, so the SQL text stays fixed. "@DepotID = 0
        ' OR" lets one statement serve both all portfolios and one.
        Dim cmd As New SqlCommand("SELECT Depots.DepotName AS Depot, Trans.TransID, Items.ISIN, Trans.ID, Trans.TransDate, " &
            "CASE Trans.Type WHEN 1 THEN @T1 WHEN 2 THEN @T2 WHEN 3 THEN @T3 ELSE @T4 END AS Type, Trans.Shares, Trans.Price, Trans.Fee, " &
            "CASE WHEN Trans.Type = 3 THEN -Trans.Price ELSE Trans.Shares * Trans.Price + Trans.Fee + Trans.Tax END AS Total, Trans.CurrencyRate, Trans.Tax " &
            "FROM Trans INNER JOIN Items ON Items.ID = Trans.ID INNER JOIN Depots ON Depots.DepotID = Items.DepotID " &
            "WHERE Trans.TransDate >= @From AND Trans.TransDate < @To AND (@DepotID = 0 OR Items.DepotID = @DepotID) AND (@Hidden = 1 OR Items.Hide = 0) " &
            "AND (Items.Item LIKE @Find OR Items.ISIN LIKE @Find OR Items.WKN LIKE @Find) ORDER BY Trans.TransDate", New SqlConnection(connectionString))
        ' @T1 to @T4 take q(126) to q(129); any type other than 1 to 3 shows @T4.
        For i As Integer = 1 To 4
            cmd.Parameters.AddWithValue("@T" & i, q(125 + i))
        Next
        cmd.Parameters.AddWithValue("@From", DateEdit1.DateTime.Date)
        ' @To is the day after DateEdit2 and the WHERE uses <, so every time on the end date
        ' counts: 01.03 to 31.03 gives TransDate >= 01.03 00:00 and < 01.04 00:00.
        cmd.Parameters.AddWithValue("@To", DateEdit2.DateTime.Date.AddDays(1))
        cmd.Parameters.AddWithValue("@DepotID", DepotOf(ComboBoxEdit3))
        cmd.Parameters.AddWithValue("@Hidden", If(ShowHiddenButton.Checked, 1, 0))
        ' Wrapping the text in % makes a contains match; an empty box gives "%%", which matches
        ' any non-null value. A % or _ typed by the user acts as a LIKE wildcard, and an item
        ' whose name, ISIN and WKN are all NULL never matches.
        cmd.Parameters.AddWithValue("@Find", "%" & ButtonEdit1.Text & "%")
        GridView3.ViewCaption = q(564) & " " & ComboBoxEdit3.Text & ": " & Format(DateEdit1.DateTime, "d") & " - " & Format(DateEdit2.DateTime, "d")
        ' Clearing first means a failed query leaves the table empty rather than holding the
        ' previous rows.
        DataTable1.Clear()
        Try
            ' Fill opens the closed connection itself and closes it again afterwards.
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(DataTable1)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The printable report: the overview rows as the grid shows them, laid out by the printing
    ''' system and shown in PrintControl1, whose preview bar prints and exports them.
    ''' </summary>
    Sub Rep()
        Fill_Overview()
        ' Each call uses a new printing system. The link renders TransGridControl as it currently
        ' shows, which is why Fill_Overview runs first.
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        link.Component = TransGridControl
        link.CreateDocument()
        PrintControl1.PrintingSystem = link.PrintingSystem
    End Sub

    ''' <summary>
    ''' Value, invested capital and profit of the portfolio chosen in ComboBoxEdit1 (all portfolios
    ''' for entry 0) over the period of ComboBoxEdit2, computed by Start.valcalc as in the main
    ''' window's value chart.
    ''' </summary>
    Sub valueChart(value1 As Boolean, invest1 As Boolean, profit1 As Boolean, showHidden As Boolean)
        ' With all three series off, Value is switched on; its handler then draws.
        If value1 = False And invest1 = False And profit1 = False Then
            Config.Diagram_value = True
            save_Configfile()
            CheckValue.Checked = True
            Return
        End If
        Dim ID As Integer = DepotOf(ComboBoxEdit1)
        ' Days stays 1 when the index is outside 0 to 9, such as -1, and the axis then labels
        ' hours and minutes.
        Dim Days As Integer = 1
        Dim Ranges() As Integer = {7, 30, 91, 182, 365, 365 * 2, 365 * 3, 365 * 5, 365 * 10}
        Select Case ComboBoxEdit2.SelectedIndex
            Case 0 To 8
                Days = Ranges(ComboBoxEdit2.SelectedIndex)
            Case 9
                ' Index 9 spans the days from the chosen portfolio's first transaction up to now.
                Days = DateDiff(DateInterval.Day, Start.firstTransaction(ID), Now)
        End Select
        Dim s() As Series = {New Series(q(497), ViewType.Line), New Series(q(509), ViewType.Line), New Series(q(510), ViewType.Line)}
        Cursor = Cursors.WaitCursor
        Try
            ' The series are cleared before the calculation, so if valcalc throws, the chart is
            ' left empty and the error is logged.
            ChartControl1.Series.Clear()
            Start.valcalc(CShort(Days), ID, s(0), s(1), s(2), value1, invest1, profit1, showHidden)
            Dim diagram As XYDiagram = DirectCast(ChartControl1.Diagram, XYDiagram)
            diagram.AxisX.DateTimeScaleOptions.MeasureUnit = DateTimeMeasureUnit.Minute
            ' Over 730 days only the year is shown: 3 years (1095 days) gives yyyy, exactly 2
            ' years (730) gives dd.MM.yy, and 1 day gives HH:mm.
            diagram.AxisX.Label.TextPattern = If(Days > 730, "{A:yyyy}", If(Days > 1, "{A:dd.MM.yy}", "{A:HH:mm}"))
            ' All three series are filled by valcalc according to the flags, but only the enabled
            ' ones are added to the chart, before the colours are set.
            If value1 Then ChartControl1.Series.Add(s(0))
            If invest1 Then ChartControl1.Series.Add(s(1))
            If profit1 Then ChartControl1.Series.Add(s(2))
            Start.set_chart2_colors(ChartControl1)
        Catch ex As Exception
            LogExc(ex)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Share of the current value (QCview.Value, in base currency) of the portfolio chosen in
    ''' ComboBoxEdit4 per investment type (n = 1), region (2), sector (3) or custom category (4).
    ''' </summary>
    Sub piechart(n As Integer, showHidden As Boolean)
        ' cols and cats share positions through n - 1, so n must be 1 to 4; any other value fails
        ' on the array index.
        Dim cols() As String = {"CategoryTypeID", "CategoryRegionID", "CategorySectorID", "CategoryCustomID"}
        Dim col As String = cols(n - 1)
        Dim cats() As DataTable = {Start.QCDataSet.CategoryType, Start.QCDataSet.CategoryRegion, Start.QCDataSet.CategorySector, Start.QCDataSet.CategoryCustom}
        Dim ID As Integer = DepotOf(ComboBoxEdit4)
        Dim sums As New Dictionary(Of String, Double)
        For Each r As QCDataSet.QCviewRow In Start.QCDataSet.QCview
            ' A row counts when its portfolio matches (or ID is 0), when it is not hidden or
            ' hidden rows are shown, and when Value is not null. A row with a null DepotID counts
            ' only under all portfolios.
            If (ID = 0 OrElse (Not IsDBNull(r("DepotID")) AndAlso r("DepotID") = ID)) AndAlso (showHidden OrElse Not r.Hide) AndAlso Not IsDBNull(r("Value")) Then
                ' The category is found by primary key; a null or unknown category falls under
                ' q(109), and column 1 of the category row supplies the label.
                Dim c As DataRow = If(IsDBNull(r(col)), Nothing, cats(n - 1).Rows.Find(r(col)))
                Dim k As String = If(c Is Nothing, q(109), CStr(c(1)))
                ' Sums are keyed by label, so two categories with the same name are merged into
                ' one slice.
                sums(k) = If(sums.ContainsKey(k), sums(k), 0) + r("Value")
            End If
        Next
        ' Only positive sums enter the total and the pie. Example: A 600, B 400, C -100 gives
        ' total 1000 and slices "A: 60.0 %" and "B: 40.0 %"; C is dropped.
        Dim total As Double = sums.Values.Where(Function(v) v > 0).Sum()
        Dim s As New Series(q(83 + n), ViewType.Pie)
        For Each k As String In sums.Keys
            If sums(k) > 0 Then s.Points.Add(New SeriesPoint(k & ": " & Format(sums(k) / total, "0.0 %"), New Double() {sums(k)}))
        Next
        ChartControl2.Series.Clear()
        ChartControl2.Series.Add(s)
        ChartControl2.Titles.Clear()
        Dim title As New ChartTitle
        title.Text = q(83 + n) & " - " & ComboBoxEdit4.Text
        ChartControl2.Titles.Add(title)
    End Sub

    Private Sub ComboBoxEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.EditValueChanged, ComboBoxEdit2.EditValueChanged
        If Loaded1 Then valueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit, ShowHiddenButton.Checked)
    End Sub

    Private Sub ComboBoxEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit3.EditValueChanged
        If Loaded1 Then Rep()
    End Sub

    Private Sub ComboBoxEdit4_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.EditValueChanged
        ' PieChartNr is set only by the pie links, so before one has been clicked, changing this
        ' combo draws nothing.
        If Loaded1 And PieChartNr > 0 Then piechart(PieChartNr, ShowHiddenButton.Checked)
    End Sub

    Private Sub DateEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles DateEdit1.EditValueChanged, DateEdit2.EditValueChanged
        ' Only the overview table is refilled; the print preview is rebuilt only when Rep runs.
        If Loaded1 Then Fill_Overview()
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        KeyClick()
        Fill_Overview()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the overview grid to Documents\QC_Export.xlsx, .txt or .htm and opens the file.
    ''' </summary>
    Private Sub SimpleButton13_Click(sender As Object, e As EventArgs) Handles SimpleButton13.Click, SimpleButton12.Click, SimpleButton11.Click
        KeyClick()
        Try
            Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\QC_Export."
            ' The three buttons share this handler; sender selects the format, and SimpleButton11
            ' falls through to HTML.
            If sender Is SimpleButton13 Then
                file &= "xlsx"
                GridView3.ExportToXlsx(file)
            ElseIf sender Is SimpleButton12 Then
                file &= "txt"
                GridView3.ExportToText(file)
            Else
                file &= "htm"
                GridView3.ExportToHtml(file)
            End If
            Log(q(313) & " " & q(316) & " " & file)
            ' Each export overwrites the same file name in Documents and then opens it with the
            ' program associated with its extension.
            Process.Start(file)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

End Class
End Namespace
