' Stores the binding context, dataset and page a caller passes in; on closing, it runs the update
' routines and then refreshes the Start form's QC IDs, documents and chart, and Escape closes the
' form.
Imports DevExpress.Export
Imports DevExpress.Utils.Greeting.Internal


Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub SetData(bmb As BindingContext, data As DataSet, P As Integer)

        QCDataset_BindingContext = bmb

        I_QCDataset = data
        Page = P

    End Sub

    Private Sub Item_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ChartIndex = 0
        UpdateTrans()
        UpdateHist()
        UpdateItems()
        Start.FillQCID(CInt(Index))
        Start.DocsTableAdapter1.Fill(Start.QCDataSet.Docs)
        Start.Drawchartnow()

    End Sub
    Private Sub Item_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only while neither grid is editing, so an Escape pressed during a
        ' cell edit is left to the grid.
        If e.KeyCode = Keys.Escape And Not GridView1.IsEditing And Not GridView3.IsEditing Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
