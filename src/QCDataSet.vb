' Defines typed tables inside a dataset for currencies and categories: each table wraps a plain
' DataTable with typed columns, typed row access and typed change events. CurrenciesDataTable
' creates its six columns and constraints in InitClass when built new, and rebinds its column
' fields by name through InitVars after deserialization or Clone. AddCurrenciesRow fills an
' ItemArray in the same column order InitClass uses, taking the server key from an optional parent
' row. Each row-event override lets the base DataTable raise its own event first, then raises the
' typed event only when a handler is attached. GetTypedTableSchema supplies the XML schema type
' used when a table is serialized, and adds the dataset schema to the set unless a byte-identical
' copy is already there.
Option Strict Off
Option Explicit On

Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CategoryTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of CategoryTypeRow)
        
        ''' <summary>
        ''' The base call comes first so the plain RowChanging event fires before the typed one; an
        ''' exception thrown by either handler propagates to the code that changed the row. The cast
        ''' assumes every row in this table is a CategoryTypeRow and throws InvalidCastException
        ''' otherwise.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' CategoryTypeRowChangingEvent is the hidden delegate field behind the event; testing
            ' it for Nothing skips building the event argument object when nobody subscribes.
            If (Not (Me.CategoryTypeRowChangingEvent) Is Nothing) Then
                RaiseEvent CategoryTypeRowChanging(Me, New CategoryTypeRowChangeEvent(CType(e.Row,CategoryTypeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after a row has been marked deleted; handlers receive the same row with the action
        ''' from the base arguments.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CategoryTypeRowDeletedEvent) Is Nothing) Then
                RaiseEvent CategoryTypeRowDeleted(Me, New CategoryTypeRowChangeEvent(CType(e.Row,CategoryTypeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the row is marked deleted, so handlers here can still read the row's current
        ''' values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CategoryTypeRowDeletingEvent) Is Nothing) Then
                RaiseEvent CategoryTypeRowDeleting(Me, New CategoryTypeRowChangeEvent(CType(e.Row,CategoryTypeRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once, unlike Delete, which only marks it;
        ''' a removed row is no longer tracked, so no delete for it reaches a later database update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveCategoryTypeRow(ByVal row As CategoryTypeRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the complex type used for XML serialization: a sequence of any number of XSD
        ''' elements followed by exactly one diffgram element, plus fixed attributes naming the
        ''' dataset namespace and this table's type name. It also makes sure the dataset's own
        ''' schema is in the set, adding it only when no byte-identical schema with the same target
        ''' namespace is already present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A whole dataset is constructed only to read its Namespace and serializable schema,
            ' so every call pays the cost of building all of the dataset's tables.
            Dim ds As QCDataSet = New QCDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded upper limit.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one diffgram element is expected after
            ' the schema elements.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixing the attribute to the dataset's namespace ties the serialized table to the
            ' schema added to the set below.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CategoryTypeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The set may already hold one or more schemas for this target namespace, for example
            ' when another table of the same dataset was serialized first; each is compared with
            ' the dataset schema by its written bytes.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once to s1, and each candidate from the set is
                    ' written to s2 in turn.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each candidate stops bytes of a longer earlier
                        ' candidate from staying at the end and skewing the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal lengths are checked first so a candidate of, say, 2048 bytes
                        ' against a 2050-byte dataset schema is rejected without reading a byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams advance one byte per test; the loop stops once s1 is
                            ' exhausted or a pair of bytes differs, and the check below treats
                            ' reaching the end of s1 as the schemas being equal.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                ' A matching schema is already registered, so the type is returned
                                ' without adding a second copy that would define the same types
                                ' twice in the set.
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit path, including
                    ' the early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the set has no schema for this namespace or none of them matched byte
            ' for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CurrenciesDataTable
        Inherits Global.System.Data.TypedTableBase(Of CurrenciesRow)
        
        ''' <summary>
        ''' These column fields are filled by InitClass for a new table or by InitVars after Clone
        ''' or deserialization; the typed column properties below just return them.
        ''' </summary>
        Private columnCurID As Global.System.Data.DataColumn
        
        Private columnCurrency As Global.System.Data.DataColumn
        
        Private columnAutoUpdate As Global.System.Data.DataColumn
        
        Private columnSymbol As Global.System.Data.DataColumn
        
        Private columnServerID As Global.System.Data.DataColumn
        
        Private columnInverse As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass, and BeginInit/EndInit bracket column and constraint
        ''' creation so the table finishes initialization only after all six columns and the primary
        ''' key exist.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Currencies"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table without creating any columns.
        ''' CaseSensitive, Locale and Namespace are set only where the source table differs from its
        ''' dataset, so otherwise they keep following the dataset; Locale is compared through its
        ''' ToString name. The source table must belong to a DataSet, or reading table.DataSet
        ''' throws NullReferenceException.
        ''' </summary>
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
        
        ''' <summary>
        ''' The base constructor restores columns and rows from the serialized data, so InitVars
        ''' must run afterwards to point the column fields at the restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CurIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AutoUpdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutoUpdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SymbolColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSymbol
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
        Public ReadOnly Property InverseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInverse
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides this property from design-time property grids; the value is the
        ''' live count of rows in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The index is zero-based and goes straight to the row collection, so an index outside 0
        ''' to Count - 1 throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CurrenciesRow
            Get
                Return CType(Me.Rows(index),CurrenciesRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four events are raised from the OnRow overrides further down, each after the
        ''' matching base event.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CurrenciesRowChanging As CurrenciesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CurrenciesRowChanged As CurrenciesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CurrenciesRowDeleting As CurrenciesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CurrenciesRowDeleted As CurrenciesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddCurrenciesRow(ByVal row As CurrenciesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddCurrenciesRow(ByVal Currency As String, ByVal AutoUpdate As Boolean, ByVal Symbol As String, ByVal parentServersRowByFK__Currencie__Serve__2D87AABC As ServersRow, ByVal Inverse As Boolean) As CurrenciesRow
            Dim rowCurrenciesRow As CurrenciesRow = CType(Me.NewRow,CurrenciesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Currency, AutoUpdate, Symbol, Nothing, Inverse}
            If (Not (parentServersRowByFK__Currencie__Serve__2D87AABC) Is Nothing) Then
                columnValuesArray(4) = parentServersRowByFK__Currencie__Serve__2D87AABC(0)
            End If
            rowCurrenciesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCurrenciesRow)
            Return rowCurrenciesRow
        End Function
        
        ''' <summary>
        ''' Rows.Find works because InitClass makes CurID the primary key; it returns Nothing when
        ''' no row has that key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByCurID(ByVal CurID As Integer) As CurrenciesRow
            Return CType(Me.Rows.Find(New Object() {CurID}),CurrenciesRow)
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance; InitVars then rebinds the column
        ''' fields by name so the typed properties refer to the clone's columns rather than the
        ''' original's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CurrenciesDataTable = CType(MyBase.Clone,CurrenciesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this whenever it needs a fresh table, such as in Clone, so copies
        ''' stay CurrenciesDataTable instances.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CurrenciesDataTable()
        End Function
        
        ''' <summary>
        ''' Each lookup is by column name; a name missing from the collection leaves its field
        ''' Nothing, so renaming a column here without renaming it in InitClass breaks the typed
        ''' properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnCurID = MyBase.Columns("CurID")
            Me.columnCurrency = MyBase.Columns("Currency")
            Me.columnAutoUpdate = MyBase.Columns("AutoUpdate")
            Me.columnSymbol = MyBase.Columns("Symbol")
            Me.columnServerID = MyBase.Columns("ServerID")
            Me.columnInverse = MyBase.Columns("Inverse")
        End Sub
        
        ''' <summary>
        ''' The order of Columns.Add sets each column's position, which AddCurrenciesRow's value
        ''' array depends on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnCurID = New Global.System.Data.DataColumn("CurID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurID)
            Me.columnCurrency = New Global.System.Data.DataColumn("Currency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrency)
            Me.columnAutoUpdate = New Global.System.Data.DataColumn("AutoUpdate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoUpdate)
            Me.columnSymbol = New Global.System.Data.DataColumn("Symbol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSymbol)
            Me.columnServerID = New Global.System.Data.DataColumn("ServerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerID)
            Me.columnInverse = New Global.System.Data.DataColumn("Inverse", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInverse)
            ' The last argument marks this constraint as the primary key, which FindByCurID needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCurID}, true))
            ' With the default seed of 0 and step of 1, successive new rows get CurID 0, 1, 2 and
            ' so on; ReadOnly stops the value being changed once the row is in the table.
            Me.columnCurID.AutoIncrement = true
            Me.columnCurID.AllowDBNull = false
            Me.columnCurID.ReadOnly = true
            Me.columnCurID.Unique = true
            Me.columnCurrency.AllowDBNull = false
            ' Currency holds at most 3 characters, so a four-letter value throws on assignment;
            ' ServerID has no AllowDBNull rule and may stay null.
            Me.columnCurrency.MaxLength = 3
            Me.columnAutoUpdate.AllowDBNull = false
            Me.columnSymbol.MaxLength = 16
            Me.columnInverse.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with its auto-increment CurID already assigned; it joins the
        ''' table only through AddCurrenciesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewCurrenciesRow() As CurrenciesRow
            Return CType(Me.NewRow,CurrenciesRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, which is what makes every row of this table a CurrenciesRow
        ''' so the casts elsewhere hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CurrenciesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class the row type to use, for example when it creates arrays of
            ' rows.
            Return GetType(CurrenciesRow)
        End Function
        
        ''' <summary>
        ''' The plain RowChanged event fires first, then the typed event, and only if a handler is
        ''' attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CurrenciesRowChangedEvent) Is Nothing) Then
                RaiseEvent CurrenciesRowChanged(Me, New CurrenciesRowChangeEvent(CType(e.Row,CurrenciesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the change is committed, so a handler that throws here stops the change from
        ''' reaching the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CurrenciesRowChangingEvent) Is Nothing) Then
                RaiseEvent CurrenciesRowChanging(Me, New CurrenciesRowChangeEvent(CType(e.Row,CurrenciesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after the row is marked deleted; the row is passed to handlers unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CurrenciesRowDeletedEvent) Is Nothing) Then
                RaiseEvent CurrenciesRowDeleted(Me, New CurrenciesRowChangeEvent(CType(e.Row,CurrenciesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the row is marked deleted, so handlers can still read its current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CurrenciesRowDeletingEvent) Is Nothing) Then
                RaiseEvent CurrenciesRowDeleting(Me, New CurrenciesRowChangeEvent(CType(e.Row,CurrenciesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row immediately instead of marking it deleted, so no delete for it is left
        ''' to send to a data source.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveCurrenciesRow(ByVal row As CurrenciesRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Works like the category type version above, differing only in the fixed tableTypeName,
        ''' which names this currencies table class for the serializer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As QCDataSet = New QCDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CurrenciesDataTable"
            type.Attributes.Add(attribute2)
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
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CategoryCustomDataTable
        Inherits Global.System.Data.TypedTableBase(Of CategoryCustomRow)
        
        ''' <summary>
        ''' Follows the same construction pattern as the currencies table: the name is set first,
        ''' then InitClass builds the columns between BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CategoryCustom"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
End Namespace
