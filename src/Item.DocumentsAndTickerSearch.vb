' Stores documents for the current item (`Index`) in the `Docs` table and searches a public
' finance symbol-lookup service for ticker candidates. `SimpleButton18_Click` picks one of four
' insert paths from the type combo: a file the database server reads, a clipboard bitmap, memo
' text, or a checked URL. Deletion works on the focused row or on a multi-row selection. Both
' inserts and single-row deletes refill the `Docs` table afterwards. The ticker search scans raw
' JSON by string position into the shared `yTable`, shows it in a popup grid, and writes the
' chosen row's `Ticker` back to the item and saves it.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid

Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The type combo value picks the insert path; values outside 1–9 insert nothing, but the
    ''' `Docs` refill at the end still runs. `Index` and the type are joined into the SQL text, the
    ''' name is passed as a parameter, and the date is sent as a literal such as '20240131
    ''' 14:05:00'.
    ''' </summary>
    Private Sub SimpleButton18_Click(sender As Object, e As EventArgs) Handles SimpleButton18.Click
        Dim conn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", conn)
        Select Case ImageComboBoxEdit1.EditValue
            Case 1, 2, 3, 4, 5, 9
                Try
                    conn.Open()
                    ' `OPENROWSET(BULK ...)` is run by the database server, so the path must be
                    ' readable from the server, not only the client. Single quotes are doubled, so
                    ' a path containing ' becomes ''. `SINGLE_BLOB` yields one row with one
                    ' column, which `SELECT *` supplies as the `Doc` value.
                    cmd.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc)  " &
                    "SELECT " & Index & ", @name, @filename AS FileName, " &
                    ImageComboBoxEdit1.EditValue & " AS FileType, " &
                    " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "'," &
                    " * FROM  OPENROWSET(BULK N'" & Replace(ButtonEdit1.EditValue & "", "'", "''") & "', SINGLE_BLOB) AS Doc"
                    cmd.Parameters.AddWithValue("@name", TextEdit2.Text)
                    ' Appending "" turns a `Nothing` result into an empty string, so the parameter
                    ' always carries a value.
                    cmd.Parameters.AddWithValue("@filename", System.IO.Path.GetFileName(ButtonEdit1.EditValue) & "")
                    cmd.ExecuteNonQuery()
                    Log(q(465) & " " & ButtonEdit1.EditValue & " " & q(470))
                    ' An exception jumps to `Catch` and skips these resets, so after a failed
                    ' insert the user's inputs stay in place for another try.
                    ButtonEdit1.EditValue = ""
                    SimpleButton18.Enabled = False
                    TextEdit2.Text = ""
                Catch ex As Exception
                    LogExc(ex)
                End Try
                ' Runs whether or not the insert failed, because the `Try` catches every
                ' exception.
                conn.Close()
            Case 6
                ' Case 6 does nothing when the clipboard holds no image.
                If Clipboard.ContainsImage() Then
                    Dim myImage As Object = Clipboard.GetImage()
                    Try
                        conn.Open()
                        ' The fixed file name 'Screenshot.bmp' matches the BMP encoding produced
                        ' by `ConvertToByteArray`.
                        cmd.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) " &
                        "VALUES (" & Index & ", @name, 'Screenshot.bmp', " & ImageComboBoxEdit1.EditValue & ", " &
                        " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "',@blob)"
                        cmd.Parameters.AddWithValue("@name", TextEdit2.Text)
                        cmd.Parameters.Add("@blob", SqlDbType.Image)
                        cmd.Parameters("@blob").Direction = ParameterDirection.Input
                        cmd.Parameters("@blob").Value = ConvertToByteArray(myImage)
                        cmd.ExecuteNonQuery()
                        Log(q(465) & " " & ButtonEdit1.EditValue & " " & q(470))
                        ButtonEdit1.EditValue = ""
                        SimpleButton18.Enabled = False
                        PictureBox1.Visible = False
                        TextEdit2.Text = ""
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    conn.Close()
                End If
            Case 7
                ' A `Nothing` value compares equal to "" in VB, so an empty or unset memo skips
                ' the insert.
                If MemoExEdit1.EditValue <> "" Then
                    Try
                        conn.Open()
                        cmd.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) " &
                    "VALUES (" & Index & ", @name, @filename, " & ImageComboBoxEdit1.EditValue & ", " &
                    " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "',cast(@text AS VARBINARY(max)) )"
                        cmd.Parameters.AddWithValue("@name", TextEdit2.Text)
                        ' The name comes from the memo's first 12 characters with line breaks
                        ' removed after cutting. For example, "Call notes" plus a line break plus
                        ' "today" takes "Call notes" and the break (12 characters) and gives "Call
                        ' notes.txt".
                        cmd.Parameters.AddWithValue("@filename", Replace(Mid(MemoExEdit1.EditValue, 1, 12), vbNewLine, "") & ".txt")
                        ' A size of -1 makes this `varchar(max)`; the SQL casts it to
                        ' `VARBINARY(max)` so the text is stored as bytes in `Doc`.
                        cmd.Parameters.Add("@text", SqlDbType.VarChar, -1).Value = CStr(MemoExEdit1.EditValue & "")
                        cmd.ExecuteNonQuery()
                        Log(q(465) & " " & ButtonEdit1.EditValue & " " & q(470))
                        ButtonEdit1.EditValue = ""
                        SimpleButton18.Enabled = False
                        TextEdit2.Text = ""
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    conn.Close()
                End If
            Case 8
                ' Case 8 stores the URL as the file name and the memo text as the content, but
                ' only if `UrlIsValid` accepts it; otherwise it only logs an error.
                If UrlIsValid(ButtonEdit1.EditValue) Then
                    Try
                        conn.Open()
                        cmd.CommandText = "INSERT INTO Docs (ID, Name, FileName, FileType, DocDate, Doc) " &
                    "VALUES (" & Index & ", @name, @filename, " & ImageComboBoxEdit1.EditValue & ", " &
                    " '" & Format(DateEdit3.DateTime, "yyyyMMdd HH:mm:ss") & "',cast(@text AS VARBINARY(max)) )"
                        cmd.Parameters.AddWithValue("@name", TextEdit2.Text)
                        cmd.Parameters.AddWithValue("@filename", CStr(ButtonEdit1.EditValue & ""))
                        cmd.Parameters.Add("@text", SqlDbType.VarChar, -1).Value = CStr(MemoExEdit1.EditValue & "")
                        cmd.ExecuteNonQuery()
                        Log(q(465) & " " & ButtonEdit1.EditValue & " " & q(470))
                        ButtonEdit1.EditValue = ""
                        SimpleButton18.Enabled = False
                        TextEdit2.Text = ""
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                    conn.Close()
                Else
                    LogErr(q(477) & ": " & ButtonEdit1.EditValue)
                End If
        End Select
        ' Runs after every click, whichever case ran and whether it failed, so the documents grid
        ' always shows the table's current state.
        DocsTableAdapter.FillBy(I_QCDataset.Docs, Index)
    End Sub



    ''' <summary>
    ''' Encodes the bitmap as BMP in memory. It returns `Nothing` when `Save` throws, after logging
    ''' the exception.
    ''' </summary>
    Public Shared Function ConvertToByteArray(ByVal value As System.Drawing.Bitmap) As Byte()
        Dim byteArray As Byte() = Nothing
        Dim ms As New System.IO.MemoryStream()
        Try
            value.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
            byteArray = ms.ToArray()
        Catch ex As Exception
            LogExc(ex)
        End Try
        Return byteArray
    End Function

    ''' <summary>
    ''' Deletes the document whose DocID is in the focused grid row, only after confirmation. The
    ''' log reads the row's name before the refill removes the row from the grid; on cancel nothing
    ''' is touched.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim conn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", conn)
        If XtraMessageBox.Show(q(469), "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Try
                conn.Open()
                cmd.CommandText = "DELETE FROM Docs WHERE DOCID=@docid"
                cmd.Parameters.AddWithValue("@docid", GridView4.GetRowCellValue(GridView4.FocusedRowHandle, colDocID))
                cmd.ExecuteNonQuery()
                Log(q(465) & " " & GridView4.GetRowCellValue(GridView4.FocusedRowHandle, colName) & " " & q(468))
            Catch ex As Exception
                LogExc(ex)
            End Try
            conn.Close()
            DocsTableAdapter.FillBy(I_QCDataset.Docs, Index)
        End If

    End Sub

    ''' <summary>
    ''' Any text change enables the save button, clearing included; case 7 then refuses an empty
    ''' memo.
    ''' </summary>
    Private Sub MemoExEdit1_TextChanged(sender As Object, e As EventArgs) Handles MemoExEdit1.TextChanged
        SimpleButton18.Enabled = True
    End Sub

    ''' <summary>
    ''' In the price and volume columns an empty string becomes `Nothing`, so the cell is stored as
    ''' null rather than failing conversion. `sender` is late-bound, and `On Error Resume Next`
    ''' ignores any failure in these checks.
    ''' </summary>
    Private Sub GridView1_ValidatingEditor(ByVal sender As Object, ByVal e As BaseContainerValidateEditorEventArgs) Handles GridView1.ValidatingEditor
        On Error Resume Next
        If sender.FocusedColumn Is colHigh Or sender.FocusedColumn Is colLow Or sender.FocusedColumn Is colOpen1 Or sender.FocusedColumn Is colClose1 Or sender.FocusedColumn Is colVolume Then
            If IsDBNull(e.Value) Then Exit Sub
            If e.Value = "" Then e.Value = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Leaving either URL box saves the item.
    ''' </summary>
    Private Sub TextEdit1_Validated(sender As Object, e As EventArgs) Handles TextEdit1.Validated, TextEdit3.Validated
        UpdateItems()
    End Sub


    Private Sub TextEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    ''' <summary>
    ''' Deletes every selected row through the grid and `UpdateDocs` rather than direct SQL; the
    ''' confirmation shows the count. Afterwards the focused row is reselected and `Start.FillQCID`
    ''' is run for `Index`.
    ''' </summary>
    Private Sub SimpleButton19_Click(sender As Object, e As EventArgs) Handles SimpleButton19.Click
        If GridView4.SelectedRowsCount > 0 Then
            KeyClick()
            If XtraMessageBox.Show(q(469) & " (" & GridView4.SelectedRowsCount & ")", "QuoteCompiler", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                GridView4.DeleteSelectedRows()
                UpdateDocs()
                GridView4.SelectRow(GridView4.FocusedRowHandle)
                Start.FillQCID(Index)
                ResultClick()
            End If
        End If
    End Sub

    Private Sub DocsGridControl_Click(sender As Object, e As EventArgs) Handles DocsGridControl.Click
    End Sub

    ''' <summary>
    ''' `Process.Start` passes the value to the shell, so a URL opens in the default browser and a
    ''' file path opens in its associated program; failures such as an empty value are logged.
    ''' </summary>
    Private Sub SimpleButton20_Click(sender As Object, e As EventArgs) Handles SimpleButton20.Click
        Try
            Process.Start(TextEdit1.EditValue)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub SimpleButton21_Click(sender As Object, e As EventArgs) Handles SimpleButton21.Click
        Try
            Process.Start(TextEdit3.EditValue)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub SimpleButton22_Click(sender As Object, e As EventArgs) Handles SimpleButton22.Click
        KeyClick()
        Check_Hist_Sources(I_QCDataset.QCview.FindById(Index))
        ResultClick()
    End Sub

    ''' <summary>
    ''' `ServN` is read after the modal dialog closes; only a positive value is written to
    ''' `ServerID` and saved, so zero leaves the item unchanged.
    ''' </summary>
    Private Sub SimpleButton23_Click(sender As Object, e As EventArgs) Handles SimpleButton23.Click
        KeyClick()
        Dim sf As New ServerTest
        sf.SetData(BindingContext, I_QCDataset, PgName.Item_Details)
        sf.ShowDialog()
        If ServN > 0 Then
            I_QCDataset.Items.FindByID(Index).ServerID = ServN
            UpdateItems()
        End If
    End Sub

    Private Sub SimpleButton24_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SimpleButton24_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub GridView3_ShowingEditor(sender As Object, e As CancelEventArgs) Handles GridView3.ShowingEditor

    End Sub

    ''' <summary>
    ''' Toggles the popup; opening it starts a fresh search on both the ISIN and the ticker.
    ''' </summary>
    Private Sub SimpleButton24_Click_2(sender As Object, e As EventArgs) Handles SimpleButton24.Click
        If PopupContainerControl1.Visible Then
            PopupContainerControl1.Hide()
        Else
            PopupContainerControl1.Show()
            Dim ISIN As String = I_QCDataset.Items.FindByID(Index).ISIN
            Dim Ticker As String = I_QCDataset.Items.FindByID(Index).Item
            Log(q(666) & " " & Ticker & " " & ISIN)
            ' Cleared once before both searches, because each `Y_Ticker` call appends to this same
            ' table.
            yTable.Clear()
            ' With neither value set, the popup stays open with an empty grid, which shows the
            ' empty-grid message.
            If ISIN = "" And Ticker = "" Then Exit Sub
            Dim SourceTable As DataTable
            ' Both calls return the same `yTable`, so after the second call `SourceTable` holds
            ' the ISIN matches followed by the ticker matches, while `cnt1` and `cnt2` count each
            ' search separately.
            SourceTable = Y_Ticker(ISIN, cnt1)
            SourceTable = Y_Ticker(Ticker, cnt2)
            GridControl3.DataSource = SourceTable
            ' Captions are set after binding, because the columns are created from the table's
            ' columns.
            GridView5.Columns("Name").Caption = q(34)
            GridView5.Columns("Exchange").Caption = q(83)
            GridView5.Columns("Ticker").Caption = q(227)
            GridView5.Columns("Ticker").AppearanceCell.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
            GridView5.Columns("Ticker").AppearanceHeader.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
            GridView5.Columns("SearchString").Caption = q(664)
            GridView5.BestFitColumns()
            Subs.Log(q(666) & ": " & cnt1 & " " & q(665) & " " & ISIN & " / " & cnt2 & " " & q(665) & " " & Ticker)
        End If
    End Sub

    ''' <summary>
    ''' Requests up to 10 quotes with news turned off and parses the reply as plain text, not with a
    ''' JSON parser. `DL2`'s return is treated as an error text and `key` as the response body;
    ''' every exit returns `yTable`.
    ''' </summary>
    Private Function Y_Ticker(Symbol As String, ByRef cnt As Int16) As DataTable
        cnt = 0
        Dim Po, po1, Br, e1, cn As Int16
        Dim url, Sym, key As String
        ' `EscapeDataString` encodes the symbol, so "AB C" is sent as "AB%20C".
        url = DL2("https://query2.finance.yahoo.com/v1/finance/search?q=" & Uri.EscapeDataString(Symbol) _
                  & "&quotesCount=10&newsCount=0&enableFuzzyQuery=false&quotesQueryId=tss_match_phrase_query" _
                  & "&multiQuoteQueryId=multi_quote_single_token_query&newsQueryId=news_ss_symbols&enableCb=false" _
                  & "&enableNavLinks=false&vespaNewsTimeoutMs=600", key)
        If url <> "" Then
            LogErr("Yahoo Hist Symbol Request: " & url)
            Y_Ticker = yTable
            Exit Function
        End If
        Sym = "count"
        ' `InStr` returns 0 when "count" is absent, so any value below 2 ends the search.
        Br = InStr(1, key, Sym)
        If Br < 2 Then
            LogErr("Yahoo Hist Symbol Request (no count): " & q(340))
            Y_Ticker = yTable
            Exit Function
        End If
        Sym = ":"
        ' The count is the text between the next colon and the next comma. For example,
        ' `"count":3,"quotes"` gives "3", so e1 = 3; a non-numeric value becomes 0.
        po1 = InStr(Br, key, Sym)
        Sym = ","
        Po = InStr(po1, key, Sym)
        Try
            e1 = CInt(Mid(key, po1 + 1, Po - po1 - 1))
        Catch
            e1 = 0
        End Try

        If e1 <= 0 Then
            LogErr("Yahoo Hist Symbol Request (count=0): " & q(340))
            Y_Ticker = yTable
            Exit Function
        End If

        ' `Po` only moves forward, so each quote is read as exchange, shortname, symbol, exchDisp
        ' in that order, each search starting where the last one ended.
        For cn = 1 To e1
            Dim nrDoc As DataRow
            nrDoc = yTable.NewRow
            nrDoc.Item("Exchange") = Get_Json(key, """exchange"":""", Po)
            ' An empty exchange ends the loop early, so `cnt` can be less than the reported count.
            If nrDoc.Item("Exchange") = "" Then Exit For
            nrDoc.Item("Name") = Get_Json(key, """shortname"":""", Po)
            nrDoc.Item("Ticker") = Get_Json(key, """symbol"":""", Po)
            ' The code and display name are joined, so "ABC" and "Display" give "ABC:Display".
            nrDoc.Item("Exchange") = nrDoc.Item("Exchange") & ":" & Get_Json(key, """exchDisp"":""", Po)
            ' Records which of the two inputs produced the row.
            nrDoc.Item("SearchString") = Symbol
            yTable.Rows.Add(nrDoc)
            cnt = cnt + 1
        Next

        Y_Ticker = yTable
    End Function

    ''' <summary>
    ''' Finds `searchtext` from position `po1` and returns the text up to the next double quote.
    ''' `po1` is left at the start of that value, so the next call continues from there. For
    ''' example, `"symbol":"XYZ"` returns XYZ. A miss sets `po1` to 0 and returns ""; any exception
    ''' also returns "".
    ''' </summary>
    Private Function Get_Json(strtext As String, searchtext As String, ByRef po1 As Int16) As String
        Get_Json = ""
        Try
            Dim pos2 As Int16
            po1 = InStr(po1, strtext, searchtext)
            If po1 < 2 Then Exit Function
            po1 = po1 + Len(searchtext)
            searchtext = Chr(34)
            pos2 = InStr(po1, strtext, searchtext)
            Get_Json = Mid(strtext, po1, pos2 - po1)
        Catch
        End Try
    End Function

    ''' <summary>
    ''' Writes the focused row's `Ticker` to the item and saves it; `On Error Resume Next` skips
    ''' everything if there is no focused row.
    ''' </summary>
    Private Sub SimpleButton26_Click(sender As Object, e As EventArgs) Handles SimpleButton26.Click
        On Error Resume Next
        KeyClick()
        I_QCDataset.Items.FindByID(Index).TICKER = GridView5.GetFocusedRowCellValue("Ticker")
        UpdateItems()
        PopupContainerControl1.Hide()
    End Sub

    ''' <summary>
    ''' Closes the popup without changing the item.
    ''' </summary>
    Private Sub SimpleButton25_Click(sender As Object, e As EventArgs) Handles SimpleButton25.Click
        KeyClick()
        PopupContainerControl1.Hide()
    End Sub

    ''' <summary>
    ''' Double-clicking does the same as the accept button.
    ''' </summary>
    Private Sub GridView5_DoubleClick(sender As Object, e As EventArgs) Handles GridView5.DoubleClick
        On Error Resume Next
        KeyClick()
        I_QCDataset.Items.FindByID(Index).TICKER = GridView5.GetFocusedRowCellValue("Ticker")
        UpdateItems()
        PopupContainerControl1.Hide()
    End Sub
    ''' <summary>
    ''' Draws a message centred in the grid when there are no rows.
    ''' </summary>
    Private Sub GridView5_CustomDrawEmptyForeground(sender As Object, e As CustomDrawEventArgs) Handles GridView5.CustomDrawEmptyForeground
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If view.RowCount = 0 Then
            Dim sf As StringFormat = New StringFormat()
            sf.LineAlignment = StringAlignment.Center
            ' Copies `Center` into the horizontal alignment, so the text is centred on both axes.
            sf.Alignment = sf.LineAlignment
            e.Graphics.DrawString(q(668), e.Appearance.Font, SystemBrushes.ControlDark, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height), sf)
        End If
    End Sub
End Class
End Namespace
