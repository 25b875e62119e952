Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet

    Private tableDepots As DepotsDataTable

    Private tableHist As HistDataTable

    Private tableItems As ItemsDataTable

    Private tableServers As ServersDataTable

    Private tableTrans As TransDataTable

    Private tableCategoryRegion As CategoryRegionDataTable

    Private tableCategoryType As CategoryTypeDataTable

    Private tableCurrencies As CurrenciesDataTable

    Private tableCategoryCustom As CategoryCustomDataTable

    Private tableCategorySector As CategorySectorDataTable

    Private tableQCview As QCviewDataTable

    Private tableCurHist As CurHistDataTable

    Private tableDocs As DocsDataTable

    Private tableBenchmarks As BenchmarksDataTable

    Private tableNewsTable As NewsTableDataTable

    Private relationFK__Hist__ID__703EA55A As Global.System.Data.DataRelation

    Private relationFK__Items__DepotID__6A85CC04 As Global.System.Data.DataRelation

    Private relationFK__Items__ServerID__6991A7CB As Global.System.Data.DataRelation

    Private relationFK__Trans__ID__6D6238AF As Global.System.Data.DataRelation

    Private relationFK__Items__CategoryR__7E77B618 As Global.System.Data.DataRelation

    Private relationFK__Items__CategoryT__7D8391DF As Global.System.Data.DataRelation

    Private relationFK__Items__CurID__7DB89C09 As Global.System.Data.DataRelation

    Private relationFK__Currencie__Serve__2D87AABC As Global.System.Data.DataRelation

    Private relationFK__Items__CategoryC__68336F3E1 As Global.System.Data.DataRelation

    Private relationFK__Items__CategoryS__673F4B051 As Global.System.Data.DataRelation

    Private relationFK__CurHist__CurID__0662F0A3 As Global.System.Data.DataRelation

    Private relationFK__Docs__ID__10CB707D As Global.System.Data.DataRelation

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Sub InitClass()
        Me.DataSetName = "QCDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/QCDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDepots = New DepotsDataTable()
        MyBase.Tables.Add(Me.tableDepots)
        Me.tableHist = New HistDataTable()
        MyBase.Tables.Add(Me.tableHist)
        Me.tableItems = New ItemsDataTable()
        MyBase.Tables.Add(Me.tableItems)
        Me.tableServers = New ServersDataTable()
        MyBase.Tables.Add(Me.tableServers)
        Me.tableTrans = New TransDataTable(False)
        MyBase.Tables.Add(Me.tableTrans)
        Me.tableCategoryRegion = New CategoryRegionDataTable()
        MyBase.Tables.Add(Me.tableCategoryRegion)
        Me.tableCategoryType = New CategoryTypeDataTable()
        MyBase.Tables.Add(Me.tableCategoryType)
        Me.tableCurrencies = New CurrenciesDataTable()
        MyBase.Tables.Add(Me.tableCurrencies)
        Me.tableCategoryCustom = New CategoryCustomDataTable()
        MyBase.Tables.Add(Me.tableCategoryCustom)
        Me.tableCategorySector = New CategorySectorDataTable()
        MyBase.Tables.Add(Me.tableCategorySector)
        Me.tableQCview = New QCviewDataTable(False)
        MyBase.Tables.Add(Me.tableQCview)
        Me.tableCurHist = New CurHistDataTable()
        MyBase.Tables.Add(Me.tableCurHist)
        Me.tableDocs = New DocsDataTable()
        MyBase.Tables.Add(Me.tableDocs)
        Me.tableBenchmarks = New BenchmarksDataTable()
        MyBase.Tables.Add(Me.tableBenchmarks)
        Me.tableNewsTable = New NewsTableDataTable()
        MyBase.Tables.Add(Me.tableNewsTable)
        Me.relationFK__Hist__ID__703EA55A = New Global.System.Data.DataRelation("FK__Hist__ID__703EA55A", New Global.System.Data.DataColumn() {Me.tableItems.IDColumn}, New Global.System.Data.DataColumn() {Me.tableHist.IDColumn}, False)
        Me.Relations.Add(Me.relationFK__Hist__ID__703EA55A)
        Me.relationFK__Items__DepotID__6A85CC04 = New Global.System.Data.DataRelation("FK__Items__DepotID__6A85CC04", New Global.System.Data.DataColumn() {Me.tableDepots.DepotIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.DepotIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__DepotID__6A85CC04)
        Me.relationFK__Items__ServerID__6991A7CB = New Global.System.Data.DataRelation("FK__Items__ServerID__6991A7CB", New Global.System.Data.DataColumn() {Me.tableServers.ServerIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.ServerIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__ServerID__6991A7CB)
        Me.relationFK__Trans__ID__6D6238AF = New Global.System.Data.DataRelation("FK__Trans__ID__6D6238AF", New Global.System.Data.DataColumn() {Me.tableItems.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTrans.IDColumn}, False)
        Me.Relations.Add(Me.relationFK__Trans__ID__6D6238AF)
        Me.relationFK__Items__CategoryR__7E77B618 = New Global.System.Data.DataRelation("FK__Items__CategoryR__7E77B618", New Global.System.Data.DataColumn() {Me.tableCategoryRegion.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategoryRegionIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__CategoryR__7E77B618)
        Me.relationFK__Items__CategoryT__7D8391DF = New Global.System.Data.DataRelation("FK__Items__CategoryT__7D8391DF", New Global.System.Data.DataColumn() {Me.tableCategoryType.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategoryTypeIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__CategoryT__7D8391DF)
        Me.relationFK__Items__CurID__7DB89C09 = New Global.System.Data.DataRelation("FK__Items__CurID__7DB89C09", New Global.System.Data.DataColumn() {Me.tableCurrencies.CurIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CurIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__CurID__7DB89C09)
        Me.relationFK__Currencie__Serve__2D87AABC = New Global.System.Data.DataRelation("FK__Currencie__Serve__2D87AABC", New Global.System.Data.DataColumn() {Me.tableServers.ServerIDColumn}, New Global.System.Data.DataColumn() {Me.tableCurrencies.ServerIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Currencie__Serve__2D87AABC)
        Me.relationFK__Items__CategoryC__68336F3E1 = New Global.System.Data.DataRelation("FK__Items__CategoryC__68336F3E1", New Global.System.Data.DataColumn() {Me.tableCategoryCustom.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategoryCustomIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__CategoryC__68336F3E1)
        Me.relationFK__Items__CategoryS__673F4B051 = New Global.System.Data.DataRelation("FK__Items__CategoryS__673F4B051", New Global.System.Data.DataColumn() {Me.tableCategorySector.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategorySectorIDColumn}, False)
        Me.Relations.Add(Me.relationFK__Items__CategoryS__673F4B051)
        Me.relationFK__CurHist__CurID__0662F0A3 = New Global.System.Data.DataRelation("FK__CurHist__CurID__0662F0A3", New Global.System.Data.DataColumn() {Me.tableCurrencies.CurIDColumn}, New Global.System.Data.DataColumn() {Me.tableCurHist.CurIDColumn}, False)
        Me.Relations.Add(Me.relationFK__CurHist__CurID__0662F0A3)
        Me.relationFK__Docs__ID__10CB707D = New Global.System.Data.DataRelation("FK__Docs__ID__10CB707D", New Global.System.Data.DataColumn() {Me.tableItems.IDColumn}, New Global.System.Data.DataColumn() {Me.tableDocs.IDColumn}, False)
        Me.Relations.Add(Me.relationFK__Docs__ID__10CB707D)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeDepots() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeHist() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeItems() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeServers() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeTrans() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeCategoryRegion() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeCategoryType() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeCurrencies() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeCategoryCustom() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeCategorySector() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeQCview() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeCurHist() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeDocs() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeBenchmarks() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Function ShouldSerializeNewsTable() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As QCDataSet = New QCDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
    Private Sub InitExpressions()
        Me.Trans.TotalColumn.Expression = "IIF(Fee is null,IIF(Type=3,-Price,Shares*Price),IIF(Type=3,-Price,Shares*Price+Fee+T" & _
            "ax))"
        Me.QCview.PaidColumn.Expression = "IIF(Quantity<>0,InvestX/Quantity,0)"
        Me.QCview.ValueColumn.Expression = "Quote*Quantity*CurRate"
        Me.QCview.ValueXColumn.Expression = "Quote*Quantity"
        Me.QCview.ChangeIdColumn.Expression = "(Quote-Last)*Quantity*CurRate"
        Me.QCview.ChangeColumn.Expression = "(Quote-Lastx)*Quantity*CurRate"
        Me.QCview.GainColumn.Expression = "iif(dividends is null,value-invest,Value-Invest+Dividends)"
        Me.QCview.GainProColumn.Expression = "iif(dividends is null,IIF(Quantity<>0,(Value-Invest)/Invest*100,0),IIF(Quantity<>0,(Va" & _
            "lue-Invest+Dividends)/Invest*100,0))"
        Me.QCview.IntradayColumn.Expression = "Quote-Last"
        Me.QCview.IntradayProColumn.Expression = "IIF(Last<>0,(Quote-Last)/Last*100,0)"
        Me.QCview.PlusminusColumn.Expression = "Quote-Lastx"
        Me.QCview.PlusminusProColumn.Expression = "IIF (Lastx<>0,(Quote-Lastx)/Lastx*100,0)"
        Me.QCview.DivYieldColumn.Expression = "IIF(Div<>0,Div/Quote*100,0)"
    End Sub

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class DepotsDataTable
        Inherits Global.System.Data.TypedTableBase(Of DepotsRow)

        Private columnDepotID As Global.System.Data.DataColumn

        Private columnDepotName As Global.System.Data.DataColumn

        Private columnPos As Global.System.Data.DataColumn

        Private columnColor As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Depots"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DepotIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepotID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property DepotNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDepotName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property PosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPos
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public ReadOnly Property ColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DepotsRow
            Get
                Return CType(Me.Rows(index), DepotsRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event DepotsRowChanging As DepotsRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event DepotsRowChanged As DepotsRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event DepotsRowDeleting As DepotsRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Event DepotsRowDeleted As DepotsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Sub AddDepotsRow(ByVal row As DepotsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overloads Function AddDepotsRow(ByVal DepotName As String, ByVal Pos As Integer, ByVal Color As Integer) As DepotsRow
            Dim rowDepotsRow As DepotsRow = CType(Me.NewRow, DepotsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, DepotName, Pos, Color}
            rowDepotsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDepotsRow)
            Return rowDepotsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function FindByDepotID(ByVal DepotID As Integer) As DepotsRow
            Return CType(Me.Rows.Find(New Object() {DepotID}), DepotsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DepotsDataTable = CType(MyBase.Clone, DepotsDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DepotsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Friend Sub InitVars()
            Me.columnDepotID = MyBase.Columns("DepotID")
            Me.columnDepotName = MyBase.Columns("DepotName")
            Me.columnPos = MyBase.Columns("Pos")
            Me.columnColor = MyBase.Columns("Color")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Private Sub InitClass()
            Me.columnDepotID = New Global.System.Data.DataColumn("DepotID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepotID)
            Me.columnDepotName = New Global.System.Data.DataColumn("DepotName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepotName)
            Me.columnPos = New Global.System.Data.DataColumn("Pos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPos)
            Me.columnColor = New Global.System.Data.DataColumn("Color", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDepotID}, True))
            Me.columnDepotID.AutoIncrement = True
            Me.columnDepotID.AllowDBNull = False
            Me.columnDepotID.ReadOnly = True
            Me.columnDepotID.Unique = True
            Me.columnDepotName.AllowDBNull = False
            Me.columnDepotName.MaxLength = 40
            Me.columnPos.AllowDBNull = False
            Me.columnPos.DefaultValue = CType(0, Integer)
            Me.columnColor.AllowDBNull = False
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Public Function NewDepotsRow() As DepotsRow
            Return CType(Me.NewRow, DepotsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DepotsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DepotsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DepotsRowChangedEvent) Is Nothing) Then
                RaiseEvent DepotsRowChanged(Me, New DepotsRowChangeEvent(CType(e.Row, DepotsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DepotsRowChangingEvent) Is Nothing) Then
                RaiseEvent DepotsRowChanging(Me, New DepotsRowChangeEvent(CType(e.Row, DepotsRow), e.Action))
            End If
        End Sub

    End Class

End Class
End Namespace
