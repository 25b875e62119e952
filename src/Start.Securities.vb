' Shows securities in GridView1, tints cells by comparing each row's quote with its range, stop
' levels and percentage change, and handles toolbar actions on those rows. The actions close the
' form, open the Server dialog, add an item, edit or delete the focused item, and refresh one
' item. Adding and deleting change the Items table over a SqlConnection. Both then refill
' QCDataSet.Items through ItemsTableAdapter and call Fill_QC, so the grid shows the change. Adding
' and editing open an Item dialog bound through the form's BindingContext.
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' The grid calls this for each cell it paints. On Error Resume Next hides errors from null or
    ''' unconvertible values, so one bad row does not stop painting.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        On Error Resume Next
        ' Min and 52-week low are matched by display text, so a quote shown as 12.50 tints a low
        ' also shown as 12.50, even if the raw values differ in unseen decimals.
        If e.Column Is colMin Or e.Column Is colW52Low Then
            If sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Quote")) = sender.GetRowCellDisplayText(e.RowHandle, e.Column) Then e.Appearance.BackColor = Config.BGcolor_minuslight
        ElseIf e.Column Is colMax Or e.Column Is colW52High Then
            ' Max and 52-week high are matched by raw cell value, not display text.
            If sender.GetRowCellvalue(e.RowHandle, colQuote) = sender.GetRowCellvalue(e.RowHandle, e.Column) Then e.Appearance.BackColor = Config.BGcolor_pluslight
        ElseIf e.Column Is colSL Then
            ' Both the colSL level and the quote must be present, and the level must be positive.
            ' For example, a level of 10 with a quote of 9.8 gets BGcolor_minus.
            Dim b0 As Boolean = Not IsDBNull(sender.GetRowCellvalue(e.RowHandle, e.Column))
            Dim b As Boolean = Not IsDBNull(sender.getrowcellvalue(e.RowHandle, colQuote))
            If b0 And b Then
                If sender.GetRowCellvalue(e.RowHandle, e.Column) > 0 Then
                    If sender.GetRowCellvalue(e.RowHandle, colQuote) <= sender.GetRowCellvalue(e.RowHandle, e.Column) Then
                        e.Appearance.BackColor = Config.BGcolor_minus
                    End If
                End If
            End If
        ElseIf e.Column Is colSB Then
            ' Mirrors the colSL case. With a positive colSB level of 20 and a quote of 20 or more,
            ' the cell gets BGcolor_plus.
            Dim b0 As Boolean = Not IsDBNull(sender.GetRowCellvalue(e.RowHandle, e.Column))
            Dim b As Boolean = Not IsDBNull(sender.getrowcellvalue(e.RowHandle, colQuote))
            If b0 And b Then
                If sender.GetRowCellvalue(e.RowHandle, e.Column) > 0 Then
                    If sender.GetRowCellvalue(e.RowHandle, colQuote) >= sender.GetRowCellvalue(e.RowHandle, e.Column) Then
                        e.Appearance.BackColor = Config.BGcolor_plus
                    End If
                End If
            End If
        ElseIf e.Column Is colQuote Then
            ' Read before the status check because the bold-today test below uses it whether or
            ' not Status is filled.
            Dim s As String = sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("QuoteDate"))
            ' Only rows with a Status text are colored. The bands work on colIntradayPro: with
            ' Config.X at 2, a value of 3 gives BGcolor_plus, 1.5 gives pluslight, -0.5 gives
            ' minuslight, and 0 gives BGcolor_null.
            If sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Status")) <> "" Then
                Select Case sender.GetRowCellValue(e.RowHandle, colIntradayPro)
                    Case Is > Config.X
                        e.Appearance.BackColor = Config.BGcolor_plus
                    Case Is < -Config.X
                        e.Appearance.BackColor = Config.BGcolor_minus
                    Case Is > 0
                        e.Appearance.BackColor = Config.BGcolor_pluslight
                    Case Is < 0
                        e.Appearance.BackColor = Config.BGcolor_minuslight
                    Case Else
                        e.Appearance.BackColor = Config.BGcolor_null
                End Select
                ' Any Status other than "ok" overrides the band color with BGcolor_null.
                If sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Status")) <> "ok" Then
                    e.Appearance.BackColor = Config.BGcolor_null
                End If

            End If
            ' A quote dated today is drawn bold. An empty or unparsable QuoteDate makes CDate
            ' fail, and the error handler absorbs that.
            If DateDiff(DateInterval.Day, CDate(s).Date, Now) = 0 Then
                e.Appearance.Font = New Font("Tahoma", 7.8, FontStyle.Bold)
            End If
        ElseIf e.Column Is colIntraday Or e.Column Is colIntradayPro Then
            ' Both intraday columns take their color from the percentage column, so the absolute
            ' and percent cells always match. A missing percentage leaves them transparent.
            Dim x = sender.GetRowCellValue(e.RowHandle, colIntradayPro)
            If IsDBNull(x) Then
                e.Appearance.BackColor = Color.Transparent
            Else
                Select Case x
                    Case Is > Config.X
                        e.Appearance.BackColor = Config.BGcolor_plus
                    Case Is < -Config.X
                        e.Appearance.BackColor = Config.BGcolor_minus
                    Case Is > 0
                        e.Appearance.BackColor = Config.BGcolor_pluslight
                    Case Is < 0
                        e.Appearance.BackColor = Config.BGcolor_minuslight
                    Case Else
                        e.Appearance.BackColor = Config.BGcolor_null
                End Select
            End If
        ElseIf e.Column Is colPlusminus Or e.Column Is colPlusminusPro Then
            ' Same banding as the intraday pair, driven by colPlusminusPro for both plus-minus
            ' columns.
            Dim x = sender.GetRowCellValue(e.RowHandle, colPlusminusPro)
            If IsDBNull(x) Then
                e.Appearance.BackColor = Color.Transparent
            Else
                Select Case x
                    Case Is > Config.X
                        e.Appearance.BackColor = Config.BGcolor_plus
                    Case Is < -Config.X
                        e.Appearance.BackColor = Config.BGcolor_minus
                    Case Is > 0
                        e.Appearance.BackColor = Config.BGcolor_pluslight
                    Case Is < 0
                        e.Appearance.BackColor = Config.BGcolor_minuslight
                    Case Else
                        e.Appearance.BackColor = Config.BGcolor_null
                End Select
            End If
        End If
    End Sub


    Private Sub BarButtonItem8_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()

        Close()
    End Sub

    Private Sub BarButtonItem13_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        ' ServerId is set to -1 before the Server dialog opens modally.
        ServerId = -1
        Server.ShowDialog()

    End Sub


    ''' <summary>
    ''' Inserts a blank item into the depot of the selected tab, refreshes the data, then opens the
    ''' new item for editing.
    ''' </summary>
    Private Sub BarButtonItem12_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()


        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)
        Dim k As Integer
        Dim id As Long

        Try
            cn.Open()

            ' The new row gets the marker name 'QCnew' and its identity ID is read back. The depot
            ' ID comes from the selected tab's Tooltip, which must convert to an
            ' integer or CInt throws into the Catch.
            cmd.CommandText = "Insert Items (DepotID,Item,CurID,Hide,Skip,ExcludeFromExport) Values (" & CInt(XtraTabControl1.SelectedTabPage.Tooltip) & ",'QCnew',0,0,0,0)"
            ' k holds the insert's row count. The LogSQL call later pairs it with the last command
            ' text, which is the Update.
            k = cmd.ExecuteNonQuery

            ' @@IDENTITY is the identity value of this connection's insert, so other rows carrying
            ' 'QCnew' are not read.
            cmd.CommandText = "Select ID FROM Items WHERE ID=@@IDENTITY"
            id = cmd.ExecuteScalar

            ' Blanking the marker leaves the new row with an empty name.
            cmd.CommandText = "Update Items SET Item='' WHERE ID=" & id
            cmd.ExecuteNonQuery()
            cn.Close()

            ' The refill must come before the grid search below, or the new row would not be among
            ' the grid's rows.
            ItemsTableAdapter.Fill(QCDataSet.Items)
            Fill_QC()

            Log(k.ToString & " " & q(172))
            LogSQL(k, cmd.CommandText)

        Catch ex As Exception
            LogExc(ex)
            cn.Close()

        End Try

        ' Looks for the new ID among visible data rows, skipping group rows. If no row matches,
        ' gRow stays invalid and no item is opened.
        Dim i As Long, gRow As Long = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        ' If the insert failed, id stays 0 and normally matches no row.
        For i = 0 To GridView1.RowCount - 1
            If Not GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(i)) Then
                If GridView1.GetRowCellValue(GridView1.GetVisibleRowHandle(i), colID) = id Then
                    gRow = GridView1.GetVisibleRowHandle(i)
                End If
            End If
        Next

        GridView1.FocusedRowHandle = gRow
        ' The Item dialog opens only when the new row was found and focused.
        If GridView1.FocusedRowHandle >= 0 Then
            Dim Item As New Item
            Item.SetData(BindingContext, QCDataSet, 0)
            Item.ShowDialog()
        End If

    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        ' Ignored while a download runs, so editing cannot overlap it.
        If DownLoading Then Exit Sub
        KeyClick()
        If GridView1.FocusedRowHandle >= 0 Then
            Dim Item As New Item
            Item.SetData(BindingContext, QCDataSet, 0)
            Item.ShowDialog()
        Else
            LogErr(q(352))
        End If
    End Sub
    ''' <summary>
    ''' Confirms deletion, listing items linked through Benchmarks rows whose BM is this ID. On OK,
    ''' removes those Benchmarks rows and the item in one transaction.
    ''' </summary>
    Private Sub Delete_Item(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)
        Dim i As Integer
        Dim id As Long
        Dim item As String, dr As SqlDataReader
        Dim bms As String = ""
        Dim x As String = ""
        If GridView1.FocusedRowHandle >= 0 Then
            ' The ID comes from the display text and converts implicitly to Long.
            id = GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, colID)
            item = GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, colItem)
            Try
                cn.Open()
                Try
                    ' Collects the names of items referenced by Benchmarks rows pointing at this
                    ' item, one per line, for the confirmation text.
                    cmd.CommandText = "Select Item from Items where ID IN (Select ID FROM Benchmarks WHERE BM=" & id & ")"
                    dr = cmd.ExecuteReader
                    bms = ""
                    While dr.Read
                        bms &= dr.GetString(0) & vbNewLine
                    End While
                    dr.Close()
                    If bms.Length > 0 Then bms = Mid(bms, 1, bms.Length - 1)

                    LogSQL(i, cmd.CommandText)
                    If i > 0 Then Log(i.ToString & " " & q(684))
                Catch ex As Exception
                    LogExc(ex)
                End Try
                ' The question text is built from q(155) and the item name. The benchmark list is
                ' appended only when it is non-empty.
                x = q(155) & item & "?"

                If bms <> "" Then
                    x &= vbNewLine & vbNewLine & q(685) & vbNewLine & bms
                End If
                If XtraMessageBox.Show(x, "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    Dim tr As SqlTransaction = cn.BeginTransaction()
                    cmd.Transaction = tr
                    Try
                        ' A failure here is only logged. The item delete still runs inside the
                        ' same transaction.
                        cmd.CommandText = "DELETE FROM Benchmarks WHERE BM=" & id & ""
                        i = cmd.ExecuteNonQuery
                        LogSQL(i, cmd.CommandText)
                        If i > 0 Then Log(i.ToString & " " & q(684))
                    Catch ex As Exception
                        LogExc(ex)
                    End Try

                    Try
                        cmd.CommandText = "DELETE FROM Items WHERE ID=" & id & ""
                        i = cmd.ExecuteNonQuery
                        ' Commit happens only after the item delete succeeds. A failure rolls back
                        ' both deletes and sets i to 0, so the log reports no rows removed.
                        tr.Commit()
                    Catch ex As Exception
                        LogExc(ex)
                        i = 0
                        tr.Rollback()
                    End Try

                    cn.Close()
                    ' Refilling after the connection closes keeps the grid in step with the
                    ' committed or rolled-back state.
                    ItemsTableAdapter.Fill(QCDataSet.Items)
                    Fill_QC()
                    LogSQL(i, cmd.CommandText)
                    Log(i.ToString & " " & q(156))
                    ResultClick()
                Else
                    cn.Close()
                End If
            Catch ex As Exception
                LogExc(ex)
            End Try
        Else
            LogErr(q(352))
        End If
    End Sub

    Private Sub GridControl1_MouseUp(sender As Object, e As MouseEventArgs) Handles GridControl1.MouseUp

    End Sub
    Private Sub BarButtonItem17_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem17.ItemClick
        ' WaitOn and WaitOff bracket the single-item download for the focused row. Focus then
        ' returns to the grid.
        WaitOn()
        Download_Update_Item(GridView1.FocusedRowHandle)
        ResultClick()
        WaitOff()
        GridControl1.Focus()
    End Sub


End Class

End Namespace
