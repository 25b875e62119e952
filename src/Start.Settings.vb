Namespace QC3x
Partial Public Class Start

    ' Settings window (caption q(173)), on the main window's data as SetData expects.
    Private Sub BarButtonItem20_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        KeyClick()
        Dim f As New Configform
        f.SetData(BindingContext, QCDataSet)
        f.ShowDialog()
    End Sub
End Class
End Namespace
