Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class QCviewDataTable
        Inherits Global.System.Data.TypedTableBase(Of QCviewRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.columnId.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Id")
            Me.columnId.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "IdColumn")
            Me.columnId.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnId")
            Me.columnId.ExtendedProperties.Add("Generator_UserColumnName", "ID")
            Me.Columns.Add(Me.columnId)
            Me.columnItem = New Global.System.Data.DataColumn("Item", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Item")
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ItemColumn")
            Me.columnItem.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnItem")
            Me.columnItem.ExtendedProperties.Add("Generator_UserColumnName", "Item")
            Me.Columns.Add(Me.columnItem)
            Me.columnWKN = New Global.System.Data.DataColumn("WKN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnWKN)
            Me.columnISIN = New Global.System.Data.DataColumn("ISIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnISIN)
            Me.columnQuote = New Global.System.Data.DataColumn("Quote", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnQuote)
            Me.columnLast = New Global.System.Data.DataColumn("Last", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLast)
            Me.columnLastx = New Global.System.Data.DataColumn("Lastx", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLastx)
            Me.columnVolume = New Global.System.Data.DataColumn("Volume", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVolume)
            Me.columnOpen1 = New Global.System.Data.DataColumn("Open1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnOpen1)
            Me.columnClose1 = New Global.System.Data.DataColumn("Close1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnClose1)
            Me.columnLow = New Global.System.Data.DataColumn("Low", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLow)
            Me.columnHigh = New Global.System.Data.DataColumn("High", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnHigh)
            Me.columnW52Low = New Global.System.Data.DataColumn("W52Low", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnW52Low)
            Me.columnW52High = New Global.System.Data.DataColumn("W52High", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnW52High)
            Me.columnMin = New Global.System.Data.DataColumn("Min", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMin)
            Me.columnMax = New Global.System.Data.DataColumn("Max", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMax)
            Me.columnVolatility = New Global.System.Data.DataColumn("Volatility", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVolatility)
            Me.columnSL = New Global.System.Data.DataColumn("SL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSL)
            Me.columnSB = New Global.System.Data.DataColumn("SB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSB)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnQuantity)
            Me.columnAPR = New Global.System.Data.DataColumn("APR", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAPR)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnComments)
            Me.columnHide = New Global.System.Data.DataColumn("Hide", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnHide)
            Me.columnExcludeFromExport = New Global.System.Data.DataColumn("ExcludeFromExport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnExcludeFromExport)
            Me.columnSkip = New Global.System.Data.DataColumn("Skip", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSkip)
            Me.columnStockExchange = New Global.System.Data.DataColumn("StockExchange", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnStockExchange)
            Me.columnServerID = New Global.System.Data.DataColumn("ServerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnServerID)
            Me.columnCategoryTypeID = New Global.System.Data.DataColumn("CategoryTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCategoryTypeID)
            Me.columnCategoryRegionID = New Global.System.Data.DataColumn("CategoryRegionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCategoryRegionID)
            Me.columnDepotID = New Global.System.Data.DataColumn("DepotID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDepotID)
            Me.columnQuoteDate = New Global.System.Data.DataColumn("QuoteDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnQuoteDate)
            Me.columnCurID = New Global.System.Data.DataColumn("CurID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCurID)
            Me.columnCurRate = New Global.System.Data.DataColumn("CurRate", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCurRate)
            Me.columnInvestX = New Global.System.Data.DataColumn("InvestX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInvestX)
            Me.columnDividendsX = New Global.System.Data.DataColumn("DividendsX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDividendsX)
            Me.columnFeesX = New Global.System.Data.DataColumn("FeesX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFeesX)
            Me.columnPaid = New Global.System.Data.DataColumn("Paid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPaid)
            Me.columnInvest = New Global.System.Data.DataColumn("Invest", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInvest)
            Me.columnValue = New Global.System.Data.DataColumn("Value", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnValue)
            Me.columnValueX = New Global.System.Data.DataColumn("ValueX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnValueX)
            Me.columnDividends = New Global.System.Data.DataColumn("Dividends", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDividends)
            Me.columnFees = New Global.System.Data.DataColumn("Fees", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnFees)
            Me.columnChangeId = New Global.System.Data.DataColumn("ChangeId", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnChangeId)
            Me.columnChange = New Global.System.Data.DataColumn("Change", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnChange)
            Me.columnGain = New Global.System.Data.DataColumn("Gain", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnGain)
            Me.columnGainPro = New Global.System.Data.DataColumn("GainPro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnGainPro)
            Me.columnIntraday = New Global.System.Data.DataColumn("Intraday", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnIntraday)
            Me.columnIntradayPro = New Global.System.Data.DataColumn("IntradayPro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnIntradayPro)
            Me.columnPlusminus = New Global.System.Data.DataColumn("Plusminus", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPlusminus)
            Me.columnPlusminusPro = New Global.System.Data.DataColumn("PlusminusPro", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPlusminusPro)
            Me.columnCategorySectorID = New Global.System.Data.DataColumn("CategorySectorID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCategorySectorID)
            Me.columnCategoryCustomID = New Global.System.Data.DataColumn("CategoryCustomID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCategoryCustomID)
            Me.columnTICKER = New Global.System.Data.DataColumn("TICKER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTICKER)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnStatus)
            Me.columnUpdated = New Global.System.Data.DataColumn("Updated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUpdated)
            Me.columnLink = New Global.System.Data.DataColumn("Link", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLink)
            Me.columnDocs1 = New Global.System.Data.DataColumn("Docs1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDocs1)
            Me.columnLink2 = New Global.System.Data.DataColumn("Link2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnLink2)
            Me.columnTaxes = New Global.System.Data.DataColumn("Taxes", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTaxes)
            Me.columnTaxesX = New Global.System.Data.DataColumn("TaxesX", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnTaxesX)
            Me.columnIV = New Global.System.Data.DataColumn("IV", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnIV)
            Me.columnST = New Global.System.Data.DataColumn("ST", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnST)
            Me.columnQuoteFactor = New Global.System.Data.DataColumn("QuoteFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnQuoteFactor)
            Me.columnDivYield = New Global.System.Data.DataColumn("DivYield", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDivYield)
            Me.columnDiv = New Global.System.Data.DataColumn("Div", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDiv)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnId}, true))
            Me.columnId.AllowDBNull = false
            Me.columnId.Unique = true
            Me.columnId.Caption = "Id"
            Me.columnItem.AllowDBNull = false
            Me.columnItem.MaxLength = 64
            Me.columnWKN.AllowDBNull = false
            Me.columnWKN.MaxLength = 16
            Me.columnISIN.AllowDBNull = false
            Me.columnISIN.MaxLength = 16
            Me.columnComments.AllowDBNull = false
            Me.columnComments.MaxLength = 2147483647
            Me.columnHide.AllowDBNull = false
            Me.columnExcludeFromExport.AllowDBNull = false
            Me.columnSkip.AllowDBNull = false
            Me.columnStockExchange.AllowDBNull = false
            Me.columnPaid.ReadOnly = true
            Me.columnValue.ReadOnly = true
            Me.columnValueX.ReadOnly = true
            Me.columnChangeId.ReadOnly = true
            Me.columnChange.ReadOnly = true
            Me.columnGain.ReadOnly = true
            Me.columnGainPro.ReadOnly = true
            Me.columnIntraday.ReadOnly = true
            Me.columnIntradayPro.ReadOnly = true
            Me.columnPlusminus.ReadOnly = true
            Me.columnPlusminusPro.ReadOnly = true
            Me.columnTICKER.AllowDBNull = false
            Me.columnTICKER.MaxLength = 32
            Me.columnLink.AllowDBNull = false
            Me.columnLink.DefaultValue = CType("",String)
            Me.columnLink.MaxLength = 2147483647
            Me.columnLink2.AllowDBNull = false
            Me.columnLink2.MaxLength = 2147483647
            Me.columnQuoteFactor.AllowDBNull = false
            Me.columnQuoteFactor.DefaultValue = CType(1,Double)
            Me.columnDivYield.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewQCviewRow() As QCviewRow
            Return CType(Me.NewRow,QCviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New QCviewRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(QCviewRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitExpressions()
            Me.PaidColumn.Expression = "IIF(Quantity<>0,InvestX/Quantity,0)"
            Me.ValueColumn.Expression = "Quote*Quantity*CurRate"
            Me.ValueXColumn.Expression = "Quote*Quantity"
            Me.ChangeIdColumn.Expression = "(Quote-Last)*Quantity*CurRate"
            Me.ChangeColumn.Expression = "(Quote-Lastx)*Quantity*CurRate"
            Me.GainColumn.Expression = "iif(dividends is null,value-invest,Value-Invest+Dividends)"
            Me.GainProColumn.Expression = "iif(dividends is null,IIF(Quantity<>0,(Value-Invest)/Invest*100,0),IIF(Quantity<>0,(Va"& _ 
                "lue-Invest+Dividends)/Invest*100,0))"
            Me.IntradayColumn.Expression = "Quote-Last"
            Me.IntradayProColumn.Expression = "IIF(Last<>0,(Quote-Last)/Last*100,0)"
            Me.PlusminusColumn.Expression = "Quote-Lastx"
            Me.PlusminusProColumn.Expression = "IIF (Lastx<>0,(Quote-Lastx)/Lastx*100,0)"
            Me.DivYieldColumn.Expression = "IIF(Div<>0,Div/Quote*100,0)"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.QCviewRowChangedEvent) Is Nothing) Then
                RaiseEvent QCviewRowChanged(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.QCviewRowChangingEvent) Is Nothing) Then
                RaiseEvent QCviewRowChanging(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.QCviewRowDeletedEvent) Is Nothing) Then
                RaiseEvent QCviewRowDeleted(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.QCviewRowDeletingEvent) Is Nothing) Then
                RaiseEvent QCviewRowDeleting(Me, New QCviewRowChangeEvent(CType(e.Row,QCviewRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveQCviewRow(ByVal row As QCviewRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "QCviewDataTable"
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
    Partial Public Class CurHistDataTable
        Inherits Global.System.Data.TypedTableBase(Of CurHistRow)
        
        Private columnCurHistID As Global.System.Data.DataColumn
        
        Private columnCurID As Global.System.Data.DataColumn
        
        Private columnQuoteDate As Global.System.Data.DataColumn
        
        Private columnQuote As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CurHist"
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
        Public ReadOnly Property CurHistIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurHistID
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
        Public ReadOnly Property QuoteDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuoteDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property QuoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuote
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CurHistRow
            Get
                Return CType(Me.Rows(index),CurHistRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CurHistRowChanging As CurHistRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event CurHistRowChanged As CurHistRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
