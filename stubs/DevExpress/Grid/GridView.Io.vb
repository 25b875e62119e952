' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Grid): layout files and exports of a grid view.
Namespace DevExpress.XtraGrid.Views.Grid

    ' Layout file (this stand-in's own format; every attribute is optional when restoring):
    '   <?xml version="1.0" encoding="utf-8"?>
    '   <GridLayout Filter="criteria" ShowGroupPanel="True" ShowFooter="True" ShowFilterPanelMode="Default|ShowAlways|Never">
    '     <Column Name="colItem" FieldName="Item" VisibleIndex="0" Width="120" SortOrder="None|Ascending|Descending"
    '             SortIndex="-1" GroupIndex="-1" Filter="[Item] = 'x'" />
    '   </GridLayout>
    ' As DevExpress with the default OptionsLayout: column layout, view options and data settings; column
    ' options and appearance such as DisplayFormat are not kept (an older file's FormatType/FormatString is ignored).
    ' A Column element matches the view's column by Name, else by FieldName. Only the listed columns with a
    ' VisibleIndex of 0 or more are shown, in VisibleIndex order; unlisted columns are hidden and unsorted.
    ' Filter attributes use the filter criteria syntax ([Field] op value, And, Or, Not, In, Like, Is Null).
    Partial Public Class GridView

        Public Sub SaveLayoutToXml(xmlFile As String)
            Dim d As New XmlDocument
            d.AppendChild(d.CreateXmlDeclaration("1.0", "utf-8", Nothing))
            Dim root = d.CreateElement("GridLayout")
            d.AppendChild(root)
            root.SetAttribute("Filter", _filter)
            root.SetAttribute("ShowGroupPanel", OptionsView.ShowGroupPanel.ToString)
            root.SetAttribute("ShowFooter", OptionsView.ShowFooter.ToString)
            root.SetAttribute("ShowFilterPanelMode", OptionsView.ShowFilterPanelMode.ToString)
            For Each c In Columns.L
                Dim el = d.CreateElement("Column")
                el.SetAttribute("Name", c.Name)
                el.SetAttribute("FieldName", c.FieldName)
                el.SetAttribute("VisibleIndex", c.VisibleIndex.ToString)
                el.SetAttribute("Width", c.Width.ToString)
                el.SetAttribute("SortOrder", c.SortOrder.ToString)
                el.SetAttribute("SortIndex", c.SortIndex.ToString)
                el.SetAttribute("GroupIndex", c.GroupIndex.ToString)
                el.SetAttribute("Filter", c.FilterInfo.FilterString)
                root.AppendChild(el)
            Next
            d.Save(xmlFile)
        End Sub

        Public Sub RestoreLayoutFromXml(xmlFile As String)
            Dim d As New XmlDocument
            d.Load(xmlFile)
            Dim root = d.DocumentElement
            ' Layout files saved by DevExpress itself have an XtraSerializer root element, so this
            ' stub refuses them with this FormatException.
            If root.Name <> "GridLayout" Then Throw New FormatException("Not a grid layout: " & xmlFile)
            Host?.CloseEditor(False)
            Dim A = Function(el As XmlElement, n As String) If(el.HasAttribute(n), el.GetAttribute(n), Nothing)
            If A(root, "ShowGroupPanel") IsNot Nothing Then OptionsView.ShowGroupPanel = CBool(A(root, "ShowGroupPanel"))
            If A(root, "ShowFooter") IsNot Nothing Then OptionsView.ShowFooter = CBool(A(root, "ShowFooter"))
            If A(root, "ShowFilterPanelMode") IsNot Nothing Then OptionsView.ShowFilterPanelMode = CType([Enum].Parse(GetType(ShowFilterPanelMode), A(root, "ShowFilterPanelMode")), ShowFilterPanelMode)
            For Each c In Columns.L
                c.VisKey = -1
                c.SortOrder = ColumnSortOrder.None
                c.GroupIndex = -1
                c.FilterInfo = Nothing
            Next
            Dim order As New List(Of Tuple(Of Integer, GridColumn))
            For Each el As XmlElement In root.GetElementsByTagName("Column")
                Dim c = If(If(A(el, "Name"), "") <> "", Columns.ColumnByName(A(el, "Name")), Nothing)
                If c Is Nothing Then c = Columns.ColumnByFieldName(If(A(el, "FieldName"), ""))
                If c Is Nothing Then Continue For
                If A(el, "VisibleIndex") IsNot Nothing AndAlso CInt(A(el, "VisibleIndex")) >= 0 Then order.Add(Tuple.Create(CInt(A(el, "VisibleIndex")), c))
                If A(el, "Width") IsNot Nothing Then c.Width = CInt(A(el, "Width"))
                If A(el, "SortOrder") IsNot Nothing Then c.SortOrder = CType([Enum].Parse(GetType(ColumnSortOrder), A(el, "SortOrder")), ColumnSortOrder)
                If A(el, "SortIndex") IsNot Nothing AndAlso c.SortOrder <> ColumnSortOrder.None Then c.SortIndex = CInt(A(el, "SortIndex"))
                If A(el, "GroupIndex") IsNot Nothing Then c.GroupIndex = CInt(A(el, "GroupIndex"))
                If If(A(el, "Filter"), "") <> "" Then c.FilterInfo = New ColumnFilterInfo(A(el, "Filter"))
            Next
            Dim i = 0
            For Each t In order.OrderBy(Function(x) x.Item1)
                t.Item2.VisKey = i
                i += 1
            Next
            _filter = If(A(root, "Filter"), "")
            FilterChanged()
        End Sub

        '--- exports: the visible columns and the data rows in the view's order ----------------------

        Private Function ExportColumns() As List(Of GridColumn)
            EnsureRows()
            Return New List(Of GridColumn)(VisibleColumns)
        End Function

        ' Tab-separated display texts, header line first.
        Public Sub ExportToText(filePath As String)
            Dim cols = ExportColumns()
            Dim q = Function(s As String) If(s.Contains(vbTab) OrElse s.Contains("""") OrElse s.Contains(vbLf), """" & s.Replace("""", """""") & """", s)
            Using w As New IO.StreamWriter(filePath, False, Text.Encoding.UTF8)
                w.WriteLine(String.Join(vbTab, cols.Select(Function(c) q(c.HeaderText))))
                For h = 0 To _rows.Count - 1
                    Dim hh = h
                    w.WriteLine(String.Join(vbTab, cols.Select(Function(c) q(GetRowCellDisplayText(hh, c)))))
                Next
            End Using
        End Sub

        Public Sub ExportToHtml(filePath As String)
            Dim cols = ExportColumns()
            Dim enc = Function(s As String) Net.WebUtility.HtmlEncode(s)
            Dim al = Function(c As GridColumn)
                         Dim a = c.AppearanceCell.TextOptions.HAlignment, tc = Type.GetTypeCode(FieldType(c))
                         If a = HorzAlignment.Default AndAlso tc >= TypeCode.SByte AndAlso tc <= TypeCode.Decimal Then a = HorzAlignment.Far
                         Return If(a = HorzAlignment.Far, " align=""right""", If(a = HorzAlignment.Center, " align=""center""", ""))
                     End Function
            Dim sb As New Text.StringBuilder
            sb.AppendLine("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>" & enc(If(ViewCaption <> "", ViewCaption, Name)) & "</title></head><body>")
            sb.AppendLine("<table border=""1"" cellspacing=""0"" cellpadding=""3"" style=""border-collapse:collapse;font-family:Tahoma,sans-serif;font-size:9pt"">")
            sb.AppendLine("<tr>" & String.Concat(cols.Select(Function(c) "<th>" & enc(c.HeaderText) & "</th>")) & "</tr>")
            For h = 0 To _rows.Count - 1
                Dim hh = h
                sb.AppendLine("<tr>" & String.Concat(cols.Select(Function(c) "<td" & al(c) & ">" & enc(GetRowCellDisplayText(hh, c)) & "</td>")) & "</tr>")
            Next
            If OptionsView.ShowFooter Then sb.AppendLine("<tr>" & String.Concat(cols.Select(Function(c) "<td" & al(c) & "><b>" & enc(c.SummaryItem.Text(Summary(c.SummaryItem, c, 0, _rows.Count - 1, 0))) & "</b></td>")) & "</tr>")
            sb.AppendLine("</table></body></html>")
            IO.File.WriteAllText(filePath, sb.ToString, Text.Encoding.UTF8)
        End Sub

        ' Numbers, dates and check values keep their type; lookup and other columns are written as shown.
        Public Sub ExportToXlsx(filePath As String)
            ' The sheet gets one header row and then one row per data row. Unlike DevExpress's
            ' default data-aware export, it writes no group rows and no summary rows.
            Dim cols = ExportColumns()
            Dim t As New DataTable("Sheet1")
            Dim kinds As New List(Of Type)
            For Each c In cols
                Dim ft = FieldType(c)
                Dim k As Type = GetType(String)
                If c.ColumnEdit Is Nothing OrElse TypeOf c.ColumnEdit Is Global.DevExpress.XtraEditors.Repository.RepositoryItemDateEdit OrElse TypeOf c.ColumnEdit Is Global.DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit Then
                    If ft Is GetType(Date) OrElse ft Is GetType(Boolean) OrElse ft Is GetType(Decimal) Then k = ft
                    If ft.IsPrimitive AndAlso ft IsNot GetType(Boolean) AndAlso ft IsNot GetType(Char) Then k = GetType(Double)
                End If
                kinds.Add(k)
                Dim name = c.HeaderText, n = 2
                While t.Columns.Contains(name)
                    name = c.HeaderText & " (" & n & ")"
                    n += 1
                End While
                t.Columns.Add(name, k)
            Next
            For h = 0 To _rows.Count - 1
                Dim r = t.NewRow
                For i = 0 To cols.Count - 1
                    Dim v = GetRowCellValue(h, cols(i))
                    If kinds(i) Is GetType(String) Then
                        r(i) = GetRowCellDisplayText(h, cols(i))
                    ElseIf Not GridUtil.IsNull(v) Then
                        r(i) = Convert.ChangeType(v, kinds(i))
                    End If
                Next
                t.Rows.Add(r)
            Next
            MiniExcelLibs.MiniExcel.SaveAs(filePath, t, overwriteFile:=True)
        End Sub

    End Class

End Namespace
