Option Strict Off
Option Explicit On


Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class QCviewDataTable
        Inherits Global.System.Data.TypedTableBase(Of QCviewRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TICKERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTICKER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UpdatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Docs1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocs1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Link2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLink2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TaxesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TaxesXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxesX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property QuoteFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuoteFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DivYieldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDivYield
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As QCviewRow
            Get
                Return CType(Me.Rows(index),QCviewRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddQCviewRow(ByVal row As QCviewRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddQCviewRow( _
                    ByVal Id As Integer,  _
                    ByVal Item As String,  _
                    ByVal WKN As String,  _
                    ByVal ISIN As String,  _
                    ByVal Quote As Double,  _
                    ByVal Last As Double,  _
                    ByVal Lastx As Double,  _
                    ByVal Volume As Long,  _
                    ByVal Open1 As Double,  _
                    ByVal Close1 As Double,  _
                    ByVal Low As Double,  _
                    ByVal High As Double,  _
                    ByVal W52Low As Double,  _
                    ByVal W52High As Double,  _
                    ByVal Min As Double,  _
                    ByVal Max As Double,  _
                    ByVal Volatility As Double,  _
                    ByVal SL As Double,  _
                    ByVal SB As Double,  _
                    ByVal Quantity As Double,  _
                    ByVal APR As Double,  _
                    ByVal Comments As String,  _
                    ByVal Hide As Boolean,  _
                    ByVal ExcludeFromExport As Boolean,  _
                    ByVal Skip As Boolean,  _
                    ByVal StockExchange As Integer,  _
                    ByVal ServerID As Integer,  _
                    ByVal CategoryTypeID As Integer,  _
                    ByVal CategoryRegionID As Integer,  _
                    ByVal DepotID As Integer,  _
                    ByVal QuoteDate As Date,  _
                    ByVal CurID As Integer,  _
                    ByVal CurRate As Double,  _
                    ByVal InvestX As Double,  _
                    ByVal DividendsX As Double,  _
                    ByVal FeesX As Double,  _
                    ByVal Paid As Double,  _
                    ByVal Invest As Double,  _
                    ByVal Value As Double,  _
                    ByVal ValueX As Double,  _
                    ByVal Dividends As Double,  _
                    ByVal Fees As Double,  _
                    ByVal ChangeId As Double,  _
                    ByVal Change As Double,  _
                    ByVal Gain As Double,  _
                    ByVal GainPro As Double,  _
                    ByVal Intraday As Double,  _
                    ByVal IntradayPro As Double,  _
                    ByVal Plusminus As Double,  _
                    ByVal PlusminusPro As Double,  _
                    ByVal CategorySectorID As Integer,  _
                    ByVal CategoryCustomID As Integer,  _
                    ByVal TICKER As String,  _
                    ByVal Status As String,  _
                    ByVal Updated As Date,  _
                    ByVal Link As String,  _
                    ByVal Docs1 As Integer,  _
                    ByVal Link2 As String,  _
                    ByVal Taxes As Double,  _
                    ByVal TaxesX As Double,  _
                    ByVal IV As Double,  _
                    ByVal ST As Double,  _
                    ByVal QuoteFactor As Double,  _
                    ByVal DivYield As Double,  _
                    ByVal Div As Double) As QCviewRow
            Dim rowQCviewRow As QCviewRow = CType(Me.NewRow,QCviewRow)
            Dim columnValuesArray() As Object = New Object() {Id, Item, WKN, ISIN, Quote, Last, Lastx, Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, Quantity, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, InvestX, DividendsX, FeesX, Paid, Invest, Value, ValueX, Dividends, Fees, ChangeId, Change, Gain, GainPro, Intraday, IntradayPro, Plusminus, PlusminusPro, CategorySectorID, CategoryCustomID, TICKER, Status, Updated, Link, Docs1, Link2, Taxes, TaxesX, IV, ST, QuoteFactor, DivYield, Div}
            rowQCviewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowQCviewRow)
            Return rowQCviewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddQCviewRow( _
                    ByVal Id As Integer,  _
                    ByVal Item As String,  _
                    ByVal WKN As String,  _
                    ByVal ISIN As String,  _
                    ByVal Quote As Double,  _
                    ByVal Last As Double,  _
                    ByVal Lastx As Double,  _
                    ByVal Volume As Long,  _
                    ByVal Open1 As Double,  _
                    ByVal Close1 As Double,  _
                    ByVal Low As Double,  _
                    ByVal High As Double,  _
                    ByVal W52Low As Double,  _
                    ByVal W52High As Double,  _
                    ByVal Min As Double,  _
                    ByVal Max As Double,  _
                    ByVal Volatility As Double,  _
                    ByVal SL As Double,  _
                    ByVal SB As Double,  _
                    ByVal Quantity As Double,  _
                    ByVal APR As Double,  _
                    ByVal Comments As String,  _
                    ByVal Hide As Boolean,  _
                    ByVal ExcludeFromExport As Boolean,  _
                    ByVal Skip As Boolean,  _
                    ByVal StockExchange As Integer,  _
                    ByVal ServerID As Integer,  _
                    ByVal CategoryTypeID As Integer,  _
                    ByVal CategoryRegionID As Integer,  _
                    ByVal DepotID As Integer,  _
                    ByVal QuoteDate As Date,  _
                    ByVal CurID As Integer,  _
                    ByVal CurRate As Double,  _
                    ByVal InvestX As Double,  _
                    ByVal DividendsX As Double,  _
                    ByVal FeesX As Double,  _
                    ByVal Invest As Double,  _
                    ByVal Dividends As Double,  _
                    ByVal Fees As Double,  _
                    ByVal CategorySectorID As Integer,  _
                    ByVal CategoryCustomID As Integer,  _
                    ByVal TICKER As String,  _
                    ByVal Status As String,  _
                    ByVal Updated As Date,  _
                    ByVal Link As String,  _
                    ByVal Docs1 As Integer,  _
                    ByVal Link2 As String,  _
                    ByVal Taxes As Double,  _
                    ByVal TaxesX As Double,  _
                    ByVal IV As Double,  _
                    ByVal ST As Double,  _
                    ByVal QuoteFactor As Double,  _
                    ByVal Div As Double) As QCviewRow
            Dim rowQCviewRow As QCviewRow = CType(Me.NewRow,QCviewRow)
            Dim columnValuesArray() As Object = New Object() {Id, Item, WKN, ISIN, Quote, Last, Lastx, Volume, Open1, Close1, Low, High, W52Low, W52High, Min, Max, Volatility, SL, SB, Quantity, APR, Comments, Hide, ExcludeFromExport, Skip, StockExchange, ServerID, CategoryTypeID, CategoryRegionID, DepotID, QuoteDate, CurID, CurRate, InvestX, DividendsX, FeesX, Nothing, Invest, Nothing, Nothing, Dividends, Fees, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, CategorySectorID, CategoryCustomID, TICKER, Status, Updated, Link, Docs1, Link2, Taxes, TaxesX, IV, ST, QuoteFactor, Nothing, Div}
            rowQCviewRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowQCviewRow)
            Return rowQCviewRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindById(ByVal Id As Integer) As QCviewRow
            Return CType(Me.Rows.Find(New Object() {Id}),QCviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As QCviewDataTable = CType(MyBase.Clone,QCviewDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New QCviewDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("ID")
            Me.columnItem = MyBase.Columns("Item")
            Me.columnWKN = MyBase.Columns("WKN")
            Me.columnISIN = MyBase.Columns("ISIN")
            Me.columnQuote = MyBase.Columns("Quote")
            Me.columnLast = MyBase.Columns("Last")
            Me.columnLastx = MyBase.Columns("Lastx")
            Me.columnVolume = MyBase.Columns("Volume")
            Me.columnOpen1 = MyBase.Columns("Open1")
            Me.columnClose1 = MyBase.Columns("Close1")
            Me.columnLow = MyBase.Columns("Low")
            Me.columnHigh = MyBase.Columns("High")
            Me.columnW52Low = MyBase.Columns("W52Low")
            Me.columnW52High = MyBase.Columns("W52High")
            Me.columnMin = MyBase.Columns("Min")
            Me.columnMax = MyBase.Columns("Max")
            Me.columnVolatility = MyBase.Columns("Volatility")
            Me.columnSL = MyBase.Columns("SL")
            Me.columnSB = MyBase.Columns("SB")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnAPR = MyBase.Columns("APR")
            Me.columnComments = MyBase.Columns("Comments")
            Me.columnHide = MyBase.Columns("Hide")
            Me.columnExcludeFromExport = MyBase.Columns("ExcludeFromExport")
            Me.columnSkip = MyBase.Columns("Skip")
            Me.columnStockExchange = MyBase.Columns("StockExchange")
            Me.columnServerID = MyBase.Columns("ServerID")
            Me.columnCategoryTypeID = MyBase.Columns("CategoryTypeID")
            Me.columnCategoryRegionID = MyBase.Columns("CategoryRegionID")
            Me.columnDepotID = MyBase.Columns("DepotID")
            Me.columnQuoteDate = MyBase.Columns("QuoteDate")
            Me.columnCurID = MyBase.Columns("CurID")
            Me.columnCurRate = MyBase.Columns("CurRate")
            Me.columnInvestX = MyBase.Columns("InvestX")
            Me.columnDividendsX = MyBase.Columns("DividendsX")
            Me.columnFeesX = MyBase.Columns("FeesX")
            Me.columnPaid = MyBase.Columns("Paid")
            Me.columnInvest = MyBase.Columns("Invest")
            Me.columnValue = MyBase.Columns("Value")
            Me.columnValueX = MyBase.Columns("ValueX")
            Me.columnDividends = MyBase.Columns("Dividends")
            Me.columnFees = MyBase.Columns("Fees")
            Me.columnChangeId = MyBase.Columns("ChangeId")
            Me.columnChange = MyBase.Columns("Change")
            Me.columnGain = MyBase.Columns("Gain")
            Me.columnGainPro = MyBase.Columns("GainPro")
            Me.columnIntraday = MyBase.Columns("Intraday")
            Me.columnIntradayPro = MyBase.Columns("IntradayPro")
            Me.columnPlusminus = MyBase.Columns("Plusminus")
            Me.columnPlusminusPro = MyBase.Columns("PlusminusPro")
            Me.columnCategorySectorID = MyBase.Columns("CategorySectorID")
            Me.columnCategoryCustomID = MyBase.Columns("CategoryCustomID")
            Me.columnTICKER = MyBase.Columns("TICKER")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnLink = MyBase.Columns("Link")
            Me.columnDocs1 = MyBase.Columns("Docs1")
            Me.columnLink2 = MyBase.Columns("Link2")
            Me.columnTaxes = MyBase.Columns("Taxes")
            Me.columnTaxesX = MyBase.Columns("TaxesX")
            Me.columnIV = MyBase.Columns("IV")
            Me.columnST = MyBase.Columns("ST")
            Me.columnQuoteFactor = MyBase.Columns("QuoteFactor")
            Me.columnDivYield = MyBase.Columns("DivYield")
            Me.columnDiv = MyBase.Columns("Div")
        End Sub
        
    End Class
    
End Class
End Namespace
