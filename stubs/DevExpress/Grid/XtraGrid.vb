' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid

    ' The control: binds DataSource/DataMember to its MainView and paints it; a view with detail levels
    ' (LevelTree) shows the detail rows of its focused row below it, one tab per level.
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize
        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
        Public Event Load As EventHandler
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of Global.DevExpress.XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property LevelTree As New GridLevelNode
        Friend ReadOnly MainHost As ViewHost
        Private _ds As Object, _dm As String = "", _main As BaseView, _init As Boolean, _focusedView As BaseView
        Private _detail As Panel, _tabs As ToolStrip, _detailHost As ViewHost, _level As GridLevelNode, _shown As Boolean

        Public Sub New()
            MainHost = New ViewHost(Me) With {.Dock = DockStyle.Fill}
            Controls.Add(MainHost)
            Size = New Size(400, 200)
        End Sub

        Public Property DataSource As Object
            Get
                Return _ds
            End Get
            Set(value As Object)
                _ds = value
                Rebind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dm
            End Get
            Set(value As String)
                _dm = If(value, "")
                Rebind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _main
            End Get
            Set(value As BaseView)
                _main = value
                If value IsNot Nothing Then value.GridControl = Me
                ' Only a GridView is hosted and painted here: a main view of another kind is kept
                ' as MainView but shows no rows, whereas the real GridControl also displays its
                ' other view kinds, such as card and layout views.
                MainHost.View = TryCast(value, GridView)
                Rebind()
            End Set
        End Property

        Public Property FocusedView As BaseView
            Get
                Return If(_focusedView, _main)
            End Get
            Set(value As BaseView)
                _focusedView = value
            End Set
        End Property

        Friend Sub ViewEntered(v As GridView)
            _focusedView = v
        End Sub

        Friend Sub Rebind()
            Dim v = TryCast(_main, GridView)
            If _init OrElse v Is Nothing Then Exit Sub
            v.SetList(If(_ds Is Nothing, Nothing, TryCast(ListBindingHelper.GetList(_ds, _dm), IList)))
            SetupDetail()
        End Sub

        ' Detail area: a tab per level node and a host showing the chosen level's view.
        Private Sub SetupDetail()
            Dim v = TryCast(_main, GridView)
            If LevelTree.Nodes.Count = 0 OrElse _detail IsNot Nothing Then Exit Sub
            ' Details appear in one shared panel docked below the whole grid, which follows the
            ' master view's focused row. The real control instead opens each master row's details
            ' inline, beneath that row, when the row is expanded.
            _detail = New Panel With {.Dock = DockStyle.Bottom, .Height = Math.Max(80, Height \ 2)}
            _tabs = New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
            _detailHost = New ViewHost(Me) With {.Dock = DockStyle.Fill}
            _detail.Controls.Add(_detailHost)
            _detail.Controls.Add(_tabs)
            Controls.Add(New Splitter With {.Dock = DockStyle.Bottom})
            Controls.Add(_detail)
            MainHost.BringToFront()
            For Each n In LevelTree.Nodes
                Dim node = n
                Dim b As New ToolStripButton With {.CheckOnClick = False}
                AddHandler b.Click, Sub() ShowLevel(node)
                _tabs.Items.Add(b)
            Next
            DefaultLevel()
        End Sub

        ' The captions and the default level may be set after binding: they are taken again when the grid is first shown.
        Private Sub DefaultLevel()
            Dim v = TryCast(_main, GridView)
            For i = 0 To _tabs.Items.Count - 1
                _tabs.Items(i).Text = If(If(LevelTree.Nodes(i).LevelTemplate?.ViewCaption, "") = "", LevelTree.Nodes(i).RelationName, LevelTree.Nodes(i).LevelTemplate.ViewCaption)
            Next
            Dim idx = 0
            Try
                Dim rel = v.SourceTable.ChildRelations(v.DefaultRelationIndex).RelationName
                idx = LevelTree.Nodes.FindIndex(Function(n) n.RelationName = rel)
            Catch
            End Try
            If idx < 0 Then idx = Math.Min(Math.Max(v.DefaultRelationIndex, 0), LevelTree.Nodes.Count - 1)
            ShowLevel(LevelTree.Nodes(idx))
        End Sub

        Private Sub ShowLevel(n As GridLevelNode)
            _level = n
            For i = 0 To _tabs.Items.Count - 1
                DirectCast(_tabs.Items(i), ToolStripButton).Checked = LevelTree.Nodes(i) Is n
            Next
            _detailHost.View = TryCast(n.LevelTemplate, GridView)
            If _detailHost.View IsNot Nothing Then _detailHost.View.GridControl = Me
            MasterRowChanged(TryCast(_main, GridView))
        End Sub

        ' Binds the shown detail view to the child rows of the master view's focused row.
        Friend Sub MasterRowChanged(master As GridView)
            If _detailHost Is Nothing OrElse master IsNot _main OrElse _detailHost.View Is Nothing Then Exit Sub
            Dim list As IList = Nothing
            Try
                Dim drv = TryCast(master.GetRow(master.FocusedRowHandle), DataRowView)
                Dim rels = drv?.Row.Table.ChildRelations
                If drv IsNot Nothing AndAlso Not drv.IsNew Then list = drv.CreateChildView(If(rels.Contains(_level.RelationName), rels(_level.RelationName), rels(LevelTree.Nodes.IndexOf(_level))))
            Catch
            End Try
            _detailHost.View.SetList(list)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = False
            Rebind()
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            RaiseEvent Load(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso Not _shown AndAlso _detail IsNot Nothing Then _shown = True : DefaultLevel()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            MainHost.Focus()
        End Sub

        Friend Sub HostMouse(host As Control, kind As Integer, e As MouseEventArgs)
            Dim p = PointToClient(host.PointToScreen(e.Location))
            Dim m As New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
            Select Case kind
                Case 0 : OnMouseDown(m)
                Case 1 : OnMouseUp(m)
                Case 2 : OnClick(m)
                Case 3 : OnDoubleClick(m)
            End Select
        End Sub
    End Class

    Public Class GridLevelNode
        Public Property RelationName As String = ""
        Public Property LevelTemplate As BaseView
        Public ReadOnly Property Nodes As New List(Of GridLevelNode)
    End Class

    Public Class GridSummaryItem
        Public Property FieldName As String = ""
        Public Property SummaryType As Global.DevExpress.Data.SummaryItemType = Global.DevExpress.Data.SummaryItemType.None
        Public Property DisplayFormat As String = ""
        Friend Function Text(v As Object) As String
            If SummaryType = Global.DevExpress.Data.SummaryItemType.None OrElse GridUtil.IsNull(v) Then Return ""
            Try
                Return String.Format(If(DisplayFormat = "", "{0}", DisplayFormat), v)
            Catch
                Return DisplayFormat
            End Try
        End Function
    End Class

    ' A column's footer summary; its FieldName defaults to the column's.
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
    End Class

    ' A per-group summary: in the group footer under ShowInGroupColumnFooter, else in the group row text.
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Public Property ShowInGroupColumnFooter As Global.DevExpress.XtraGrid.Columns.GridColumn
    End Class

    ' Paint state of one cell; rules and events change it before the cell is drawn.
    Friend Class CellPaint
        Public BackColor As Color, ForeColor As Color, Font As Font
        Public Align As Global.DevExpress.Utils.HorzAlignment, Icon As String
        Public ReadOnly Drawers As New List(Of Action(Of Graphics, Rectangle))
        Public Sub Merge(a As Global.DevExpress.Utils.AppearanceObject)
            If a Is Nothing Then Exit Sub
            If Not a.BackColor.IsEmpty Then BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then ForeColor = a.ForeColor
            If a.Font IsNot Nothing AndAlso a.Font IsNot Control.DefaultFont Then Font = a.Font
            If a.TextOptions.HAlignment <> Global.DevExpress.Utils.HorzAlignment.Default Then Align = a.TextOptions.HAlignment
        End Sub
    End Class

    Friend Module GridUtil
        Public Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function

        Public Function IsNumber(v As Object) As Boolean
            If IsNull(v) Then Return False
            Dim c = Type.GetTypeCode(v.GetType)
            Return c >= TypeCode.SByte AndAlso c <= TypeCode.Decimal
        End Function

        ' Nulls first; numbers as numbers; equal types by their own order; else as text.
        Public Function CompareValues(a As Object, b As Object) As Integer
            If IsNull(a) Then Return If(IsNull(b), 0, -1)
            If IsNull(b) Then Return 1
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b))
            If TypeOf a Is String OrElse TypeOf b Is String Then Return String.Compare(a.ToString, b.ToString, StringComparison.CurrentCultureIgnoreCase)
            If a.GetType Is b.GetType AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
            Return String.Compare(a.ToString, b.ToString, StringComparison.CurrentCulture)
        End Function

        ' FormatCondition / FormatConditionEnum share their numbering.
        Public Function Matches(cond As Integer, v As Object, v1 As Object, v2 As Object) As Boolean
            If IsNull(v) OrElse cond = 0 OrElse cond = 9 Then Return False
            Dim c1 As Integer
            Try
                If IsNumber(v) AndAlso TypeOf v1 Is String Then v1 = CDec(v1)
                If IsNumber(v) AndAlso TypeOf v2 Is String Then v2 = CDec(v2)
                c1 = CompareValues(v, v1)
            Catch
                Return False
            End Try
            Select Case cond
                Case 1 : Return c1 = 0
                Case 2 : Return c1 <> 0
                Case 3, 4 : Return (c1 >= 0 AndAlso CompareValues(v, v2) <= 0) = (cond = 3)
                Case 5 : Return c1 < 0
                Case 6 : Return c1 > 0
                Case 7 : Return c1 >= 0
                Case Else : Return c1 <= 0
            End Select
        End Function

        ' A value as a literal of the filter criteria language.
        Public Function Literal(v As Object) As String
            If IsNull(v) Then Return "Null"
            If TypeOf v Is Boolean Then Return If(CBool(v), "True", "False")
            If IsNumber(v) Then Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
            If TypeOf v Is Date Then Return "#" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
            Return "'" & v.ToString.Replace("'", "''") & "'"
        End Function

        ' Filter criteria ([Field] op value, And/Or/Not, In, Like, Is Null, Contains/StartsWith/EndsWith)
        ' into the DataColumn expression language that evaluates them.
        Public Function ToExpression(criteria As String) As String
            Dim s = Text.RegularExpressions.Regex.Replace(criteria, "(?i)\bContains\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", "$1 Like '%$2%'")
            s = Text.RegularExpressions.Regex.Replace(s, "(?i)\bStartsWith\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", "$1 Like '$2%'")
            Return Text.RegularExpressions.Regex.Replace(s, "(?i)\bEndsWith\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", "$1 Like '%$2'")
        End Function
    End Module

End Namespace
