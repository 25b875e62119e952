Option Strict Off
Option Explicit On

Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ServersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ServersRow)
        
        Private columnServerID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnComment As Global.System.Data.DataColumn
        
        Private columnThousand As Global.System.Data.DataColumn
        
        Private columnDecimal As Global.System.Data.DataColumn
        
        Private columnconv As Global.System.Data.DataColumn
        
        Private columnString1 As Global.System.Data.DataColumn
        
        Private columnString2 As Global.System.Data.DataColumn
        
        Private columnString3 As Global.System.Data.DataColumn
        
        Private columnString4 As Global.System.Data.DataColumn
        
        Private columnHtml As Global.System.Data.DataColumn
        
        Private columnNumber As Global.System.Data.DataColumn
        
        Private columndd_String1 As Global.System.Data.DataColumn
        
        Private columndd_String2 As Global.System.Data.DataColumn
        
        Private columndd_String3 As Global.System.Data.DataColumn
        
        Private columndd_String4 As Global.System.Data.DataColumn
        
        Private columndd_Html As Global.System.Data.DataColumn
        
        Private columndd_Number As Global.System.Data.DataColumn
        
        Private columndm_String1 As Global.System.Data.DataColumn
        
        Private columndm_String2 As Global.System.Data.DataColumn
        
        Private columndm_String3 As Global.System.Data.DataColumn
        
        Private columndm_String4 As Global.System.Data.DataColumn
        
        Private columndm_Html As Global.System.Data.DataColumn
        
        Private columndm_Number As Global.System.Data.DataColumn
        
        Private columndy_String1 As Global.System.Data.DataColumn
        
        Private columndy_String2 As Global.System.Data.DataColumn
        
        Private columndy_String3 As Global.System.Data.DataColumn
        
        Private columndy_String4 As Global.System.Data.DataColumn
        
        Private columndy_Html As Global.System.Data.DataColumn
        
        Private columndy_Number As Global.System.Data.DataColumn
        
        Private columnth_String1 As Global.System.Data.DataColumn
        
        Private columnth_String2 As Global.System.Data.DataColumn
        
        Private columnth_String3 As Global.System.Data.DataColumn
        
        Private columnth_String4 As Global.System.Data.DataColumn
        
        Private columnth_Html As Global.System.Data.DataColumn
        
        Private columnth_Number As Global.System.Data.DataColumn
        
        Private columntm_String1 As Global.System.Data.DataColumn
        
        Private columntm_String2 As Global.System.Data.DataColumn
        
        Private columntm_String3 As Global.System.Data.DataColumn
        
        Private columntm_String4 As Global.System.Data.DataColumn
        
        Private columntm_Html As Global.System.Data.DataColumn
        
        Private columntm_Number As Global.System.Data.DataColumn
        
        Private columnVol_String1 As Global.System.Data.DataColumn
        
        Private columnVol_String2 As Global.System.Data.DataColumn
        
        Private columnVol_String3 As Global.System.Data.DataColumn
        
        Private columnVol_String4 As Global.System.Data.DataColumn
        
        Private columnVol_Html As Global.System.Data.DataColumn
        
        Private columnVol_Number As Global.System.Data.DataColumn
        
        Private columnOpen_String1 As Global.System.Data.DataColumn
        
        Private columnOpen_String2 As Global.System.Data.DataColumn
        
        Private columnOpen_String3 As Global.System.Data.DataColumn
        
        Private columnOpen_String4 As Global.System.Data.DataColumn
        
        Private columnOpen_Html As Global.System.Data.DataColumn
        
        Private columnOpen_Number As Global.System.Data.DataColumn
        
        Private columnClose_String1 As Global.System.Data.DataColumn
        
        Private columnClose_String2 As Global.System.Data.DataColumn
        
        Private columnClose_String3 As Global.System.Data.DataColumn
        
        Private columnClose_String4 As Global.System.Data.DataColumn
        
        Private columnClose_Html As Global.System.Data.DataColumn
        
        Private columnClose_Number As Global.System.Data.DataColumn
        
        Private columnLow_String1 As Global.System.Data.DataColumn
        
        Private columnLow_String2 As Global.System.Data.DataColumn
        
        Private columnLow_String3 As Global.System.Data.DataColumn
        
        Private columnLow_String4 As Global.System.Data.DataColumn
        
        Private columnLow_Html As Global.System.Data.DataColumn
        
        Private columnLow_Number As Global.System.Data.DataColumn
        
        Private columnHigh_String1 As Global.System.Data.DataColumn
        
        Private columnHigh_String2 As Global.System.Data.DataColumn
        
        Private columnHigh_String3 As Global.System.Data.DataColumn
        
        Private columnHigh_String4 As Global.System.Data.DataColumn
        
        Private columnHigh_Html As Global.System.Data.DataColumn
        
        Private columnHigh_Number As Global.System.Data.DataColumn
        
        Private columnZID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Low_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLow_Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property High_String1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh_String1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property High_String2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh_String2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property High_String3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh_String3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property High_String4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh_String4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property High_HtmlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh_Html
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property High_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHigh_Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ZIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ServersRow
            Get
                Return CType(Me.Rows(index),ServersRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ServersRowChanging As ServersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ServersRowChanged As ServersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ServersRowDeleting As ServersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event ServersRowDeleted As ServersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddServersRow(ByVal row As ServersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddServersRow( _
                    ByVal Name As String,  _
                    ByVal URL As String,  _
                    ByVal Comment As String,  _
                    ByVal Thousand As String,  _
                    ByVal _Decimal As String,  _
                    ByVal conv As Boolean,  _
                    ByVal String1 As String,  _
                    ByVal String2 As String,  _
                    ByVal String3 As String,  _
                    ByVal String4 As String,  _
                    ByVal Html As Integer,  _
                    ByVal Number As Integer,  _
                    ByVal dd_String1 As String,  _
                    ByVal dd_String2 As String,  _
                    ByVal dd_String3 As String,  _
                    ByVal dd_String4 As String,  _
                    ByVal dd_Html As Integer,  _
                    ByVal dd_Number As Integer,  _
                    ByVal dm_String1 As String,  _
                    ByVal dm_String2 As String,  _
                    ByVal dm_String3 As String,  _
                    ByVal dm_String4 As String,  _
                    ByVal dm_Html As Integer,  _
                    ByVal dm_Number As Integer,  _
                    ByVal dy_String1 As String,  _
                    ByVal dy_String2 As String,  _
                    ByVal dy_String3 As String,  _
                    ByVal dy_String4 As String,  _
                    ByVal dy_Html As Integer,  _
                    ByVal dy_Number As Integer,  _
                    ByVal th_String1 As String,  _
                    ByVal th_String2 As String,  _
                    ByVal th_String3 As String,  _
                    ByVal th_String4 As String,  _
                    ByVal th_Html As Integer,  _
                    ByVal th_Number As Integer,  _
                    ByVal tm_String1 As String,  _
                    ByVal tm_String2 As String,  _
                    ByVal tm_String3 As String,  _
                    ByVal tm_String4 As String,  _
                    ByVal tm_Html As Integer,  _
                    ByVal tm_Number As Integer,  _
                    ByVal Vol_String1 As String,  _
                    ByVal Vol_String2 As String,  _
                    ByVal Vol_String3 As String,  _
                    ByVal Vol_String4 As String,  _
                    ByVal Vol_Html As Integer,  _
                    ByVal Vol_Number As Integer,  _
                    ByVal Open_String1 As String,  _
                    ByVal Open_String2 As String,  _
                    ByVal Open_String3 As String,  _
                    ByVal Open_String4 As String,  _
                    ByVal Open_Html As Integer,  _
                    ByVal Open_Number As Integer,  _
                    ByVal Close_String1 As String,  _
                    ByVal Close_String2 As String,  _
                    ByVal Close_String3 As String,  _
                    ByVal Close_String4 As String,  _
                    ByVal Close_Html As Integer,  _
                    ByVal Close_Number As Integer,  _
                    ByVal Low_String1 As String,  _
                    ByVal Low_String2 As String,  _
                    ByVal Low_String3 As String,  _
                    ByVal Low_String4 As String,  _
                    ByVal Low_Html As Integer,  _
                    ByVal Low_Number As Integer,  _
                    ByVal High_String1 As String,  _
                    ByVal High_String2 As String,  _
                    ByVal High_String3 As String,  _
                    ByVal High_String4 As String,  _
                    ByVal High_Html As Integer,  _
                    ByVal High_Number As Integer,  _
                    ByVal ZID As Integer) As ServersRow
            Dim rowServersRow As ServersRow = CType(Me.NewRow,ServersRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, URL, Comment, Thousand, _Decimal, conv, String1, String2, String3, String4, Html, Number, dd_String1, dd_String2, dd_String3, dd_String4, dd_Html, dd_Number, dm_String1, dm_String2, dm_String3, dm_String4, dm_Html, dm_Number, dy_String1, dy_String2, dy_String3, dy_String4, dy_Html, dy_Number, th_String1, th_String2, th_String3, th_String4, th_Html, th_Number, tm_String1, tm_String2, tm_String3, tm_String4, tm_Html, tm_Number, Vol_String1, Vol_String2, Vol_String3, Vol_String4, Vol_Html, Vol_Number, Open_String1, Open_String2, Open_String3, Open_String4, Open_Html, Open_Number, Close_String1, Close_String2, Close_String3, Close_String4, Close_Html, Close_Number, Low_String1, Low_String2, Low_String3, Low_String4, Low_Html, Low_Number, High_String1, High_String2, High_String3, High_String4, High_Html, High_Number, ZID}
            rowServersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServersRow)
            Return rowServersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByServerID(ByVal ServerID As Integer) As ServersRow
            Return CType(Me.Rows.Find(New Object() {ServerID}),ServersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ServersDataTable = CType(MyBase.Clone,ServersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ServersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnServerID = MyBase.Columns("ServerID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnThousand = MyBase.Columns("Thousand")
            Me.columnDecimal = MyBase.Columns("Decimal")
            Me.columnconv = MyBase.Columns("conv")
            Me.columnString1 = MyBase.Columns("String1")
            Me.columnString2 = MyBase.Columns("String2")
            Me.columnString3 = MyBase.Columns("String3")
            Me.columnString4 = MyBase.Columns("String4")
            Me.columnHtml = MyBase.Columns("Html")
            Me.columnNumber = MyBase.Columns("Number")
            Me.columndd_String1 = MyBase.Columns("dd_String1")
            Me.columndd_String2 = MyBase.Columns("dd_String2")
            Me.columndd_String3 = MyBase.Columns("dd_String3")
            Me.columndd_String4 = MyBase.Columns("dd_String4")
            Me.columndd_Html = MyBase.Columns("dd_Html")
            Me.columndd_Number = MyBase.Columns("dd_Number")
            Me.columndm_String1 = MyBase.Columns("dm_String1")
            Me.columndm_String2 = MyBase.Columns("dm_String2")
            Me.columndm_String3 = MyBase.Columns("dm_String3")
            Me.columndm_String4 = MyBase.Columns("dm_String4")
            Me.columndm_Html = MyBase.Columns("dm_Html")
            Me.columndm_Number = MyBase.Columns("dm_Number")
            Me.columndy_String1 = MyBase.Columns("dy_String1")
            Me.columndy_String2 = MyBase.Columns("dy_String2")
            Me.columndy_String3 = MyBase.Columns("dy_String3")
            Me.columndy_String4 = MyBase.Columns("dy_String4")
            Me.columndy_Html = MyBase.Columns("dy_Html")
            Me.columndy_Number = MyBase.Columns("dy_Number")
            Me.columnth_String1 = MyBase.Columns("th_String1")
            Me.columnth_String2 = MyBase.Columns("th_String2")
            Me.columnth_String3 = MyBase.Columns("th_String3")
            Me.columnth_String4 = MyBase.Columns("th_String4")
            Me.columnth_Html = MyBase.Columns("th_Html")
            Me.columnth_Number = MyBase.Columns("th_Number")
            Me.columntm_String1 = MyBase.Columns("tm_String1")
            Me.columntm_String2 = MyBase.Columns("tm_String2")
            Me.columntm_String3 = MyBase.Columns("tm_String3")
            Me.columntm_String4 = MyBase.Columns("tm_String4")
            Me.columntm_Html = MyBase.Columns("tm_Html")
            Me.columntm_Number = MyBase.Columns("tm_Number")
            Me.columnVol_String1 = MyBase.Columns("Vol_String1")
            Me.columnVol_String2 = MyBase.Columns("Vol_String2")
            Me.columnVol_String3 = MyBase.Columns("Vol_String3")
            Me.columnVol_String4 = MyBase.Columns("Vol_String4")
            Me.columnVol_Html = MyBase.Columns("Vol_Html")
            Me.columnVol_Number = MyBase.Columns("Vol_Number")
            Me.columnOpen_String1 = MyBase.Columns("Open_String1")
            Me.columnOpen_String2 = MyBase.Columns("Open_String2")
            Me.columnOpen_String3 = MyBase.Columns("Open_String3")
            Me.columnOpen_String4 = MyBase.Columns("Open_String4")
            Me.columnOpen_Html = MyBase.Columns("Open_Html")
            Me.columnOpen_Number = MyBase.Columns("Open_Number")
            Me.columnClose_String1 = MyBase.Columns("Close_String1")
            Me.columnClose_String2 = MyBase.Columns("Close_String2")
            Me.columnClose_String3 = MyBase.Columns("Close_String3")
            Me.columnClose_String4 = MyBase.Columns("Close_String4")
            Me.columnClose_Html = MyBase.Columns("Close_Html")
            Me.columnClose_Number = MyBase.Columns("Close_Number")
            Me.columnLow_String1 = MyBase.Columns("Low_String1")
            Me.columnLow_String2 = MyBase.Columns("Low_String2")
            Me.columnLow_String3 = MyBase.Columns("Low_String3")
            Me.columnLow_String4 = MyBase.Columns("Low_String4")
            Me.columnLow_Html = MyBase.Columns("Low_Html")
            Me.columnLow_Number = MyBase.Columns("Low_Number")
            Me.columnHigh_String1 = MyBase.Columns("High_String1")
            Me.columnHigh_String2 = MyBase.Columns("High_String2")
            Me.columnHigh_String3 = MyBase.Columns("High_String3")
            Me.columnHigh_String4 = MyBase.Columns("High_String4")
            Me.columnHigh_Html = MyBase.Columns("High_Html")
            Me.columnHigh_Number = MyBase.Columns("High_Number")
            Me.columnZID = MyBase.Columns("ZID")
        End Sub
        
    End Class
    
End Class
End Namespace
