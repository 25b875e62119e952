Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Private GainSum, InvestSum As Double
    Private Sparklines As New Dictionary(Of String, Double())

    ' Update list (q(157) q(348)): the rows of the current view.
    Private Sub BarButtonItem18_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem18.ItemClick
        KeyClick()
        Update_View()
        ResultClick()
    End Sub

    ' Update all quotes (q(7)): every portfolio, hidden items included.
    Private Sub BarButtonItem22_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        KeyClick()
        Update_All()
        ResultClick()
    End Sub

    ' Import settings (q(269)) and export settings (q(266)): the settings window on its Import or Export tab.
    Private Sub BarButtonItem23_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick, BarButtonItem24.ItemClick
        KeyClick()
        Dim f As New Configform
        f.SetData(BindingContext, QCDataSet)
        f.XtraTabControl1.SelectedTabPage = If(e.Item Is BarButtonItem23, f.XtraTabPage9, f.XtraTabPage4)
        f.ShowDialog()
    End Sub

    ' Export quotes (q(264)) in the format chosen in the export settings.
    Private Sub BarButtonItem25_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        KeyClick()
        ExportQuotePortfolio()
        ResultClick()
    End Sub

    ' Another item: its chart, and its documents in the documents popup.
    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If Not Loaded Then Exit Sub
        Dim l As Integer = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
        GridView6.ActiveFilter.Clear()
        GridView6.ActiveFilter.Add(GridView6.Columns("ID"), New DevExpress.XtraGrid.Columns.ColumnFilterInfo("[ID]='" & l & "'"))
        Drawchartnow()
    End Sub

    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        BarButtonItem14_ItemClick(sender, Nothing)
    End Sub

    ' The Custom summaries: colItem counts the rows, colGainPro is their profit over their
    ' investment in percent.
    Private Sub GridView1_CustomSummaryCalculate(sender As Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles GridView1.CustomSummaryCalculate
        Select Case e.SummaryProcess
            Case DevExpress.Data.CustomSummaryProcess.Start
                e.TotalValue = 0 : GainSum = 0 : InvestSum = 0
            Case DevExpress.Data.CustomSummaryProcess.Calculate
                e.TotalValue += 1
                GainSum += GridView1.GetRowCellValue(e.RowHandle, colGain)
                InvestSum += GridView1.GetRowCellValue(e.RowHandle, colInvest)
            Case DevExpress.Data.CustomSummaryProcess.Finalize
                If e.Item.FieldName = colGainPro.FieldName Then e.TotalValue = If(InvestSum = 0, 0, GainSum / InvestSum * 100)
        End Select
    End Sub

    ' Unbound columns: Share is the row's value in percent of the value of the tab's rows, Trend
    ' the quotes of the last Config.Sparkdays days.
    Private Sub GridView1_CustomUnboundColumnData(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridView1.CustomUnboundColumnData
        If Not e.IsGetData Then Exit Sub
        Dim row As QCDataSet.QCviewRow = CType(e.Row, DataRowView).Row
        If e.Column Is colShare Then
            Dim depot As Integer = 0, total As Double = 0
            If XtraTabControl1.SelectedTabPageIndex > 0 Then depot = CInt(XtraTabControl1.SelectedTabPage.Tooltip)
            For Each r As QCDataSet.QCviewRow In QCDataSet.QCview
                If (depot = 0 Or r.DepotID = depot) And (Config.ShowHidden Or Not r.Hide) Then total += r.Value
            Next
            e.Value = If(total = 0, 0, row.Value / total * 100)
        ElseIf e.Column Is colTrend Then
            ' Read once per item and last quote date.
            Dim key As String = row.Id & "|" & row.QuoteDate.Ticks & "|" & Config.Sparkdays
            If Not Sparklines.ContainsKey(key) Then
                Dim l As New List(Of Double)
                Dim cn As New SqlClient.SqlConnection(connectionString)
                Dim cmd As New SqlClient.SqlCommand("SELECT Quote FROM Hist WHERE ID=@ID AND QuoteDate>=@From AND Quote IS NOT NULL ORDER BY QuoteDate", cn)
                cmd.Parameters.AddWithValue("@ID", row.Id)
                cmd.Parameters.AddWithValue("@From", Now.AddDays(-Config.Sparkdays))
                Try
                    cn.Open()
                    Dim r As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While r.Read()
                        l.Add(r.GetDouble(0))
                    End While
                    r.Close()
                Catch ex As Exception
                    LogExc(ex)
                Finally
                    cn.Close()
                End Try
                Sparklines(key) = l.ToArray()
            End If
            e.Value = Sparklines(key)
        End If
    End Sub

End Class
End Namespace
