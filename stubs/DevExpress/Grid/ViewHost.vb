' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid): the control that paints a grid view and takes its input.
Namespace DevExpress.XtraGrid

    ' Paints, top to bottom: group panel, column headers, rows (group rows, data rows, group footers,
    ' new item row), footer with the column summaries and filter panel. Cells are edited in place by
    ' the column's repository item editor (RepositoryItem.CreateEditor) or a text box.
    Friend Class ViewHost
        Inherits Control
        Private Const IndW = 14, CheckW = 20, Indent = 16
        Private ReadOnly _grid As GridControl
        Private ReadOnly _vs As New VScrollBar, _hs As New HScrollBar
        Private _view As GridView, _top As Integer, _rowH As Integer = 20, _headH As Integer = 22, _panelH As Integer, _footH As Integer, _filterH As Integer
        Private _cols As New List(Of Tuple(Of GridColumn, Integer, Integer)), _x0 As Integer, _fixedW As Integer
        Private _resize As GridColumn, _resizeX As Integer, _resizeW As Integer, _drag As GridColumn, _dragFromPanel As Boolean, _dragStart As Point, _dragging As Boolean
        Private _anchor As Integer, _hover As GridColumn
        Friend Editor As Control
        Private _edCol As GridColumn, _edHandle As Integer, _edValue As Object

        Public Sub New(grid As GridControl)
            _grid = grid
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            _vs.Dock = DockStyle.Right
            _hs.Dock = DockStyle.Bottom
            Controls.Add(_vs)
            Controls.Add(_hs)
            AddHandler _vs.ValueChanged, Sub()
                                             _top = _vs.Value
                                             Invalidate()
                                         End Sub
            AddHandler _hs.ValueChanged, Sub() Invalidate()
        End Sub

        Public Property View As GridView
            Get
                Return _view
            End Get
            Set(value As GridView)
                CloseEditor(False)
                If _view IsNot Nothing Then _view.Host = Nothing
                _view = value
                If value IsNot Nothing Then value.Host = Me
                _top = 0
                Invalidate()
            End Set
        End Property

        ' Repaint request; safe from other threads.
        Friend Sub Changed()
            If Not IsHandleCreated Then Exit Sub
            If InvokeRequired Then BeginInvoke(New MethodInvoker(AddressOf Invalidate)) Else Invalidate()
        End Sub

        '--- geometry ------------------------------------------------------------------------------

        Private ReadOnly Property RowsTop As Integer
            Get
                Return _panelH + _headH
            End Get
        End Property

        Private ReadOnly Property RowsBottom As Integer
            Get
                Return ClientSize.Height - _footH - _filterH - If(_hs.Visible, _hs.Height, 0)
            End Get
        End Property

        Private ReadOnly Property PageRows As Integer
            Get
                Return Math.Max(1, (RowsBottom - RowsTop) \ _rowH)
            End Get
        End Property

        Private Function ShowFilterPanel() As Boolean
            Dim m = _view.OptionsView.ShowFilterPanelMode
            Return m = ShowFilterPanelMode.ShowAlways OrElse (m = ShowFilterPanelMode.Default AndAlso _view.ActiveFilterString <> "")
        End Function

        ' Column positions: fixed columns stay, the others move with the horizontal scroll bar.
        Private Sub Measure()
            _view.EnsureRows()
            Dim f = _view.Appearance.Row.Font
            _rowH = f.Height + 6
            _headH = _view.Appearance.HeaderPanel.Font.Height + 8
            _panelH = If(_view.OptionsView.ShowGroupPanel, 30, 0)
            _footH = If(_view.OptionsView.ShowFooter, _rowH + 2, 0)
            _filterH = If(ShowFilterPanel(), 22, 0)
            _x0 = IndW + If(_view.CheckBoxSelect, CheckW, 0) + _view.GroupLevels * Indent
            _vs.Visible = _view.Display.Count > PageRows
            Dim shown = _view.ShownColumns
            Dim avail = ClientSize.Width - _x0 - If(_vs.Visible, _vs.Width, 0)
            Dim widths = shown.Select(Function(c) c.Width).ToList
            If _view.OptionsView.ColumnAutoWidth AndAlso shown.Count > 0 Then
                Dim fixedSum = shown.Where(Function(c) c.OptionsColumn.FixedWidth).Sum(Function(c) c.Width)
                Dim flex = widths.Sum - fixedSum
                If flex > 0 Then
                    For i = 0 To shown.Count - 1
                        If Not shown(i).OptionsColumn.FixedWidth Then widths(i) = Math.Max(shown(i).MinWidth, CInt(shown(i).Width * (avail - fixedSum) / flex))
                    Next
                End If
            End If
            _cols.Clear()
            _fixedW = 0
            Dim x = 0
            For i = 0 To shown.Count - 1
                If shown(i).Fixed = FixedStyle.Left Then _fixedW += widths(i)
            Next
            Dim total = widths.Sum
            _hs.Visible = Not _view.OptionsView.ColumnAutoWidth AndAlso total > avail AndAlso avail > 0
            If _hs.Visible Then
                _hs.Maximum = total - _fixedW
                _hs.LargeChange = Math.Max(1, avail - _fixedW)
                If _hs.Value > _hs.Maximum - _hs.LargeChange + 1 Then _hs.Value = Math.Max(0, _hs.Maximum - _hs.LargeChange + 1)
            ElseIf _hs.Value <> 0 Then
                _hs.Value = 0
            End If
            For i = 0 To shown.Count - 1
                Dim left = _x0 + x - If(shown(i).Fixed = FixedStyle.Left, 0, _hs.Value)
                _cols.Add(Tuple.Create(shown(i), left, widths(i)))
                x += widths(i)
            Next
            Dim n = _view.Display.Count
            _vs.Visible = n > PageRows
            _top = Math.Max(0, Math.Min(_top, n - PageRows))
            If _vs.Visible Then
                _vs.Maximum = n - 1
                _vs.LargeChange = PageRows
                If _vs.Value <> _top Then _vs.Value = _top
            End If
        End Sub

        Private Function ColRect(c As GridColumn, y As Integer, h As Integer) As Rectangle
            Dim t = _cols.FirstOrDefault(Function(x) x.Item1 Is c)
            Return If(t Is Nothing, Rectangle.Empty, New Rectangle(t.Item2, y, t.Item3, h))
        End Function

        Private Function LineY(displayIndex As Integer) As Integer
            Return RowsTop + (displayIndex - _top) * _rowH
        End Function

        Friend Sub MakeVisible(handle As Integer)
            If _view Is Nothing Then Exit Sub
            Dim i = _view.Display.IndexOf(handle)
            If i < 0 Then Exit Sub
            If i < _top Then _top = i
            If i >= _top + PageRows Then _top = i - PageRows + 1
            Invalidate()
        End Sub

        Friend Property TopRowIndex As Integer
            Get
                If _view Is Nothing Then Return 0
                _view.EnsureRows()
                For i = _top To _view.Display.Count - 1
                    Dim k = _view.Lines.IndexOf(_view.Display(i))
                    If k >= 0 Then Return k
                Next
                Return 0
            End Get
            Set(value As Integer)
                If _view Is Nothing Then Exit Property
                Dim h = _view.GetVisibleRowHandle(value)
                _top = Math.Max(0, _view.Display.IndexOf(h))
                Invalidate()
            End Set
        End Property

        '--- hit testing ---------------------------------------------------------------------------

        Private Enum HitArea
            None
            GroupPanel
            Header
            HeaderEdge
            HeaderFilter
            Row
            RowCheck
            GroupExpand
            NewItem
            FilterClear
            FilterEdit
        End Enum

        Private Function HitTest(p As Point, ByRef col As GridColumn, ByRef handle As Integer) As HitArea
            col = Nothing
            handle = GridControl.InvalidRowHandle
            If _view Is Nothing Then Return HitArea.None
            If p.Y < _panelH Then
                col = GroupBoxes.Where(Function(b) b.Item2.Contains(p)).Select(Function(b) b.Item1).FirstOrDefault
                Return HitArea.GroupPanel
            End If
            For Each t In _cols
                If t.Item1.Fixed <> FixedStyle.Left AndAlso p.X < _x0 + _fixedW Then Continue For ' under the fixed columns
                If p.X >= t.Item2 AndAlso p.X < t.Item2 + t.Item3 Then col = t.Item1
            Next
            If p.Y < RowsTop Then
                For Each t In _cols
                    If Math.Abs(p.X - (t.Item2 + t.Item3)) <= 3 AndAlso t.Item1.OptionsColumn.AllowSize Then
                        col = t.Item1
                        Return HitArea.HeaderEdge
                    End If
                Next
                If col IsNot Nothing AndAlso _view.OptionsCustomization.AllowFilter AndAlso p.X >= ColRect(col, 0, 0).Right - 14 Then Return HitArea.HeaderFilter
                Return HitArea.Header
            End If
            If _filterH > 0 AndAlso p.Y >= ClientSize.Height - _filterH - If(_hs.Visible, _hs.Height, 0) AndAlso p.Y < ClientSize.Height - If(_hs.Visible, _hs.Height, 0) Then
                If p.X < 22 Then Return HitArea.FilterClear
                If _view.OptionsFilter.AllowFilterEditor AndAlso p.X > ClientSize.Width - 90 Then Return HitArea.FilterEdit
                Return HitArea.None
            End If
            If p.Y >= RowsBottom Then Return HitArea.None
            Dim i = _top + (p.Y - RowsTop) \ _rowH
            If i >= _view.Display.Count Then Return HitArea.None
            handle = _view.Display(i)
            If handle = GridControl.NewItemRowHandle Then Return HitArea.NewItem
            If IsFooter(handle) Then
                handle = GridControl.InvalidRowHandle
                Return HitArea.None
            End If
            Dim g = _view.Group(handle)
            If _view.CheckBoxSelect AndAlso p.X >= IndW + If(g Is Nothing, 0, g.Level * Indent) AndAlso p.X < IndW + CheckW + If(g Is Nothing, 0, g.Level * Indent) Then Return HitArea.RowCheck
            If g IsNot Nothing Then
                Dim gx = IndW + If(_view.CheckBoxSelect, CheckW, 0) + g.Level * Indent
                Return If(p.X >= gx AndAlso p.X < gx + Indent, HitArea.GroupExpand, HitArea.Row)
            End If
            Return HitArea.Row
        End Function

        ' Group footer lines are coded Integer.MinValue + 2 + group index.
        Private Shared Function IsFooter(h As Integer) As Boolean
            Return h > GridControl.NewItemRowHandle AndAlso h < -1000000
        End Function

        Private Function GroupBoxes() As List(Of Tuple(Of GridColumn, Rectangle))
            Dim res As New List(Of Tuple(Of GridColumn, Rectangle))
            Dim x = 8
            For Each c In _view.Columns.L.Where(Function(k) k.GroupIndex >= 0).OrderBy(Function(k) k.GroupIndex)
                Dim w = TextRenderer.MeasureText(c.HeaderText, _view.Appearance.HeaderPanel.Font).Width + 36
                res.Add(Tuple.Create(c, New Rectangle(x, 5, w, 20)))
                x += w + 6
            Next
            Return res
        End Function

        '--- painting ------------------------------------------------------------------------------

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(SystemColors.Window)
            If _view Is Nothing Then Exit Sub
            Measure()
            Dim v = _view
            Dim lineC As New Pen(Color.FromArgb(215, 215, 215))
            Dim cw = ClientSize.Width - If(_vs.Visible, _vs.Width, 0)
            ' group panel
            If _panelH > 0 Then
                g.FillRectangle(New SolidBrush(If(v.Appearance.GroupPanel.BackColor.IsEmpty, Color.FromArgb(235, 236, 239), v.Appearance.GroupPanel.BackColor)), 0, 0, cw, _panelH)
                Dim boxes = GroupBoxes()
                If boxes.Count = 0 Then TextRenderer.DrawText(g, "Drag a column header here to group by that column", Font, New Rectangle(8, 0, cw, _panelH), SystemColors.GrayText, TextFormatFlags.VerticalCenter)
                For Each b In boxes
                    DrawHeader(g, b.Item1, b.Item2)
                Next
            End If
            ' headers
            Dim hr As New Rectangle(0, _panelH, cw, _headH)
            ControlPaint.DrawButton(g, New Rectangle(0, _panelH, _x0, _headH), ButtonState.Flat)
            g.SetClip(New Rectangle(_x0, 0, cw - _x0, ClientSize.Height))
            For Each t In _cols
                If t.Item1.Fixed <> FixedStyle.Left Then g.SetClip(New Rectangle(_x0 + _fixedW, 0, Math.Max(0, cw - _x0 - _fixedW), ClientSize.Height))
                DrawHeader(g, t.Item1, New Rectangle(t.Item2, _panelH, t.Item3, _headH))
            Next
            g.ResetClip()
            If _dragging AndAlso _drag IsNot Nothing Then
                Dim p = PointToClient(MousePosition)
                If p.Y >= _panelH AndAlso p.Y < RowsTop Then g.FillRectangle(Brushes.Red, DropX(p.X) - 1, _panelH, 3, _headH)
            End If
            ' rows
            g.SetClip(New Rectangle(0, RowsTop, cw, Math.Max(0, RowsBottom - RowsTop)))
            Dim y = RowsTop, i = _top
            While i < v.Display.Count AndAlso y < RowsBottom
                Dim h = v.Display(i)
                If h = GridControl.NewItemRowHandle Then
                    DrawNewItemRow(g, y, cw, lineC)
                ElseIf IsFooter(h) Then
                    DrawGroupFooter(g, v.Group(-(h - (Integer.MinValue + 2)) - 1), y, cw, lineC)
                ElseIf h < 0 Then
                    DrawGroupRow(g, v.Group(h), y, cw, lineC)
                Else
                    DrawDataRow(g, h, y, cw, lineC)
                End If
                y += _rowH
                i += 1
            End While
            If y < RowsBottom Then
                Dim er As New Rectangle(0, y, cw, RowsBottom - y)
                If Not v.Appearance.Empty.BackColor.IsEmpty Then g.FillRectangle(New SolidBrush(v.Appearance.Empty.BackColor), er)
                v.RaiseEmptyForeground(g, er, v.Appearance.Empty)
            End If
            g.ResetClip()
            ' footer
            If _footH > 0 Then
                Dim fy = RowsBottom
                g.FillRectangle(New SolidBrush(If(v.Appearance.FooterPanel.BackColor.IsEmpty, Color.FromArgb(240, 240, 240), v.Appearance.FooterPanel.BackColor)), 0, fy, cw, _footH)
                g.DrawLine(lineC, 0, fy, cw, fy)
                For Each t In _cols
                    Dim si = t.Item1.SummaryItem
                    If si.SummaryType = SummaryItemType.None Then Continue For
                    Dim txt = si.Text(v.Summary(si, t.Item1, 0, v.DataRowCount - 1, 0))
                    Dim r As New Rectangle(t.Item2 + 2, fy + 2, t.Item3 - 4, _footH - 4)
                    ControlPaint.DrawBorder3D(g, r, Border3DStyle.SunkenOuter)
                    TextRenderer.DrawText(g, txt, v.Appearance.FooterPanel.Font, r, If(v.Appearance.FooterPanel.ForeColor.IsEmpty, SystemColors.ControlText, v.Appearance.FooterPanel.ForeColor), TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine)
                Next
            End If
            ' filter panel
            If _filterH > 0 Then
                Dim fy = ClientSize.Height - _filterH - If(_hs.Visible, _hs.Height, 0)
                g.FillRectangle(SystemBrushes.Control, 0, fy, cw, _filterH)
                TextRenderer.DrawText(g, "✕", Font, New Rectangle(2, fy, 20, _filterH), Color.DarkRed, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                TextRenderer.DrawText(g, v.ActiveFilterString, Font, New Rectangle(24, fy, cw - 120, _filterH), SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                If v.OptionsFilter.AllowFilterEditor Then TextRenderer.DrawText(g, "Edit Filter", Font, New Rectangle(cw - 90, fy, 86, _filterH), Color.Blue, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            End If
            lineC.Dispose()
        End Sub

        Private Sub DrawHeader(g As Graphics, c As GridColumn, r As Rectangle)
            Dim a = _view.Appearance.HeaderPanel
            If Not a.BackColor.IsEmpty Then g.FillRectangle(New SolidBrush(a.BackColor), r) Else ControlPaint.DrawButton(g, r, ButtonState.Normal)
            Dim cp As New CellPaint With {.ForeColor = If(a.ForeColor.IsEmpty, SystemColors.ControlText, a.ForeColor), .Font = a.Font, .Align = a.TextOptions.HAlignment}
            cp.Merge(c.AppearanceHeader)
            Dim tr As New Rectangle(r.X + 3, r.Y, r.Width - 30, r.Height)
            TextRenderer.DrawText(g, c.HeaderText, cp.Font, tr, cp.ForeColor, AlignFlags(cp.Align) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
            Dim cx = r.Right - 22, cy = r.Y + r.Height \ 2
            If c.SortOrder = ColumnSortOrder.Ascending Then g.FillPolygon(Brushes.DimGray, {New Point(cx - 4, cy + 2), New Point(cx + 4, cy + 2), New Point(cx, cy - 3)})
            If c.SortOrder = ColumnSortOrder.Descending Then g.FillPolygon(Brushes.DimGray, {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 3)})
            If c.FilterInfo.FilterString <> "" OrElse (c Is _hover AndAlso _view.OptionsCustomization.AllowFilter AndAlso r.Y = _panelH) Then
                Dim fx = r.Right - 13, fy = cy - 4
                g.FillPolygon(If(c.FilterInfo.FilterString <> "", Brushes.RoyalBlue, Brushes.Gray), {New Point(fx, fy), New Point(fx + 9, fy), New Point(fx + 5, fy + 5), New Point(fx + 5, fy + 9), New Point(fx + 4, fy + 9), New Point(fx + 4, fy + 5)})
            End If
        End Sub

        Private Shared Function AlignFlags(a As HorzAlignment) As TextFormatFlags
            Return If(a = HorzAlignment.Far, TextFormatFlags.Right, If(a = HorzAlignment.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
        End Function

        Private Sub DrawIndicator(g As Graphics, y As Integer, h As Integer)
            Dim r As New Rectangle(0, y, IndW, _rowH)
            ControlPaint.DrawButton(g, r, ButtonState.Flat)
            If h = _view.FocusedRowHandle Then
                Dim cy = y + _rowH \ 2
                If Editor IsNot Nothing OrElse h = GridControl.NewItemRowHandle Then
                    TextRenderer.DrawText(g, If(h = GridControl.NewItemRowHandle, "*", "✎"), Font, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Else
                    g.FillPolygon(Brushes.Black, {New Point(4, cy - 4), New Point(4, cy + 4), New Point(9, cy)})
                End If
            End If
        End Sub

        Private Sub DrawCheck(g As Graphics, x As Integer, y As Integer, state As CheckState)
            Dim r As New Rectangle(x + (CheckW - 13) \ 2, y + (_rowH - 13) \ 2, 13, 13)
            ControlPaint.DrawCheckBox(g, r, If(state = CheckState.Checked, ButtonState.Checked, If(state = CheckState.Indeterminate, ButtonState.Inactive, ButtonState.Normal)) Or ButtonState.Flat)
        End Sub

        Private Sub RowColors(h As Integer, ByRef back As Color, ByRef fore As Color)
            Dim a = _view.Appearance
            back = If(a.Row.BackColor.IsEmpty, SystemColors.Window, a.Row.BackColor)
            fore = If(a.Row.ForeColor.IsEmpty, SystemColors.WindowText, a.Row.ForeColor)
            Dim focused = h = _view.FocusedRowHandle, sel = _view.OptionsSelection.MultiSelect AndAlso _view.IsRowSelected(h)
            If focused Then
                Dim active = ContainsFocus OrElse Not _view.OptionsSelection.EnableAppearanceHideSelection
                Dim fa = If(active, a.FocusedRow, a.HideSelectionRow)
                back = If(fa.BackColor.IsEmpty, If(active, Color.FromArgb(190, 215, 245), Color.FromArgb(225, 228, 235)), fa.BackColor)
                fore = If(fa.ForeColor.IsEmpty, SystemColors.ControlText, fa.ForeColor)
            ElseIf sel Then
                back = If(a.SelectedRow.BackColor.IsEmpty, Color.FromArgb(215, 230, 250), a.SelectedRow.BackColor)
                fore = If(a.SelectedRow.ForeColor.IsEmpty, If(back.GetBrightness < 0.45, Color.White, SystemColors.ControlText), a.SelectedRow.ForeColor)
            End If
        End Sub

        Private Sub DrawDataRow(g As Graphics, h As Integer, y As Integer, cw As Integer, lineC As Pen)
            Dim v = _view
            DrawIndicator(g, y, h)
            Dim back As Color, fore As Color
            RowColors(h, back, fore)
            g.FillRectangle(New SolidBrush(SystemColors.Window), IndW, y, _x0 - IndW, _rowH)
            If v.CheckBoxSelect Then DrawCheck(g, IndW, y, If(v.IsRowSelected(h), CheckState.Checked, CheckState.Unchecked))
            Dim o = v.GetRow(h)
            For Each t In _cols
                Dim r As New Rectangle(t.Item2, y, t.Item3, _rowH)
                If t.Item1.Fixed <> FixedStyle.Left AndAlso r.Right <= _x0 + _fixedW Then Continue For
                If t.Item1.Fixed <> FixedStyle.Left Then g.SetClip(Rectangle.Intersect(New Rectangle(_x0 + _fixedW, RowsTop, cw, RowsBottom - RowsTop), New Rectangle(0, 0, cw, ClientSize.Height)))
                DrawCell(g, h, o, t.Item1, r, back, fore)
                g.DrawLine(lineC, r.Right - 1, y, r.Right - 1, y + _rowH - 1)
                g.SetClip(New Rectangle(0, RowsTop, cw, Math.Max(0, RowsBottom - RowsTop)))
            Next
            g.DrawLine(lineC, _x0, y + _rowH - 1, ColsRight(cw), y + _rowH - 1)
        End Sub

        Private Function ColsRight(cw As Integer) As Integer
            Return If(_cols.Count = 0, cw, Math.Min(cw, _cols.Max(Function(t) t.Item2 + t.Item3)))
        End Function

        Private Sub DrawCell(g As Graphics, h As Integer, o As Object, c As GridColumn, r As Rectangle, back As Color, fore As Color)
            Dim v = _view
            Dim value = v.RowValue(o, c)
            Dim focusedRow = h = v.FocusedRowHandle
            Dim cp As New CellPaint With {.BackColor = back, .ForeColor = fore, .Font = v.Appearance.Row.Font, .Align = If(GridUtil.IsNumber(value), HorzAlignment.Far, HorzAlignment.Near)}
            Dim rowBack = back
            cp.Merge(c.AppearanceCell)
            If focusedRow OrElse (v.OptionsSelection.MultiSelect AndAlso v.IsRowSelected(h)) Then cp.BackColor = back
            For Each fc In v.FormatConditions
                If fc.Column Is c AndAlso GridUtil.Matches(CInt(fc.Condition), v.RowValue(o, c), fc.Value1, fc.Value2) Then cp.Merge(fc.Appearance)
            Next
            For Each fr In v.FormatRules
                If fr.Rule IsNot Nothing AndAlso If(fr.ColumnApplyTo, fr.Column) Is c Then fr.Rule.Apply(v, fr.Column, v.RowValue(o, fr.Column), cp)
            Next
            Dim a As New AppearanceObject(cp.Font) With {.BackColor = cp.BackColor, .ForeColor = cp.ForeColor}
            a.TextOptions.HAlignment = cp.Align
            v.RaiseRowCellStyle(New RowCellStyleEventArgs(h, c, a))
            cp.BackColor = If(a.BackColor.IsEmpty OrElse a.BackColor.A = 0, rowBack, a.BackColor)
            cp.ForeColor = If(a.ForeColor.IsEmpty, fore, a.ForeColor)
            cp.Font = If(a.Font, cp.Font)
            cp.Align = a.TextOptions.HAlignment
            Dim text = v.DisplayText(c, value)
            Using b As New SolidBrush(cp.BackColor)
                g.FillRectangle(b, r)
            End Using
            For Each d In cp.Drawers
                d(g, r)
            Next
            Dim tr As New Rectangle(r.X + 3, r.Y, r.Width - 6, r.Height)
            If cp.Icon IsNot Nothing Then
                DrawIcon(g, cp.Icon, New Rectangle(r.X + 2, r.Y + (r.Height - 14) \ 2, 14, 14))
                tr = New Rectangle(tr.X + 16, tr.Y, Math.Max(0, tr.Width - 16), tr.Height)
            End If
            Dim ri = c.ColumnEdit
            If TypeOf ri Is RepositoryItemCheckEdit OrElse (ri Is Nothing AndAlso (TypeOf value Is Boolean OrElse v.FieldType(c) Is GetType(Boolean))) Then
                DrawCheck(g, r.X + (r.Width - CheckW) \ 2, r.Y, If(GridUtil.IsNull(value), CheckState.Indeterminate, If(CBool(value), CheckState.Checked, CheckState.Unchecked)))
            ElseIf TypeOf ri Is RepositoryItemProgressBar AndAlso GridUtil.IsNumber(value) Then
                Dim pr As New Rectangle(r.X + 2, r.Y + 3, r.Width - 5, r.Height - 7)
                g.DrawRectangle(Pens.Silver, pr)
                g.FillRectangle(Brushes.LightSkyBlue, pr.X + 1, pr.Y + 1, CInt((pr.Width - 1) * Math.Max(0, Math.Min(100, CDbl(value))) / 100), pr.Height - 1)
                TextRenderer.DrawText(g, text, cp.Font, r, cp.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            ElseIf TypeOf ri Is RepositoryItemSparklineEdit AndAlso TypeOf value Is IEnumerable AndAlso Not TypeOf value Is String Then
                DrawSparkline(g, DirectCast(value, IEnumerable), r, ri)
            Else
                If TypeOf ri Is RepositoryItemHyperLinkEdit Then cp.ForeColor = Color.Blue
                If IsButtonEdit(ri) Then
                    Dim br As New Rectangle(r.Right - 19, r.Y + 1, 17, r.Height - 3)
                    ControlPaint.DrawButton(g, br, ButtonState.Normal)
                    TextRenderer.DrawText(g, "…", Font, br, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                    tr.Width -= 20
                End If
                TextRenderer.DrawText(g, text, cp.Font, tr, cp.ForeColor, AlignFlags(cp.Align) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
            End If
            If focusedRow AndAlso ContainsFocus AndAlso Editor Is Nothing AndAlso c Is v.FocusedColumn AndAlso v.OptionsSelection.EnableAppearanceFocusedCell AndAlso v.FocusRectStyle = DrawFocusRectStyle.CellFocus Then ControlPaint.DrawFocusRectangle(g, New Rectangle(r.X + 1, r.Y + 1, r.Width - 3, r.Height - 3))
            ' A font the handler made for this cell alone is freed here, on the UI thread: Mono's GDI+
            ' breaks when its finalizer frees fonts while this thread draws.
            Fonts.Free(a, a.Font)
        End Sub

        Private Shared Function IsButtonEdit(ri As RepositoryItem) As Boolean
            Return ri IsNot Nothing AndAlso ri.GetType Is GetType(RepositoryItemButtonEdit)
        End Function

        ' Icon-set arrows: "Arrows5_1" (up, green) to "Arrows5_5" (down, red); other names a coloured dot.
        Private Shared Sub DrawIcon(g As Graphics, name As String, r As Rectangle)
            Dim m = System.Text.RegularExpressions.Regex.Match(name, "_(\d)")
            Dim k = If(m.Success, CInt(m.Groups(1).Value), 3)
            Dim colors = {Color.Green, Color.YellowGreen, Color.Goldenrod, Color.DarkOrange, Color.Red}
            Dim c = colors(Math.Max(1, Math.Min(5, k)) - 1)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            If name.StartsWith("Arrows", StringComparison.OrdinalIgnoreCase) Then
                Dim st = g.Save()
                g.TranslateTransform(r.X + r.Width / 2.0F, r.Y + r.Height / 2.0F)
                g.RotateTransform(-90 + (k - 1) * 45)
                Using b As New SolidBrush(c)
                    g.FillPolygon(b, {New PointF(7, 0), New PointF(1, -6), New PointF(1, -2.5F), New PointF(-6, -2.5F), New PointF(-6, 2.5F), New PointF(1, 2.5F), New PointF(1, 6)})
                End Using
                g.Restore(st)
            Else
                Using b As New SolidBrush(c)
                    g.FillEllipse(b, r)
                End Using
            End If
            g.SmoothingMode = Drawing2D.SmoothingMode.Default
        End Sub

        Private Shared Sub DrawSparkline(g As Graphics, values As IEnumerable, r As Rectangle, ri As Object)
            Dim pts = values.Cast(Of Object).Where(Function(x) GridUtil.IsNumber(x)).Select(Function(x) Convert.ToDouble(x)).ToList
            If pts.Count < 2 Then Exit Sub
            Dim lo = pts.Min, hi = pts.Max
            If hi = lo Then hi = lo + 1
            Dim c = Color.SteelBlue
            Try
                If Not CType(ri.View.Color, Color).IsEmpty Then c = ri.View.Color
            Catch
            End Try
            Dim ps = pts.Select(Function(p, i) New PointF(r.X + 2 + CSng((r.Width - 4) * i / (pts.Count - 1)), r.Bottom - 3 - CSng((r.Height - 6) * (p - lo) / (hi - lo)))).ToArray
            Using pen As New Pen(c, 1.5F)
                g.DrawLines(pen, ps)
            End Using
        End Sub

        Private Sub DrawGroupRow(g As Graphics, gi As GroupInfo, y As Integer, cw As Integer, lineC As Pen)
            If gi Is Nothing Then Exit Sub
            Dim v = _view
            DrawIndicator(g, y, gi.Handle)
            Dim a = v.Appearance.GroupRow
            Dim x = IndW + gi.Level * Indent
            Dim back As Color, fore As Color
            RowColors(gi.Handle, back, fore)
            If gi.Handle <> v.FocusedRowHandle Then back = If(a.BackColor.IsEmpty, Color.FromArgb(238, 238, 241), a.BackColor)
            g.FillRectangle(New SolidBrush(back), x, y, cw - x, _rowH)
            If v.CheckBoxSelect Then
                Dim n = Enumerable.Range(gi.First, gi.Last - gi.First + 1).Count(Function(h) v.IsRowSelected(h))
                DrawCheck(g, x, y, If(n = 0, CheckState.Unchecked, If(n = gi.Last - gi.First + 1, CheckState.Checked, CheckState.Indeterminate)))
                x += CheckW
            End If
            Dim br As New Rectangle(x + 3, y + (_rowH - 9) \ 2, 9, 9)
            g.FillRectangle(Brushes.White, br)
            g.DrawRectangle(Pens.Gray, br)
            g.DrawLine(Pens.Black, br.X + 2, br.Y + 4, br.X + 7, br.Y + 4)
            If Not v.GetRowExpanded(gi.Handle) Then g.DrawLine(Pens.Black, br.X + 4, br.Y + 2, br.X + 4, br.Y + 7)
            Dim text = gi.Column.HeaderText & ": " & v.DisplayText(gi.Column, gi.Value)
            Dim sums = v.GroupSummary.Where(Function(s) s.ShowInGroupColumnFooter Is Nothing).Select(Function(s) s.Text(v.Summary(s, Nothing, gi.First, gi.Last, gi.Handle))).Where(Function(s) s <> "").ToList
            If sums.Count > 0 Then text &= " (" & String.Join(", ", sums) & ")"
            TextRenderer.DrawText(g, text, If(a.Font IsNot Control.DefaultFont, a.Font, Bold(v.Appearance.Row.Font)), New Rectangle(x + Indent, y, cw - x - Indent, _rowH), If(a.ForeColor.IsEmpty, fore, a.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
            g.DrawLine(lineC, x, y + _rowH - 1, cw, y + _rowH - 1)
        End Sub

        ' One bold font per base font: fonts made on every paint would be left to the finalizer,
        ' which Mono's GDI+ does not take from another thread.
        Private _boldOf As Font, _bold As Font
        Private Function Bold(f As Font) As Font
            Return Fonts.Bold(Me, f, _boldOf, _bold)
        End Function

        Private Sub DrawGroupFooter(g As Graphics, gi As GroupInfo, y As Integer, cw As Integer, lineC As Pen)
            If gi Is Nothing Then Exit Sub
            Dim v = _view, a = v.Appearance.GroupFooter
            g.FillRectangle(New SolidBrush(If(a.BackColor.IsEmpty, Color.FromArgb(246, 246, 248), a.BackColor)), IndW + gi.Level * Indent, y, cw, _rowH)
            For Each s In v.GroupSummary.Where(Function(k) k.ShowInGroupColumnFooter IsNot Nothing)
                Dim r = ColRect(s.ShowInGroupColumnFooter, y, _rowH)
                If r.IsEmpty Then Continue For
                TextRenderer.DrawText(g, s.Text(v.Summary(s, s.ShowInGroupColumnFooter, gi.First, gi.Last, gi.Handle)), a.Font, New Rectangle(r.X + 2, r.Y, r.Width - 5, r.Height), If(a.ForeColor.IsEmpty, SystemColors.ControlText, a.ForeColor), TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            Next
            g.DrawLine(lineC, IndW, y + _rowH - 1, cw, y + _rowH - 1)
        End Sub

        Private Sub DrawNewItemRow(g As Graphics, y As Integer, cw As Integer, lineC As Pen)
            DrawIndicator(g, y, GridControl.NewItemRowHandle)
            If _view.NewRow IsNot Nothing Then
                Dim back As Color, fore As Color
                RowColors(GridControl.NewItemRowHandle, back, fore)
                For Each t In _cols
                    DrawCell(g, GridControl.NewItemRowHandle, _view.NewRow, t.Item1, New Rectangle(t.Item2, y, t.Item3, _rowH), back, fore)
                Next
            Else
                TextRenderer.DrawText(g, _view.NewItemRowText, Font, New Rectangle(_x0 + 4, y, cw - _x0, _rowH), SystemColors.GrayText, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End If
            g.DrawLine(lineC, _x0, y + _rowH - 1, cw, y + _rowH - 1)
        End Sub

        '--- mouse ---------------------------------------------------------------------------------

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _grid.HostMouse(Me, 0, e)
            If _view Is Nothing Then Exit Sub
            If Not ContainsFocus Then Focus()
            If Editor IsNot Nothing AndAlso Not CloseEditor(True) Then Exit Sub
            Dim c As GridColumn = Nothing, h As Integer
            Dim area = HitTest(e.Location, c, h)
            If e.Button = MouseButtons.Right Then
                If area = HitArea.Header OrElse area = HitArea.HeaderFilter OrElse area = HitArea.HeaderEdge Then HeaderMenu(c, e.Location)
                If area = HitArea.Row OrElse area = HitArea.RowCheck OrElse area = HitArea.GroupExpand OrElse area = HitArea.None Then _view.RaisePopupMenu()
                Exit Sub
            End If
            If e.Button <> MouseButtons.Left Then Exit Sub
            Select Case area
                Case HitArea.HeaderEdge
                    _resize = c
                    _resizeX = e.X
                    _resizeW = ColRect(c, 0, 0).Width
                Case HitArea.Header, HitArea.GroupPanel
                    _drag = c
                    _dragFromPanel = area = HitArea.GroupPanel
                    _dragStart = e.Location
                Case HitArea.HeaderFilter
                    FilterMenu(c, New Point(ColRect(c, 0, 0).Right - 14, RowsTop))
                Case HitArea.FilterClear
                    _view.ClearColumnsFilter()
                Case HitArea.FilterEdit
                    ShowFilterEditor()
                Case HitArea.GroupExpand
                    If _view.SetFocusedRow(h) Then _view.SetRowExpanded(h, Not _view.GetRowExpanded(h))
                Case HitArea.RowCheck
                    Dim gi = _view.Group(h)
                    Dim hs = If(gi Is Nothing, {h}, Enumerable.Range(gi.First, gi.Last - gi.First + 1).ToArray)
                    Dim doSel = Not hs.All(Function(k) _view.IsRowSelected(k))
                    For Each k In hs
                        If doSel Then _view.SelectRow(k) Else _view.UnselectRow(k)
                    Next
                Case HitArea.NewItem
                    If _view.SetFocusedRow(GridControl.NewItemRowHandle) Then
                        If c IsNot Nothing Then _view.FocusedColumn = c
                        ' A check cell of the new row toggles at once, as in a data row.
                        If c IsNot Nothing AndAlso CanEdit(c) AndAlso IsCheckColumn(c) Then
                            _view.BeginNewRow()
                            Dim cur = _view.GetRowCellValue(GridControl.NewItemRowHandle, c)
                            _view.SetRowCellValue(GridControl.NewItemRowHandle, c, GridUtil.IsNull(cur) OrElse Not CBool(cur))
                        Else
                            ShowEditor()
                        End If
                    End If
                Case HitArea.Row
                    Dim wasFocused = h = _view.FocusedRowHandle AndAlso c IsNot Nothing AndAlso c Is _view.FocusedColumn
                    _view.HostSelects = True
                    Dim moved = _view.SetFocusedRow(h)
                    _view.HostSelects = False
                    If Not moved Then Exit Sub
                    If c IsNot Nothing AndAlso c.OptionsColumn.AllowFocus Then _view.FocusedColumn = c
                    If _view.OptionsSelection.MultiSelect AndAlso Not _view.CheckBoxSelect Then
                        If (ModifierKeys And Keys.Control) <> 0 Then
                            If _view.IsRowSelected(h) Then _view.UnselectRow(h) Else _view.SelectRow(h)
                        ElseIf (ModifierKeys And Keys.Shift) <> 0 Then
                            SelectRange(h)
                        Else
                            _view.ClearSelection()
                            _view.SelectRow(h)
                            _anchor = h
                        End If
                    End If
                    If h >= 0 AndAlso c IsNot Nothing AndAlso c Is _view.FocusedColumn AndAlso CanEdit(c) Then
                        If IsCheckColumn(c) Then
                            Dim cur = _view.GetRowCellValue(h, c)
                            _view.SetRowCellValue(h, c, GridUtil.IsNull(cur) OrElse Not CBool(cur))
                        ElseIf wasFocused OrElse IsButtonEdit(c.ColumnEdit) OrElse TypeOf c.ColumnEdit Is RepositoryItemHyperLinkEdit Then
                            ShowEditor()
                        End If
                    End If
            End Select
        End Sub

        Private Sub SelectRange(h As Integer)
            Dim a = _view.GetVisibleIndex(_anchor), b = _view.GetVisibleIndex(h)
            If a < 0 Then a = b
            _view.ClearSelection()
            For i = Math.Min(a, b) To Math.Max(a, b)
                _view.SelectRow(_view.GetVisibleRowHandle(i))
            Next
        End Sub

        Private Function CanEdit(c As GridColumn) As Boolean
            Return _view.OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not (c.OptionsColumn.ReadOnly AndAlso c.ColumnEdit Is Nothing)
        End Function

        Private Function IsCheckColumn(c As GridColumn) As Boolean
            Return TypeOf c.ColumnEdit Is RepositoryItemCheckEdit OrElse (c.ColumnEdit Is Nothing AndAlso _view.FieldType(c) Is GetType(Boolean))
        End Function

        Private Function DropX(x As Integer) As Integer
            Dim best = _x0, d = Integer.MaxValue
            For Each t In _cols
                For Each edge In {t.Item2, t.Item2 + t.Item3}
                    If Math.Abs(edge - x) < d Then
                        d = Math.Abs(edge - x)
                        best = edge
                    End If
                Next
            Next
            Return best
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _view Is Nothing Then Exit Sub
            If _resize IsNot Nothing Then
                _resize.Width = Math.Max(_resize.MinWidth, _resizeW + e.X - _resizeX)
                Exit Sub
            End If
            If _drag IsNot Nothing AndAlso (Math.Abs(e.X - _dragStart.X) > 4 OrElse Math.Abs(e.Y - _dragStart.Y) > 4) Then
                _dragging = True
                Cursor = Cursors.Hand
                Invalidate()
                Exit Sub
            End If
            Dim c As GridColumn = Nothing, h As Integer
            Dim area = HitTest(e.Location, c, h)
            Cursor = If(area = HitArea.HeaderEdge, Cursors.VSplit, Cursors.Default)
            Dim hov = If(area = HitArea.Header OrElse area = HitArea.HeaderFilter, c, Nothing)
            If hov IsNot _hover Then
                _hover = hov
                Invalidate(New Rectangle(0, _panelH, ClientSize.Width, _headH))
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hover = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _grid.HostMouse(Me, 1, e)
            If _view Is Nothing Then Exit Sub
            Dim c = _drag
            If _resize IsNot Nothing Then
                _resize = Nothing
            ElseIf c IsNot Nothing AndAlso _dragging Then
                Dim oc = _view.OptionsCustomization
                If e.Y < _panelH AndAlso oc.AllowGroup AndAlso c.OptionsColumn.AllowGroup <> DefaultBoolean.False Then
                    c.Group()
                ElseIf e.Y >= _panelH AndAlso e.Y < RowsTop + _rowH Then
                    If _dragFromPanel Then c.UnGroup()
                    If oc.AllowColumnMoving Then
                        Dim x = DropX(e.X)
                        Dim shown = _cols.Where(Function(t) t.Item2 < x AndAlso t.Item1 IsNot c).Select(Function(t) t.Item1).LastOrDefault
                        c.VisibleIndex = If(shown Is Nothing, 0, _view.VisibleColumns.IndexOf(shown) + If(_view.VisibleColumns.IndexOf(shown) < c.VisibleIndex OrElse c.VisibleIndex < 0, 1, 0))
                    End If
                End If
            ElseIf c IsNot Nothing Then
                ' A plain header click sorts this column Descending only when it was Ascending,
                ' and Ascending otherwise. Without Shift, the sort of every other ungrouped column
                ' is cleared. Ctrl is not read, so, unlike DevExpress, where Ctrl+click clears a
                ' column's sort, a sort is removed only through the header menu.
                Dim o = If(c.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending)
                If Not _dragFromPanel AndAlso (ModifierKeys And Keys.Shift) = 0 Then
                    For Each k In _view.Columns.L.Where(Function(x) x IsNot c AndAlso x.GroupIndex < 0)
                        k.SortOrder = ColumnSortOrder.None
                    Next
                End If
                c.SortOrder = o
            End If
            _drag = Nothing
            _dragging = False
            Cursor = Cursors.Default
            Invalidate()
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If TypeOf e Is MouseEventArgs Then _grid.HostMouse(Me, 2, DirectCast(e, MouseEventArgs))
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim me2 = TryCast(e, MouseEventArgs)
            If me2 IsNot Nothing Then _grid.HostMouse(Me, 3, me2)
            If _view Is Nothing OrElse me2 Is Nothing Then Exit Sub
            Dim c As GridColumn = Nothing, h As Integer
            Select Case HitTest(me2.Location, c, h)
                Case HitArea.HeaderEdge
                    Dim w = TextRenderer.MeasureText(c.HeaderText, _view.Appearance.HeaderPanel.Font).Width + 24
                    For k = 0 To Math.Min(_view.DataRowCount, 2000) - 1
                        w = Math.Max(w, TextRenderer.MeasureText(_view.GetRowCellDisplayText(k, c), _view.Appearance.Row.Font).Width + 10)
                    Next
                    c.Width = w
                Case HitArea.Row
                    _view.RaiseDoubleClick()
                    If _view.IsGroupRow(h) Then
                        _view.SetRowExpanded(h, Not _view.GetRowExpanded(h))
                    Else
                        If Editor Is Nothing AndAlso c IsNot Nothing AndAlso h >= 0 AndAlso CanEdit(c) AndAlso Not IsCheckColumn(c) Then ShowEditor()
                    End If
            End Select
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _view Is Nothing Then Exit Sub
            _top = Math.Max(0, _top - Math.Sign(e.Delta) * 3)
            Invalidate()
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            If _view IsNot Nothing Then _grid.ViewEntered(_view)
            Invalidate()
        End Sub

        ' Leaving the grid ends the cell and row edits, as moving to another row does.
        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            If _view Is Nothing Then Exit Sub
            CloseEditor(True)
            _view.UpdateCurrentRow()
            _view.RaiseLostFocus()
            Invalidate()
        End Sub

        '--- keyboard ------------------------------------------------------------------------------

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If _view IsNot Nothing AndAlso (keyData = Keys.Tab OrElse keyData = (Keys.Shift Or Keys.Tab)) Then
                ' Tab moves to the next cell of the row (Shift+Tab to the one before), on to the next row at its end.
                If Editor IsNot Nothing AndAlso Not CloseEditor(True) Then Return True
                Dim shown = _view.ShownColumns, d = If(keyData = Keys.Tab, 1, -1), i = shown.IndexOf(_view.FocusedColumn) + d
                If shown.Count = 0 Then Return True
                If i < 0 OrElse i >= shown.Count Then
                    If d > 0 AndAlso _view.FocusedRowHandle = GridControl.NewItemRowHandle Then _view.UpdateCurrentRow() Else MoveFocus(d)
                    i = If(d > 0, 0, shown.Count - 1)
                End If
                _view.FocusedColumn = shown(i)
                MakeColumnVisible(shown(i))
                Return True
            End If
            If Editor IsNot Nothing Then
                Select Case keyData
                    Case Keys.Enter
                        CloseEditor(True)
                        Return True
                    Case Keys.Escape
                        CloseEditor(False)
                        Return True
                    Case Keys.Up, Keys.Down
                        If TypeOf Editor Is TextBox AndAlso CloseEditor(True) Then MoveFocus(If(keyData = Keys.Up, -1, 1))
                        If TypeOf Editor Is TextBox OrElse Editor Is Nothing Then Return True
                End Select
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub MoveFocus(delta As Integer)
            Dim n = _view.RowCount
            If n = 0 Then Exit Sub
            Dim i = _view.GetVisibleIndex(_view.FocusedRowHandle)
            If _view.FocusedRowHandle = GridControl.NewItemRowHandle Then i = If(delta < 0, n, -1)
            i = Math.Max(0, Math.Min(n - 1, i + delta))
            Dim h = _view.GetVisibleRowHandle(i)
            _view.HostSelects = True
            Dim moved = _view.SetFocusedRow(h)
            _view.HostSelects = False
            If moved AndAlso _view.OptionsSelection.MultiSelect AndAlso Not _view.CheckBoxSelect Then
                If (ModifierKeys And Keys.Shift) <> 0 Then
                    SelectRange(h)
                Else
                    _view.ClearSelection()
                    _view.SelectRow(h)
                    _anchor = h
                End If
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If _view Is Nothing OrElse e.Handled Then Exit Sub
            Dim v = _view, h = v.FocusedRowHandle
            Dim shown = v.ShownColumns, ci = shown.IndexOf(v.FocusedColumn)
            Select Case e.KeyCode
                Case Keys.Up : MoveFocus(-1)
                Case Keys.Down
                    If h = v.GetVisibleRowHandle(v.RowCount - 1) AndAlso v.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom AndAlso v.OptionsBehavior.Editable Then v.SetFocusedRow(GridControl.NewItemRowHandle) Else MoveFocus(1)
                Case Keys.PageUp : MoveFocus(-PageRows)
                Case Keys.PageDown : MoveFocus(PageRows)
                Case Keys.Home : If e.Control Then MoveFocus(-v.RowCount) Else If shown.Count > 0 Then v.FocusedColumn = shown(0)
                Case Keys.End : If e.Control Then MoveFocus(v.RowCount) Else If shown.Count > 0 Then v.FocusedColumn = shown(shown.Count - 1)
                Case Keys.Left, Keys.Right
                    If v.IsGroupRow(h) Then
                        v.SetRowExpanded(h, e.KeyCode = Keys.Right)
                    ElseIf shown.Count > 0 Then
                        v.FocusedColumn = shown(Math.Max(0, Math.Min(shown.Count - 1, ci + If(e.KeyCode = Keys.Left, -1, 1))))
                        MakeColumnVisible(v.FocusedColumn)
                    End If
                Case Keys.Add, Keys.Subtract
                    If v.IsGroupRow(h) Then v.SetRowExpanded(h, e.KeyCode = Keys.Add)
                Case Keys.Enter, Keys.F2
                    If v.IsGroupRow(h) Then v.SetRowExpanded(h, Not v.GetRowExpanded(h)) Else If v.FocusedColumn IsNot Nothing AndAlso CanEdit(v.FocusedColumn) Then ShowEditor()
                Case Keys.Escape
                    v.CancelUpdateCurrentRow()
                Case Keys.Space
                    If v.CheckBoxSelect AndAlso h >= 0 Then
                        If v.IsRowSelected(h) Then v.UnselectRow(h) Else v.SelectRow(h)
                    ElseIf h >= 0 AndAlso v.FocusedColumn IsNot Nothing AndAlso CanEdit(v.FocusedColumn) AndAlso IsCheckColumn(v.FocusedColumn) Then
                        Dim cur = v.GetRowCellValue(h, v.FocusedColumn)
                        v.SetRowCellValue(h, v.FocusedColumn, GridUtil.IsNull(cur) OrElse Not CBool(cur))
                    End If
                Case Else
                    Exit Sub
            End Select
            e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If _view Is Nothing OrElse Editor IsNot Nothing OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = " "c Then Exit Sub
            Dim c = _view.FocusedColumn
            If c Is Nothing OrElse Not CanEdit(c) OrElse IsCheckColumn(c) Then Exit Sub
            If _view.FocusedRowHandle <> GridControl.NewItemRowHandle AndAlso Not _view.IsDataRow(_view.FocusedRowHandle) Then Exit Sub
            ShowEditor(e.KeyChar.ToString)
            e.Handled = True
        End Sub

        Private Sub MakeColumnVisible(c As GridColumn)
            If Not _hs.Visible OrElse c.Fixed = FixedStyle.Left Then Exit Sub
            Dim r = ColRect(c, 0, 0)
            Dim cw = ClientSize.Width - If(_vs.Visible, _vs.Width, 0)
            If r.X < _x0 + _fixedW Then _hs.Value = Math.Max(0, _hs.Value - (_x0 + _fixedW - r.X))
            If r.Right > cw Then _hs.Value = Math.Min(_hs.Maximum - _hs.LargeChange + 1, _hs.Value + r.Right - cw)
        End Sub

        '--- in-place editing ----------------------------------------------------------------------

        Friend Sub ShowEditor(Optional firstChar As String = Nothing)
            Dim v = _view
            If v Is Nothing OrElse Editor IsNot Nothing Then Exit Sub
            Dim c = v.FocusedColumn, h = v.FocusedRowHandle
            If c Is Nothing OrElse Not CanEdit(c) Then Exit Sub
            If h <> GridControl.NewItemRowHandle AndAlso Not v.IsDataRow(h) Then Exit Sub
            If Not v.RaiseShowingEditor() Then Exit Sub
            If h = GridControl.NewItemRowHandle Then
                v.BeginNewRow()
                If v.NewRow Is Nothing Then Exit Sub
            End If
            Measure()
            MakeVisible(h)
            MakeColumnVisible(c)
            Measure()
            Dim value = v.RowValue(v.GetRow(h), c)
            Dim ed As Control
            If c.ColumnEdit IsNot Nothing Then
                Dim be = c.ColumnEdit.CreateEditor()
                be.EditValue = If(TypeOf value Is DBNull, Nothing, value)
                ed = be
            Else
                ed = New TextBox With {.Text = EditText(value), .BorderStyle = BorderStyle.FixedSingle}
            End If
            Dim r = ColRect(c, LineY(v.Display.IndexOf(h)), _rowH)
            ed.Bounds = New Rectangle(r.X, r.Y, r.Width, Math.Max(r.Height, ed.Height))
            ed.Font = v.Appearance.Row.Font
            Editor = ed
            _edCol = c
            _edHandle = h
            _edValue = value
            Controls.Add(ed)
            ed.BringToFront()
            ed.Focus()
            If ed.HasChildren Then ed.SelectNextControl(Nothing, True, True, True, False)
            Dim tb = TryCast(ed, TextBox)
            If tb IsNot Nothing AndAlso firstChar IsNot Nothing Then
                tb.Text = firstChar
                tb.SelectionStart = 1
            ElseIf tb IsNot Nothing Then
                tb.SelectAll()
            End If
            AddHandler ed.Leave, Sub() If Editor Is ed Then BeginInvoke(New MethodInvoker(Sub() If Editor Is ed AndAlso Not ContainsFocus Then CloseEditor(True)))
            Invalidate()
        End Sub

        Private Shared Function EditText(v As Object) As String
            If GridUtil.IsNull(v) Then Return ""
            Return v.ToString
        End Function

        ' Closes the editor; with commit its value goes through ValidatingEditor into the row. False when the value is refused.
        Friend Function CloseEditor(commit As Boolean) As Boolean
            Dim ed = Editor
            If ed Is Nothing Then Return True
            If commit AndAlso Not _edCol.OptionsColumn.ReadOnly Then
                Dim nv As Object = If(TypeOf ed Is TextBox, ed.Text, DirectCast(ed, Global.DevExpress.XtraEditors.BaseEdit).EditValue)
                Try
                    Try
                        nv = _view.RaiseValidatingEditor(nv)
                    Catch ex As MissingMemberException
                    End Try
                    Dim same = If(TypeOf ed Is TextBox, CStr(nv) = EditText(_edValue), GridUtil.CompareValues(If(nv, DBNull.Value), If(_edValue, DBNull.Value)) = 0)
                    If Not same Then _view.SetRowCellValue(_edHandle, _edCol, nv)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ed.Focus()
                    Return False
                End Try
            End If
            Editor = Nothing
            If ed.ContainsFocus Then Focus()
            ed.Visible = False
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ed.Dispose)) Else ed.Dispose()
            Invalidate()
            Return True
        End Function

        '--- menus and dialogs ---------------------------------------------------------------------

        Private Sub HeaderMenu(c As GridColumn, p As Point)
            Dim v = _view, oc = v.OptionsCustomization
            Dim m As New ContextMenuStrip
            If c IsNot Nothing Then
                m.Items.Add("Sort Ascending", Nothing, Sub() c.SortOrder = ColumnSortOrder.Ascending)
                m.Items.Add("Sort Descending", Nothing, Sub() c.SortOrder = ColumnSortOrder.Descending)
                m.Items.Add("Clear Sorting", Nothing, Sub() v.ClearSorting())
                m.Items.Add(New ToolStripSeparator)
            End If
            If oc.AllowGroup Then
                If c IsNot Nothing AndAlso c.OptionsColumn.AllowGroup <> DefaultBoolean.False Then m.Items.Add(If(c.GroupIndex >= 0, "Ungroup", "Group By This Column"), Nothing, Sub() If c.GroupIndex >= 0 Then c.UnGroup() Else c.Group())
                m.Items.Add(If(v.OptionsView.ShowGroupPanel, "Hide Group By Box", "Show Group By Box"), Nothing, Sub()
                                                                                                                        v.OptionsView.ShowGroupPanel = Not v.OptionsView.ShowGroupPanel
                                                                                                                        Invalidate()
                                                                                                                    End Sub)
            End If
            If c IsNot Nothing Then m.Items.Add("Hide This Column", Nothing, Sub() c.Visible = False)
            m.Items.Add("Column Chooser", Nothing, Sub() v.ShowColumnChooser())
            If c IsNot Nothing Then m.Items.Add("Best Fit", Nothing, Sub()
                                                                         Dim w = TextRenderer.MeasureText(c.HeaderText, v.Appearance.HeaderPanel.Font).Width + 24
                                                                         For k = 0 To Math.Min(v.DataRowCount, 2000) - 1
                                                                             w = Math.Max(w, TextRenderer.MeasureText(v.GetRowCellDisplayText(k, c), v.Appearance.Row.Font).Width + 10)
                                                                         Next
                                                                         c.Width = w
                                                                     End Sub)
            m.Items.Add("Best Fit (all columns)", Nothing, Sub() v.BestFitColumns())
            If oc.AllowFilter AndAlso v.OptionsFilter.AllowFilterEditor Then m.Items.Add("Filter Editor...", Nothing, Sub() ShowFilterEditor())
            m.Show(Me, p)
        End Sub

        ' The column's distinct values; picking one filters the column to it.
        Private Sub FilterMenu(c As GridColumn, p As Point)
            Dim v = _view
            Dim m As New ContextMenuStrip
            m.Items.Add("(All)", Nothing, Sub() c.ClearFilter())
            If v.OptionsFilter.AllowFilterEditor Then m.Items.Add("(Custom...)", Nothing, Sub() ShowFilterEditor())
            m.Items.Add(New ToolStripSeparator)
            Dim seen As New HashSet(Of String)
            Dim vals As New List(Of Object)
            If v.DataList IsNot Nothing Then
                For Each o In v.DataList
                    Dim x = v.RowValue(o, c)
                    If seen.Add(v.DisplayText(c, x)) Then vals.Add(x)
                    If vals.Count >= 300 Then Exit For
                Next
            End If
            vals.Sort(AddressOf GridUtil.CompareValues)
            For Each x In vals
                Dim val = x
                Dim it = m.Items.Add(If(GridUtil.IsNull(x), "(Blanks)", v.DisplayText(c, x)), Nothing, Sub() c.FilterInfo = New ColumnFilterInfo(c, val))
            Next
            m.Show(Me, p)
        End Sub

        Friend Class FilterText
            Inherits TextBox
            Public Property ShowOperandTypeIcon As Boolean
        End Class

        ' The filter editor: the view's criteria as text ([Field] = 'x' And [Other] > 3 ...).
        Friend Sub ShowFilterEditor()
            ' Unlike DevExpress's filter editor, which builds the criteria as a tree of
            ' conditions, this dialog edits the criteria as plain text. When SourceTable is set,
            ' the text is first run through SourceTable.Select. On any error the message is shown
            ' and the dialog opens again with the text kept, until it is accepted or cancelled.
            Dim v = _view
            Using f As New Form With {.Text = "Filter Editor", .Size = New Size(480, 200), .StartPosition = FormStartPosition.CenterParent, .FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False}
                Dim tb As New FilterText With {.Multiline = True, .Dock = DockStyle.Fill, .Text = v.ActiveFilterString, .ScrollBars = ScrollBars.Vertical}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
                Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}
                Dim bar As New Panel With {.Dock = DockStyle.Bottom, .Height = 28}
                bar.Controls.Add(ok)
                bar.Controls.Add(cancel)
                f.Controls.Add(tb)
                f.Controls.Add(bar)
                f.AcceptButton = ok
                f.CancelButton = cancel
                v.RaiseFilterEditorCreated(tb)
                Do While f.ShowDialog(FindForm) = DialogResult.OK
                    Try
                        If tb.Text.Trim <> "" AndAlso v.SourceTable IsNot Nothing Then v.SourceTable.Select(GridUtil.ToExpression(tb.Text))
                        v.ActiveFilterString = tb.Text.Trim
                        Exit Do
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Filter Editor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
                Loop
            End Using
        End Sub

    End Class

End Namespace
