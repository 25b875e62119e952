Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click
        Subs.KeyClick()
        Try

            'Export to QC_Export.htm in MyDocuments
            Dim ApplicationFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Dim FileLocation As String = ApplicationFolder & "\" & "QC_Export.htm"
            GridView3.ExportToHtml(FileLocation)
            Subs.Log(q(313) & " " & q(316) & " " & FileLocation)

            ' ResultClick is reached only if both the export and the opening succeed. Any failure
            ' goes to LogExc instead.
            Process.Start(FileLocation)
            Subs.ResultClick()

        Catch ex As Exception
            Subs.LogExc(ex)
        End Try
    End Sub

    Private Sub GridView3_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView3.ValidateRow
        ' Runs as a row is saved, so the share sign matches the transaction type before the row is
        ' stored. Types not listed pass through unchanged.
        Select Case GridView3.GetRowCellValue(e.RowHandle, colType)
            Case enumTrans.Sell
                ' A sale entered as 10 shares is stored as -10. Values already negative or zero
                ' are kept as entered.
                If GridView3.GetRowCellValue(e.RowHandle, colShares) > 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colShares, -GridView3.GetRowCellValue(e.RowHandle, colShares))
                End If
            Case enumTrans.Buy
                If GridView3.GetRowCellValue(e.RowHandle, colShares) < 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colShares, -GridView3.GetRowCellValue(e.RowHandle, colShares))
                End If
            ' Dividends carry no shares and no fee, so both are forced to zero.
            Case enumTrans.Div
                If GridView3.GetRowCellValue(e.RowHandle, colShares) <> 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colShares, 0)
                End If
                If GridView3.GetRowCellValue(e.RowHandle, colFee) <> 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colFee, 0)
                End If
            ' Reinvested dividends keep their shares and fee as entered.
            Case enumTrans.ReInvDiv
        End Select
    End Sub


    Private Sub XtraTabControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles XtraTabControl1.Click

    End Sub


    Private Sub Check_Hist_Sources(ByVal rowi As QCDataSet.QCviewRow)

    End Sub

End Class
End Namespace
