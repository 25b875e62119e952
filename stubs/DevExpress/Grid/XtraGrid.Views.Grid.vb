' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Grid): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' Declares the grid view over a bound list. SetList binds the list, and DataChanged marks the
    ''' rows dirty. Readers call EnsureRows, which lazily filters the rows, sorts them by grouped
    ''' columns and then by sorted columns, builds the nested groups, and flattens them into Lines
    ''' and Display. Focus and selection follow row keys (the DataRow behind a DataRowView), so they
    ''' survive re-sorting. Cell edits go through IEditableObject and are committed by
    ''' UpdateCurrentRow when focus leaves the row. The host control is told to repaint through
    ''' Changed.
    ''' </summary>
    Public Enum NewItemRowPosition
        None = 0
        Top = 1
        Bottom = 2
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum

    Public Enum DrawFocusRectStyle
        None = 0
        CellFocus = 1
        RowFocus = 2
        RowFullFocus = 3
    End Enum

    Public Enum GroupFooterShowMode
        Hidden = 0
        VisibleIfExpanded = 1
        VisibleAlways = 2
    End Enum

    Public Class GridOptionsView
        Public Property ShowViewCaption As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowGroupedColumns As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property NewItemRowPosition As NewItemRowPosition
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
        Public Property HeaderFilterButtonShowMode As Global.DevExpress.XtraEditors.Controls.FilterButtonShowMode
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property AutoUpdateTotalSummary As Boolean = True
        Public Property AutoExpandAllGroups As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowColumnMoving As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
        Public Property UseNewCustomFilterDialog As Boolean
    End Class

    Public Class GridOptionsDetail
        Public Property EnableMasterViewMode As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property AutoWidth As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
    End Class

    ' The view's filter as a set of column filters.
    Public Class ViewFilter
        Private ReadOnly _v As GridView
        Friend Sub New(v As GridView)
            _v = v
        End Sub
        Public Sub Clear()
            _v.ClearColumnsFilter()
        End Sub
        Public Sub Add(column As GridColumn, filterInfo As ColumnFilterInfo)
            column.FilterInfo = filterInfo
        End Sub
    End Class

    ''' <summary>
    ''' Has no CellValue or State, unlike the DevExpress version, so a handler must read the cell
    ''' value through the view by RowHandle and Column.
    ''' </summary>
    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
        End Sub
    End Class

    Public Class InitNewRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    ''' <summary>
    ''' Empty in this stub, unlike DevExpress, whose version exposes the menu, its type, hit info
    ''' and an Allow flag. RaisePopupMenu always passes a new empty instance.
    ''' </summary>
    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub InitNewRowEventHandler(sender As Object, e As InitNewRowEventArgs)

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    Public Delegate Sub PopupMenuShowingEventHandler(sender As Object, e As PopupMenuShowingEventArgs)

    ' A group row: data handles First..Last share Value in Column.
    Friend Class GroupInfo
        Public Column As GridColumn, Value As Object, Level As Integer, First As Integer, Last As Integer, Key As String
        Public Children As New List(Of GroupInfo)
        Public Handle As Integer
    End Class

    ' Rows of the data source after filter and sort; a data row's handle is its index here, group rows
    ' have handles -1, -2, ... and the new item row GridControl.NewItemRowHandle. The visible row list
    ' (RowCount, GetVisibleRowHandle) holds the group rows and the data rows of expanded groups.
    Partial Public Class GridView
        Inherits ColumnView
        Public Event DoubleClick As EventHandler
        Public Event LostFocus As EventHandler
        Public Event ValidatingEditor As Global.DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventHandler
        Public Event ShowingEditor As CancelEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event InitNewRow As InitNewRowEventHandler
        Public Event RowUpdated As RowObjectEventHandler
        Public Event ValidateRow As ValidateRowEventHandler
        Public Event CustomDrawEmptyForeground As CustomDrawEventHandler
        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event PopupMenuShowing As PopupMenuShowingEventHandler
        Public Event ShowCustomizationForm As EventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event FilterEditorCreated As FilterControlEventHandler
        Public Event CustomSummaryCalculate As CustomSummaryEventHandler
        Public Event CustomUnboundColumnData As CustomColumnDataEventHandler

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property FormatRules As New List(Of GridFormatRule)
        Public ReadOnly Property FormatConditions As New List(Of StyleFormatCondition)
        Public ReadOnly Property GroupSummary As New List(Of GridGroupSummaryItem)
        Public ReadOnly Property ActiveFilter As ViewFilter
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property NewItemRowText As String = "Click here to add a new row"
        Public Property DefaultRelationIndex As Integer
        Public ReadOnly Property CustomizationForm As Form

        Friend DataList As IList
        Friend Host As ViewHost
        Friend NewRow As Object
        Friend ReadOnly Lines As New List(Of Integer)
        Friend ReadOnly Display As New List(Of Integer)
        Private _props As PropertyDescriptorCollection
        Private _rows As New List(Of Object)
        Private ReadOnly _groups As New List(Of GroupInfo)
        Private ReadOnly _expanded As New Dictionary(Of String, Boolean)
        Private ReadOnly _sel As New HashSet(Of Object)
        Private ReadOnly _cache As New Dictionary(Of Object, Object)
        Private _dirty As Boolean = True, _focused As Integer = GridControl.InvalidRowHandle, _focusedKey As Object
        Private _focusedCol As GridColumn, _editRow As Object, _filter As String = "", _visCache As List(Of GridColumn)

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            ActiveFilter = New ViewFilter(Me)
        End Sub

        '--- binding -----------------------------------------------------------------------------

        Friend Sub SetList(list As IList)
            Host?.CloseEditor(False)
            CancelRowEdit()
            If TypeOf DataList Is IBindingList Then RemoveHandler DirectCast(DataList, IBindingList).ListChanged, AddressOf OnListChanged
            DataList = list
            If TypeOf list Is IBindingList Then AddHandler DirectCast(list, IBindingList).ListChanged, AddressOf OnListChanged
            _focused = GridControl.InvalidRowHandle
            ReadFields()
        End Sub

        ' Fields of the source; a view without columns gets one visible column per field.
        Private Sub ReadFields()
            _props = If(DataList Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(DataList))
            If Columns.Count = 0 AndAlso _props IsNot Nothing Then
                For Each pd As PropertyDescriptor In _props
                    If GetType(IList).IsAssignableFrom(pd.PropertyType) Then Continue For
                    Columns.Add(New GridColumn With {.FieldName = pd.Name, .Name = "col" & pd.Name, .Visible = True})
                Next
            End If
            DataChanged()
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.Reset OrElse e.ListChangedType = ListChangedType.PropertyDescriptorAdded OrElse e.ListChangedType = ListChangedType.PropertyDescriptorDeleted OrElse e.ListChangedType = ListChangedType.PropertyDescriptorChanged Then ReadFields() Else DataChanged()
        End Sub

        Friend Function SourceTable() As DataTable
            Dim l = DataList
            If TypeOf l Is BindingSource Then l = DirectCast(l, BindingSource).List
            If TypeOf l Is DataView Then Return DirectCast(l, DataView).Table
            If l IsNot Nothing AndAlso l.Count > 0 AndAlso TypeOf l(0) Is DataRowView Then Return DirectCast(l(0), DataRowView).Row.Table
            Return Nothing
        End Function

        Friend Sub DataChanged()
            _dirty = True
            _visCache = Nothing
            Host?.Changed()
        End Sub

        Friend Sub LayoutChanged()
            _visCache = Nothing
            Host?.Changed()
        End Sub

        Friend Sub FilterChanged()
            DataChanged()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Sub OnEndInit()
            Dim i = 0
            For Each c In Columns.L.Where(Function(x) x.VisKey >= 0).OrderBy(Function(x) x.VisKey).ToList
                c.VisKey = i
                i += 1
            Next
            LayoutChanged()
            GridControl?.Rebind()
        End Sub

        Friend Sub ColumnAdded(c As GridColumn)
            If Not Initializing AndAlso c.VisKey >= 0 Then
                Dim k = c.VisKey
                c.VisKey = -1
                SetVisibleIndex(c, If(k >= 100000, VisibleColumns.Count, k))
            End If
            DataChanged()
        End Sub

        ' Visible columns in order (grouped columns are left out unless ShowGroupedColumns).
        Friend Function VisibleColumns() As List(Of GridColumn)
            If _visCache Is Nothing Then _visCache = Columns.L.Where(Function(c) c.VisKey >= 0).OrderBy(Function(c) c.VisKey).ToList
            Return _visCache
        End Function

        Friend Function ShownColumns() As List(Of GridColumn)
            Dim l = VisibleColumns.Where(Function(c) OptionsView.ShowGroupedColumns OrElse c.GroupIndex < 0)
            Return l.Where(Function(c) c.Fixed = FixedStyle.Left).Concat(l.Where(Function(c) c.Fixed = FixedStyle.None)).Concat(l.Where(Function(c) c.Fixed = FixedStyle.Right)).ToList
        End Function

        Friend Sub SetVisibleIndex(c As GridColumn, index As Integer)
            Dim l = New List(Of GridColumn)(VisibleColumns)
            l.Remove(c)
            c.VisKey = -1
            If index >= 0 Then l.Insert(Math.Min(index, l.Count), c)
            For i = 0 To l.Count - 1
                l(i).VisKey = i
            Next
            LayoutChanged()
        End Sub

        '--- rows ----------------------------------------------------------------------------------

        Private Shared Function KeyOf(o As Object) As Object
            Return If(TypeOf o Is DataRowView, DirectCast(o, DataRowView).Row, o)
        End Function

        Friend Sub EnsureRows()
            If Not _dirty Then Exit Sub
            _dirty = False
            _cache.Clear()
            Dim items As New List(Of Object)
            If DataList IsNot Nothing Then
                Dim keep As HashSet(Of DataRow) = Nothing
                Dim crit = ActiveFilterString
                ' Criteria are applied only when the source resolves to a DataTable, through
                ' DataTable.Select on the converted expression. Any other list, or a criteria
                ' string that fails to convert or select, leaves the rows unfiltered, unlike
                ' DevExpress, which filters any data source. Rows still being added (IsNew) always
                ' stay.
                If crit <> "" AndAlso SourceTable() IsNot Nothing Then
                    Try
                        keep = New HashSet(Of DataRow)(SourceTable.Select(GridUtil.ToExpression(crit)))
                    Catch
                    End Try
                End If
                For i = 0 To DataList.Count - 1
                    Dim o = DataList(i)
                    If o Is NewRow Then Continue For
                    Dim drv = TryCast(o, DataRowView)
                    If keep Is Nothing OrElse drv Is Nothing OrElse drv.IsNew OrElse keep.Contains(drv.Row) Then items.Add(o)
                Next
            End If
            Dim keys = Columns.L.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).Concat(Columns.L.Where(Function(c) c.GroupIndex < 0 AndAlso c.SortOrder <> ColumnSortOrder.None).OrderBy(Function(c) c.SortIndex)).ToList
            If keys.Count > 0 Then
                Dim vals = items.Select(Function(o) keys.Select(Function(k) RowValue(o, k)).ToArray).ToList
                Dim idx = Enumerable.Range(0, items.Count).ToList
                idx.Sort(Function(a, b)
                             For k = 0 To keys.Count - 1
                                 Dim r = GridUtil.CompareValues(vals(a)(k), vals(b)(k))
                                 If r <> 0 Then Return If(keys(k).SortOrder = ColumnSortOrder.Descending, -r, r)
                             Next
                             Return a.CompareTo(b)
                         End Function)
                items = idx.Select(Function(i) items(i)).ToList
            End If
            _rows = items
            _groups.Clear()
            Dim gcols = keys.Where(Function(c) c.GroupIndex >= 0).ToList
            Dim top = BuildGroups(0, 0, _rows.Count - 1, gcols, "")
            Flatten(top)
            ' focus stays on the same row when it is still there, else on the same position
            Dim prev = _focused, prevKey = _focusedKey
            If _focused >= 0 OrElse _focused = GridControl.InvalidRowHandle Then
                Dim h = If(prevKey Is Nothing, -1, _rows.FindIndex(Function(o) KeyOf(o) Is prevKey))
                If h < 0 Then h = Math.Max(0, Math.Min(_focused, _rows.Count - 1))
                _focused = If(_rows.Count = 0, GridControl.InvalidRowHandle, h)
            ElseIf _focused <> GridControl.NewItemRowHandle AndAlso _focused < -_groups.Count Then
                _focused = If(_rows.Count = 0, GridControl.InvalidRowHandle, 0)
            End If
            _focusedKey = If(_focused >= 0, KeyOf(_rows(_focused)), Nothing)
            If prev <> _focused OrElse prevKey IsNot _focusedKey Then FocusMoved(prev, prevKey IsNot _focusedKey)
        End Sub

        Private Function BuildGroups(level As Integer, first As Integer, last As Integer, gcols As List(Of GridColumn), parentKey As String) As List(Of GroupInfo)
            Dim res As New List(Of GroupInfo)
            If level >= gcols.Count Then Return res
            Dim c = gcols(level), i = first
            While i <= last
                Dim v = RowValue(_rows(i), c), j = i
                While j < last AndAlso GridUtil.CompareValues(RowValue(_rows(j + 1), c), v) = 0
                    j += 1
                End While
                Dim g As New GroupInfo With {.Column = c, .Value = v, .Level = level, .First = i, .Last = j, .Key = parentKey & "|" & If(GridUtil.IsNull(v), "", v.ToString)}
                _groups.Add(g)
                g.Handle = -_groups.Count
                g.Children = BuildGroups(level + 1, i, j, gcols, g.Key)
                res.Add(g)
                i = j + 1
            End While
            Return res
        End Function

        ' Display holds the visible rows plus group footers (Integer.MinValue + 2 + group index) and the new item row.
        Private Sub Flatten(top As List(Of GroupInfo))
            Lines.Clear()
            Display.Clear()
            If OptionsView.NewItemRowPosition = NewItemRowPosition.Top Then Display.Add(GridControl.NewItemRowHandle)
            If _groups.Count = 0 Then
                For h = 0 To _rows.Count - 1
                    Lines.Add(h)
                Next
                Display.AddRange(Lines)
            Else
                AddGroupLines(top)
            End If
            If OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom Then Display.Add(GridControl.NewItemRowHandle)
            Host?.Changed()
        End Sub

        Private Sub AddGroupLines(gs As List(Of GroupInfo))
            Dim footer = OptionsView.GroupFooterShowMode <> GroupFooterShowMode.Hidden AndAlso GroupSummary.Any(Function(s) s.ShowInGroupColumnFooter IsNot Nothing)
            For Each g In gs
                Lines.Add(g.Handle)
                Display.Add(g.Handle)
                Dim ex = IsExpanded(g)
                If ex Then
                    If g.Children.Count > 0 Then
                        AddGroupLines(g.Children)
                    Else
                        For h = g.First To g.Last
                            Lines.Add(h)
                            Display.Add(h)
                        Next
                    End If
                End If
                If footer AndAlso (ex OrElse OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleAlways) Then Display.Add(Integer.MinValue + 2 - g.Handle - 1)
            Next
        End Sub

        Private Function IsExpanded(g As GroupInfo) As Boolean
            Dim v As Boolean
            Return If(_expanded.TryGetValue(g.Key, v), v, OptionsBehavior.AutoExpandAllGroups)
        End Function

        Friend Function Group(handle As Integer) As GroupInfo
            EnsureRows()
            Return If(handle < 0 AndAlso handle >= -_groups.Count, _groups(-handle - 1), Nothing)
        End Function

        Friend ReadOnly Property GroupLevels As Integer
            Get
                Return Columns.L.Where(Function(c) c.GroupIndex >= 0).Count
            End Get
        End Property

        Friend Sub SetRowExpanded(rowHandle As Integer, expanded As Boolean)
            Dim g = Group(rowHandle)
            If g Is Nothing Then Exit Sub
            _expanded(g.Key) = expanded
            Flatten(_groups.Where(Function(x) x.Level = 0).ToList)
        End Sub

        Public Sub ExpandGroupRow(rowHandle As Integer)
            SetRowExpanded(rowHandle, True)
        End Sub

        Public Sub ExpandAllGroups()
            EnsureRows()
            For Each g In _groups
                _expanded(g.Key) = True
            Next
            Flatten(_groups.Where(Function(x) x.Level = 0).ToList)
        End Sub

        Friend Function GetRowExpanded(rowHandle As Integer) As Boolean
            Dim g = Group(rowHandle)
            Return g IsNot Nothing AndAlso IsExpanded(g)
        End Function

        Public ReadOnly Property RowCount As Integer
            Get
                EnsureRows()
                Return Lines.Count
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                EnsureRows()
                Return _rows.Count
            End Get
        End Property

        Public Function GetVisibleRowHandle(rowVisibleIndex As Integer) As Integer
            EnsureRows()
            Return If(rowVisibleIndex >= 0 AndAlso rowVisibleIndex < Lines.Count, Lines(rowVisibleIndex), GridControl.InvalidRowHandle)
        End Function

        Friend Function GetVisibleIndex(rowHandle As Integer) As Integer
            EnsureRows()
            Return Lines.IndexOf(rowHandle)
        End Function

        Public Function IsGroupRow(rowHandle As Integer) As Boolean
            Return Group(rowHandle) IsNot Nothing
        End Function

        Public Function IsDataRow(rowHandle As Integer) As Boolean
            EnsureRows()
            Return rowHandle >= 0 AndAlso rowHandle < _rows.Count
        End Function

        Public Function GetRow(rowHandle As Integer) As Object
            EnsureRows()
            If rowHandle = GridControl.NewItemRowHandle Then Return NewRow
            Return If(rowHandle >= 0 AndAlso rowHandle < _rows.Count, _rows(rowHandle), Nothing)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Return TryCast(GetRow(rowHandle), DataRowView)?.Row
        End Function

        '--- values --------------------------------------------------------------------------------

        Friend Function FieldValue(o As Object, fieldName As String) As Object
            Dim pd = _props?.Find(fieldName, True)
            If pd Is Nothing OrElse o Is Nothing Then Return Nothing
            Try
                Return pd.GetValue(o)
            Catch
                Return Nothing
            End Try
        End Function

        Friend Function RowValue(o As Object, c As GridColumn) As Object
            If o Is Nothing OrElse c Is Nothing Then Return Nothing
            If c.IsUnbound Then
                Dim e As New CustomColumnDataEventArgs(c, If(DataList Is Nothing, -1, DataList.IndexOf(o)), o, Nothing, True)
                RaiseEvent CustomUnboundColumnData(Me, e)
                Return e.Value
            End If
            Return FieldValue(o, c.FieldName)
        End Function

        Friend Function FieldType(c As GridColumn) As Type
            If c.IsUnbound Then Return If(c.UnboundDataType, GetType(Object))
            Dim t = _props?.Find(c.FieldName, True)?.PropertyType
            Return If(Nullable.GetUnderlyingType(If(t, GetType(Object))), If(t, GetType(Object)))
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Dim o = GetRow(rowHandle)
            If o Is Nothing Then
                Dim g = Group(rowHandle)
                Return If(g IsNot Nothing AndAlso g.Column Is column, g.Value, Nothing)
            End If
            Return RowValue(o, column)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim c = Columns.ColumnByFieldName(fieldName)
            If c IsNot Nothing Then Return GetRowCellValue(rowHandle, c)
            Return FieldValue(GetRow(rowHandle), fieldName)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            Return DisplayText(column, GetRowCellValue(rowHandle, column))
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Return DisplayText(Columns.ColumnByFieldName(fieldName), GetRowCellValue(rowHandle, fieldName))
        End Function

        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        Public Function GetFocusedRowCellDisplayText(column As GridColumn) As String
            Return GetRowCellDisplayText(FocusedRowHandle, column)
        End Function

        Public Function GetFocusedRowCellDisplayText(fieldName As String) As String
            Return GetRowCellDisplayText(FocusedRowHandle, fieldName)
        End Function

        Public Function GetFocusedDisplayText() As String
            Return GetRowCellDisplayText(FocusedRowHandle, FocusedColumn)
        End Function

        ' Text of a value as the cell shows it: lookup and image combo items by their text, none for a sparkline, else the column format.
        Friend Function DisplayText(c As GridColumn, v As Object) As String
            If c Is Nothing Then Return If(GridUtil.IsNull(v), "", v.ToString)
            Dim ri As Object = c.ColumnEdit
            If ri IsNot Nothing AndAlso Not GridUtil.IsNull(v) Then
                Try
                    If TypeOf ri Is RepositoryItemLookUpEditBase Then
                        Dim list = TryCast(ListBindingHelper.GetList(ri.DataSource, ""), IList)
                        Dim props = ListBindingHelper.GetListItemProperties(list)
                        Dim vm = props.Find(If(CStr(ri.ValueMember) <> "", CStr(ri.ValueMember), CStr(ri.DisplayMember)), True), dm = props.Find(CStr(ri.DisplayMember), True)
                        For Each it In list
                            If GridUtil.CompareValues(vm.GetValue(it), v) = 0 Then Return If(dm Is Nothing, "", CStr(If(GridUtil.IsNull(dm.GetValue(it)), "", dm.GetValue(it).ToString)))
                        Next
                    ElseIf TypeOf ri Is RepositoryItemImageComboBox Then
                        For Each it In ri.Items
                            If GridUtil.CompareValues(it.Value, v) = 0 Then Return CStr(it.Description)
                        Next
                    ElseIf TypeOf ri Is RepositoryItemSparklineEdit Then
                        Return ""
                    End If
                Catch
                End Try
            End If
            Return c.DisplayFormat.Format(v)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            Dim o = GetRow(rowHandle)
            If o Is Nothing OrElse column Is Nothing Then Exit Sub
            If column.IsUnbound Then
                RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(column, DataList.IndexOf(o), o, value, False))
            Else
                Dim pd = _props?.Find(column.FieldName, True)
                If pd Is Nothing Then Exit Sub
                Dim t = FieldType(column)
                If GridUtil.IsNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso t IsNot GetType(String)) Then
                    value = If(TypeOf o Is DataRowView, CObj(DBNull.Value), Nothing)
                ElseIf TypeOf value Is String AndAlso t IsNot GetType(String) AndAlso t IsNot GetType(Object) Then
                    value = Convert.ChangeType(value, t)
                End If
                ' A row edit first (as the grid does), so that CancelRowEdit can undo the value.
                If o IsNot NewRow Then TryCast(o, IEditableObject)?.BeginEdit()
                pd.SetValue(o, value)
                If o IsNot NewRow Then
                    If rowHandle = _focused Then _editRow = o Else TryCast(o, IEditableObject)?.EndEdit()
                End If
            End If
            Host?.Changed()
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            SetRowCellValue(rowHandle, Columns.ColumnByFieldName(fieldName), value)
        End Sub

        '--- focus and selection -------------------------------------------------------------------

        Public Property FocusedRowHandle As Integer
            Get
                EnsureRows()
                Return _focused
            End Get
            Set(value As Integer)
                SetFocusedRow(value)
            End Set
        End Property

        ' Leaves the current row (committing its edits); False when its validation keeps the focus there.
        Friend Function SetFocusedRow(h As Integer) As Boolean
            EnsureRows()
            If h >= _rows.Count OrElse (h < 0 AndAlso h <> GridControl.NewItemRowHandle AndAlso Group(h) Is Nothing) Then Return True
            If h = _focused Then Return True
            Dim target = If(h >= 0, _rows(h), Nothing)
            If Not UpdateCurrentRow() Then Return False
            EnsureRows()
            If target IsNot Nothing Then h = _rows.IndexOf(target)
            If h = _focused Then Return True
            Dim prev = _focused
            _focused = h
            _focusedKey = If(h >= 0, KeyOf(_rows(h)), Nothing)
            For Each g In _groups.Where(Function(x) h >= x.First AndAlso h <= x.Last AndAlso Not IsExpanded(x))
                _expanded(g.Key) = True
            Next
            If h >= 0 Then Flatten(_groups.Where(Function(x) x.Level = 0).ToList)
            FocusMoved(prev, True)
            Return True
        End Function

        Friend HostSelects As Boolean

        Private Sub FocusMoved(prev As Integer, otherRow As Boolean)
            If otherRow AndAlso OptionsSelection.MultiSelect AndAlso Not CheckBoxSelect AndAlso Not HostSelects Then
                _sel.Clear()
                If _focusedKey IsNot Nothing Then _sel.Add(_focusedKey)
            End If
            Host?.MakeVisible(_focused)
            Host?.Changed()
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, _focused))
            GridControl?.MasterRowChanged(Me)
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                If _focusedCol Is Nothing OrElse _focusedCol.View IsNot Me OrElse Not _focusedCol.Visible Then _focusedCol = ShownColumns.FirstOrDefault
                Return _focusedCol
            End Get
            Set(value As GridColumn)
                If value Is _focusedCol Then Exit Property
                Host?.CloseEditor(True)
                _focusedCol = value
                Host?.Changed()
            End Set
        End Property

        Public Property TopRowIndex As Integer
            Get
                Return If(Host Is Nothing, 0, Host.TopRowIndex)
            End Get
            Set(value As Integer)
                If Host IsNot Nothing Then Host.TopRowIndex = value
            End Set
        End Property

        Public Sub MoveLast()
            If RowCount > 0 Then FocusedRowHandle = Lines(Lines.Count - 1)
        End Sub

        Public ReadOnly Property IsFocusedView As Boolean
            Get
                Return Host IsNot Nothing AndAlso Host.ContainsFocus
            End Get
        End Property

        Public Sub Focus()
            Host?.Focus()
        End Sub

        Friend ReadOnly Property CheckBoxSelect As Boolean
            Get
                Return OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            End Get
        End Property

        Public Sub SelectRow(rowHandle As Integer)
            Dim o = GetRow(rowHandle)
            If o IsNot Nothing Then _sel.Add(KeyOf(o))
            Host?.Changed()
        End Sub

        Friend Sub UnselectRow(rowHandle As Integer)
            Dim o = GetRow(rowHandle)
            If o IsNot Nothing Then _sel.Remove(KeyOf(o))
            Host?.Changed()
        End Sub

        Public Sub ClearSelection()
            _sel.Clear()
            Host?.Changed()
        End Sub

        Friend Function IsRowSelected(rowHandle As Integer) As Boolean
            If Not OptionsSelection.MultiSelect Then Return rowHandle = FocusedRowHandle
            Dim o = GetRow(rowHandle)
            Return o IsNot Nothing AndAlso _sel.Contains(KeyOf(o))
        End Function

        Public Function GetSelectedRows() As Integer()
            EnsureRows()
            If Not OptionsSelection.MultiSelect Then Return If(_focused >= 0 OrElse Group(_focused) IsNot Nothing, {_focused}, New Integer() {})
            ' In multi-select mode only data rows can be returned, because _sel holds row keys.
            ' DevExpress can also report selected group rows here.
            Return Enumerable.Range(0, _rows.Count).Where(Function(h) _sel.Contains(KeyOf(_rows(h)))).ToArray
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows.Length
            End Get
        End Property

        '--- editing -------------------------------------------------------------------------------

        Public ReadOnly Property IsEditing As Boolean
            Get
                Return Host IsNot Nothing AndAlso Host.Editor IsNot Nothing
            End Get
        End Property

        Friend Function RaiseShowingEditor() As Boolean
            Dim e As New CancelEventArgs
            RaiseEvent ShowingEditor(Me, e)
            Return Not e.Cancel
        End Function

        Friend Function RaiseValidatingEditor(value As Object) As Object
            Dim e As New Global.DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs(value)
            RaiseEvent ValidatingEditor(Me, e)
            Return e.Value
        End Function

        ' Starts a new row through the data source (IBindingList.AddNew) and raises InitNewRow.
        Friend Sub BeginNewRow()
            Dim bl = TryCast(DataList, IBindingList)
            If NewRow IsNot Nothing OrElse bl Is Nothing OrElse Not bl.AllowNew Then Exit Sub
            NewRow = bl.AddNew()
            _focused = GridControl.NewItemRowHandle
            _focusedKey = Nothing
            RaiseEvent InitNewRow(Me, New InitNewRowEventArgs(GridControl.NewItemRowHandle))
            Host?.Changed()
        End Sub

        Public Sub AddNewRow()
            If SetFocusedRow(GridControl.NewItemRowHandle) Then BeginNewRow()
        End Sub

        ' Ends the edit of the focused row: ValidateRow, then IEditableObject.EndEdit and RowUpdated.
        Public Function UpdateCurrentRow() As Boolean
            If Host IsNot Nothing AndAlso Not Host.CloseEditor(True) Then Return False
            Dim row = If(NewRow, _editRow)
            If row Is Nothing Then Return True
            Dim e As New ValidateRowEventArgs(If(row Is NewRow, GridControl.NewItemRowHandle, _focused), row)
            RaiseEvent ValidateRow(Me, e)
            If Not e.Valid Then
                If MessageBox.Show(e.ErrorText & vbCrLf & "Do you want to correct the value?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then Return False
                CancelRowEdit()
                Return True
            End If
            Dim wasNew = row Is NewRow
            NewRow = Nothing
            _editRow = Nothing
            Try
                TryCast(row, IEditableObject)?.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TryCast(row, IEditableObject)?.CancelEdit()
                DataChanged()
                Return True
            End Try
            DataChanged()
            EnsureRows()
            Dim h = _rows.IndexOf(row)
            If wasNew AndAlso h >= 0 Then
                Dim prev = _focused
                _focused = h
                _focusedKey = KeyOf(row)
                FocusMoved(prev, True)
            End If
            RaiseEvent RowUpdated(Me, New RowObjectEventArgs(h, row))
            Return True
        End Function

        Friend Sub CancelUpdateCurrentRow()
            Host?.CloseEditor(False)
            CancelRowEdit()
        End Sub

        Private Sub CancelRowEdit()
            If NewRow IsNot Nothing Then TryCast(NewRow, IEditableObject)?.CancelEdit()
            If _editRow IsNot Nothing Then TryCast(_editRow, IEditableObject)?.CancelEdit()
            NewRow = Nothing
            _editRow = Nothing
            DataChanged()
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If rowHandle = GridControl.NewItemRowHandle Then
                CancelUpdateCurrentRow()
                Exit Sub
            End If
            Dim o = GetRow(rowHandle)
            If o Is Nothing Then Exit Sub
            Host?.CloseEditor(False)
            If o Is _editRow Then _editRow = Nothing
            DeleteObject(o)
        End Sub

        Public Sub DeleteSelectedRows()
            Host?.CloseEditor(False)
            For Each o In GetSelectedRows.Select(Function(h) GetRow(h)).Where(Function(x) x IsNot Nothing).ToList
                If o Is _editRow Then _editRow = Nothing
                DeleteObject(o)
            Next
            _sel.Clear()
        End Sub

        Private Sub DeleteObject(o As Object)
            If TypeOf o Is DataRowView Then DirectCast(o, DataRowView).Delete() Else DataList.Remove(o)
            DataChanged()
        End Sub

        '--- sort, filter, summaries -----------------------------------------------------------------

        Public Sub ClearSorting()
            For Each c In Columns.L.Where(Function(x) x.GroupIndex < 0)
                c.SortOrder = ColumnSortOrder.None
            Next
        End Sub

        Public Sub ClearColumnsFilter()
            For Each c In Columns.L
                c.FilterInfo = Nothing
            Next
            _filter = ""
            FilterChanged()
        End Sub

        ' Column filters and the view's own criteria, joined with And.
        Public Property ActiveFilterString As String
            Get
                Dim parts = Columns.L.Select(Function(c) c.FilterInfo.FilterString).Concat({_filter}).Where(Function(s) s <> "").ToList
                Return If(parts.Count = 1, parts(0), String.Join(" And ", parts.Select(Function(s) "(" & s & ")")))
            End Get
            Set(value As String)
                For Each c In Columns.L
                    c.FilterInfo = Nothing
                Next
                _filter = If(value, "")
                FilterChanged()
            End Set
        End Property

        Public Sub RefreshData()
            ReadFields()
        End Sub

        ' Value of a summary over data handles first..last (a group's rows or, with group 0, all rows).
        Friend Function Summary(item As GridSummaryItem, col As GridColumn, first As Integer, last As Integer, groupHandle As Integer) As Object
            Dim key = Tuple.Create(item, groupHandle)
            Dim res As Object = Nothing
            If _cache.TryGetValue(key, res) Then Return res
            Dim field = If(item.FieldName <> "", item.FieldName, If(col?.FieldName, ""))
            Select Case item.SummaryType
                Case SummaryItemType.None
                Case SummaryItemType.Count
                    res = last - first + 1
                Case SummaryItemType.Custom
                    Dim e As New CustomSummaryEventArgs With {.Item = item, .GroupRowHandle = groupHandle}
                    RaiseEvent CustomSummaryCalculate(Me, e)
                    e.SummaryProcess = CustomSummaryProcess.Calculate
                    For h = first To last
                        e.RowHandle = h
                        e.FieldValue = GetRowCellValue(h, field)
                        RaiseEvent CustomSummaryCalculate(Me, e)
                    Next
                    e.SummaryProcess = CustomSummaryProcess.Finalize
                    RaiseEvent CustomSummaryCalculate(Me, e)
                    res = e.TotalValue
                Case Else
                    Dim n = 0, sum As Double = 0, mn As Object = Nothing, mx As Object = Nothing
                    For h = first To last
                        Dim v = GetRowCellValue(h, field)
                        If GridUtil.IsNull(v) Then Continue For
                        n += 1
                        If GridUtil.IsNumber(v) Then sum += Convert.ToDouble(v)
                        If mn Is Nothing OrElse GridUtil.CompareValues(v, mn) < 0 Then mn = v
                        If mx Is Nothing OrElse GridUtil.CompareValues(v, mx) > 0 Then mx = v
                    Next
                    res = If(item.SummaryType = SummaryItemType.Sum, sum, If(item.SummaryType = SummaryItemType.Min, mn, If(item.SummaryType = SummaryItemType.Max, mx, If(n = 0, Nothing, CObj(sum / n)))))
            End Select
            _cache(key) = res
            Return res
        End Function

        ' Smallest and largest value of a column over the data rows (for data bars).
        Friend Sub ColumnRange(c As GridColumn, ByRef lo As Double, ByRef hi As Double)
            Dim r As Object = Nothing
            If Not _cache.TryGetValue(c, r) Then
                Dim vals = _rows.Select(Function(o) RowValue(o, c)).Where(Function(v) GridUtil.IsNumber(v)).Select(Function(v) Convert.ToDouble(v)).ToList
                r = New Double() {Math.Min(0, If(vals.Count = 0, 0, vals.Min)), Math.Max(0, If(vals.Count = 0, 0, vals.Max))}
                _cache(c) = r
            End If
            lo = r(0)
            hi = r(1)
        End Sub

        '--- layout --------------------------------------------------------------------------------

        Public Sub BestFitColumns()
            EnsureRows()
            Dim f = If(Appearance.Row.Font, Control.DefaultFont)
            For Each c In VisibleColumns()
                If c.OptionsColumn.FixedWidth Then Continue For
                Dim w = TextRenderer.MeasureText(c.HeaderText, If(Appearance.HeaderPanel.Font, f)).Width + 24
                Dim cf = If(c.AppearanceCell.Font IsNot Control.DefaultFont, c.AppearanceCell.Font, f)
                ' Only the first 2000 data rows in view order are measured, with a fixed padding
                ' of 24 pixels for the header and 10 for cells. DevExpress measures all rows by
                ' default (BestFitMaxRowCount of -1).
                For h = 0 To Math.Min(_rows.Count, 2000) - 1
                    w = Math.Max(w, TextRenderer.MeasureText(GetRowCellDisplayText(h, c), cf).Width + 10)
                Next
                c.Width = w
            Next
        End Sub

        Friend Sub ShowColumnChooser()
            If CustomizationForm IsNot Nothing AndAlso Not CustomizationForm.IsDisposed Then
                CustomizationForm.Activate()
                Exit Sub
            End If
            ' Shows a checked list of every column that toggles Visible directly, unlike the
            ' DevExpress customization form, which lists hidden columns to drag back onto the
            ' header. The handler maps a list index straight to a Columns index, so the list has
            ' to be filled in Columns.L order.
            Dim f As New Form With {.Text = "Customization", .FormBorderStyle = FormBorderStyle.SizableToolWindow, .Size = New Size(220, 320), .StartPosition = FormStartPosition.Manual, .ShowInTaskbar = False}
            Dim lb As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
            For Each c In Columns.L
                lb.Items.Add(c.HeaderText, c.Visible)
            Next
            AddHandler lb.ItemCheck, Sub(s, e) Columns(e.Index).Visible = (e.NewValue = CheckState.Checked)
            f.Controls.Add(lb)
            If Host IsNot Nothing Then f.Location = Host.PointToScreen(New Point(Host.Width - f.Width, 0))
            _CustomizationForm = f
            AddHandler f.FormClosed, Sub() _CustomizationForm = Nothing
            f.Show(Host?.FindForm)
            RaiseEvent ShowCustomizationForm(Me, EventArgs.Empty)
        End Sub

        '--- raised from the host ------------------------------------------------------------------

        Friend Sub RaiseDoubleClick()
            RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseLostFocus()
            RaiseEvent LostFocus(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaisePopupMenu()
            RaiseEvent PopupMenuShowing(Me, New PopupMenuShowingEventArgs)
        End Sub

        Friend Sub RaiseFilterEditorCreated(c As Object)
            RaiseEvent FilterEditorCreated(Me, New FilterControlEventArgs(c))
        End Sub

        Friend Sub RaiseEmptyForeground(g As Graphics, r As Rectangle, a As AppearanceObject)
            RaiseEvent CustomDrawEmptyForeground(Me, New CustomDrawEventArgs(g, r, a))
        End Sub

        Friend Sub RaiseRowCellStyle(e As RowCellStyleEventArgs)
            RaiseEvent RowCellStyle(Me, e)
        End Sub
    End Class

End Namespace
