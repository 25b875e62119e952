' Loads rows of the QCview database table into the in-memory QCDataSet.QCview table:
' Add_QCView_Row loads one row by ID, and Fill_QC clears the table and reloads all rows. Both
' methods open their own SqlConnection and run a fixed SELECT. They then copy each column by
' ordinal into a new typed row, substituting defaults for nullable columns. Each row is added to
' the table before Rendite is called on it. When creating the reader throws a message beginning
' "Timeout", Configform.Rebuild_Database runs and the query is retried once, and exceptions are
' logged through Subs.LogExc instead of propagating.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Namespace QC3x
Partial Public Class Start
    Inherits XtraForm

    ''' <summary>
    ''' Appends the QCview row whose ID equals id and runs Rendite on it; if no database row
    ''' matches, the loop body never runs and the table is unchanged.
    ''' </summary>
    Public Sub Add_QCView_Row(id As Integer)
        Dim conn As New SqlConnection(connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", conn)
        Dim rdr As SqlDataReader = Nothing
        ' Open sits outside the Try, so a connection failure propagates to the caller instead of
        ' being logged.
        conn.Open()
        Try
            ' Item is selected twice so that ordinal 0 is only a placeholder and ordinals 1 to 50
            ' line up with the query in Fill_QC; the Id comes from the parameter instead. Any
            ' column added or moved here must be matched in the GetValue indices below and in
            ' Fill_QC.
            cmd.CommandText = "SELECT Item,Item, WKN, ISIN, TICKER, " &
        "Quote, Last, Lastx, Volume, Open1, Close1, Low, High, W52Low, W52High, " &
        "Min, Max, Volatility, SL, SB, APR, Comments, Hide, ExcludeFromExport, " &
        "Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, " &
        "QuoteDate, CurID, CurRate, " &
         " CategorySectorID, " &
        "CategoryCustomID, FeesX, Quantity, InvestX, DividendsX, " &
        "Link, Link2, Fees, Dividends, Invest, Docs1, Taxes, TaxesX, IV, ST,Quotefactor, Div " &
        " FROM QCview WHere ID=" & id

            Try
                rdr = cmd.ExecuteReader()
            Catch ex As Exception
                ' Compares the first seven characters of the message, case-sensitively. After the
                ' rebuild the reader is created again, and a second failure escapes to the outer
                ' Catch. The original exception is logged even when the retry succeeds. For a
                ' non-timeout error rdr stays Nothing, so the following Read raises and the outer
                ' Catch logs it.
                If Mid$(ex.Message, 1, 7) = "Timeout" Then
                    Configform.Rebuild_Database()
                    rdr = cmd.ExecuteReader()
                End If
                Subs.LogExc(ex)
            End Try
            While rdr.Read()
                ' NewRow returns a DataRow, and this assignment, like the GetValue assignments
                ' below, depends on implicit narrowing conversions.
                Dim APR As QCDataSet.QCviewRow = QCDataSet.QCview.NewRow
                APR.Id = id

                ' These columns have no DBNull check, so a null value fails the conversion and
                ' ends the load through the outer Catch, leaving rows added so far in place.
                APR.Item = rdr.GetValue(1)
                APR.WKN = rdr.GetValue(2)
                APR.ISIN = rdr.GetValue(3)
                APR.TICKER = rdr.GetValue(4)

                ' Nullable numeric columns fall back to 0.0, and Volume falls back to integer 0,
                ' so later calculations never receive DBNull for them.
                If Not rdr.IsDBNull(5) Then APR.Quote = rdr.GetValue(5) Else APR.Quote = 0.0
                If Not rdr.IsDBNull(6) Then APR.Last = rdr.GetValue(6) Else APR.Last = 0.0
                If Not rdr.IsDBNull(7) Then APR.Lastx = rdr.GetValue(7) Else APR.Lastx = 0.0
                If Not rdr.IsDBNull(8) Then APR.Volume = rdr.GetValue(8) Else APR.Volume = 0
                If Not rdr.IsDBNull(9) Then APR.Open1 = rdr.GetValue(9) Else APR.Open1 = 0.0
                If Not rdr.IsDBNull(10) Then APR.Close1 = rdr.GetValue(10) Else APR.Close1 = 0.0
                If Not rdr.IsDBNull(11) Then APR.Low = rdr.GetValue(11) Else APR.Low = 0.0
                If Not rdr.IsDBNull(12) Then APR.High = rdr.GetValue(12) Else APR.High = 0.0
                If Not rdr.IsDBNull(13) Then APR.W52Low = rdr.GetValue(13) Else APR.W52Low = 0.0
                If Not rdr.IsDBNull(14) Then APR.W52High = rdr.GetValue(14) Else APR.W52High = 0.0
                If Not rdr.IsDBNull(15) Then APR.Min = rdr.GetValue(15) Else APR.Min = 0.0
                If Not rdr.IsDBNull(16) Then APR.Max = rdr.GetValue(16) Else APR.Max = 0.0
                If Not rdr.IsDBNull(17) Then APR.Volatility = rdr.GetValue(17) Else APR.Volatility = 0.0
                If Not rdr.IsDBNull(18) Then APR.SL = rdr.GetValue(18) Else APR.SL = 0.0
                If Not rdr.IsDBNull(19) Then APR.SB = rdr.GetValue(19) Else APR.SB = 0.0

                ' APR through Skip are copied unchecked, so they must be non-null in the database.
                APR.APR = rdr.GetValue(20)
                APR.Comments = rdr.GetValue(21)
                APR.Hide = rdr.GetValue(22)
                APR.ExcludeFromExport = rdr.GetValue(23)
                APR.Skip = rdr.GetValue(24)
                If Not rdr.IsDBNull(25) Then APR.StockExchange = rdr.GetValue(25) Else APR.StockExchange = 0
                If Not rdr.IsDBNull(26) Then APR.ServerID = rdr.GetValue(26) Else APR.ServerID = 0

                ' When null, the category IDs are left unassigned and keep whatever value NewRow
                ' gave them rather than being set to 0.
                If Not rdr.IsDBNull(27) Then APR.CategoryTypeID = rdr.GetValue(27)
                If Not rdr.IsDBNull(28) Then APR.CategoryRegionID = rdr.GetValue(28)

                APR.DepotID = rdr.GetValue(29)
                ' A null QuoteDate becomes DateTime.MinValue, so code reading it can test for that
                ' value instead of DBNull.
                If Not rdr.IsDBNull(30) Then APR.QuoteDate = rdr.GetValue(30) Else APR.QuoteDate = System.DateTime.MinValue
                APR.CurID = rdr.GetValue(31)
                APR.CurRate = rdr.GetValue(32)
                If Not rdr.IsDBNull(33) Then APR.CategorySectorID = rdr.GetValue(33)
                If Not rdr.IsDBNull(34) Then APR.CategoryCustomID = rdr.GetValue(34)
                If Not rdr.IsDBNull(35) Then APR.FeesX = rdr.GetValue(35) Else APR.FeesX = 0.0
                If Not rdr.IsDBNull(36) Then APR.Quantity = rdr.GetValue(36) Else APR.Quantity = 0.0
                If Not rdr.IsDBNull(37) Then APR.InvestX = rdr.GetValue(37) Else APR.InvestX = 0.0
                If Not rdr.IsDBNull(38) Then APR.DividendsX = rdr.GetValue(38) Else APR.DividendsX = 0.0
                APR.Link = rdr.GetValue(39)
                APR.Link2 = rdr.GetValue(40)
                If Not rdr.IsDBNull(41) Then APR.Fees = rdr.GetValue(41) Else APR.Fees = 0.0
                If Not rdr.IsDBNull(42) Then APR.Dividends = rdr.GetValue(42) Else APR.Dividends = 0.0
                If Not rdr.IsDBNull(43) Then APR.Invest = rdr.GetValue(43) Else APR.Invest = 0.0
                If Not rdr.IsDBNull(44) Then APR.Docs1 = rdr.GetValue(44) Else APR.Docs1 = 0
                If Not rdr.IsDBNull(45) Then APR.Taxes = rdr.GetValue(45) Else APR.Taxes = 0.0
                If Not rdr.IsDBNull(46) Then APR.TaxesX = rdr.GetValue(46) Else APR.TaxesX = 0.0
                If Not rdr.IsDBNull(47) Then APR.IV = rdr.GetValue(47) Else APR.IV = 0.0
                If Not rdr.IsDBNull(48) Then APR.ST = rdr.GetValue(48) Else APR.ST = 0.0
                ' QuoteFactor defaults to 1.0, unlike the other numeric columns, which default to
                ' 0.
                If Not rdr.IsDBNull(49) Then APR.QuoteFactor = rdr.GetValue(49) Else APR.QuoteFactor = 1.0
                If Not rdr.IsDBNull(50) Then APR.Div = rdr.GetValue(50) Else APR.Div = 0.0
                ' The row is added before Rendite runs, so Rendite works on a row that is already
                ' part of QCview.
                QCDataSet.QCview.AddQCviewRow(APR)
                Rendite(APR, APR.Id)
            End While
        Catch ex As Exception
            Subs.LogExc(ex)
        Finally
            ' Only the reader is closed here; the connection is closed after the Try, which is
            ' still reached because the Catch swallows the exception.
            If rdr IsNot Nothing Then rdr.Close()
        End Try
        conn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds QCview from scratch by clearing it and loading every database row, running Rendite
    ''' on each row as it is added.
    ''' </summary>
    Public Sub Fill_QC()
        Dim conn As New SqlConnection(connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", conn)

        Dim rdr As SqlDataReader = Nothing

        conn.Open()
        ' The table is cleared before the query runs, so a failed query or a row that fails
        ' conversion leaves it empty or partly filled.
        QCDataSet.QCview.Clear()
        Try

            ' Same column list as in Add_QCView_Row except that ordinal 0 is ID; both queries must
            ' keep the same order because values are read by index.
            cmd.CommandText = "SELECT ID, Item, WKN, ISIN, TICKER, " &
        "Quote, Last, Lastx, Volume, Open1, Close1, Low, High, W52Low, W52High, " &
        "Min, Max, Volatility, SL, SB, APR, Comments, Hide, ExcludeFromExport, " &
        "Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, " &
        "QuoteDate, CurID, CurRate, " &
         " CategorySectorID, " &
        "CategoryCustomID, FeesX, Quantity, InvestX, DividendsX, " &
        "Link, Link2, Fees, Dividends, Invest, Docs1, Taxes, TaxesX, IV, ST, QuoteFactor, Div " &
        " FROM QCview"
            Try
                rdr = cmd.ExecuteReader()
            Catch ex As Exception
                ' Same timeout handling as in Add_QCView_Row: the database is rebuilt and the
                ' query retried once, and the exception is logged either way.
                If Mid$(ex.Message, 1, 7) = "Timeout" Then
                    Configform.Rebuild_Database()
                    rdr = cmd.ExecuteReader()
                End If
                Subs.LogExc(ex)
            End Try

            While rdr.Read()
                Dim APR As QCDataSet.QCviewRow = QCDataSet.QCview.NewRow
                ' Here the Id comes from column 0, so each in-memory row keeps its database ID.
                APR.Id = rdr.GetValue(0)

                APR.Item = rdr.GetValue(1)
                APR.WKN = rdr.GetValue(2)
                APR.ISIN = rdr.GetValue(3)
                APR.TICKER = rdr.GetValue(4)

                If Not rdr.IsDBNull(5) Then APR.Quote = rdr.GetValue(5) Else APR.Quote = 0.0
                If Not rdr.IsDBNull(6) Then APR.Last = rdr.GetValue(6) Else APR.Last = 0.0
                If Not rdr.IsDBNull(7) Then APR.Lastx = rdr.GetValue(7) Else APR.Lastx = 0.0
                If Not rdr.IsDBNull(8) Then APR.Volume = rdr.GetValue(8) Else APR.Volume = 0
                If Not rdr.IsDBNull(9) Then APR.Open1 = rdr.GetValue(9) Else APR.Open1 = 0.0
                If Not rdr.IsDBNull(10) Then APR.Close1 = rdr.GetValue(10) Else APR.Close1 = 0.0
                If Not rdr.IsDBNull(11) Then APR.Low = rdr.GetValue(11) Else APR.Low = 0.0
                If Not rdr.IsDBNull(12) Then APR.High = rdr.GetValue(12) Else APR.High = 0.0
                If Not rdr.IsDBNull(13) Then APR.W52Low = rdr.GetValue(13) Else APR.W52Low = 0.0
                If Not rdr.IsDBNull(14) Then APR.W52High = rdr.GetValue(14) Else APR.W52High = 0.0
                If Not rdr.IsDBNull(15) Then APR.Min = rdr.GetValue(15) Else APR.Min = 0.0
                If Not rdr.IsDBNull(16) Then APR.Max = rdr.GetValue(16) Else APR.Max = 0.0
                If Not rdr.IsDBNull(17) Then APR.Volatility = rdr.GetValue(17) Else APR.Volatility = 0.0
                If Not rdr.IsDBNull(18) Then APR.SL = rdr.GetValue(18) Else APR.SL = 0.0
                If Not rdr.IsDBNull(19) Then APR.SB = rdr.GetValue(19) Else APR.SB = 0.0

                APR.APR = rdr.GetValue(20)
                APR.Comments = rdr.GetValue(21)
                APR.Hide = rdr.GetValue(22)
                APR.ExcludeFromExport = rdr.GetValue(23)
                APR.Skip = rdr.GetValue(24)
                If Not rdr.IsDBNull(25) Then APR.StockExchange = rdr.GetValue(25) Else APR.StockExchange = 0
                If Not rdr.IsDBNull(26) Then APR.ServerID = rdr.GetValue(26) Else APR.ServerID = 0

                ' Null category IDs are skipped rather than defaulted, matching Add_QCView_Row.
                If Not rdr.IsDBNull(27) Then APR.CategoryTypeID = rdr.GetValue(27)
                If Not rdr.IsDBNull(28) Then APR.CategoryRegionID = rdr.GetValue(28)

                APR.DepotID = rdr.GetValue(29)
                If Not rdr.IsDBNull(30) Then APR.QuoteDate = rdr.GetValue(30) Else APR.QuoteDate = System.DateTime.MinValue
                APR.CurID = rdr.GetValue(31)
                APR.CurRate = rdr.GetValue(32)
                If Not rdr.IsDBNull(33) Then APR.CategorySectorID = rdr.GetValue(33)
                If Not rdr.IsDBNull(34) Then APR.CategoryCustomID = rdr.GetValue(34)
                If Not rdr.IsDBNull(35) Then APR.FeesX = rdr.GetValue(35) Else APR.FeesX = 0.0
                If Not rdr.IsDBNull(36) Then APR.Quantity = rdr.GetValue(36) Else APR.Quantity = 0.0
                If Not rdr.IsDBNull(37) Then APR.InvestX = rdr.GetValue(37) Else APR.InvestX = 0.0
                If Not rdr.IsDBNull(38) Then APR.DividendsX = rdr.GetValue(38) Else APR.DividendsX = 0.0
                APR.Link = rdr.GetValue(39)
                APR.Link2 = rdr.GetValue(40)
                If Not rdr.IsDBNull(41) Then APR.Fees = rdr.GetValue(41) Else APR.Fees = 0.0
                If Not rdr.IsDBNull(42) Then APR.Dividends = rdr.GetValue(42) Else APR.Dividends = 0.0
                If Not rdr.IsDBNull(43) Then APR.Invest = rdr.GetValue(43) Else APR.Invest = 0.0
                If Not rdr.IsDBNull(44) Then APR.Docs1 = rdr.GetValue(44) Else APR.Docs1 = 0
                If Not rdr.IsDBNull(45) Then APR.Taxes = rdr.GetValue(45) Else APR.Taxes = 0.0
                If Not rdr.IsDBNull(46) Then APR.TaxesX = rdr.GetValue(46) Else APR.TaxesX = 0.0
                If Not rdr.IsDBNull(47) Then APR.IV = rdr.GetValue(47) Else APR.IV = 0.0
                If Not rdr.IsDBNull(48) Then APR.ST = rdr.GetValue(48) Else APR.ST = 0.0
                ' A missing factor becomes 1.0, while the other numeric columns become 0.
                If Not rdr.IsDBNull(49) Then APR.QuoteFactor = rdr.GetValue(49) Else APR.QuoteFactor = 1.0
                If Not rdr.IsDBNull(50) Then APR.Div = rdr.GetValue(50) Else APR.Div = 0.0
                QCDataSet.QCview.AddQCviewRow(APR)
                ' Rendite is called once per loaded row, after the row has joined the table.
                Rendite(APR, APR.Id)
            End While

        Catch ex As Exception
            Subs.LogExc(ex)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
        End Try
        ' Runs after both success and logged failures, because the Catch above does not rethrow.
        conn.Close()

    End Sub

End Class
End Namespace
