' Sets up colour cues on the main stock grid, Start.GridView1, and provides a helper that prepares
' text for SQL string literals. ExtraConditions adds rule-based formatting to the grid's
' FormatRules collection: data bars on the share and volatility columns, an arrow icon set driven
' by the intraday percentage, and sign-based text colours on five numeric columns. Conditions adds
' the same sign-based colouring to the older FormatConditions collection. Each call appends new
' entries and clears nothing, so calling a routine more than once stacks duplicate rules on the
' grid. All colours come from Config.FGcolor_plus and Config.FGcolor_minus, so a colour change
' belongs there.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Menu
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraNavBar
Imports DevExpress.Data.Mask
Imports System.Reflection
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Menu
Imports System.Drawing.Imaging
Imports DevExpress.Sparkline
Imports Microsoft.Office.Interop
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters

Namespace QC3x
Partial Module Subs

    ''' <summary>
    ''' Builds each rule the same way: create a GridFormatRule and a rule object, point the
    ''' GridFormatRule at a column on the Start form, attach the rule, then add it to
    ''' GridView1.FormatRules. A rule only takes effect once it is added to that collection.
    ''' </summary>
    Public Sub ExtraConditions()
        Dim gFR1 As New GridFormatRule()
        ' A data bar draws a bar in each cell whose length is scaled against the other values in
        ' the same column, so the share column shows each row's relative weight.
        Dim gFR1DB As New FormatConditionRuleDataBar()
        gFR1.Column = Start.colShare
        ' PredefinedName picks one of the grid's built-in bar styles by its exact name, so the
        ' text must match that name exactly.
        gFR1DB.PredefinedName = "Raspberry Gradient"
        gFR1.Rule = gFR1DB
        Start.GridView1.FormatRules.Add(gFR1)

        Dim gFR2 As New GridFormatRule()
        Dim gFR2DB As New FormatConditionRuleDataBar()
        gFR2.Column = Start.colVolatility
        gFR2DB.PredefinedName = "Orange Gradient"
        gFR2.Rule = gFR2DB
        Start.GridView1.FormatRules.Add(gFR2)

        ' The Greater/Less pair below colours positive values with the plus colour and negative
        ' values with the minus colour. A value of exactly zero matches neither rule and keeps the
        ' default text colour. The same pattern repeats for colChange, colGain, colGainPro and
        ' colAPR.
        Dim CONDRULEVALUEbuyukp As New GridFormatRule
        Dim FORMATCONDRULEVALUEbuyukp As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukp.Appearance.ForeColor = Config.FGcolor_plus
        CONDRULEVALUEbuyukp.Column = Start.colChangeId
        FORMATCONDRULEVALUEbuyukp.Condition = DevExpress.XtraEditors.FormatCondition.Greater
        FORMATCONDRULEVALUEbuyukp.Value1 = 0
        CONDRULEVALUEbuyukp.Rule = FORMATCONDRULEVALUEbuyukp
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukp)

        Dim CONDRULEVALUEbuyukm As New GridFormatRule
        Dim FORMATCONDRULEVALUEbuyukm As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukm.Appearance.ForeColor = Config.FGcolor_minus
        CONDRULEVALUEbuyukm.Column = Start.colChangeId
        FORMATCONDRULEVALUEbuyukm.Condition = DevExpress.XtraEditors.FormatCondition.Less
        FORMATCONDRULEVALUEbuyukm.Value1 = 0
        CONDRULEVALUEbuyukm.Rule = FORMATCONDRULEVALUEbuyukm
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukm)

        ' The icon set reads its values from colIntradayPro but draws the arrows in the colQuote
        ' cells. The quote shows an arrow for the intraday move without a separate icon column.
        Dim CONDRULEVALUEDyn As New GridFormatRule()
        Dim FORMATCONDRULEVALUEDyn As New FormatConditionRuleIconSet
        Dim existingIconSet As New FormatConditionIconSet
        Dim icon0 As New FormatConditionIconSetIcon
        Dim icon1 As New FormatConditionIconSetIcon
        Dim icon2 As New FormatConditionIconSetIcon
        Dim icon3 As New FormatConditionIconSetIcon
        Dim icon4 As New FormatConditionIconSetIcon
        CONDRULEVALUEDyn.Column = Start.colIntradayPro
        CONDRULEVALUEDyn.ColumnApplyTo = Start.colQuote
        ' Animation lets the icon change smoothly when the underlying value updates, rather than
        ' switching at once.
        FORMATCONDRULEVALUEDyn.AllowAnimation = DevExpress.Utils.DefaultBoolean.True
        existingIconSet.CategoryName = "Direktional"
        icon0.PredefinedName = "Arrows5_1.png"
        ' The thresholds step down from 1 through 0.2, -0.2 and -1, each compared with
        ' GreaterOrEqual. A value therefore sits in the band whose lower bound it reaches: for
        ' example 0.5 is below 1 but at least 0.2, so it gets the second arrow.
        icon0.Value = 1D
        icon0.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual
        icon1.PredefinedName = "Arrows5_2.png"
        icon1.Value = 0.2D
        icon1.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual
        icon2.PredefinedName = "Arrows5_3.png"
        icon2.Value = -0.2D
        icon2.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual
        icon3.PredefinedName = "Arrows5_4.png"
        icon3.Value = -1D
        icon3.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual
        icon4.PredefinedName = "Arrows5_5.png"
        ' The very large negative bound acts as a floor, so every value below -1 still gets the
        ' fifth arrow instead of no icon.
        icon4.Value = -999999999999D
        icon4.ValueComparison = DevExpress.XtraEditors.FormatConditionComparisonType.GreaterOrEqual
        ' Icons are added from the highest threshold to the lowest, matching the order of the
        ' bands above.
        existingIconSet.Icons.Add(icon0)
        existingIconSet.Icons.Add(icon1)
        existingIconSet.Icons.Add(icon2)
        existingIconSet.Icons.Add(icon3)
        existingIconSet.Icons.Add(icon4)
        existingIconSet.Name = "Arrows5Colored"
        existingIconSet.ValueType = DevExpress.XtraEditors.FormatConditionValueType.Automatic
        FORMATCONDRULEVALUEDyn.IconSet = existingIconSet
        CONDRULEVALUEDyn.Rule = FORMATCONDRULEVALUEDyn
        Start.GridView1.FormatRules.Add(CONDRULEVALUEDyn)

        ' Same plus/minus colouring as above, applied to the change column.
        Dim CONDRULEVALUEbuyukp_yzd As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukp_yzd As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukp_yzd.Appearance.ForeColor = Config.FGcolor_plus
        CONDRULEVALUEbuyukp_yzd.Column = Start.colChange
        FORMATCONDRULEVALUEbuyukp_yzd.Condition = DevExpress.XtraEditors.FormatCondition.Greater
        FORMATCONDRULEVALUEbuyukp_yzd.Value1 = 0
        CONDRULEVALUEbuyukp_yzd.Rule = FORMATCONDRULEVALUEbuyukp_yzd
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukp_yzd)

        Dim CONDRULEVALUEbuyukm_yzd As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukm_yzd As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukm_yzd.Appearance.ForeColor = Config.FGcolor_minus
        CONDRULEVALUEbuyukm_yzd.Column = Start.colChange
        FORMATCONDRULEVALUEbuyukm_yzd.Condition = DevExpress.XtraEditors.FormatCondition.Less
        FORMATCONDRULEVALUEbuyukm_yzd.Value1 = 0
        CONDRULEVALUEbuyukm_yzd.Rule = FORMATCONDRULEVALUEbuyukm_yzd
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukm_yzd)

        ' Same plus/minus colouring, applied to the gain column. The gain-percentage and APR
        ' blocks that follow repeat it unchanged.
        Dim CONDRULEVALUEbuyukp_kzn As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukp_kzn As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukp_kzn.Appearance.ForeColor = Config.FGcolor_plus
        CONDRULEVALUEbuyukp_kzn.Column = Start.colGain
        FORMATCONDRULEVALUEbuyukp_kzn.Condition = DevExpress.XtraEditors.FormatCondition.Greater
        FORMATCONDRULEVALUEbuyukp_kzn.Value1 = 0
        CONDRULEVALUEbuyukp_kzn.Rule = FORMATCONDRULEVALUEbuyukp_kzn
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukp_kzn)

        Dim CONDRULEVALUEbuyukm_kzn As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukm_kzn As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukm_kzn.Appearance.ForeColor = Config.FGcolor_minus
        CONDRULEVALUEbuyukm_kzn.Column = Start.colGain
        FORMATCONDRULEVALUEbuyukm_kzn.Condition = DevExpress.XtraEditors.FormatCondition.Less
        FORMATCONDRULEVALUEbuyukm_kzn.Value1 = 0
        CONDRULEVALUEbuyukm_kzn.Rule = FORMATCONDRULEVALUEbuyukm_kzn
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukm_kzn)

        Dim CONDRULEVALUEbuyukp_knzp As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukp_knzp As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukp_knzp.Appearance.ForeColor = Config.FGcolor_plus
        CONDRULEVALUEbuyukp_knzp.Column = Start.colGainPro
        FORMATCONDRULEVALUEbuyukp_knzp.Condition = DevExpress.XtraEditors.FormatCondition.Greater
        FORMATCONDRULEVALUEbuyukp_knzp.Value1 = 0
        CONDRULEVALUEbuyukp_knzp.Rule = FORMATCONDRULEVALUEbuyukp_knzp
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukp_knzp)

        Dim CONDRULEVALUEbuyukm_knzp As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukm_knzp As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukm_knzp.Appearance.ForeColor = Config.FGcolor_minus
        CONDRULEVALUEbuyukm_knzp.Column = Start.colGainPro
        FORMATCONDRULEVALUEbuyukm_knzp.Condition = DevExpress.XtraEditors.FormatCondition.Less
        FORMATCONDRULEVALUEbuyukm_knzp.Value1 = 0
        CONDRULEVALUEbuyukm_knzp.Rule = FORMATCONDRULEVALUEbuyukm_knzp
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukm_knzp)

        Dim CONDRULEVALUEbuyukp_apr As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukp_apr As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukp_apr.Appearance.ForeColor = Config.FGcolor_plus
        CONDRULEVALUEbuyukp_apr.Column = Start.colAPR
        FORMATCONDRULEVALUEbuyukp_apr.Condition = DevExpress.XtraEditors.FormatCondition.Greater
        FORMATCONDRULEVALUEbuyukp_apr.Value1 = 0
        CONDRULEVALUEbuyukp_apr.Rule = FORMATCONDRULEVALUEbuyukp_apr
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukp_apr)

        Dim CONDRULEVALUEbuyukm_apr As New GridFormatRule()
        Dim FORMATCONDRULEVALUEbuyukm_apr As New FormatConditionRuleValue
        FORMATCONDRULEVALUEbuyukm_apr.Appearance.ForeColor = Config.FGcolor_minus
        CONDRULEVALUEbuyukm_apr.Column = Start.colAPR
        FORMATCONDRULEVALUEbuyukm_apr.Condition = DevExpress.XtraEditors.FormatCondition.Less
        FORMATCONDRULEVALUEbuyukm_apr.Value1 = 0
        CONDRULEVALUEbuyukm_apr.Rule = FORMATCONDRULEVALUEbuyukm_apr
        ' Last rule of the set. After this call the grid holds two data bars, one icon set and ten
        ' sign-colour rules added by this routine.
        Start.GridView1.FormatRules.Add(CONDRULEVALUEbuyukm_apr)


    End Sub

    ''' <summary>
    ''' Builds ten StyleFormatCondition objects as five Less/Greater pairs, one pair for each of the
    ''' change, change-id, gain, gain-percentage and APR columns. All ten are then registered with
    ''' one AddRange call. In each pair the Less condition uses the minus colour and the Greater
    ''' condition uses the plus colour. Zero again matches neither and keeps the default colour.
    ''' </summary>
    Public Sub Conditions()

        Dim Styleriplusd As New StyleFormatCondition()
        Styleriplusd.Appearance.ForeColor = Config.FGcolor_minus
        ' Without UseForeColor set to True the grid ignores the ForeColor assigned above, and the
        ' condition would change nothing visible.
        Styleriplusd.Appearance.Options.UseForeColor = True
        Styleriplusd.Column = Start.colChange
        Styleriplusd.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        Styleriplusd.Value1 = 0D
        ' Less and Greater compare only against Value1, so Value2 has no effect on these
        ' conditions.
        Styleriplusd.Value2 = "0"

        Dim Styleriminusd As New StyleFormatCondition()
        Styleriminusd.Appearance.ForeColor = Config.FGcolor_plus
        Styleriminusd.Appearance.Options.UseForeColor = True
        Styleriminusd.Column = Start.colChange
        Styleriminusd.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        Styleriminusd.Value1 = 0D
        Styleriminusd.Value2 = "0"

        Dim Stylerkiplusd As New StyleFormatCondition()
        Stylerkiplusd.Appearance.ForeColor = Config.FGcolor_minus
        Stylerkiplusd.Appearance.Options.UseForeColor = True
        Stylerkiplusd.Column = Start.colChangeId
        Stylerkiplusd.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        Stylerkiplusd.Value1 = 0D
        Stylerkiplusd.Value2 = "0"

        Dim Stylerkiminusd As New StyleFormatCondition()
        Stylerkiminusd.Appearance.ForeColor = Config.FGcolor_plus
        Stylerkiminusd.Appearance.Options.UseForeColor = True
        Stylerkiminusd.Column = Start.colChangeId
        Stylerkiminusd.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        Stylerkiminusd.Value1 = 0D
        Stylerkiminusd.Value2 = "0"

        ' Despite the _yzd suffix, this pair targets colGain. Likewise the _kzn pair below targets
        ' colGainPro, so match conditions to columns by their Column property.
        Dim Styleriplusd_yzd As New StyleFormatCondition()
        Styleriplusd_yzd.Appearance.ForeColor = Config.FGcolor_minus
        Styleriplusd_yzd.Appearance.Options.UseForeColor = True
        Styleriplusd_yzd.Column = Start.colGain
        Styleriplusd_yzd.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        Styleriplusd_yzd.Value1 = 0D
        Styleriplusd_yzd.Value2 = "0"

        Dim Styleriminusd_yzd As New StyleFormatCondition()
        Styleriminusd_yzd.Appearance.ForeColor = Config.FGcolor_plus
        Styleriminusd_yzd.Appearance.Options.UseForeColor = True
        Styleriminusd_yzd.Column = Start.colGain
        Styleriminusd_yzd.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        Styleriminusd_yzd.Value1 = 0D
        Styleriminusd_yzd.Value2 = "0"


        Dim Stylerkiplusd_kzn As New StyleFormatCondition()
        Stylerkiplusd_kzn.Appearance.ForeColor = Config.FGcolor_minus
        Stylerkiplusd_kzn.Appearance.Options.UseForeColor = True
        Stylerkiplusd_kzn.Column = Start.colGainPro
        Stylerkiplusd_kzn.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        Stylerkiplusd_kzn.Value1 = 0D
        Stylerkiplusd_kzn.Value2 = "0"

        Dim Stylerkiminusd_kzn As New StyleFormatCondition()
        Stylerkiminusd_kzn.Appearance.ForeColor = Config.FGcolor_plus
        Stylerkiminusd_kzn.Appearance.Options.UseForeColor = True
        Stylerkiminusd_kzn.Column = Start.colGainPro
        Stylerkiminusd_kzn.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        Stylerkiminusd_kzn.Value1 = 0D
        Stylerkiminusd_kzn.Value2 = "0"

        Dim Stylerkiplusd_apr As New StyleFormatCondition()
        Stylerkiplusd_apr.Appearance.ForeColor = Config.FGcolor_minus
        Stylerkiplusd_apr.Appearance.Options.UseForeColor = True
        Stylerkiplusd_apr.Column = Start.colAPR
        Stylerkiplusd_apr.Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
        Stylerkiplusd_apr.Value1 = 0D
        Stylerkiplusd_apr.Value2 = "0"

        Dim Stylerkiminusd_apr As New StyleFormatCondition()
        Stylerkiminusd_apr.Appearance.ForeColor = Config.FGcolor_plus
        Stylerkiminusd_apr.Appearance.Options.UseForeColor = True
        Stylerkiminusd_apr.Column = Start.colAPR
        Stylerkiminusd_apr.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
        Stylerkiminusd_apr.Value1 = 0D
        Stylerkiminusd_apr.Value2 = "0"

        ' Registering all ten at once means none applies until this line runs. A condition left
        ' out of the array is built but never shown.
        Start.GridView1.FormatConditions.AddRange(New StyleFormatCondition() {Styleriplusd, Styleriminusd, Stylerkiplusd, Stylerkiminusd, Styleriplusd_yzd, Styleriminusd_yzd, Stylerkiplusd_kzn, Stylerkiminusd_kzn, Stylerkiplusd_apr, Stylerkiminusd_apr})

    End Sub

    ''' <summary>
    ''' The parameter and return value are untyped Objects, so any value can be passed in. The
    ''' result is the text with each single quote doubled, ready to sit inside a quoted SQL literal.
    ''' </summary>
    Public Function SQLEncode(strText) As Object

        ' An empty string, or anything Len reports as length zero, returns an empty string at
        ' once. The VB Or evaluates both sides, so the second comparison also runs.
        If Len(strText) = 0 Or strText = "" Then Return ""

        Dim iStart = InStr(1, strText, "[")
        Dim iEnd = InStr(1, strText, "]")

        ' Doubling each apostrophe keeps it part of the value inside a quoted literal. For example
        ' it's becomes it''s, which SQL reads back as it's.
        strText = Replace(strText, "'", "''")

        ' The returned text still needs the surrounding quotes added by the caller when it builds
        ' the SQL statement.
        Return strText

    End Function

End Module
End Namespace
