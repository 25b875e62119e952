Option Strict Off
Option Explicit On

Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ServersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property String2() As String
            Get
                Return CType(Me(Me.tableServers.String2Column),String)
            End Get
            Set
                Me(Me.tableServers.String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property String3() As String
            Get
                Return CType(Me(Me.tableServers.String3Column),String)
            End Get
            Set
                Me(Me.tableServers.String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property String4() As String
            Get
                Return CType(Me(Me.tableServers.String4Column),String)
            End Get
            Set
                Me(Me.tableServers.String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Html() As Integer
            Get
                Return CType(Me(Me.tableServers.HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Number() As Integer
            Get
                Return CType(Me(Me.tableServers.NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dd_String1() As String
            Get
                Return CType(Me(Me.tableServers.dd_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dd_String2() As String
            Get
                Return CType(Me(Me.tableServers.dd_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dd_String3() As String
            Get
                Return CType(Me(Me.tableServers.dd_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dd_String4() As String
            Get
                Return CType(Me(Me.tableServers.dd_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.dd_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dd_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.dd_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dd_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dd_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.dd_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dd_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dm_String1() As String
            Get
                Return CType(Me(Me.tableServers.dm_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dm_String2() As String
            Get
                Return CType(Me(Me.tableServers.dm_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dm_String3() As String
            Get
                Return CType(Me(Me.tableServers.dm_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dm_String4() As String
            Get
                Return CType(Me(Me.tableServers.dm_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.dm_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dm_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.dm_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dm_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dm_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.dm_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dm_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dy_String1() As String
            Get
                Return CType(Me(Me.tableServers.dy_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dy_String2() As String
            Get
                Return CType(Me(Me.tableServers.dy_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dy_String3() As String
            Get
                Return CType(Me(Me.tableServers.dy_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dy_String4() As String
            Get
                Return CType(Me(Me.tableServers.dy_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.dy_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dy_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.dy_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dy_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property dy_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.dy_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.dy_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property th_String1() As String
            Get
                Return CType(Me(Me.tableServers.th_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property th_String2() As String
            Get
                Return CType(Me(Me.tableServers.th_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property th_String3() As String
            Get
                Return CType(Me(Me.tableServers.th_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property th_String4() As String
            Get
                Return CType(Me(Me.tableServers.th_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.th_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property th_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.th_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.th_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property th_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.th_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.th_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tm_String1() As String
            Get
                Return CType(Me(Me.tableServers.tm_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tm_String2() As String
            Get
                Return CType(Me(Me.tableServers.tm_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tm_String3() As String
            Get
                Return CType(Me(Me.tableServers.tm_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tm_String4() As String
            Get
                Return CType(Me(Me.tableServers.tm_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.tm_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tm_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.tm_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.tm_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tm_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.tm_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.tm_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vol_String1() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vol_String2() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vol_String3() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vol_String4() As String
            Get
                Return CType(Me(Me.tableServers.Vol_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Vol_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vol_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Vol_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Vol_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Vol_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Vol_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Vol_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Open_String1() As String
            Get
                Return CType(Me(Me.tableServers.Open_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Open_String2() As String
            Get
                Return CType(Me(Me.tableServers.Open_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Open_String3() As String
            Get
                Return CType(Me(Me.tableServers.Open_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Open_String4() As String
            Get
                Return CType(Me(Me.tableServers.Open_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Open_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Open_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Open_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Open_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Open_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Open_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Open_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Close_String1() As String
            Get
                Return CType(Me(Me.tableServers.Close_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Close_String2() As String
            Get
                Return CType(Me(Me.tableServers.Close_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Close_String3() As String
            Get
                Return CType(Me(Me.tableServers.Close_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Close_String4() As String
            Get
                Return CType(Me(Me.tableServers.Close_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Close_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Close_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Close_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Close_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Close_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Close_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Close_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Low_String1() As String
            Get
                Return CType(Me(Me.tableServers.Low_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Low_String2() As String
            Get
                Return CType(Me(Me.tableServers.Low_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Low_String3() As String
            Get
                Return CType(Me(Me.tableServers.Low_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Low_String4() As String
            Get
                Return CType(Me(Me.tableServers.Low_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.Low_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Low_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.Low_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Low_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Low_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.Low_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.Low_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property High_String1() As String
            Get
                Return CType(Me(Me.tableServers.High_String1Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property High_String2() As String
            Get
                Return CType(Me(Me.tableServers.High_String2Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property High_String3() As String
            Get
                Return CType(Me(Me.tableServers.High_String3Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property High_String4() As String
            Get
                Return CType(Me(Me.tableServers.High_String4Column),String)
            End Get
            Set
                Me(Me.tableServers.High_String4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property High_Html() As Integer
            Get
                Return CType(Me(Me.tableServers.High_HtmlColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.High_HtmlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property High_Number() As Integer
            Get
                Return CType(Me(Me.tableServers.High_NumberColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.High_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ZID() As Integer
            Get
                Return CType(Me(Me.tableServers.ZIDColumn),Integer)
            End Get
            Set
                Me(Me.tableServers.ZIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetItemsRows() As ItemsRow()
            If (Me.Table.ChildRelations("FK__Items__ServerID__6991A7CB") Is Nothing) Then
                Return New ItemsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK__Items__ServerID__6991A7CB")),ItemsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GetCurrenciesRows() As CurrenciesRow()
            If (Me.Table.ChildRelations("FK__Currencie__Serve__2D87AABC") Is Nothing) Then
                Return New CurrenciesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK__Currencie__Serve__2D87AABC")),CurrenciesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TransRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrans As TransDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrans = CType(Me.Table,TransDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TransID() As Integer
            Get
                Return CType(Me(Me.tableTrans.TransIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTrans.TransIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTrans.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTrans.IDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
