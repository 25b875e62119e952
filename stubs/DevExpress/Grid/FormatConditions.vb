' Stand-in for the DevExpress WinForms suite (format rules and conditions of DevExpress.XtraEditors and DevExpress.XtraGrid): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors

    Public Enum FormatCondition
        None = 0
        Equal = 1
        NotEqual = 2
        Between = 3
        NotBetween = 4
        Less = 5
        Greater = 6
        GreaterOrEqual = 7
        LessOrEqual = 8
        Expression = 9
    End Enum

    Public Enum FormatConditionComparisonType
        Greater = 0
        GreaterOrEqual = 1
    End Enum

    Public Enum FormatConditionValueType
        Automatic = 0
        Number = 1
        Percent = 2
    End Enum

    Public MustInherit Class FormatConditionRuleBase
        ' Paints what the rule adds to a cell (bar, icon) or merges its appearance; value is the tested cell value.
        Friend MustOverride Sub Apply(view As Global.DevExpress.XtraGrid.Views.Grid.GridView, col As Global.DevExpress.XtraGrid.Columns.GridColumn, value As Object, cell As Global.DevExpress.XtraGrid.CellPaint)
    End Class

    Public Class FormatConditionRuleValue
        Inherits FormatConditionRuleBase
        Public ReadOnly Property Appearance As New Global.DevExpress.Utils.AppearanceObject
        Public Property Condition As FormatCondition
        Public Property Value1 As Object
        Friend Overrides Sub Apply(view As Global.DevExpress.XtraGrid.Views.Grid.GridView, col As Global.DevExpress.XtraGrid.Columns.GridColumn, value As Object, cell As Global.DevExpress.XtraGrid.CellPaint)
            ' The second bound passed to Matches is always Nothing, so Between and NotBetween get
            ' no upper value here; DevExpress's value rule takes that bound from its Value2.
            If Global.DevExpress.XtraGrid.GridUtil.Matches(CInt(Condition), value, Value1, Nothing) Then cell.Merge(Appearance)
        End Sub
    End Class

    ' A bar across the cell whose length follows the value between the column's smallest and largest value.
    Public Class FormatConditionRuleDataBar
        Inherits FormatConditionRuleBase
        Public Property PredefinedName As String = ""
        Friend Overrides Sub Apply(view As Global.DevExpress.XtraGrid.Views.Grid.GridView, col As Global.DevExpress.XtraGrid.Columns.GridColumn, value As Object, cell As Global.DevExpress.XtraGrid.CellPaint)
            If Not Global.DevExpress.XtraGrid.GridUtil.IsNumber(value) Then Exit Sub
            Dim lo As Double = 0, hi As Double = 0
            view.ColumnRange(col, lo, hi)
            If hi <= lo Then Exit Sub
            Dim c As Color = Color.SteelBlue
            Dim n As String = PredefinedName.ToLowerInvariant
            Dim names = {"raspberry", "orange", "green", "red", "yellow", "mint", "violet", "coral"}
            Dim colors = {Color.FromArgb(214, 37, 108), Color.DarkOrange, Color.SeaGreen, Color.Firebrick, Color.Gold, Color.MediumAquamarine, Color.MediumPurple, Color.Coral}
            For i = 0 To names.Length - 1
                If n.Contains(names(i)) Then c = colors(i) : Exit For
            Next
            Dim fr = (0 - lo) / (hi - lo), tr = (CDbl(value) - lo) / (hi - lo), grad = n.Contains("gradient")
            cell.Drawers.Add(Sub(g, r)
                                 r.Inflate(-2, -3)
                                 Dim x0 = r.X + CInt(r.Width * fr), x1 = r.X + CInt(r.Width * tr)
                                 Dim bar As New Rectangle(Math.Min(x0, x1), r.Y, Math.Max(1, Math.Abs(x1 - x0)), r.Height)
                                 Using b As Brush = If(grad, New LinearGradientBrush(New Rectangle(bar.X - 1, bar.Y, bar.Width + 2, bar.Height), c, Color.FromArgb(40, c), LinearGradientMode.Horizontal), CType(New SolidBrush(Color.FromArgb(150, c)), Brush))
                                     g.FillRectangle(b, bar)
                                 End Using
                             End Sub)
        End Sub
    End Class

    Public Class FormatConditionIconSetIcon
        Public Property PredefinedName As String = ""
        Public Property Value As Decimal
        Public Property ValueComparison As FormatConditionComparisonType
    End Class

    Public Class FormatConditionIconSet
        Public Property Name As String
        Public Property CategoryName As String
        Public Property ValueType As FormatConditionValueType
        Public ReadOnly Property Icons As New List(Of FormatConditionIconSetIcon)
    End Class

    ' Draws the icon of the first band (in the order given) whose threshold the value reaches.
    Public Class FormatConditionRuleIconSet
        Inherits FormatConditionRuleBase
        Public Property IconSet As FormatConditionIconSet
        Public Property AllowAnimation As Global.DevExpress.Utils.DefaultBoolean
        Friend Overrides Sub Apply(view As Global.DevExpress.XtraGrid.Views.Grid.GridView, col As Global.DevExpress.XtraGrid.Columns.GridColumn, value As Object, cell As Global.DevExpress.XtraGrid.CellPaint)
            If IconSet Is Nothing OrElse Not Global.DevExpress.XtraGrid.GridUtil.IsNumber(value) Then Exit Sub
            ' ValueType is never read, so each threshold is compared with the raw cell value.
            ' DevExpress, with ValueType Percent, instead compares the value's percentage within
            ' the column's range.
            Dim v = CDec(value)
            For Each ic In IconSet.Icons
                If v > ic.Value OrElse (v = ic.Value AndAlso ic.ValueComparison = FormatConditionComparisonType.GreaterOrEqual) Then
                    cell.Icon = ic.PredefinedName
                    Exit Sub
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    Public Enum FormatConditionEnum
        None = 0
        Equal = 1
        NotEqual = 2
        Between = 3
        NotBetween = 4
        Less = 5
        Greater = 6
        GreaterOrEqual = 7
        LessOrEqual = 8
        Expression = 9
    End Enum

    ' A rule tested on Column's value and shown in ColumnApplyTo (Column when not set).
    Public Class GridFormatRule
        Public Property Column As Global.DevExpress.XtraGrid.Columns.GridColumn
        Public Property ColumnApplyTo As Global.DevExpress.XtraGrid.Columns.GridColumn
        Public Property Rule As Global.DevExpress.XtraEditors.FormatConditionRuleBase
    End Class

    ' The older conditional appearance: merged into the cells of Column.
    Public Class StyleFormatCondition
        Public ReadOnly Property Appearance As New Global.DevExpress.Utils.AppearanceObject
        Public Property Column As Global.DevExpress.XtraGrid.Columns.GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Value1 As Object
        Public Property Value2 As Object
    End Class

End Namespace
