Namespace QC3x
Partial Class QCDataSet
    Partial Public Class QCviewDataTable

        ''' <summary>
        ''' Raised by ADO.NET before any column value in a row of this table is stored; e carries
        ''' the column and the proposed value.
        ''' </summary>
        Private Sub QCviewDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.DividendsColumn.ColumnName) Then
            End If

        End Sub

        ''' <summary>
        ''' Typed row-changing event of the generated table, raised before a whole row change is
        ''' committed.
        ''' </summary>
        Private Sub QCviewDataTable_QCviewRowChanging(ByVal sender As System.Object, ByVal e As QCviewRowChangeEvent) Handles Me.QCviewRowChanging
        End Sub

    End Class

End Class
End Namespace
