' Chart toolbar handlers set a drawing mode, clear drawings and manage the benchmark list that is
' charted next to the current item (Index). Benchmarks are picked in a popup grid.
' ri_QueryResultValue turns the selected rows into one " | "-joined string of "ID:Item" entries.
' BM_List_Changed parses the IDs back out of that string into IndexBenchmarkList. Save_BMList then
' replaces the item's rows in the Benchmarks table, and the chart is redrawn. IndexBenchmarkList
' is shared state: the check item, the popup and Load_BMList all rebuild it in place before a
' redraw.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Grid

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the chart for the time range chosen in BarEditItem3, for the row focused in
    ''' Start.GridView1, then runs ResultClick.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click

        My.Application.DoEvents()
        Dim d As Integer
        ' BM is the index of the combo item equal to the selected range; if nothing matches it
        ' keeps TimeRange.
        Dim BM As Integer = TimeRange
        For d = 0 To TimeRange
            If BarEditItem3.EditValue = RepositoryItemComboBox1.Items(d) Then
                BM = d
            End If
        Next

        Dim dia As XYDiagram
        Dim lin As ConstantLine
        dia = DirectCast(ChartControl1.Diagram, XYDiagram)
        dia.AxisX.ConstantLines.Clear()
        dia.AxisY.ConstantLines.Clear()
        lin = New ConstantLine
        lin.AxisValue = 0
        lin.Color = Color.Red
        lin.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.DashDotDot
        lin.LineStyle.Thickness = 2
        lin.ShowInLegend = False
        lin.ShowBehind = True
        dia.AxisY.ConstantLines.Add(lin)

        DeleteDrawings(ChartControl1, False)

        Charting(False, Dataset11, C_QCDataset, ChartControl1, Start.GridView1.GetFocusedRowCellValue("ID"), BM, True)

        ResultClick()

    End Sub
    ''' <summary>
    ''' Switches to drawing mode 4 with Parallel set to 1. KeyClick runs before On Error Resume
    ''' Next, so its errors are not suppressed.
    ''' </summary>
    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click

        KeyClick()

        On Error Resume Next
        drawmode = 4
        setZeiger()
        Parallel = 1
    End Sub
    ''' <summary>
    ''' Resets the constant lines to a single red dash-dot-dot line at Y = 0 and removes every
    ''' series named "Series19".
    ''' </summary>
    Public Sub DeleteDrawings(ByRef chart1 As ChartControl, ByRef isPanel As Boolean)

        On Error Resume Next
        My.Application.DoEvents()

        Dim BM As Integer = TimeRange
        Dim C As Short
        If isPanel = False Then
            Dim d As Integer
            For d = 0 To TimeRange
                If BarEditItem3.EditValue = RepositoryItemComboBox1.Items(d) Then
                End If
            Next d
        End If
        Dim dia As XYDiagram
        Dim lin As ConstantLine
        dia = DirectCast(chart1.Diagram, XYDiagram)
        dia.AxisX.ConstantLines.Clear()
        dia.AxisY.ConstantLines.Clear()
        lin = New ConstantLine
        lin.AxisValue = 0
        lin.Color = Color.Red
        lin.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.DashDotDot
        lin.LineStyle.Thickness = 2
        lin.ShowInLegend = False
        lin.ShowBehind = True
        dia.AxisY.ConstantLines.Add(lin)


        ' The loop runs backwards so that removing a series does not shift the indices still to be
        ' visited.
        For C = chart1.Series.Count - 1 To 0 Step -1
            If chart1.Series(C).Name = "Series19" = True Then
                chart1.Series.Remove(chart1.Series(C))
            End If

        Next



    End Sub
    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click

        KeyClick()

        On Error Resume Next
        drawmode = 5
        setZeiger()

    End Sub


    ''' <summary>
    ''' Hides the window that holds the clicked button's popup container, returns focus to the chart
    ''' and disposes any open grid customization form.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            Dim AA As New PopupContainerControl
            TryCast(TryCast(sender, Object).parent, PopupContainerControl).Parent.Visible = False
            ChartControl1.Focus()
            If Not IsNothing(popupGridView2.CustomizationForm) Then popupGridView2.CustomizationForm.Dispose()
        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click

        KeyClick()

        On Error Resume Next
        drawmode = 6
        setZeiger()

    End Sub
    ''' <summary>
    ''' When checked, fills the benchmark list from the first visible rows of Start.GridView1 and
    ''' skips the current Index. When unchecked, the list is just left empty.
    ''' </summary>
    Private Sub BarCheckItem3_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try
            DeleteDrawings(ChartControl1, False)

            IndexBenchmarkList.Clear()
            ' Only checked rows add IDs, but the cap is tested after every row. With Chart_BMmax =
            ' 5, the loop exits once the fifth ID is added (anz = 5 > 4).
            If Not sender.checked = False Then

                BarEditItem4.EditValue = Nothing
                popupGridView2.ClearSelection()
                Dim m As Integer
                Dim anz As Integer = 0
                For m = 0 To CLng(Start.Visible_Rows() - 1)
                    Dim id As Long = CLng(Start.GridView1.GetRowCellValue(m, Start.colID))
                    If id <> Index Then
                        IndexBenchmarkList.Add(CShort(id))
                        anz += 1
                    End If
                    If anz > Config.Chart_BMmax - 1 Then
                        Log(Config.Chart_BMmax & " " & q(679))

                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            LogExc(ex)
        End Try
        ' Runs outside the Try, so the main form's check item is mirrored and the chart redrawn
        ' even after a logged error.
        Start.BarCheckItem2.Checked = sender.checked
        Redraw_Chart()

    End Sub

    Private Sub ri_Closed(sender As Object, e As EventArgs)
        If Not IsNothing(popupGridView2.CustomizationForm) Then popupGridView2.CustomizationForm.Dispose()
    End Sub

    ''' <summary>
    ''' Groups the popup grid by Hide, then by DepotID. When the view has exactly two rows and the
    ''' first visible one is a group row, that group is expanded.
    ''' </summary>
    Private Sub ri_Popup(sender As Object, e As EventArgs)
        popupGridView2.Columns("Hide").Group()
        popupGridView2.Columns("DepotID").Group()
        If popupGridView2.RowCount = 2 And popupGridView2.IsGroupRow(popupGridView2.GetVisibleRowHandle(0)) Then popupGridView2.ExpandGroupRow(popupGridView2.GetVisibleRowHandle(0))
    End Sub
    ''' <summary>
    ''' Button 1 clears the benchmark selection and redraws both charts. Button 0 opens the popup if
    ''' it is closed.
    ''' </summary>
    Private Sub ri_Buttonclick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        On Error Resume Next
        If e.Button.Index = 1 Then
            BarEditItem4.EditValue = Nothing
            popupGridView2.ClearSelection()
            Redraw_Chart()
            Start.Drawchartnow()

        End If
        If e.Button.Index = 0 Then

            Dim EditBM As PopupContainerEdit = TryCast(sender, PopupContainerEdit)

            If EditBM.IsPopupOpen = False Then
                EditBM.ShowPopup()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives button 1 image 60 from Start.ImageCollection1 and a tooltip.
    ''' </summary>
    Private Sub ri_CustomDrawButton(sender As Object, e As DevExpress.XtraEditors.Controls.CustomDrawButtonEventArgs)
        On Error Resume Next
        If e.Button.Index = 1 Then
            e.Button.ImageOptions.ImageList = Start.ImageCollection1
            e.Button.ImageOptions.ImageIndex = 60
            e.Button.ToolTip = q(683)
        End If
    End Sub

    ''' <summary>
    ''' Passes the edit's new value, the "ID:Item | ID:Item" string, to BM_List_Changed.
    ''' </summary>
    Private Sub ri_EditValueChanged(sender As Object, e As EventArgs)
        Dim cpopupContainerEdit As PopupContainerEdit = TryCast(sender, PopupContainerEdit)
        Dim isPopupOpen As Boolean = cpopupContainerEdit.IsPopupOpen
        UpdateSelection(cpopupContainerEdit, popupGridView2)
        BM_List_Changed(sender.editvalue)
    End Sub
    ''' <summary>
    ''' Rebuilds IndexBenchmarkList from the edit string, stores it for Index and, once
    ''' ChartInitialized is set, redraws.
    ''' </summary>
    Private Sub BM_List_Changed(ByVal liste1 As String)
        Try
            ' An empty string only clears the list, so the save below deletes every stored
            ' benchmark of Index.
            If liste1 = "" Then
                IndexBenchmarkList.Clear()
            Else
                Dim Benchmarkstring() As String
                Dim i As Short
                IndexBenchmarkList.Clear()
                DeleteDrawings(ChartControl1, False)
                ' Each ID is the text before the first colon. "12:Foo | 7:Bar" splits into
                ' "12:Foo" and "7:Bar", and Mid(s, 1, InStr(s, ":") - 1) gives 12 and 7.
                Benchmarkstring = Split(liste1, " | ")
                For i = 1 To Benchmarkstring.Length
                    IndexBenchmarkList.Add(CInt(Mid(Benchmarkstring(i - 1), 1, InStr(Benchmarkstring(i - 1), ":") - 1)))
                Next
            End If
            Save_BMList(Index, IndexBenchmarkList)
        Catch ex As Exception
            LogExc(ex)
        End Try

        If ChartInitialized Then
            Redraw_Chart()
            Start.Drawchartnow()
            ResultClick()

        End If
    End Sub
    ''' <summary>
    ''' Replaces the stored benchmarks of Index2: first all its rows are deleted, then one row is
    ''' inserted per list entry, in list order.
    ''' </summary>
    Private Sub Save_BMList(ByVal Index2 As Long, ByVal BMList As List(Of Int16))
        Dim mysqlcon3X As New SqlConnection(connectionString)
        Dim mysqlCMDXX As New SqlCommand("", mysqlcon3X)
        Dim u As Short

        Try
            mysqlcon3X.Open()
            Try
                mysqlCMDXX.CommandText = "DELETE FROM Benchmarks WHERE ID=@ID"
                mysqlCMDXX.Parameters.AddWithValue("@ID", Index2)
                Dim rdXX As Integer = mysqlCMDXX.ExecuteNonQuery()
                For u = 1 To BMList.Count
                    mysqlCMDXX.CommandText = "INSERT INTO Benchmarks (ID,BM) values (@ID, @BM)"
                    ' The same command is reused, so its parameters are cleared and @ID is added
                    ' again before each insert.
                    mysqlCMDXX.Parameters.Clear()
                    mysqlCMDXX.Parameters.AddWithValue("@ID", Index2)
                    mysqlCMDXX.Parameters.AddWithValue("@BM", BMList(u - 1))
                    rdXX = mysqlCMDXX.ExecuteNonQuery()
                Next
            Catch ex As Exception
                LogExc(ex)

            End Try
        Finally
            ' Runs in Finally, so the connection is closed even when Open or a statement fails.
            mysqlcon3X.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Fills the caller's list in place with the BM values stored for Index2 and skips NULL values.
    ''' The list is cleared only after the connection opens.
    ''' </summary>
    Public Sub Load_BMList(Index2 As Long, BMList As List(Of Int16))
        Dim mysqlcon3X As New SqlConnection(connectionString)
        Dim mysqlCMDXX As New SqlCommand("", mysqlcon3X)
        Dim myReaderXX As SqlDataReader = Nothing

        Try
            mysqlcon3X.Open()
            BMList.Clear()
            Try
                mysqlCMDXX.CommandText = "Select BM FROM Benchmarks WHERE ID=@ID"
                mysqlCMDXX.Parameters.AddWithValue("@ID", Index2)

                myReaderXX = mysqlCMDXX.ExecuteReader

                While myReaderXX.Read

                    If Not myReaderXX.IsDBNull(0) Then
                        BMList.Add(myReaderXX.GetValue(0))
                    End If
                End While

            Catch ex As Exception
                LogExc(ex)

            End Try
        Finally

            ' The reader is closed before its connection, and only if ExecuteReader returned one.
            If myReaderXX IsNot Nothing Then myReaderXX.Close()
            mysqlcon3X.Close()

        End Try
    End Sub

    Private Sub ri_QueryResultValue(sender As Object, e As DevExpress.XtraEditors.Controls.QueryResultValueEventArgs)
        'Diese Funktion muss selber geschrieben werden, da nicht der Trennstring beim zusammenbauen der .Value entstehen soll!
        On Error Resume Next
        Dim AnzahlBM = 0
        ' Group rows are skipped, so only data rows count toward the Chart_BMmax cap. The logged
        ' count is the number actually taken.
        Dim selectedRowsIDs As Integer() = popupGridView2.GetSelectedRows()
        Dim rowvalues As New List(Of String)
        For Each actRowHandle As Integer In selectedRowsIDs

            If popupGridView2.IsDataRow(actRowHandle) Then
                rowvalues.Add((popupGridView2.GetRowCellValue(actRowHandle, "ID").ToString + ":") & popupGridView2.GetRowCellValue(actRowHandle, "Item"))
                AnzahlBM += 1

            End If
            If AnzahlBM > Config.Chart_BMmax - 1 Then
                Log(Config.Chart_BMmax & " " & q(679))
                Exit For
            End If

        Next actRowHandle
        Log(AnzahlBM & " " & q(678))
        ' An empty selection yields an empty string, which BM_List_Changed treats as clearing the
        ' list.
        Dim itemlist As String = String.Join(" | ", rowvalues)
        e.Value = itemlist
    End Sub


    Private Sub UpdateSelection(ByVal edit As PopupContainerEdit, ByVal view As GridView)

    End Sub
    ''' <summary>
    ''' Returns the row handles whose cell in column id, as text, equals one of values. A row is
    ''' listed once per value it matches.
    ''' </summary>
    Private Function GetSelection(ByVal values As String(), ByVal id As String, ByVal view As GridView) As List(Of Integer)
        On Error Resume Next
        Dim selection As New List(Of Integer)()
        For Each value As String In values
            For i As Integer = 0 To view.RowCount - 1
                If ((view.GetRowCellValue(i, id)).ToString() = value) Then
                    selection.Add(i)
                End If
            Next i
        Next value
        Return selection
    End Function
    Private Sub popupGridControl2_Load(sender As Object, e As EventArgs) Handles popupGridControl2.Load

    End Sub
    ''' <summary>
    ''' Adds to the current selection every grid row whose ID equals an entry of BMList. Rows
    ''' already selected stay selected.
    ''' </summary>
    Private Sub SetSelection(ByVal BMList As List(Of Int16), ByVal view As GridView)

        For i As Integer = 0 To BMList.Count - 1
            For j As Integer = 0 To view.RowCount - 1
                If view.GetRowCellValue(j, "ID") = BMList(i) Then
                    view.SelectRow(j)
                End If
            Next j
        Next i

    End Sub

End Class

End Namespace
