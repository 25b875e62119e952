' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Columns): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid.Columns

    Public Enum FixedStyle
        None = 0
        Left = 1
        Right = 2
    End Enum

    ' A column's display format: FormatString (e.g. "n2", "g", "{0:0.00} %") applies unless FormatType is None.
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowFocus As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property FixedWidth As Boolean
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
    End Class

    ' A column filter: criteria text such as "[CurID] > 0", or equality of the column with a value.
    Public Class ColumnFilterInfo
        ''' <summary>
        ''' FilterString is a Friend field here, unlike DevExpress, where
        ''' ColumnFilterInfo.FilterString is a public property readable by any caller.
        ''' </summary>
        Friend ReadOnly FilterString As String
        Public Sub New(filterString As String)
            Me.FilterString = If(filterString, "")
        End Sub
        Public Sub New(column As GridColumn, value As Object)
            FilterString = If(GridUtil.IsNull(value), "[" & column.FieldName & "] Is Null", "[" & column.FieldName & "] = " & GridUtil.Literal(value))
        End Sub
    End Class

    Public Class GridColumn
        Inherits Global.System.ComponentModel.Component
        Friend View As GridView
        Friend VisKey As Integer = -1
        Private _field As String = "", _sort As ColumnSortOrder, _sortIndex As Integer = -1, _group As Integer = -1, _filter As ColumnFilterInfo, _width As Integer = 75
        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property MinWidth As Integer = 20
        Public Property ColumnEdit As Global.DevExpress.XtraEditors.Repository.RepositoryItem
        Public Property Fixed As FixedStyle
        Public Property UnboundDataType As Type
        Public Property UnboundType As UnboundColumnType
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property SummaryItem As New GridColumnSummaryItem

        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = If(value, "")
                View?.DataChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = Math.Max(value, MinWidth)
                View?.LayoutChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return VisibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible AndAlso View IsNot Nothing AndAlso Not View.Initializing Then Exit Property
                If View Is Nothing OrElse View.Initializing Then
                    If value <> (VisKey >= 0) Then VisKey = If(value, 100000, -1)
                Else
                    View.SetVisibleIndex(Me, If(value, View.VisibleColumns.Count, -1))
                End If
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                If View Is Nothing OrElse View.Initializing Then Return VisKey
                Return View.VisibleColumns.IndexOf(Me)
            End Get
            Set(value As Integer)
                If View Is Nothing OrElse View.Initializing Then VisKey = Math.Max(value, -1) Else View.SetVisibleIndex(Me, value)
            End Set
        End Property

        ' Position in the view's Columns collection.
        Public Property AbsoluteIndex As Integer
            Get
                Return If(View Is Nothing, -1, View.Columns.L.IndexOf(Me))
            End Get
            Set(value As Integer)
                If View Is Nothing Then Exit Property
                Dim l = View.Columns.L
                l.Remove(Me)
                l.Insert(Math.Max(0, Math.Min(value, l.Count)), Me)
            End Set
        End Property

        Public Property SortOrder As ColumnSortOrder
            Get
                Return _sort
            End Get
            Set(value As ColumnSortOrder)
                _sort = value
                If value = ColumnSortOrder.None Then
                    _sortIndex = -1
                ElseIf _sortIndex < 0 Then
                    _sortIndex = If(View Is Nothing, 0, View.Columns.L.Max(Function(c) c._sortIndex) + 1)
                End If
                View?.DataChanged()
            End Set
        End Property

        Public Property SortIndex As Integer
            Get
                Return _sortIndex
            End Get
            Set(value As Integer)
                _sortIndex = value
                If value < 0 Then _sort = ColumnSortOrder.None Else If _sort = ColumnSortOrder.None Then _sort = ColumnSortOrder.Ascending
                View?.DataChanged()
            End Set
        End Property

        Public Property GroupIndex As Integer
            Get
                Return _group
            End Get
            Set(value As Integer)
                _group = Math.Max(value, -1)
                View?.DataChanged()
            End Set
        End Property

        Public Sub Group()
            If _group < 0 Then GroupIndex = If(View Is Nothing, 0, View.Columns.L.Max(Function(c) c._group) + 1)
        End Sub

        ''' <summary>
        ''' This stub declares UnGroup as Friend, so code outside this assembly cannot call it,
        ''' whereas DevExpress exposes GridColumn.UnGroup publicly; inside, it only sets GroupIndex
        ''' to -1.
        ''' </summary>
        Friend Sub UnGroup()
            GroupIndex = -1
        End Sub

        Public Property FilterInfo As ColumnFilterInfo
            Get
                Return If(_filter, New ColumnFilterInfo(""))
            End Get
            Set(value As ColumnFilterInfo)
                _filter = value
                View?.FilterChanged()
            End Set
        End Property

        Public Sub ClearFilter()
            FilterInfo = Nothing
        End Sub

        Friend ReadOnly Property IsUnbound As Boolean
            Get
                Return UnboundType <> UnboundColumnType.Bound OrElse (UnboundDataType IsNot Nothing AndAlso UnboundDataType IsNot GetType(Void))
            End Get
        End Property

        Friend ReadOnly Property HeaderText As String
            Get
                Return If(Caption <> "", Caption, _field)
            End Get
        End Property
    End Class

    Public Class GridColumnCollection
        Implements IEnumerable(Of GridColumn)
        Private ReadOnly _view As GridView
        Friend ReadOnly L As New List(Of GridColumn)

        Friend Sub New(view As GridView)
            _view = view
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return L(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return L.Count
            End Get
        End Property

        Friend Function ColumnByFieldName(fieldName As String) As GridColumn
            Return L.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function ColumnByName(columnName As String) As GridColumn
            Return L.FirstOrDefault(Function(c) c.Name = columnName)
        End Function

        Public Sub Add(column As GridColumn)
            If L.Contains(column) Then Exit Sub
            L.Add(column)
            column.View = _view
            _view.ColumnAdded(column)
        End Sub

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
            Return L.GetEnumerator
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return L.GetEnumerator
        End Function
    End Class

End Namespace
