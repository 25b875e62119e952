Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
        Me.InitExpressions
    End Sub

    Public ReadOnly Property Depots() As DepotsDataTable
        Get
            Return Me.tableDepots
        End Get
    End Property

    Public ReadOnly Property Hist() As HistDataTable
        Get
            Return Me.tableHist
        End Get
    End Property

    Public ReadOnly Property Items() As ItemsDataTable
        Get
            Return Me.tableItems
        End Get
    End Property

    Public ReadOnly Property Servers() As ServersDataTable
        Get
            Return Me.tableServers
        End Get
    End Property

    Public ReadOnly Property Trans() As TransDataTable
        Get
            Return Me.tableTrans
        End Get
    End Property

    Public ReadOnly Property CategoryRegion() As CategoryRegionDataTable
        Get
            Return Me.tableCategoryRegion
        End Get
    End Property

    Public ReadOnly Property CategoryType() As CategoryTypeDataTable
        Get
            Return Me.tableCategoryType
        End Get
    End Property

    Public ReadOnly Property Currencies() As CurrenciesDataTable
        Get
            Return Me.tableCurrencies
        End Get
    End Property

    Public ReadOnly Property CategoryCustom() As CategoryCustomDataTable
        Get
            Return Me.tableCategoryCustom
        End Get
    End Property

    Public ReadOnly Property CategorySector() As CategorySectorDataTable
        Get
            Return Me.tableCategorySector
        End Get
    End Property

    Public ReadOnly Property QCview() As QCviewDataTable
        Get
            Return Me.tableQCview
        End Get
    End Property

    Public ReadOnly Property CurHist() As CurHistDataTable
        Get
            Return Me.tableCurHist
        End Get
    End Property

    Public ReadOnly Property Docs() As DocsDataTable
        Get
            Return Me.tableDocs
        End Get
    End Property

    Public ReadOnly Property Benchmarks() As BenchmarksDataTable
        Get
            Return Me.tableBenchmarks
        End Get
    End Property

    Public ReadOnly Property NewsTable() As NewsTableDataTable
        Get
            Return Me.tableNewsTable
        End Get
    End Property

    Friend Sub InitVars()
        Me.tableDepots = CType(MyBase.Tables("Depots"), DepotsDataTable)
        Me.tableHist = CType(MyBase.Tables("Hist"), HistDataTable)
        Me.tableItems = CType(MyBase.Tables("Items"), ItemsDataTable)
        Me.tableServers = CType(MyBase.Tables("Servers"), ServersDataTable)
        Me.tableTrans = CType(MyBase.Tables("Trans"), TransDataTable)
        Me.tableCategoryRegion = CType(MyBase.Tables("CategoryRegion"), CategoryRegionDataTable)
        Me.tableCategoryType = CType(MyBase.Tables("CategoryType"), CategoryTypeDataTable)
        Me.tableCurrencies = CType(MyBase.Tables("Currencies"), CurrenciesDataTable)
        Me.tableCategoryCustom = CType(MyBase.Tables("CategoryCustom"), CategoryCustomDataTable)
        Me.tableCategorySector = CType(MyBase.Tables("CategorySector"), CategorySectorDataTable)
        Me.tableQCview = CType(MyBase.Tables("QCview"), QCviewDataTable)
        Me.tableCurHist = CType(MyBase.Tables("CurHist"), CurHistDataTable)
        Me.tableDocs = CType(MyBase.Tables("Docs"), DocsDataTable)
        Me.tableBenchmarks = CType(MyBase.Tables("Benchmarks"), BenchmarksDataTable)
        Me.tableNewsTable = CType(MyBase.Tables("NewsTable"), NewsTableDataTable)
    End Sub

    Partial Public Class ServersDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "Servers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        Public ReadOnly Property ServerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServerID
            End Get
        End Property
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        Public ReadOnly Property ThousandColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThousand
            End Get
        End Property
        Public ReadOnly Property DecimalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecimal
            End Get
        End Property
        Public ReadOnly Property convColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconv
            End Get
        End Property
        Public ReadOnly Property String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnString1
            End Get
        End Property
        Public ReadOnly Property String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnString2
            End Get
        End Property
        Public ReadOnly Property String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnString3
            End Get
        End Property
        Public ReadOnly Property String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnString4
            End Get
        End Property
        Public ReadOnly Property HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHtml
            End Get
        End Property
        Public ReadOnly Property NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumber
            End Get
        End Property
        Public ReadOnly Property dd_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndd_String1
            End Get
        End Property
        Public ReadOnly Property dd_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndd_String2
            End Get
        End Property
        Public ReadOnly Property dd_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndd_String3
            End Get
        End Property
        Public ReadOnly Property dd_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndd_String4
            End Get
        End Property
        Public ReadOnly Property dd_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndd_Html
            End Get
        End Property
        Public ReadOnly Property dd_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndd_Number
            End Get
        End Property
        Public ReadOnly Property dm_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndm_String1
            End Get
        End Property
        Public ReadOnly Property dm_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndm_String2
            End Get
        End Property
        Public ReadOnly Property dm_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndm_String3
            End Get
        End Property
        Public ReadOnly Property dm_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndm_String4
            End Get
        End Property
        Public ReadOnly Property dm_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndm_Html
            End Get
        End Property
        Public ReadOnly Property dm_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndm_Number
            End Get
        End Property
        Public ReadOnly Property dy_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndy_String1
            End Get
        End Property
        Public ReadOnly Property dy_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndy_String2
            End Get
        End Property
        Public ReadOnly Property dy_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndy_String3
            End Get
        End Property
        Public ReadOnly Property dy_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndy_String4
            End Get
        End Property
        Public ReadOnly Property dy_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndy_Html
            End Get
        End Property
        Public ReadOnly Property dy_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndy_Number
            End Get
        End Property
        Public ReadOnly Property th_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnth_String1
            End Get
        End Property
        Public ReadOnly Property th_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnth_String2
            End Get
        End Property
        Public ReadOnly Property th_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnth_String3
            End Get
        End Property
        Public ReadOnly Property th_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnth_String4
            End Get
        End Property
        Public ReadOnly Property th_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnth_Html
            End Get
        End Property
        Public ReadOnly Property th_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnth_Number
            End Get
        End Property
        Public ReadOnly Property tm_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntm_String1
            End Get
        End Property
        Public ReadOnly Property tm_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntm_String2
            End Get
        End Property
        Public ReadOnly Property tm_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntm_String3
            End Get
        End Property
        Public ReadOnly Property tm_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntm_String4
            End Get
        End Property
        Public ReadOnly Property tm_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntm_Html
            End Get
        End Property
        Public ReadOnly Property tm_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntm_Number
            End Get
        End Property
        Public ReadOnly Property Vol_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVol_String1
            End Get
        End Property
        Public ReadOnly Property Vol_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVol_String2
            End Get
        End Property
        Public ReadOnly Property Vol_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVol_String3
            End Get
        End Property
        Public ReadOnly Property Vol_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVol_String4
            End Get
        End Property
        Public ReadOnly Property Vol_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVol_Html
            End Get
        End Property
        Public ReadOnly Property Vol_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVol_Number
            End Get
        End Property
        Public ReadOnly Property Open_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen_String1
            End Get
        End Property
        Public ReadOnly Property Open_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen_String2
            End Get
        End Property
        Public ReadOnly Property Open_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen_String3
            End Get
        End Property
        Public ReadOnly Property Open_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen_String4
            End Get
        End Property
        Public ReadOnly Property Open_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen_Html
            End Get
        End Property
        Public ReadOnly Property Open_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen_Number
            End Get
        End Property
        Public ReadOnly Property Close_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose_String1
            End Get
        End Property
        Public ReadOnly Property Close_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose_String2
            End Get
        End Property
        Public ReadOnly Property Close_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose_String3
            End Get
        End Property
        Public ReadOnly Property Close_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose_String4
            End Get
        End Property
        Public ReadOnly Property Close_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose_Html
            End Get
        End Property
        Public ReadOnly Property Close_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose_Number
            End Get
        End Property
        Public ReadOnly Property Low_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow_String1
            End Get
        End Property
        Public ReadOnly Property Low_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow_String2
            End Get
        End Property
        Public ReadOnly Property Low_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow_String3
            End Get
        End Property
        Public ReadOnly Property Low_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow_String4
            End Get
        End Property
        Public ReadOnly Property Low_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow_Html
            End Get
        End Property
    End Class

    Partial Public Class HistDataTable
        Inherits Global.System.Data.TypedTableBase(Of HistRow)

        Private columnHistID As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnQuoteDate As Global.System.Data.DataColumn
        Private columnQuote As Global.System.Data.DataColumn
        Private columnVolume As Global.System.Data.DataColumn
        Private columnOpen1 As Global.System.Data.DataColumn
        Private columnClose1 As Global.System.Data.DataColumn
        Private columnLow As Global.System.Data.DataColumn
        Private columnHigh As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Hist"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public ReadOnly Property HistIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHistID
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property QuoteDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuoteDate
            End Get
        End Property

        Public ReadOnly Property QuoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuote
            End Get
        End Property

        Public ReadOnly Property VolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVolume
            End Get
        End Property

        Public ReadOnly Property Open1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOpen1
            End Get
        End Property

        Public ReadOnly Property Close1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClose1
            End Get
        End Property

        Public ReadOnly Property LowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow
            End Get
        End Property

        Public ReadOnly Property HighColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh
            End Get
        End Property

        Private Sub InitClass()
            Me.columnHistID = New Global.System.Data.DataColumn("HistID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHistID)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnQuoteDate = New Global.System.Data.DataColumn("QuoteDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuoteDate)
            Me.columnQuote = New Global.System.Data.DataColumn("Quote", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuote)
            Me.columnVolume = New Global.System.Data.DataColumn("Volume", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVolume)
            Me.columnOpen1 = New Global.System.Data.DataColumn("Open1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen1)
            Me.columnClose1 = New Global.System.Data.DataColumn("Close1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose1)
            Me.columnLow = New Global.System.Data.DataColumn("Low", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow)
            Me.columnHigh = New Global.System.Data.DataColumn("High", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnHistID}, True))
            Me.columnHistID.AutoIncrement = True
            Me.columnHistID.AllowDBNull = False
            Me.columnHistID.ReadOnly = True
            Me.columnHistID.Unique = True
            Me.columnID.AllowDBNull = False
            Me.columnQuoteDate.AllowDBNull = False
            Me.columnQuote.AllowDBNull = False
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HistRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HistRow)
        End Function
    End Class

End Class
End Namespace
