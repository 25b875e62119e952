' Code-behind for the item editor form, which keeps one item's detail fields, its price history
' grid (GridView1 over Hist) and its transaction grid (GridView3 over Trans) saved to the database
' as the user edits. Each detail editor's Validated event calls UpdateItems, which writes the
' shared Items table owned by the Start form and, if rows changed, asks Start to refresh via
' FillQCID. The grids save through UpdateHist or UpdateTrans when a row is updated or deleted.
' Each save runs Validate, then EndEdit on the binding source, then the table adapter's Update, so
' pending control edits reach the DataTable before it is written. The selected server row supplies
' a URL template that is filled from the WKN, ISIN and ticker fields to open a page or run a test
' download, and Index (the current item's ID) ties new rows, lookups and refreshes to this item.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils
Imports DevExpress.Utils.Design.DataAccess
Imports DevExpress.Utils.Menu
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraCharts.Designer

Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ' ***** Makes Check of how much decimals are contained and show them in the grid *****
    Public Sub Quote_Decimal_Hist(nr As Int16)
        ' Builds one format string and applies it to the five price columns of the history grid.
        ' For nr decimals the loop appends nr zeros after "0." and then two spaces: nr = 2 gives
        ' "0.00  ", so 3.14159 shows as "3.14". With nr = 0 the string stays empty, and the None
        ' types set below are replaced by Numeric before the method ends.
        Dim s As String = ""
        If nr = 0 Then
            colQuote.DisplayFormat.FormatType = FormatType.None
            colOpen1.DisplayFormat.FormatType = FormatType.None
            colClose1.DisplayFormat.FormatType = FormatType.None
            colHigh.DisplayFormat.FormatType = FormatType.None
            colLow.DisplayFormat.FormatType = FormatType.None
        Else
            s = "0."
            Dim i As Int16
            For i = 0 To nr - 1
                s = s & "0"
            Next i
            s = s & "  "
        End If
        colQuote.DisplayFormat.FormatType = FormatType.Numeric
        colOpen1.DisplayFormat.FormatType = FormatType.Numeric
        colClose1.DisplayFormat.FormatType = FormatType.Numeric
        colHigh.DisplayFormat.FormatType = FormatType.Numeric
        colLow.DisplayFormat.FormatType = FormatType.Numeric
        colQuote.DisplayFormat.FormatString = s
        colOpen1.DisplayFormat.FormatString = s
        colLow.DisplayFormat.FormatString = s
        colClose1.DisplayFormat.FormatString = s
        colHigh.DisplayFormat.FormatString = s
    End Sub
    ''' <summary>
    ''' On popup, renames the first column of the lookup's dropdown through ChangeColumnCaption; a
    ''' sender that is not a LookUpEdit is ignored.
    ''' </summary>
    Private Sub CategoryTypeIDLookUpEdit_Popup(sender As Object, e As EventArgs)
        Dim l As DevExpress.XtraEditors.LookUpEdit = TryCast(sender, DevExpress.XtraEditors.LookUpEdit)
        If l IsNot Nothing Then
            ChangeColumnCaption(l.Properties.Columns)
        End If
    End Sub
    ''' <summary>
    ''' A lookup with no columns is left untouched, so indexing column 0 cannot fail.
    ''' </summary>
    Private Shared Sub ChangeColumnCaption(ByVal columns As LookUpColumnInfoCollection)
        If columns.Count > 0 Then
            columns(0).Caption = "Test"
        End If
    End Sub

    ''' <summary>
    ''' Fills a repository image combo box, the kind used as an in-grid editor, with nine entries.
    ''' The stored values are 8, 6, 7, 1, 2, 3, 4, 5, 9 in display order, so the list order is not
    ''' the value order, and each entry uses an image from ImageCollection1. Build_Imagecombobox
    ''' adds the same values, captions and image indexes to a standalone editor, so a change to one
    ''' list should be made in both to keep grid and form consistent.
    ''' </summary>
    Public Sub Build_RepositoryImagecombobox(ByRef ICB As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox)
        ICB.SmallImages = ImageCollection1
        Dim ic0 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic0.Value = 8
        ic0.Description = q(134)
        ic0.ImageIndex = 13
        ICB.Items.Add(ic0)
        Dim ic1 As ImageComboBoxItem = New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic1.Value = 6
        ic1.Description = q(474)
        ic1.ImageIndex = 11
        ICB.Items.Add(ic1)
        Dim ic00 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic00.Value = 7
        ic00.Description = q(475)
        ic00.ImageIndex = 12
        ICB.Items.Add(ic00)
        Dim ic2 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic2.Value = 1
        ic2.Description = q(472)
        ic2.ImageIndex = 0
        ICB.Items.Add(ic2)
        Dim ic6 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic6.Value = 2
        ' The only caption that is a fixed text rather than a q() lookup.
        ic6.Description = "PDF"
        ic6.ImageIndex = 5
        ICB.Items.Add(ic6)
        Dim ic3 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic3.Value = 3
        ic3.Description = q(537)
        ic3.ImageIndex = 7
        ICB.Items.Add(ic3)
        Dim ic4 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic4.Value = 4
        ic4.Description = q(538)
        ic4.ImageIndex = 4
        ICB.Items.Add(ic4)
        Dim ic5 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic5.Value = 5
        ic5.Description = q(473)
        ic5.ImageIndex = 9
        ICB.Items.Add(ic5)
        Dim ic7 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic7.Value = 9
        ic7.Description = q(536)
        ic7.ImageIndex = 14
        ICB.Items.Add(ic7)
    End Sub
    ''' <summary>
    ''' Shows the chosen server's name and ZID in Label18 and colours the lookup by ZID: ZID 0 keeps
    ''' a white background and appends q(543), any other ZID turns it light green and appends
    ''' q(542). The server row is looked up again by ID for each use. Because of On Error Resume
    ''' Next, a failing statement is skipped and the next one still runs, so a partial label can
    ''' remain.
    ''' </summary>
    Private Sub Highlight_ManagedServer()
        On Error Resume Next
        ' No server chosen, or it is not in Servers: clear the note and reset the colour.
        If IsDBNull(ServerIDLookUpEdit.EditValue) OrElse I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue) Is Nothing Then
            Label18.Text = ""
            ServerIDLookUpEdit.BackColor = Color.White
        Else
            Label18.Text = " " & I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).Name & "   ZID:" & CStr(I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).ZID)
            If I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).ZID = 0 Then
                ServerIDLookUpEdit.BackColor = Color.White
                Label18.Text = Label18.Text & " " & q(543)
            Else
                ServerIDLookUpEdit.BackColor = Color.LightGreen
                Label18.Text = Label18.Text & " " & q(542)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same nine entries as Build_RepositoryImagecombobox, added to a standalone
    ''' ImageComboBoxEdit's Properties rather than to a repository item.
    ''' </summary>
    Public Sub Build_Imagecombobox(ByRef ICB As ImageComboBoxEdit)
        ICB.Properties.SmallImages = ImageCollection1
        Dim ic0 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic0.Value = 8
        ic0.Description = q(134)
        ic0.ImageIndex = 13
        ICB.Properties.Items.Add(ic0)
        Dim ic1 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic1.Value = 6
        ic1.Description = q(474)
        ic1.ImageIndex = 11
        ICB.Properties.Items.Add(ic1)
        Dim ic11 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic11.Value = 7
        ic11.Description = q(475)
        ic11.ImageIndex = 12
        ICB.Properties.Items.Add(ic11)
        Dim ic2 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic2.Value = 1
        ic2.Description = q(472)
        ic2.ImageIndex = 0
        ICB.Properties.Items.Add(ic2)
        Dim ic6 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic6.Value = 2
        ic6.Description = "PDF"
        ic6.ImageIndex = 5
        ICB.Properties.Items.Add(ic6)
        Dim ic3 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic3.Value = 3
        ic3.Description = q(537)
        ic3.ImageIndex = 7
        ICB.Properties.Items.Add(ic3)
        Dim ic4 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic4.Value = 4
        ic4.Description = q(538)
        ic4.ImageIndex = 4
        ICB.Properties.Items.Add(ic4)
        Dim ic5 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic5.Value = 5
        ic5.Description = q(473)
        ic5.ImageIndex = 9
        ICB.Properties.Items.Add(ic5)
        Dim ic7 As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
        ic7.Value = 9
        ic7.Description = q(536)
        ic7.ImageIndex = 14
        ICB.Properties.Items.Add(ic7)
    End Sub

    ''' <summary>
    ''' Sets the history date range. The default runs from 30 days ago to now. The start is then
    ''' moved to the day after this item's newest QuoteDate in Hist, so a last quote on the 10th
    ''' gives a start of the 11th. If Compute yields no date, for example when the item has no
    ''' history rows, assigning it to DateTime throws, and the empty catch keeps the 30-day default.
    ''' </summary>
    Private Sub setHistDates()
        DateEdit2.DateTime = Now
        DateEdit1.DateTime = DateAdd("d", -30, Now)
        Try
            DateEdit1.DateTime = I_QCDataset.Hist.Compute("Max(QuoteDate)", "ID=" & Index)
            DateEdit1.DateTime = DateAdd("d", 1, DateEdit1.DateTime)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Switching tabs only calls KeyClick; no data is loaded here.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged

        KeyClick()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()

    End Sub

    Private Sub ItemLabel_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Writes the shared Items table through the Start form's adapter. rowsAffected stays 0 when
    ''' the update throws (the exception is logged), and Start.FillQCID(Index) runs only after at
    ''' least one row was actually written, so a failed or empty save triggers no refresh.
    ''' </summary>
    Public Sub UpdateItems()
        Dim rowsAffected As Integer
        Try

            ' Validate pushes the focused editor's pending value into its binding before EndEdit
            ' commits the current row.
            Validate()
            Start.ItemsBindingSource.EndEdit()
            rowsAffected = Start.ItemsTableAdapter.Update(Start.QCDataSet.Items)
            LogSQL(rowsAffected, "UpdateItems")
        Catch ex As Exception
            LogExc(ex)
        End Try
        If rowsAffected > 0 Then
            Start.FillQCID(Index)
        End If
    End Sub

    ''' <summary>
    ''' Each detail editor saves on Validated, so every field is written to the database as soon as
    ''' focus leaves it, not on form close.
    ''' </summary>
    Private Sub ItemTextBox_Validated(sender As Object, e As EventArgs) Handles ItemTextBox.Validated
        UpdateItems()

    End Sub

    Private Sub WKNTextBox_Validated(sender As Object, e As EventArgs) Handles WKNTextBox.Validated
        UpdateItems()
    End Sub
    Private Sub ISINTextBox_Validated(sender As Object, e As EventArgs) Handles ISINTextBox.Validated
        UpdateItems()
    End Sub
    Private Sub TICKERTextBox_Validated(sender As Object, e As EventArgs) Handles TICKERTextBox.Validated
        UpdateItems()
    End Sub

    Private Sub ServerIDLookUpEdit_EditValueChanged(sender As Object, e As EventArgs) Handles ServerIDLookUpEdit.EditValueChanged
        Highlight_ManagedServer()
    End Sub
    Private Sub ServerIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles ServerIDLookUpEdit.Validated
        UpdateItems()

    End Sub

    Private Sub CategoryRegionIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles CategoryRegionIDLookUpEdit.Validated
        UpdateItems()

    End Sub

    Private Sub CategoryTypeIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles CategoryTypeIDLookUpEdit.Validated
        UpdateItems()
    End Sub

    ''' <summary>
    ''' One handler serves six numeric editors, each saving through UpdateItems.
    ''' </summary>
    Private Sub SLTextEdit_Validated(sender As Object, e As EventArgs) Handles SLTextEdit.Validated, STTextEdit.Validated, SBTextEdit.Validated, IVTextEdit.Validated, DivTextEdit.Validated, TextEdit4.Validated
        UpdateItems()
    End Sub

    Private Sub CommentsmemoEdit_Validated(sender As Object, e As EventArgs) Handles CommentsMemoEdit.Validated
        UpdateItems()
    End Sub

    ''' <summary>
    ''' New transaction rows get this item's ID so they belong to the open item. TransDate defaults
    ''' to now unless the user started the new row in the TransDate column, so a date being typed
    ''' there is not overwritten.
    ''' </summary>
    Private Sub GridView3_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles GridView3.InitNewRow
        Dim view As GridView = CType(sender, GridView)
        If view.FocusedColumn IsNot view.Columns("TransDate") Then
            view.SetRowCellValue(e.RowHandle, view.Columns("TransDate"), Now)
        End If
        view.SetRowCellValue(e.RowHandle, view.Columns("ID"), Index)
    End Sub
    ''' <summary>
    ''' New history rows always get the current time as QuoteDate and this item's ID.
    ''' </summary>
    Private Sub GridView1_InitNewRow(sender As Object, e As InitNewRowEventArgs) Handles GridView1.InitNewRow
        Dim view As GridView = CType(sender, GridView)
        view.SetRowCellValue(e.RowHandle, view.Columns("QuoteDate"), Now)
        view.SetRowCellValue(e.RowHandle, view.Columns("ID"), Index)
    End Sub

    ''' <summary>
    ''' Saves Docs with the same Validate, EndEdit, Update order as UpdateItems; errors are logged,
    ''' not rethrown. Afterwards the form's item binding is moved to the Items row whose ID equals
    ''' Index so the form stays on the current item after the save.
    ''' </summary>
    Private Sub UpdateDocs()
        Try
            Validate()
            DocsBindingSource.EndEdit()
            LogSQL(DocsTableAdapter.Update(I_QCDataset.Docs), "UpdateDocs")
        Catch ex As Exception
            LogExc(ex)
        End Try
        ItemTextBox.DataBindings("Text").BindingManagerBase.Position = Start.ItemsBindingSource.Find("ID", Index)
    End Sub
    ''' <summary>
    ''' Same save-and-reposition pattern as UpdateDocs, applied to Trans.
    ''' </summary>
    Private Sub UpdateTrans()
        Try
            Validate()
            TransBindingSource.EndEdit()
            LogSQL(TransTableAdapter.Update(I_QCDataset.Trans), "UpdateTrans")
        Catch ex As Exception
            LogExc(ex)
        End Try
        ItemTextBox.DataBindings("Text").BindingManagerBase.Position = Start.ItemsBindingSource.Find("ID", Index)
    End Sub
    ''' <summary>
    ''' Same save-and-reposition pattern as UpdateDocs, applied to Hist.
    ''' </summary>
    Private Sub UpdateHist()
        Try
            Validate()
            HistBindingSource.EndEdit()
            LogSQL(HistTableAdapter.Update(I_QCDataset.Hist), "UpdateHist")
        Catch ex As Exception
            LogExc(ex)
        End Try
        ItemTextBox.DataBindings("Text").BindingManagerBase.Position = Start.ItemsBindingSource.Find("ID", Index)
    End Sub

    ''' <summary>
    ''' After a transaction row is committed in the grid, saves Trans and then has Start refresh
    ''' this item.
    ''' </summary>
    Private Sub GridView3_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView3.RowUpdated
        TransBindingSource.EndEdit()
        UpdateTrans()
        Start.FillQCID(Index)

    End Sub

    ''' <summary>
    ''' After a history row is committed, saves Hist and refreshes this item in Start.
    ''' </summary>
    Private Sub GridView1_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView1.RowUpdated
        UpdateHist()
        Start.FillQCID(Index)
    End Sub


    Private Sub DepotIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles DepotIDLookUpEdit.Validated
        UpdateItems()
    End Sub

    ''' <summary>
    ''' Opens the selected server's URL template in the default handler after replacing [&amp;wkn],
    ''' [&amp;isin] and [&amp;ticker] with the trimmed field values; a template "q=[&amp;isin]" with
    ''' ISIN " AB12 " becomes "q=AB12". With no server chosen the error is logged and nothing opens.
    ''' An ID not found in Servers makes FindByServerID return Nothing, and the resulting exception
    ''' is logged.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            If IsDBNull(ServerIDLookUpEdit.EditValue) Then
                LogErr(q(158))
                Exit Sub
            End If
            Process.Start(Replace(Replace(Replace(I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).URL, "[&wkn]", Trim(WKNTextBox.Text)), "[&isin]", Trim(ISINTextBox.Text)), "[&ticker]", Trim(TICKERTextBox.Text)))
        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Downloads the filled-in server URL through DL2. Any non-empty return value is treated as an
    ''' error message, logged, and ends the test.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim crawlerResult As String
        Dim testresult As String = ""
        KeyClick()
        Try
            If IsDBNull(ServerIDLookUpEdit.EditValue) Then
                LogErr(q(158))
                Exit Sub
            End If
            ' The URL is built exactly as in SimpleButton2_Click; the two must stay in step for
            ' the test to match what the user opens.
            crawlerResult = DL2(Replace(Replace(Replace(I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).URL, "[&wkn]", Trim(WKNTextBox.Text)), "[&isin]", Trim(ISINTextBox.Text)), "[&ticker]", Trim(TICKERTextBox.Text)), testresult)
            If crawlerResult <> "" Then
                LogErr(crawlerResult)
                Exit Sub
            End If

            ' Writes the result to file_Tmp and opens it. VB's Write puts the string in double
            ' quotes, so the file content is quoted.
            Dim filenr As Short = FreeFile()
            FileOpen(filenr, file_Tmp, OpenMode.Output)
            Write(filenr, testresult)
            FileClose(filenr)
            Process.Start(file_Tmp)

        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same as SimpleButton3_Click, except the downloaded text goes through HtmlConvert before it
    ''' is written to file_Tmp and opened.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim crawlerResult As String
        Dim testresult As String = ""
        KeyClick()
        Try
            If IsDBNull(ServerIDLookUpEdit.EditValue) Then
                LogErr(q(158))
                Exit Sub
            End If

            crawlerResult = DL2(Replace(Replace(Replace(I_QCDataset.Servers.FindByServerID(ServerIDLookUpEdit.EditValue).URL, "[&wkn]", Trim(WKNTextBox.Text)), "[&isin]", Trim(ISINTextBox.Text)), "[&ticker]", Trim(TICKERTextBox.Text)), testresult)

            If crawlerResult <> "" Then
                LogErr(crawlerResult)
                Exit Sub
            End If
            HtmlConvert(testresult)
            Dim filenr As Short = FreeFile()
            FileOpen(filenr, file_Tmp, OpenMode.Output)
            Write(filenr, testresult)
            FileClose(filenr)
            Process.Start(file_Tmp)

        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Check edits call KeyClick on click and save through UpdateItems on Validated, like the other
    ''' detail fields.
    ''' </summary>
    Private Sub HideCheckEdit_Click(sender As Object, e As EventArgs) Handles HideCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub HideCheckEdit_Validated(sender As Object, e As EventArgs) Handles HideCheckEdit.Validated
        UpdateItems()
    End Sub

    Private Sub SkipCheckEdit_Click(sender As Object, e As EventArgs) Handles SkipCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub SkipCheckEdit_Validated(sender As Object, e As EventArgs) Handles SkipCheckEdit.Validated
        UpdateItems()
    End Sub

    Private Sub ExcludeFromExportCheckEdit_Click(sender As Object, e As EventArgs) Handles ExcludeFromExportCheckEdit.Click
        KeyClick()
    End Sub

    Private Sub ExcludeFromExportCheckEdit_Validated(sender As Object, e As EventArgs) Handles ExcludeFromExportCheckEdit.Validated
        UpdateItems()
    End Sub

    Private Sub CurIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles CurIDLookUpEdit.Validated
        UpdateItems()

    End Sub

    Private Sub ChartControl1_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Deletes the selected history rows and saves Hist. It then reselects the focused row and
    ''' recomputes the date range, since the newest QuoteDate may have changed. Finally Start
    ''' refreshes the item and redraws its chart, all under a wait cursor.
    ''' </summary>
    Private Sub Delete_Hist(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        KeyClick()
        Me.Cursor = Cursors.WaitCursor
        GridView1.DeleteSelectedRows()
        UpdateHist()
        GridView1.SelectRow(GridView1.FocusedRowHandle)
        setHistDates()
        Start.FillQCID(Index)
        Start.Drawchartnow()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same as Delete_Hist for the transaction grid, without date recomputation, chart redraw or
    ''' wait cursor.
    ''' </summary>
    Private Sub Delete_Trans(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        KeyClick()
        GridView3.DeleteSelectedRows()
        UpdateTrans()
        GridView3.SelectRow(GridView3.FocusedRowHandle)
        Start.FillQCID(Index)
    End Sub

    Private Sub GridView3_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles GridView3.ValidatingEditor

    End Sub

    Private Sub RepositoryItemLookUpEdit1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemLookUpEdit1.Validating

    End Sub

    Private Sub CategorySectorIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles CategorySectorIDLookUpEdit.Validated
        UpdateItems()
    End Sub

    Private Sub CategoryCustomIDLookUpEdit_Validated(sender As Object, e As EventArgs) Handles CategoryCustomIDLookUpEdit.Validated
        UpdateItems()
    End Sub
    ''' <summary>
    ''' Shows SplitForm modally and, after it closes, reloads this item's Hist and Trans rows from
    ''' the database so the grids reflect any changes made in the dialog.
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        KeyClick()
        SplitForm.ShowDialog()
        HistTableAdapter.FillBy(I_QCDataset.Hist, Index)
        TransTableAdapter.FillBy(I_QCDataset.Trans, Index)
    End Sub
    ''' <summary>
    ''' Exports the history grid to QC_Export.xlsx in the user's Documents folder and opens it.
    ''' Print AutoWidth is turned off first so columns keep their own widths instead of being fitted
    ''' to the page width.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        KeyClick()
        Try
            Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\QC_Export.xlsx"
            GridView1.OptionsPrint.AutoWidth = False
            Me.GridView1.ExportToXlsx(file)
            Process.Start(file)
            ' Logs the export with the q(314) prefix, which marks history exports; transaction
            ' exports use q(313).
            Log(q(314) & " " & q(316) & " " & file)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the history grid as plain text to QC_Export.txt in Documents and opens it. The same
    ''' path is used by the transaction text export, so each export replaces the previous file.
    ''' </summary>
    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        KeyClick()

        Try
            Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\QC_Export.txt"
            GridView1.ExportToText(file)
            Process.Start(file)
            Log(q(314) & " " & q(316) & " " & file)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the history grid to QC_Export.htm in Documents. Here the log entry is written before
    ''' the file is opened.
    ''' </summary>
    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        KeyClick()
        Try
            Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\QC_Export.htm"
            GridView1.ExportToHtml(file)
            Log(q(314) & " " & q(316) & " " & file)
            Process.Start(file)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the transaction grid to the same QC_Export.xlsx path as the history export,
    ''' replacing that file. AutoWidth is turned off here as well.
    ''' </summary>
    Private Sub SimpleButton13_Click(sender As Object, e As EventArgs) Handles SimpleButton13.Click
        KeyClick()
        Try
            Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\QC_Export.xlsx"
            GridView3.OptionsPrint.AutoWidth = False
            Me.GridView3.ExportToXlsx(file)
            Log(q(313) & " " & q(316) & " " & file)
            Process.Start(file)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the transaction grid as text to QC_Export.txt in Documents, then logs the export and
    ''' opens the file.
    ''' </summary>
    Private Sub SimpleButton12_Click(sender As Object, e As EventArgs) Handles SimpleButton12.Click
        KeyClick()
        Try
            Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\QC_Export.txt"
            GridView3.ExportToText(file)
            Log(q(313) & " " & q(316) & " " & file)
            Process.Start(file)

            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

End Class
End Namespace
