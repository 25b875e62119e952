Option Strict Off
Option Explicit On

Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ItemsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnItem As Global.System.Data.DataColumn
        
        Private columnWKN As Global.System.Data.DataColumn
        
        Private columnISIN As Global.System.Data.DataColumn
        
        Private columnTICKER As Global.System.Data.DataColumn
        
        Private columnSL As Global.System.Data.DataColumn
        
        Private columnSB As Global.System.Data.DataColumn
        
        Private columnComments As Global.System.Data.DataColumn
        
        Private columnHide As Global.System.Data.DataColumn
        
        Private columnExcludeFromExport As Global.System.Data.DataColumn
        
        Private columnSkip As Global.System.Data.DataColumn
        
        Private columnStockExchange As Global.System.Data.DataColumn
        
        Private columnServerID As Global.System.Data.DataColumn
        
        Private columnCategoryTypeID As Global.System.Data.DataColumn
        
        Private columnCategoryRegionID As Global.System.Data.DataColumn
        
        Private columnDepotID As Global.System.Data.DataColumn
        
        Private columnCurID As Global.System.Data.DataColumn
        
        Private columnCategorySectorID As Global.System.Data.DataColumn
        
        Private columnCategoryCustomID As Global.System.Data.DataColumn
        
        Private columnLink As Global.System.Data.DataColumn
        
        Private columnLink2 As Global.System.Data.DataColumn
        
        Private columnHistSource As Global.System.Data.DataColumn
        
        Private columnIV As Global.System.Data.DataColumn
        
        Private columnST As Global.System.Data.DataColumn
        
        Private columnQuoteFactor As Global.System.Data.DataColumn
        
        Private columnDiv As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Items"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property WKNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWKN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ISINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TICKERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTICKER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComments
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHide
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ExcludeFromExportColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExcludeFromExport
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SkipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property StockExchangeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStockExchange
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ServerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CategoryTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryTypeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CategoryRegionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryRegionID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DepotIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepotID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CurIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CategorySectorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategorySectorID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CategoryCustomIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryCustomID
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
        Public ReadOnly Property Link2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLink2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HistSourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHistSource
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ItemsRow
            Get
                Return CType(Me.Rows(index),ItemsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ItemsRowChanging As ItemsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ItemsRowChanged As ItemsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ItemsRowDeleting As ItemsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ItemsRowDeleted As ItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddItemsRow(ByVal row As ItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddItemsRow( _
                    ByVal Item As String,  _
                    ByVal WKN As String,  _
                    ByVal ISIN As String,  _
                    ByVal TICKER As String,  _
                    ByVal SL As Double,  _
                    ByVal SB As Double,  _
                    ByVal Comments As String,  _
                    ByVal Hide As Boolean,  _
                    ByVal ExcludeFromExport As Boolean,  _
                    ByVal Skip As Boolean,  _
                    ByVal StockExchange As Integer,  _
                    ByVal parentServersRowByFK__Items__ServerID__6991A7CB As ServersRow,  _
                    ByVal parentCategoryTypeRowByFK__Items__CategoryT__7D8391DF As CategoryTypeRow,  _
                    ByVal parentCategoryRegionRowByFK__Items__CategoryR__7E77B618 As CategoryRegionRow,  _
                    ByVal parentDepotsRowByFK__Items__DepotID__6A85CC04 As DepotsRow,  _
                    ByVal parentCurrenciesRowByFK__Items__CurID__7DB89C09 As CurrenciesRow,  _
                    ByVal parentCategorySectorRowByFK__Items__CategoryS__673F4B051 As CategorySectorRow,  _
                    ByVal parentCategoryCustomRowByFK__Items__CategoryC__68336F3E1 As CategoryCustomRow,  _
                    ByVal Link As String,  _
                    ByVal Link2 As String,  _
                    ByVal HistSource As Integer,  _
                    ByVal IV As Double,  _
                    ByVal ST As Double,  _
                    ByVal QuoteFactor As Double,  _
                    ByVal Div As Double) As ItemsRow
            Dim rowItemsRow As ItemsRow = CType(Me.NewRow,ItemsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Item, WKN, ISIN, TICKER, SL, SB, Comments, Hide, ExcludeFromExport, Skip, StockExchange, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Link, Link2, HistSource, IV, ST, QuoteFactor, Div}
            If (Not (parentServersRowByFK__Items__ServerID__6991A7CB) Is Nothing) Then
                columnValuesArray(12) = parentServersRowByFK__Items__ServerID__6991A7CB(0)
            End If
            If (Not (parentCategoryTypeRowByFK__Items__CategoryT__7D8391DF) Is Nothing) Then
                columnValuesArray(13) = parentCategoryTypeRowByFK__Items__CategoryT__7D8391DF(0)
            End If
            If (Not (parentCategoryRegionRowByFK__Items__CategoryR__7E77B618) Is Nothing) Then
                columnValuesArray(14) = parentCategoryRegionRowByFK__Items__CategoryR__7E77B618(0)
            End If
            If (Not (parentDepotsRowByFK__Items__DepotID__6A85CC04) Is Nothing) Then
                columnValuesArray(15) = parentDepotsRowByFK__Items__DepotID__6A85CC04(0)
            End If
            If (Not (parentCurrenciesRowByFK__Items__CurID__7DB89C09) Is Nothing) Then
                columnValuesArray(16) = parentCurrenciesRowByFK__Items__CurID__7DB89C09(0)
            End If
            If (Not (parentCategorySectorRowByFK__Items__CategoryS__673F4B051) Is Nothing) Then
                columnValuesArray(17) = parentCategorySectorRowByFK__Items__CategoryS__673F4B051(0)
            End If
            If (Not (parentCategoryCustomRowByFK__Items__CategoryC__68336F3E1) Is Nothing) Then
                columnValuesArray(18) = parentCategoryCustomRowByFK__Items__CategoryC__68336F3E1(0)
            End If
            rowItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowItemsRow)
            Return rowItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As ItemsRow
            Return CType(Me.Rows.Find(New Object() {ID}),ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ItemsDataTable = CType(MyBase.Clone,ItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnItem = MyBase.Columns("Item")
            Me.columnWKN = MyBase.Columns("WKN")
            Me.columnISIN = MyBase.Columns("ISIN")
            Me.columnTICKER = MyBase.Columns("TICKER")
            Me.columnSL = MyBase.Columns("SL")
            Me.columnSB = MyBase.Columns("SB")
            Me.columnComments = MyBase.Columns("Comments")
            Me.columnHide = MyBase.Columns("Hide")
            Me.columnExcludeFromExport = MyBase.Columns("ExcludeFromExport")
            Me.columnSkip = MyBase.Columns("Skip")
            Me.columnStockExchange = MyBase.Columns("StockExchange")
            Me.columnServerID = MyBase.Columns("ServerID")
            Me.columnCategoryTypeID = MyBase.Columns("CategoryTypeID")
            Me.columnCategoryRegionID = MyBase.Columns("CategoryRegionID")
            Me.columnDepotID = MyBase.Columns("DepotID")
            Me.columnCurID = MyBase.Columns("CurID")
            Me.columnCategorySectorID = MyBase.Columns("CategorySectorID")
            Me.columnCategoryCustomID = MyBase.Columns("CategoryCustomID")
            Me.columnLink = MyBase.Columns("Link")
            Me.columnLink2 = MyBase.Columns("Link2")
            Me.columnHistSource = MyBase.Columns("HistSource")
            Me.columnIV = MyBase.Columns("IV")
            Me.columnST = MyBase.Columns("ST")
            Me.columnQuoteFactor = MyBase.Columns("QuoteFactor")
            Me.columnDiv = MyBase.Columns("Div")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnItem = New Global.System.Data.DataColumn("Item", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Item")
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ItemColumn")
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnItem")
            Me.columnItem.ExtendedProperties.Add("Generator_UserColumnName", "Item")
            MyBase.Columns.Add(Me.columnItem)
            Me.columnWKN = New Global.System.Data.DataColumn("WKN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWKN)
            Me.columnISIN = New Global.System.Data.DataColumn("ISIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISIN)
            Me.columnTICKER = New Global.System.Data.DataColumn("TICKER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTICKER)
            Me.columnSL = New Global.System.Data.DataColumn("SL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSL)
            Me.columnSB = New Global.System.Data.DataColumn("SB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSB)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            Me.columnHide = New Global.System.Data.DataColumn("Hide", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHide)
            Me.columnExcludeFromExport = New Global.System.Data.DataColumn("ExcludeFromExport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExcludeFromExport)
            Me.columnSkip = New Global.System.Data.DataColumn("Skip", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSkip)
            Me.columnStockExchange = New Global.System.Data.DataColumn("StockExchange", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStockExchange)
            Me.columnServerID = New Global.System.Data.DataColumn("ServerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerID)
            Me.columnCategoryTypeID = New Global.System.Data.DataColumn("CategoryTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryTypeID)
            Me.columnCategoryRegionID = New Global.System.Data.DataColumn("CategoryRegionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryRegionID)
            Me.columnDepotID = New Global.System.Data.DataColumn("DepotID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepotID)
            Me.columnCurID = New Global.System.Data.DataColumn("CurID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurID)
            Me.columnCategorySectorID = New Global.System.Data.DataColumn("CategorySectorID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorySectorID)
            Me.columnCategoryCustomID = New Global.System.Data.DataColumn("CategoryCustomID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryCustomID)
            Me.columnLink = New Global.System.Data.DataColumn("Link", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLink)
            Me.columnLink2 = New Global.System.Data.DataColumn("Link2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLink2)
            Me.columnHistSource = New Global.System.Data.DataColumn("HistSource", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHistSource)
            Me.columnIV = New Global.System.Data.DataColumn("IV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIV)
            Me.columnST = New Global.System.Data.DataColumn("ST", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnST)
            Me.columnQuoteFactor = New Global.System.Data.DataColumn("QuoteFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuoteFactor)
            Me.columnDiv = New Global.System.Data.DataColumn("Div", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiv)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnItem.AllowDBNull = false
            Me.columnItem.DefaultValue = CType("",String)
            Me.columnItem.MaxLength = 64
            Me.columnWKN.AllowDBNull = false
            Me.columnWKN.DefaultValue = CType("",String)
            Me.columnWKN.MaxLength = 16
            Me.columnISIN.AllowDBNull = false
            Me.columnISIN.DefaultValue = CType("",String)
            Me.columnISIN.MaxLength = 16
            Me.columnTICKER.AllowDBNull = false
            Me.columnTICKER.DefaultValue = CType("",String)
            Me.columnTICKER.MaxLength = 32
            Me.columnComments.AllowDBNull = false
            Me.columnComments.DefaultValue = CType("",String)
            Me.columnHide.AllowDBNull = false
            Me.columnHide.DefaultValue = CType(false,Boolean)
            Me.columnExcludeFromExport.AllowDBNull = false
            Me.columnExcludeFromExport.DefaultValue = CType(false,Boolean)
            Me.columnSkip.AllowDBNull = false
            Me.columnSkip.DefaultValue = CType(false,Boolean)
            Me.columnStockExchange.AllowDBNull = false
            Me.columnStockExchange.DefaultValue = CType(-1,Integer)
            Me.columnLink.AllowDBNull = false
            Me.columnLink.DefaultValue = CType("",String)
            Me.columnLink.MaxLength = 2147483647
            Me.columnLink2.AllowDBNull = false
            Me.columnLink2.MaxLength = 2147483647
            Me.columnHistSource.AllowDBNull = false
            Me.columnHistSource.DefaultValue = CType(0,Integer)
            Me.columnQuoteFactor.AllowDBNull = false
            Me.columnQuoteFactor.DefaultValue = CType(1,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewItemsRow() As ItemsRow
            Return CType(Me.NewRow,ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent ItemsRowChanged(Me, New ItemsRowChangeEvent(CType(e.Row,ItemsRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
End Namespace
