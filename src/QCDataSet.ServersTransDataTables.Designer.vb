Namespace QC3x
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ServersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ServersRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnServerID = New Global.System.Data.DataColumn("ServerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columnThousand = New Global.System.Data.DataColumn("Thousand", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThousand)
            Me.columnDecimal = New Global.System.Data.DataColumn("Decimal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDecimal.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "DecimalColumn")
            Me.columnDecimal.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnDecimal")
            Me.columnDecimal.ExtendedProperties.Add("Generator_UserColumnName", "Decimal")
            MyBase.Columns.Add(Me.columnDecimal)
            Me.columnconv = New Global.System.Data.DataColumn("conv", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconv)
            Me.columnString1 = New Global.System.Data.DataColumn("String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnString1)
            Me.columnString2 = New Global.System.Data.DataColumn("String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnString2)
            Me.columnString3 = New Global.System.Data.DataColumn("String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnString3)
            Me.columnString4 = New Global.System.Data.DataColumn("String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnString4)
            Me.columnHtml = New Global.System.Data.DataColumn("Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHtml)
            Me.columnNumber = New Global.System.Data.DataColumn("Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumber)
            Me.columndd_String1 = New Global.System.Data.DataColumn("dd_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndd_String1)
            Me.columndd_String2 = New Global.System.Data.DataColumn("dd_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndd_String2)
            Me.columndd_String3 = New Global.System.Data.DataColumn("dd_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndd_String3)
            Me.columndd_String4 = New Global.System.Data.DataColumn("dd_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndd_String4)
            Me.columndd_Html = New Global.System.Data.DataColumn("dd_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndd_Html)
            Me.columndd_Number = New Global.System.Data.DataColumn("dd_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndd_Number)
            Me.columndm_String1 = New Global.System.Data.DataColumn("dm_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndm_String1)
            Me.columndm_String2 = New Global.System.Data.DataColumn("dm_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndm_String2)
            Me.columndm_String3 = New Global.System.Data.DataColumn("dm_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndm_String3)
            Me.columndm_String4 = New Global.System.Data.DataColumn("dm_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndm_String4)
            Me.columndm_Html = New Global.System.Data.DataColumn("dm_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndm_Html)
            Me.columndm_Number = New Global.System.Data.DataColumn("dm_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndm_Number)
            Me.columndy_String1 = New Global.System.Data.DataColumn("dy_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndy_String1)
            Me.columndy_String2 = New Global.System.Data.DataColumn("dy_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndy_String2)
            Me.columndy_String3 = New Global.System.Data.DataColumn("dy_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndy_String3)
            Me.columndy_String4 = New Global.System.Data.DataColumn("dy_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndy_String4)
            Me.columndy_Html = New Global.System.Data.DataColumn("dy_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndy_Html)
            Me.columndy_Number = New Global.System.Data.DataColumn("dy_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndy_Number)
            Me.columnth_String1 = New Global.System.Data.DataColumn("th_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_String1)
            Me.columnth_String2 = New Global.System.Data.DataColumn("th_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_String2)
            Me.columnth_String3 = New Global.System.Data.DataColumn("th_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_String3)
            Me.columnth_String4 = New Global.System.Data.DataColumn("th_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_String4)
            Me.columnth_Html = New Global.System.Data.DataColumn("th_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_Html)
            Me.columnth_Number = New Global.System.Data.DataColumn("th_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnth_Number)
            Me.columntm_String1 = New Global.System.Data.DataColumn("tm_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntm_String1)
            Me.columntm_String2 = New Global.System.Data.DataColumn("tm_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntm_String2)
            Me.columntm_String3 = New Global.System.Data.DataColumn("tm_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntm_String3)
            Me.columntm_String4 = New Global.System.Data.DataColumn("tm_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntm_String4)
            Me.columntm_Html = New Global.System.Data.DataColumn("tm_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntm_Html)
            Me.columntm_Number = New Global.System.Data.DataColumn("tm_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntm_Number)
            Me.columnVol_String1 = New Global.System.Data.DataColumn("Vol_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVol_String1)
            Me.columnVol_String2 = New Global.System.Data.DataColumn("Vol_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVol_String2)
            Me.columnVol_String3 = New Global.System.Data.DataColumn("Vol_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVol_String3)
            Me.columnVol_String4 = New Global.System.Data.DataColumn("Vol_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVol_String4)
            Me.columnVol_Html = New Global.System.Data.DataColumn("Vol_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVol_Html)
            Me.columnVol_Number = New Global.System.Data.DataColumn("Vol_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVol_Number)
            Me.columnOpen_String1 = New Global.System.Data.DataColumn("Open_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen_String1)
            Me.columnOpen_String2 = New Global.System.Data.DataColumn("Open_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen_String2)
            Me.columnOpen_String3 = New Global.System.Data.DataColumn("Open_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen_String3)
            Me.columnOpen_String4 = New Global.System.Data.DataColumn("Open_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen_String4)
            Me.columnOpen_Html = New Global.System.Data.DataColumn("Open_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen_Html)
            Me.columnOpen_Number = New Global.System.Data.DataColumn("Open_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpen_Number)
            Me.columnClose_String1 = New Global.System.Data.DataColumn("Close_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose_String1)
            Me.columnClose_String2 = New Global.System.Data.DataColumn("Close_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose_String2)
            Me.columnClose_String3 = New Global.System.Data.DataColumn("Close_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose_String3)
            Me.columnClose_String4 = New Global.System.Data.DataColumn("Close_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose_String4)
            Me.columnClose_Html = New Global.System.Data.DataColumn("Close_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose_Html)
            Me.columnClose_Number = New Global.System.Data.DataColumn("Close_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClose_Number)
            Me.columnLow_String1 = New Global.System.Data.DataColumn("Low_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow_String1)
            Me.columnLow_String2 = New Global.System.Data.DataColumn("Low_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow_String2)
            Me.columnLow_String3 = New Global.System.Data.DataColumn("Low_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow_String3)
            Me.columnLow_String4 = New Global.System.Data.DataColumn("Low_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow_String4)
            Me.columnLow_Html = New Global.System.Data.DataColumn("Low_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow_Html)
            Me.columnLow_Number = New Global.System.Data.DataColumn("Low_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow_Number)
            Me.columnHigh_String1 = New Global.System.Data.DataColumn("High_String1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh_String1)
            Me.columnHigh_String2 = New Global.System.Data.DataColumn("High_String2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh_String2)
            Me.columnHigh_String3 = New Global.System.Data.DataColumn("High_String3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh_String3)
            Me.columnHigh_String4 = New Global.System.Data.DataColumn("High_String4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh_String4)
            Me.columnHigh_Html = New Global.System.Data.DataColumn("High_Html", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh_Html)
            Me.columnHigh_Number = New Global.System.Data.DataColumn("High_Number", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh_Number)
            Me.columnZID = New Global.System.Data.DataColumn("ZID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnServerID}, true))
            Me.columnServerID.AutoIncrement = true
            Me.columnServerID.AllowDBNull = false
            Me.columnServerID.ReadOnly = true
            Me.columnServerID.Unique = true
            Me.columnName.AllowDBNull = false
            Me.columnName.DefaultValue = CType("",String)
            Me.columnName.MaxLength = 128
            Me.columnURL.AllowDBNull = false
            Me.columnURL.DefaultValue = CType("",String)
            Me.columnURL.MaxLength = 512
            Me.columnComment.AllowDBNull = false
            Me.columnComment.DefaultValue = CType("",String)
            Me.columnComment.MaxLength = 1024
            Me.columnThousand.AllowDBNull = false
            Me.columnThousand.DefaultValue = CType(",",String)
            Me.columnThousand.MaxLength = 1
            Me.columnDecimal.AllowDBNull = false
            Me.columnDecimal.DefaultValue = CType(".",String)
            Me.columnDecimal.MaxLength = 1
            Me.columnconv.AllowDBNull = false
            Me.columnconv.DefaultValue = CType(false,Boolean)
            Me.columnString1.AllowDBNull = false
            Me.columnString1.DefaultValue = CType("",String)
            Me.columnString1.MaxLength = 30
            Me.columnString2.AllowDBNull = false
            Me.columnString2.DefaultValue = CType("",String)
            Me.columnString2.MaxLength = 30
            Me.columnString3.AllowDBNull = false
            Me.columnString3.DefaultValue = CType("",String)
            Me.columnString3.MaxLength = 30
            Me.columnString4.AllowDBNull = false
            Me.columnString4.DefaultValue = CType("",String)
            Me.columnString4.MaxLength = 30
            Me.columnHtml.AllowDBNull = false
            Me.columnHtml.DefaultValue = CType(0,Integer)
            Me.columnNumber.AllowDBNull = false
            Me.columnNumber.DefaultValue = CType(0,Integer)
            Me.columndd_String1.AllowDBNull = false
            Me.columndd_String1.DefaultValue = CType("",String)
            Me.columndd_String1.MaxLength = 30
            Me.columndd_String2.AllowDBNull = false
            Me.columndd_String2.DefaultValue = CType("",String)
            Me.columndd_String2.MaxLength = 30
            Me.columndd_String3.AllowDBNull = false
            Me.columndd_String3.DefaultValue = CType("",String)
            Me.columndd_String3.MaxLength = 30
            Me.columndd_String4.AllowDBNull = false
            Me.columndd_String4.DefaultValue = CType("",String)
            Me.columndd_String4.MaxLength = 30
            Me.columndd_Html.AllowDBNull = false
            Me.columndd_Html.DefaultValue = CType(0,Integer)
            Me.columndd_Number.AllowDBNull = false
            Me.columndd_Number.DefaultValue = CType(0,Integer)
            Me.columndm_String1.AllowDBNull = false
            Me.columndm_String1.DefaultValue = CType("",String)
            Me.columndm_String1.MaxLength = 30
            Me.columndm_String2.AllowDBNull = false
            Me.columndm_String2.DefaultValue = CType("",String)
            Me.columndm_String2.MaxLength = 30
            Me.columndm_String3.AllowDBNull = false
            Me.columndm_String3.DefaultValue = CType("",String)
            Me.columndm_String3.MaxLength = 30
            Me.columndm_String4.AllowDBNull = false
            Me.columndm_String4.DefaultValue = CType("",String)
            Me.columndm_String4.MaxLength = 30
            Me.columndm_Html.AllowDBNull = false
            Me.columndm_Html.DefaultValue = CType(0,Integer)
            Me.columndm_Number.AllowDBNull = false
            Me.columndm_Number.DefaultValue = CType(0,Integer)
            Me.columndy_String1.AllowDBNull = false
            Me.columndy_String1.DefaultValue = CType("",String)
            Me.columndy_String1.MaxLength = 30
            Me.columndy_String2.AllowDBNull = false
            Me.columndy_String2.DefaultValue = CType("",String)
            Me.columndy_String2.MaxLength = 30
            Me.columndy_String3.AllowDBNull = false
            Me.columndy_String3.DefaultValue = CType("",String)
            Me.columndy_String3.MaxLength = 30
            Me.columndy_String4.AllowDBNull = false
            Me.columndy_String4.DefaultValue = CType("",String)
            Me.columndy_String4.MaxLength = 30
            Me.columndy_Html.AllowDBNull = false
            Me.columndy_Html.DefaultValue = CType(0,Integer)
            Me.columndy_Number.AllowDBNull = false
            Me.columndy_Number.DefaultValue = CType(0,Integer)
            Me.columnth_String1.AllowDBNull = false
            Me.columnth_String1.DefaultValue = CType("",String)
            Me.columnth_String1.MaxLength = 30
            Me.columnth_String2.AllowDBNull = false
            Me.columnth_String2.DefaultValue = CType("",String)
            Me.columnth_String2.MaxLength = 30
            Me.columnth_String3.AllowDBNull = false
            Me.columnth_String3.DefaultValue = CType("",String)
            Me.columnth_String3.MaxLength = 30
            Me.columnth_String4.AllowDBNull = false
            Me.columnth_String4.DefaultValue = CType("",String)
            Me.columnth_String4.MaxLength = 30
            Me.columnth_Html.AllowDBNull = false
            Me.columnth_Html.DefaultValue = CType(0,Integer)
            Me.columnth_Number.AllowDBNull = false
            Me.columnth_Number.DefaultValue = CType(0,Integer)
            Me.columntm_String1.AllowDBNull = false
            Me.columntm_String1.DefaultValue = CType("",String)
            Me.columntm_String1.MaxLength = 30
            Me.columntm_String2.AllowDBNull = false
            Me.columntm_String2.DefaultValue = CType("",String)
            Me.columntm_String2.MaxLength = 30
            Me.columntm_String3.AllowDBNull = false
            Me.columntm_String3.DefaultValue = CType("",String)
            Me.columntm_String3.MaxLength = 30
            Me.columntm_String4.AllowDBNull = false
            Me.columntm_String4.DefaultValue = CType("",String)
            Me.columntm_String4.MaxLength = 30
            Me.columntm_Html.AllowDBNull = false
            Me.columntm_Html.DefaultValue = CType(0,Integer)
            Me.columntm_Number.AllowDBNull = false
            Me.columntm_Number.DefaultValue = CType(0,Integer)
            Me.columnVol_String1.AllowDBNull = false
            Me.columnVol_String1.DefaultValue = CType("",String)
            Me.columnVol_String1.MaxLength = 30
            Me.columnVol_String2.AllowDBNull = false
            Me.columnVol_String2.DefaultValue = CType("",String)
            Me.columnVol_String2.MaxLength = 30
            Me.columnVol_String3.AllowDBNull = false
            Me.columnVol_String3.DefaultValue = CType("",String)
            Me.columnVol_String3.MaxLength = 30
            Me.columnVol_String4.AllowDBNull = false
            Me.columnVol_String4.DefaultValue = CType("",String)
            Me.columnVol_String4.MaxLength = 30
            Me.columnVol_Html.AllowDBNull = false
            Me.columnVol_Html.DefaultValue = CType(0,Integer)
            Me.columnVol_Number.AllowDBNull = false
            Me.columnVol_Number.DefaultValue = CType(0,Integer)
            Me.columnOpen_String1.AllowDBNull = false
            Me.columnOpen_String1.DefaultValue = CType("",String)
            Me.columnOpen_String1.MaxLength = 30
            Me.columnOpen_String2.AllowDBNull = false
            Me.columnOpen_String2.DefaultValue = CType("",String)
            Me.columnOpen_String2.MaxLength = 30
            Me.columnOpen_String3.AllowDBNull = false
            Me.columnOpen_String3.DefaultValue = CType("",String)
            Me.columnOpen_String3.MaxLength = 30
            Me.columnOpen_String4.AllowDBNull = false
            Me.columnOpen_String4.DefaultValue = CType("",String)
            Me.columnOpen_String4.MaxLength = 30
            Me.columnOpen_Html.AllowDBNull = false
            Me.columnOpen_Html.DefaultValue = CType(0,Integer)
            Me.columnOpen_Number.AllowDBNull = false
            Me.columnOpen_Number.DefaultValue = CType(0,Integer)
            Me.columnClose_String1.AllowDBNull = false
            Me.columnClose_String1.DefaultValue = CType("",String)
            Me.columnClose_String1.MaxLength = 30
            Me.columnClose_String2.AllowDBNull = false
            Me.columnClose_String2.DefaultValue = CType("",String)
            Me.columnClose_String2.MaxLength = 30
            Me.columnClose_String3.AllowDBNull = false
            Me.columnClose_String3.DefaultValue = CType("",String)
            Me.columnClose_String3.MaxLength = 30
            Me.columnClose_String4.AllowDBNull = false
            Me.columnClose_String4.DefaultValue = CType("",String)
            Me.columnClose_String4.MaxLength = 30
            Me.columnClose_Html.AllowDBNull = false
            Me.columnClose_Html.DefaultValue = CType(0,Integer)
            Me.columnClose_Number.AllowDBNull = false
            Me.columnClose_Number.DefaultValue = CType(0,Integer)
            Me.columnLow_String1.AllowDBNull = false
            Me.columnLow_String1.DefaultValue = CType("",String)
            Me.columnLow_String1.MaxLength = 30
            Me.columnLow_String2.AllowDBNull = false
            Me.columnLow_String2.DefaultValue = CType("",String)
            Me.columnLow_String2.MaxLength = 30
            Me.columnLow_String3.AllowDBNull = false
            Me.columnLow_String3.DefaultValue = CType("",String)
            Me.columnLow_String3.MaxLength = 30
            Me.columnLow_String4.AllowDBNull = false
            Me.columnLow_String4.DefaultValue = CType("",String)
            Me.columnLow_String4.MaxLength = 30
            Me.columnLow_Html.AllowDBNull = false
            Me.columnLow_Html.DefaultValue = CType(0,Integer)
            Me.columnLow_Number.AllowDBNull = false
            Me.columnLow_Number.DefaultValue = CType(0,Integer)
            Me.columnHigh_String1.AllowDBNull = false
            Me.columnHigh_String1.DefaultValue = CType("",String)
            Me.columnHigh_String1.MaxLength = 30
            Me.columnHigh_String2.AllowDBNull = false
            Me.columnHigh_String2.DefaultValue = CType("",String)
            Me.columnHigh_String2.MaxLength = 30
            Me.columnHigh_String3.AllowDBNull = false
            Me.columnHigh_String3.DefaultValue = CType("",String)
            Me.columnHigh_String3.MaxLength = 30
            Me.columnHigh_String4.AllowDBNull = false
            Me.columnHigh_String4.DefaultValue = CType("",String)
            Me.columnHigh_String4.MaxLength = 30
            Me.columnHigh_Html.AllowDBNull = false
            Me.columnHigh_Html.DefaultValue = CType(0,Integer)
            Me.columnHigh_Number.AllowDBNull = false
            Me.columnHigh_Number.DefaultValue = CType(0,Integer)
            Me.columnZID.AllowDBNull = false
            Me.columnZID.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewServersRow() As ServersRow
            Return CType(Me.NewRow,ServersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ServersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ServersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ServersRowChangedEvent) Is Nothing) Then
                RaiseEvent ServersRowChanged(Me, New ServersRowChangeEvent(CType(e.Row,ServersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ServersRowChangingEvent) Is Nothing) Then
                RaiseEvent ServersRowChanging(Me, New ServersRowChangeEvent(CType(e.Row,ServersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ServersRowDeletedEvent) Is Nothing) Then
                RaiseEvent ServersRowDeleted(Me, New ServersRowChangeEvent(CType(e.Row,ServersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ServersRowDeletingEvent) Is Nothing) Then
                RaiseEvent ServersRowDeleting(Me, New ServersRowChangeEvent(CType(e.Row,ServersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemoveServersRow(ByVal row As ServersRow)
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
            attribute2.FixedValue = "ServersDataTable"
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
        
        Private Sub ServersDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs)
            If (e.Column.ColumnName = Me.High_String4Column.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TransDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransRow)
        
        Private columnTransID As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnTransDate As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnShares As Global.System.Data.DataColumn
        
        Private columnPrice As Global.System.Data.DataColumn
        
        Private columnFee As Global.System.Data.DataColumn
        
        Private columnCurrencyRate As Global.System.Data.DataColumn
        
        Private columnTax As Global.System.Data.DataColumn
        
        Private columnTotal As Global.System.Data.DataColumn
        
    End Class
    
End Class
End Namespace
