' Reads items and their transactions from the SQL database to compute annualized returns per item
' and per depot, and manages the depot tabs that filter the main grid. FillQCID reloads one QCview
' row into the in-memory dataset and then passes it to Rendite, which overwrites its APR using the
' item's transactions. Depot_Rendite runs the same money-weighted calculation over one depot, or
' over all depots when given 0. Tabs builds one tab per depot in Pos order and stores each DepotID
' in the tab's Tooltip. FilterTab and the tab events read that Tooltip back to filter the grid's
' DepotID column and to enable toolbar buttons. The database methods open their own connection and
' log exceptions raised while reading through LogExc.
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraGrid.Columns
Imports System.Linq
Imports System.Deployment.Application
Imports System.Windows.Forms.LinkLabel

Imports QC3x.QCDataSetTableAdapters
Imports QCviewTableAdapter = QC3x.QCDataSetTableAdapters.QCviewTableAdapter
Imports QCviewRow = QC3x.QCDataSet.QCviewRow

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reloads the dataset row with this ID from the database, then recomputes its APR through
    ''' Rendite.
    ''' </summary>
    Public Sub FillQCID(ID As Integer)
        Dim L_SQLConn As New SqlConnection(connectionString)
        Dim L_SQLCmd As New SqlCommand("", L_SQLConn)
        Dim Reader As SqlDataReader = Nothing
        Dim L_Row As QCviewRow = Nothing
        L_SQLConn.Open()
        Try
            ' The row is looked up in the in-memory QCview table and its fields are overwritten in
            ' place with the database values.
            L_Row = QCDataSet.QCview.FindById(ID)
            ' The ordinals used below follow this column list, so inserting or reordering a column
            ' means shifting every GetValue and IsDBNull index after it.
            L_SQLCmd.CommandText = "SELECT ID, Item, WKN, ISIN, TICKER, Quote, Last, Lastx, " +
            " Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, " +
            " CategorySectorID, CategoryCustomID, Feesx, Quantity, InvestX, DividendsX, Link,Link2, Fees, Dividends, Invest,Docs1, Taxes, TaxesX, IV, ST, QuoteFactor,Div " +
            " FROM QCview WHERE ID=" & ID
            Reader = L_SQLCmd.ExecuteReader()
            ' Read's result is not checked: if no row matches, the first GetValue throws, the
            ' exception is logged and the row keeps its old values.
            Reader.Read()
            L_Row.Id = CInt(Reader.GetValue(0))
            L_Row.Item = CStr(Reader.GetValue(1))
            L_Row.WKN = CStr(Reader.GetValue(2))
            L_Row.ISIN = CStr(Reader.GetValue(3))
            L_Row.TICKER = CStr(Reader.GetValue(4))
            ' Numeric columns guarded by IsDBNull fall back to 0 when the database value is NULL.
            If Not Reader.IsDBNull(5) Then L_Row.Quote = CDbl(Reader.GetValue(5)) Else L_Row.Quote = 0
            If Not Reader.IsDBNull(6) Then L_Row.Last = CDbl(Reader.GetValue(6)) Else L_Row.Last = 0
            If Not Reader.IsDBNull(7) Then L_Row.Lastx = CDbl(Reader.GetValue(7)) Else L_Row.Lastx = 0
            If Not Reader.IsDBNull(8) Then L_Row.Volume = CLng(Reader.GetValue(8)) Else L_Row.Volume = 0
            If Not Reader.IsDBNull(9) Then L_Row.Open1 = CDbl(Reader.GetValue(9)) Else L_Row.Open1 = 0
            If Not Reader.IsDBNull(10) Then L_Row.Close1 = CDbl(Reader.GetValue(10)) Else L_Row.Close1 = 0
            If Not Reader.IsDBNull(11) Then L_Row.Low = CDbl(Reader.GetValue(11)) Else L_Row.Low = 0
            If Not Reader.IsDBNull(12) Then L_Row.High = CDbl(Reader.GetValue(12)) Else L_Row.High = 0
            If Not Reader.IsDBNull(13) Then L_Row.W52Low = CDbl(Reader.GetValue(13)) Else L_Row.W52Low = 0
            If Not Reader.IsDBNull(14) Then L_Row.W52High = CDbl(Reader.GetValue(14)) Else L_Row.W52High = 0
            If Not Reader.IsDBNull(15) Then L_Row.Min = CDbl(Reader.GetValue(15)) Else L_Row.Min = 0
            If Not Reader.IsDBNull(16) Then L_Row.Max = CDbl(Reader.GetValue(16)) Else L_Row.Max = 0
            If Not Reader.IsDBNull(17) Then L_Row.Volatility = CDbl(Reader.GetValue(17)) Else L_Row.Volatility = 0
            If Not Reader.IsDBNull(18) Then L_Row.SL = CDbl(Reader.GetValue(18)) Else L_Row.SL = 0
            If Not Reader.IsDBNull(19) Then L_Row.SB = CDbl(Reader.GetValue(19)) Else L_Row.SB = 0
            ' APR, Comments, Hide, ExcludeFromExport and Skip have no NULL guard. A NULL here
            ' raises a cast exception, which is logged, and the fields assigned before it keep
            ' their new values. APR is replaced later by Rendite when the item has a quantity and
            ' transactions.
            L_Row.APR = CDbl(Reader.GetValue(20))
            L_Row.Comments = CStr(Reader.GetValue(21))
            L_Row.Hide = CBool(Reader.GetValue(22))
            L_Row.ExcludeFromExport = CBool(Reader.GetValue(23))
            L_Row.Skip = CBool(Reader.GetValue(24))
            If Not Reader.IsDBNull(25) Then L_Row.StockExchange = CInt(Reader.GetValue(25)) Else L_Row.StockExchange = 0
            If Not Reader.IsDBNull(26) Then L_Row.ServerID = CInt(Reader.GetValue(26)) Else L_Row.ServerID = 0
            ' Unlike the numeric fields, a NULL category ID leaves the row's previous value in
            ' place.
            If Not Reader.IsDBNull(27) Then L_Row.CategoryTypeID = CInt(Reader.GetValue(27))
            If Not Reader.IsDBNull(28) Then L_Row.CategoryRegionID = CInt(Reader.GetValue(28))
            L_Row.DepotID = CInt(Reader.GetValue(29))
            ' A NULL quote date becomes DateTime.MinValue.
            If Not Reader.IsDBNull(30) Then L_Row.QuoteDate = CDate(Reader.GetValue(30)) Else L_Row.QuoteDate = DateTime.MinValue
            L_Row.CurID = CInt(Reader.GetValue(31))
            L_Row.CurRate = CDbl(Reader.GetValue(32))
            If Not Reader.IsDBNull(33) Then L_Row.CategorySectorID = CInt(Reader.GetValue(33))
            If Not Reader.IsDBNull(34) Then L_Row.CategoryCustomID = CInt(Reader.GetValue(34))
            If Not Reader.IsDBNull(35) Then L_Row.FeesX = CDbl(Reader.GetValue(35)) Else L_Row.FeesX = 0
            If Not Reader.IsDBNull(36) Then L_Row.Quantity = CDbl(Reader.GetValue(36)) Else L_Row.Quantity = 0
            If Not Reader.IsDBNull(37) Then L_Row.InvestX = CDbl(Reader.GetValue(37)) Else L_Row.InvestX = 0
            If Not Reader.IsDBNull(38) Then L_Row.DividendsX = CDbl(Reader.GetValue(38)) Else L_Row.DividendsX = 0
            L_Row.Link = CStr(Reader.GetValue(39))
            L_Row.Link2 = CStr(Reader.GetValue(40))
            If Not Reader.IsDBNull(41) Then L_Row.Fees = CDbl(Reader.GetValue(41)) Else L_Row.Fees = 0
            If Not Reader.IsDBNull(42) Then L_Row.Dividends = CDbl(Reader.GetValue(42)) Else L_Row.Dividends = 0
            If Not Reader.IsDBNull(43) Then L_Row.Invest = CDbl(Reader.GetValue(43)) Else L_Row.Invest = 0
            If Not Reader.IsDBNull(44) Then L_Row.Docs1 = CInt(Reader.GetValue(44)) Else L_Row.Docs1 = 0
            If Not Reader.IsDBNull(45) Then L_Row.Taxes = CDbl(Reader.GetValue(45)) Else L_Row.Taxes = 0
            If Not Reader.IsDBNull(46) Then L_Row.TaxesX = CDbl(Reader.GetValue(46)) Else L_Row.TaxesX = 0
            If Not Reader.IsDBNull(47) Then L_Row.IV = CDbl(Reader.GetValue(47)) Else L_Row.IV = 0
            If Not Reader.IsDBNull(48) Then L_Row.ST = CDbl(Reader.GetValue(48)) Else L_Row.ST = 0
            ' QuoteFactor is the only numeric field that falls back to 1 rather than 0 on NULL.
            If Not Reader.IsDBNull(49) Then L_Row.QuoteFactor = CDbl(Reader.GetValue(49)) Else L_Row.QuoteFactor = 1
            If Not Reader.IsDBNull(50) Then L_Row.Div = CDbl(Reader.GetValue(50)) Else L_Row.Div = 0
        Catch ex As Exception
            LogExc(ex)
        Finally
            If Reader IsNot Nothing Then Reader.Close()
        End Try
        L_SQLConn.Close()
        ' Rendite runs after this connection is closed and opens its own connection. It relies on
        ' the Quantity and Value of the freshly loaded row.
        Rendite(L_Row, ID)
    End Sub

    ''' <summary>
    ''' Returns an annualized return in percent for the depot with this ID, or for all depots when
    ''' DepotId is 0. It returns 0 when no transactions match or when an exception is logged before
    ''' the final step.
    ''' </summary>
    Public Function Depot_Rendite(DepotId As Integer) As Double
        Dim A As Double
        Dim Investment As Double
        Dim Investment1 As Double
        Dim Investment2 As Double
        Dim Quote_horizon As Double
        Dim Investment_horizon As Double
        Dim investment_horizon_quote As Double
        Dim Years As Double
        Dim days As Long
        Dim L_SQLConn As New SqlConnection(connectionString)
        Dim L_SQLCmd As New SqlCommand("", L_SQLConn)
        Dim Reader As SqlDataReader = Nothing
        Try : L_SQLConn.Open()
            Dim time As DateTime = DateAndTime.Now
            ' quote_rd_date starts as the current moment, so the first query takes quotes, rates
            ' and shares dated before now. The variable is reused later for the date of the
            ' earliest transaction.
            Dim quote_rd_date As DateTime = DateAndTime.Now
            ' For each item, Value is the latest quote times the latest currency rate times the
            ' shares summed over earlier transactions. The rate is 1 when there is no currency
            ' history. The RIGHT JOIN with the COALESCE on QuoteDate keeps one row per item: the
            ' row at its newest Hist date, or the item alone when it has no history, in which case
            ' Value is NULL.
            L_SQLCmd.CommandText =
                "SELECT  Items.depotid,items.hide, " +
                "(SELECT Quote " +
                "FROM Hist AS Hist_4 " +
                "WHERE (ID = Items.ID) AND (QuoteDate =" +
                "(SELECT MAX(QuoteDate) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID) AND (QuoteDate <  '" + Format(quote_rd_date, "yyyyMMdd HH:mm:ss") + "')))) * " +
                "COALESCE((SELECT Quote " +
                "FROM CurHist " +
                "WHERE (CurID = Items.CurID) AND (QuoteDate = " +
                "(SELECT MAX(QuoteDate) AS Expr1 FROM CurHist AS CurHist_1 WHERE (CurID = Items.CurID) AND (QuoteDate <  '" + Format(quote_rd_date, "yyyyMMdd HH:mm:ss") + "')))),1) * " +
                "(SELECT SUM(Shares) AS Expr1 " +
                "FROM Trans AS Trans_5 WHERE (ID = Items.ID) AND (TransDate <  '" + Format(quote_rd_date, "yyyyMMdd HH:mm:ss") + "')) AS Value FROM Hist AS Hist_2 RIGHT OUTER JOIN " +
                "Items ON Hist_2.ID = Items.ID " +
                "WHERE (COALESCE (Hist_2.QuoteDate, 0) = " +
                "(SELECT COALESCE (MAX(QuoteDate), 0) AS Expr1 FROM Hist AS Hist_1 WHERE (ID = Items.ID)))"
            Investment = 0
            Reader = L_SQLCmd.ExecuteReader()
            While Reader.Read()
                ' Depot and hidden-item filtering happens here in code rather than in SQL. Rows
                ' with a NULL Value, such as items without quotes, add nothing to the current
                ' worth.
                If (Reader(0) = DepotId Or DepotId = 0) AndAlso (Config.ShowHidden Or Reader(1) = False) AndAlso Not Reader.IsDBNull(2) Then
                    Investment += Reader(2)
                End If
            End While
            Reader.Close()
            Investment2 = 0
            Investment_horizon = 0
            L_SQLCmd.CommandText =
                "Select TransDate, Shares*Price*CurrencyRate+Fee*CurrencyRate, Price*CurrencyRate, Type " +
                "from Trans WHERE ID=1 ORDER BY TransDate"
            ' The four branches differ only in limiting rows to one depot and excluding hidden
            ' items. All of them order by TransDate, so the first row read is the earliest
            ' transaction. Column 1 is the cost including fee in base currency, column 2 the unit
            ' price times rate, and column 3 the type.
            If DepotId = 0 Then
                If Config.ShowHidden Then
                    L_SQLCmd.CommandText =
                    "Select TransDate, Shares*Price*CurrencyRate+Fee*CurrencyRate, Price*CurrencyRate, Type " +
                    "FROM  Trans INNER JOIN Items ON Items.ID = Trans.ID inner join Depots on depots.depotid=items.depotid " +
                    "order by TransDate"
                Else
                    L_SQLCmd.CommandText =
                    "Select TransDate, Shares*Price*CurrencyRate+Fee*CurrencyRate, Price*CurrencyRate, Type " +
                    "FROM  Trans INNER JOIN Items ON Items.ID = Trans.ID inner join Depots on depots.depotid=items.depotid " +
                    "WHERE Items.Hide=0 order by TransDate"
                End If
            Else
                If Config.ShowHidden Then
                    L_SQLCmd.CommandText =
                    "Select TransDate, Shares*Price*CurrencyRate+Fee*CurrencyRate, Price*CurrencyRate, Type " +
                    "FROM  Trans INNER JOIN Items ON Items.ID = Trans.ID inner join Depots on depots.depotid=items.depotid " +
                    "WHERE depots.depotid=" & DepotId & " order by TransDate"
                Else
                    L_SQLCmd.CommandText =
                    "Select TransDate, Shares*Price*CurrencyRate+Fee*CurrencyRate, Price*CurrencyRate, Type " +
                    "FROM  Trans INNER JOIN Items ON Items.ID = Trans.ID inner join Depots on depots.depotid=items.depotid " +
                    "WHERE Items.Hide=0 AND depots.depotid=" & DepotId & " order by TransDate"
                End If
            End If
            Reader = L_SQLCmd.ExecuteReader()
            If Reader.HasRows Then
                ' The earliest transaction opens the holding span. Investment1 is its amount, days
                ' counts from its date to now, and Years = days / 365, so 730 days gives 2 years.
                Reader.Read()
                If Not Reader.IsDBNull(1) Then
                    quote_rd_date = CDate(Reader.GetValue(0)) ' Posten(1) : date ist seit Kaufdatum
                    If Reader.GetValue(3) = 3 Then ' Sonderverkauf
                        ' For type 3 the amount is minus the unit price times rate, ignoring
                        ' shares and fee.
                        Investment1 = -Reader.GetValue(2)
                    Else
                        Investment1 = Reader.GetValue(1)
                    End If
                    days = DateAndTime.DateDiff(DateInterval.Day, quote_rd_date, time, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    Years = days / 365
                End If
                ' Each later transaction is added to Investment2 at its full amount. It is also
                ' added to Investment_horizon scaled by Quote_horizon, a weight built from its
                ' date relative to now and divided by the span days.
                Do While Reader.Read()
                    If Not Reader.IsDBNull(1) Then
                        ' If the earliest transaction is dated today, days is 0 and these Double
                        ' divisions give infinity or NaN instead of raising an exception.
                        Quote_horizon = CDbl(days - DateAndTime.DateDiff(DateInterval.Day, time, CDate(Reader.GetValue(0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) / days
                        If Reader.GetValue(3) = 3 Then ' Sonderverkauf
                            investment_horizon_quote = -Reader.GetValue(2)
                        Else
                            investment_horizon_quote = Reader.GetValue(1)
                        End If
                        Investment_horizon += investment_horizon_quote * Quote_horizon
                        Investment2 += investment_horizon_quote
                    End If
                Loop
                ' The gain is the current worth minus all amounts paid in, divided by the first
                ' amount plus the weighted later amounts.
                investment_horizon_quote = (Investment - Investment1 - Investment2) / (Investment1 + Investment_horizon)
                ' Compounds the gain down to one year: a ratio of 0.21 over Years = 2 gives
                ' (1.21^0.5 − 1) × 100 = 10 percent.
                A = ((investment_horizon_quote + 1) ^ (1 / Years) - 1) * 100
            End If
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' IsClosed is checked because the first reader is closed explicitly, and a failure
            ' before the second query would leave that closed reader in Reader.
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        End Try
        L_SQLConn.Close()
        Return A
    End Function

    ''' <summary>
    ''' Does the same calculation as Depot_Rendite for a single item. It uses the row's Value as the
    ''' current worth and writes the result to the row's APR instead of returning it.
    ''' </summary>
    Private Sub Rendite(ByRef rowi As QCviewRow, id As Integer)
        Dim A As Double
        Dim Investment As Double
        Dim Investment2 As Double
        Dim Quote_horizon As Double
        Dim Investment_horizon As Double
        Dim investment_horizon_quote As Double
        Dim Years As Double
        Dim days As Long
        Dim L_SQLConn As New SqlConnection(connectionString)
        Dim L_SQLCmd As New SqlCommand("", L_SQLConn)
        Dim Reader As SqlDataReader = Nothing
        ' With no quantity held, the APR loaded by FillQCID is kept, and no connection is opened.
        If rowi.Quantity = 0 Then Exit Sub
        Try : L_SQLConn.Open()
            Dim time As DateTime = DateAndTime.Now
            Dim quote_rd_date As DateTime
            Investment = rowi.Value
            Investment2 = 0
            Investment_horizon = 0
            L_SQLCmd.CommandText =
                "Select TransDate, Shares*Price*CurrencyRate+Fee*CurrencyRate, Price*CurrencyRate, Type " +
                "from Trans WHERE ID=" & id & " ORDER BY TransDate"
            Reader = L_SQLCmd.ExecuteReader()
            ' With no transactions the APR is left unchanged.
            If Reader.HasRows Then
                Reader.Read()
                If Not Reader.IsDBNull(1) Then
                    quote_rd_date = CDate(Reader.GetValue(0)) ' Posten(1) : date ist seit Kaufdatum
                    If Reader.GetValue(3) = 3 Then ' Sonderverkauf
                        ' A holds the earliest transaction's amount here, in the role Investment1
                        ' plays in Depot_Rendite.
                        A = -Reader.GetValue(2)
                    Else
                        A = Reader.GetValue(1)
                    End If
                    days = DateAndTime.DateDiff(DateInterval.Day, quote_rd_date, time, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    Years = days / 365
                End If
                Do While Reader.Read()
                    If Not Reader.IsDBNull(1) Then
                        Quote_horizon = CDbl(days - DateAndTime.DateDiff(DateInterval.Day, time, CDate(Reader.GetValue(0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) / days
                        If Reader.GetValue(3) = 3 Then ' Sonderverkauf
                            investment_horizon_quote = -Reader.GetValue(2)
                        Else
                            investment_horizon_quote = Reader.GetValue(1)
                        End If
                        Investment_horizon += investment_horizon_quote * Quote_horizon
                        Investment2 += investment_horizon_quote
                    End If
                Loop
                investment_horizon_quote = (Investment - A - Investment2) / (A + Investment_horizon)
                rowi.APR = ((investment_horizon_quote + 1) ^ (1 / Years) - 1) * 100
            End If
        Catch ex As Exception
            LogExc(ex)
        Finally
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        End Try
        L_SQLConn.Close()
    End Sub

    Private Sub Start_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ResizeForm()
    End Sub
    Private Sub Start_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
    End Sub
    ''' <summary>
    ''' Keeps Label2 as a full-width strip 23 pixels above the position that top docking would give
    ''' it. Docking briefly lets the layout compute that position, and undocking afterwards allows
    ''' the manual offset and width.
    ''' </summary>
    Sub ResizeForm()
        ' SendToBack changes the label's place in the docking order before it is measured.
        Label2.SendToBack()
        Label2.Dock = DockStyle.Top
        Dim p As Integer = Label2.Top
        Label2.Dock = DockStyle.None
        Label2.Top = p - 23
        Label2.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Tab 0 shows all depots; every other tab carries its DepotID in its Tooltip, which becomes
    ''' the grid filter value.
    ''' </summary>
    Private Sub FilterTab()
        colDepotID.ClearFilter()
        If XtraTabControl1.SelectedTabPageIndex > 0 Then
            colDepotID.FilterInfo = New ColumnFilterInfo(colDepotID, CInt(XtraTabControl1.SelectedTabPage.Tooltip))
            BarButtonItem10.Enabled = True
            BarButtonItem11.Enabled = True
            BarButtonItem12.Enabled = True
            BarButtonItem40.Enabled = True
            BarButtonItem41.Enabled = True
            BarButtonItem2.Enabled = True
        Else
            BarButtonItem10.Enabled = False
            BarButtonItem11.Enabled = False
            BarButtonItem12.Enabled = False
            BarButtonItem40.Enabled = False
            BarButtonItem41.Enabled = False
            BarButtonItem2.Enabled = False
        End If
        ' Index 1 is the first depot tab and an index equal to the depot count is the last, so
        ' button 41 is disabled at the first end and button 40 at the last. With a single depot,
        ' both apply.
        If XtraTabControl1.SelectedTabPageIndex = 1 Then
            BarButtonItem41.Enabled = False
        End If
        If XtraTabControl1.SelectedTabPageIndex = QCDataSet.Depots.Rows.Count Then
            BarButtonItem40.Enabled = False
        End If
        ItemCount()
        ' The value chart is redrawn only once the form has finished loading.
        If Loaded Then
            DrawValueChart()
        End If
        If Config.AutoSize Then
            GridView1.BestFitColumns()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the tab strip from the Depots table. Under On Error Resume Next, a failing
    ''' statement is skipped and the remaining ones still run.
    ''' </summary>
    Private Sub Tabs()
        On Error Resume Next
        XtraTabControl1.TabPages.Clear()
        XtraTabControl1.TabPages.Add()
        XtraTabControl1.TabPages(0).Text = q(13)
        XtraTabControl1.TabPages(0).Tooltip = CStr(0)
        XtraTabControl1.TabPages(0).ImageIndex = 6
        XtraTabControl1.TabPages(0).Appearance.Header.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        Dim s() As QCDataSet.DepotsRow
        Dim i As Long
        ' Each Pos from 1 to the depot count must match exactly one depot. A gap or a duplicate
        ' calls Reset_DepotPos, once for each failing position.
        For i = 1 To QCDataSet.Depots.Rows.Count
            s = QCDataSet.Depots.Select("Pos = " & i)
            If s.Length <> 1 Then
                Reset_DepotPos()
            End If
        Next
        For i = 1 To QCDataSet.Depots.Rows.Count
            s = QCDataSet.Depots.Select("Pos = " & i)
            Dim id As Long = CInt(s(0).DepotID)
            ' If a Pos still matches no depot, s(0) fails. The tab is still added, but its text,
            ' tooltip and image stay unset.
            XtraTabControl1.TabPages.Add()
            XtraTabControl1.TabPages(i).Text = s(0).DepotName
            XtraTabControl1.TabPages(i).Tooltip = CStr(s(0).DepotID)
            ' Color is capped at 9, so images 50 to 59 are used: Color 3 gives 53 and Color 12
            ' gives 59.
            XtraTabControl1.TabPages(i).ImageIndex = IIf(Min(s(0).Color, 9) = 0, 50, 50 + Min(s(0).Color, 9))
            XtraTabControl1.TabPages(i).Appearance.Header.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        Next
        ItemCount()
        If Config.AutoSize Then
            GridView1.BestFitColumns()
        End If
        ' After the loop, i is one past the depot count, so a saved Portfolio index is used only
        ' if that tab exists. With 3 depots i is 4: Portfolio 3 selects the last depot tab and
        ' Portfolio 4 falls back to tab 0.
        If Config.Portfolio < i Then
            XtraTabControl1.SelectedTabPageIndex = Config.Portfolio
        Else
            XtraTabControl1.SelectedTabPageIndex = 0
        End If
    End Sub

    Private Sub XtraTabControl1_Click(sender As Object, e As EventArgs) Handles XtraTabControl1.Click
        KeyClick()
    End Sub
    Private Sub XtraTabControl1_MouseUp(sender As Object, e As MouseEventArgs) Handles XtraTabControl1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click opens the tab context menu at the cursor.
            PopupMenu2.ShowPopup(MousePosition)
        End If
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        On Error Resume Next
        ' Page changes raised before loading finishes, such as those caused while Tabs fills the
        ' control, are ignored.
        If Loaded = False Then Return
        FilterTab()
        ' Focus moves to the first row of the newly filtered grid.
        GridView1.FocusedRowHandle = 0
        If IsNothing(e.PrevPage) = False Then
            ' Leaving the all-depots tab, whose Tooltip is "0", redraws the chart through
            ' Drawchartnow.
            If e.PrevPage.Tooltip = "0" Then
                Drawchartnow()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the default grid column order, view options and dock panel layout, then refreshes
    ''' through ResultClick.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        ' Each column is put back at its definition position.
        For i = 0 To GridView1.Columns.Count - 1
            GridView1.Columns(i).VisibleIndex = GridView1.Columns(i).AbsoluteIndex
        Next
        ' Both link columns are placed at Item's current position and the docs column at WKN's, so
        ' they sit beside those columns.
        colLink.VisibleIndex = colItem.VisibleIndex
        colLink2.VisibleIndex = colItem.VisibleIndex
        colDocs1.VisibleIndex = colWKN.VisibleIndex
        set_Showhidden()
        GridView1.OptionsView.ShowGroupPanel = True
        If Config.AutoSize Then GridView1.BestFitColumns()
        ' The dock layout is restored only when the default layout file exists; otherwise the
        ' current panels stay as they are.
        If File.Exists(file_LayoutPanels_Default) Then
            DockManager1.RestoreLayoutFromXml(file_LayoutPanels_Default)
        End If
        If Config.ShowFilter Then
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        Else
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        End If
        ResultClick()
    End Sub
End Class
End Namespace
