' Handlers on the item form for importing and deleting price history, opening the chart and server
' dialogs, checking edited quotes, estimating a yearly return from the Trans table, and opening or
' attaching documents. Reloading history always follows the same steps: refill the Hist table for
' the current Index, scroll GridView1 to the end, then call setHistDates and ResultClick. The
' document type chosen in ImageComboBoxEdit1 decides which input control is shown and which file
' filter ButtonEdit1 uses. GET_Document reads that same type code, where 8 means a stored path
' rather than stored bytes.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.XtraPrinting


Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Import_Click(sender As Object, e As EventArgs) Handles SimpleButton14.Click
        Dim dateval1 As Date = DateEdit1.EditValue
        Dim dateval2 As Date = DateEdit2.EditValue
        ' Imports quotes for the current item between the two dates. Hist is refilled only
        ' afterwards so the grid shows the imported rows.
        Hist_Quotes(I_QCDataset.QCview.FindById(Index), True, dateval1, dateval2)
        HistTableAdapter.FillBy(I_QCDataset.Hist, Index)
        ' Keeps about ten rows in view above the last one. With 25 rows the top row becomes 15;
        ' with 6 rows Math.Max holds it at 0.
        GridView1.TopRowIndex = Math.Max(GridView1.RowCount - 10, 0)
        GridView1.MoveLast()
        setHistDates()
        ResultClick()
    End Sub

    Private Sub LookUpEdit1_Validated(sender As Object, e As EventArgs) Handles LookUpEdit1.Validated
        UpdateItems()
    End Sub

    Private Sub LookUpEdit2_Validated(sender As Object, e As EventArgs) Handles LookUpEdit2.Validated
        UpdateItems()
    End Sub


    Private Sub SimpleButton15_Click(sender As Object, e As EventArgs) Handles SimpleButton15.Click
        ' A negative Index means no item is loaded, so there is nothing to chart.
        If Index < 0 Then Exit Sub
        KeyClick()
        ' ChartIndex and ChartInitialized are set before the Chart form is built and shown, so
        ' they are in place when it opens.
        ChartInitialized = False
        ChartIndex = Index
        Dim Chart As New Chart
        Chart.SetData1(BindingContext, Start.QCDataSet)
        Chart.ShowDialog()
    End Sub

    Private Sub SimpleButton16_Click(sender As Object, e As EventArgs) Handles SimpleButton16.Click
        ' Deletes the intraday rows for this item, then runs the same reload steps as
        ' Import_Click.
        Start.Delete_Intraday(Index, Text)
        HistTableAdapter.FillBy(I_QCDataset.Hist, Index)
        GridView1.TopRowIndex = Math.Max(GridView1.RowCount - 10, 0)
        GridView1.MoveLast()
        setHistDates()
        ResultClick()
    End Sub


    Private Sub SimpleButton17_Click(sender As Object, e As EventArgs) Handles SimpleButton17.Click
        On Error Resume Next
        KeyClick()
        ' With On Error Resume Next, a failed assignment from the lookup is skipped, so ServerId
        ' stays -1 rather than keeping an older id.
        ServerId = -1
        ServerId = ServerIDLookUpEdit.EditValue
        Dim Server As New Server
        Server.SetData(BindingContext, I_QCDataset)
        Server.ShowDialog()
    End Sub


    ''' <summary>
    ''' Treats the first Trans row as the initial investment and every later row as a cash movement.
    ''' Each later movement is weighted by how long it was invested, and the result is turned into a
    ''' yearly rate.
    ''' </summary>
    Sub Rendite1()
        Dim certificate_qty As Double 'Initial quantity of investment
        Dim shares_sum As Double 'Sum of capital movements value
        Dim returns_sum As Double 'Sum of all returns over time
        Dim ponderation As Double
        Dim f_date As Date
        Dim now_date As Date
        Dim days_diff As Long
        Dim years_diff As Double
        Dim i As Long
        If I_QCDataset.Trans.Rows.Count <> 0 Then
            certificate_qty = I_QCDataset.Trans(0).Total
            f_date = I_QCDataset.Trans(0).TransDate
            now_date = Now
            days_diff = DateDiff(DateInterval.Day, f_date, now_date)
            years_diff = days_diff / 365
            shares_sum = 0.0
            returns_sum = 0.0
            ' The loop starts at 1 because row 0 is the initial investment read above.
            For i = 1 To I_QCDataset.Trans.Rows.Count - 1
                shares_sum += I_QCDataset.Trans(i).Total
                ' Weights movements by time invested. If the first transaction was 730 days ago
                ' and this one 365 days after it, the weight is (730-365)/730 = 0.5; a movement on
                ' the first day weighs 1.
                ponderation = (days_diff - DateDiff(DateInterval.Day, f_date, I_QCDataset.Trans(i).TransDate)) / days_diff
                returns_sum += I_QCDataset.Trans(i).Total * ponderation
            Next i
            Dim rendite_value As Double = (Start.QCDataSet.QCview.FindById(Index).ValueX - certificate_qty - shares_sum) / (certificate_qty + returns_sum) + 1
            ' Turns the total growth into a yearly rate. For example, a ratio of 1.21 over two
            ' years gives 1.21^(1/2) = 1.1.
            rendite_value = rendite_value ^ (1 / years_diff)
        End If
        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)
        Try
            connection.Open()
            command.CommandText = "Select count(TransID) from Trans WHERE ID=@ID"
            command.Parameters.AddWithValue("@ID", Index)
            If CInt(command.ExecuteScalar) <> 0 Then
                ' The @ID parameter added for the count query stays on the command and is reused
                ' here. ExecuteScalar returns the earliest transaction's Shares*Price+Fee because
                ' of the ORDER BY.
                command.CommandText = "Select Shares*Price+Fee from Trans WHERE ID=@ID" &
                    " ORDER BY TransDate"
                certificate_qty = CDbl(command.ExecuteScalar)
            End If
        Catch e As Exception
            LogExc(e)
        Finally
            connection.Close()
        End Try
    End Sub

    Private Sub GridView1_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles GridView1.ValidateRow
        If Config.allow_negative_quotes Then Exit Sub
        ' Column 3 of the edited row must be positive unless Config.allow_negative_quotes is set.
        ' Setting e.Valid to False keeps the row in edit mode.
        If e.Row.row.itemarray(3) <= 0 Then e.Valid = False
        e.ErrorText = q(449) & " " & q(450)
    End Sub

    Private Sub GridView4_DoubleClick(sender As Object, e As EventArgs) Handles GridView4.DoubleClick
        GET_Document(sender)
    End Sub

    Sub GET_Document(ByVal sender As DevExpress.XtraGrid.Views.Grid.GridView)
        ' A negative handle means no data row is focused, for example a group row or an empty
        ' grid.
        If sender.FocusedRowHandle < 0 Then Exit Sub
        KeyClick()
        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)
        Dim DocID As Integer = sender.GetRowCellValue(sender.FocusedRowHandle, colDocID)
        Dim fileContent As Object, fileName As String
        Try
            ' Type 8 rows store a path, which is opened as it is. Other types store their bytes in
            ' Docs.Doc, which are written to the Internet cache folder under the row's file name
            ' and then opened from there.
            If sender.GetRowCellValue(sender.FocusedRowHandle, colFileType) = 8 Then
                fileName = sender.GetRowCellValue(sender.FocusedRowHandle, colFileName)
            Else
                connection.Open()
                fileName = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "\" &
                  sender.GetRowCellValue(sender.FocusedRowHandle, colFileName)
                command.CommandText = "Select Doc FROM Docs WHERE DocID=@DocID"
                command.Parameters.AddWithValue("@DocID", DocID)
                fileContent = command.ExecuteScalar
                My.Computer.FileSystem.WriteAllBytes(fileName, fileContent, False)
            End If
            ' Opens the file with whatever program the system associates with its extension.
            Process.Start(fileName)
            Log(q(465) & " " & sender.GetRowCellValue(sender.FocusedRowHandle, colName) & " " & q(466) & " " & fileName)
        Catch e As Exception
            LogExc(e)
        End Try
        connection.Close()
    End Sub

    Private Sub ImageComboBoxEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles ImageComboBoxEdit1.EditValueChanged
        PictureBox1.Image = Nothing
        PictureBox1.Visible = False
        ' Chooses the input for the selected type. Types 1–5 and 9 use a read-only path filled by
        ' the browse button, 6 takes an image from the clipboard, 7 takes typed text, and 8 takes
        ' a typed path with the browse button hidden.
        Select Case sender.editvalue
            Case 1, 2, 3, 4, 5, 9
                ButtonEdit1.Visible = True
                ButtonEdit1.Properties.Buttons(0).Visible = True
                ButtonEdit1.Properties.ReadOnly = True
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
                LabelControl5.Text = q(251)
            Case 6
                ButtonEdit1.Visible = False
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
                LabelControl5.Text = ""
                If Clipboard.ContainsImage Then
                    LabelControl5.Text = ""
                    PictureBox1.Image = Clipboard.GetImage
                    PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                    PictureBox1.Visible = True
                    ' SimpleButton18 is enabled only when a clipboard image was found.
                    SimpleButton18.Enabled = True
                Else
                    LabelControl5.Text = "No Image"
                End If
            Case 7
                ButtonEdit1.Visible = False
                MemoExEdit1.Visible = True
                ButtonEdit1.EditValue = ""
                MemoExEdit1.EditValue = ""
                LabelControl5.Text = q(476)
            Case 8
                ButtonEdit1.Visible = True
                ButtonEdit1.Properties.Buttons(0).Visible = False
                ButtonEdit1.Properties.ReadOnly = False
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
                MemoExEdit1.EditValue = ""
                LabelControl5.Text = q(134)
            Case Else
                ButtonEdit1.Visible = False
                MemoExEdit1.Visible = False
                ButtonEdit1.EditValue = ""
        End Select
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The name is cleared first, so if the dialog is cancelled the File.Exists check below
        ' fails and nothing changes.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ValidateNames = True
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Multiselect = False
        ' Each filter starts with the description of the selected type. Type 9 accepts any file.
        Select Case ImageComboBoxEdit1.EditValue
            Case 1
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.txt;*.*)|*.txt;*.*"
            Case 2
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.pdf)|*.pdf"
            Case 3
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.doc;*.docx;*.odt;*.fodt)|*.doc;*.docx;*.odt;*.fodt"
            Case 4
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.xls;*.xlsx;*.ods;*.fods)|*.xls;*.xlsx;*.ods;*.fods"
            Case 5
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.jpg;*.gif;*.bmp;*.png;*.tif)|*.jpg;*.gif;*.bmp;*.png;*.tif"
            Case 9
                OpenFileDialog1.Filter = ImageComboBoxEdit1.SelectedItem.description & " (*.*)|*.*"
        End Select
        OpenFileDialog1.ShowDialog()
        If Not IO.File.Exists(OpenFileDialog1.FileName) Then Exit Sub
        ' Files over 1 MiB (1048576 bytes) are rejected: the path is cleared and SimpleButton18 is
        ' disabled.
        If My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Length > 1048576 Then
            LogErr(q(471))
            ButtonEdit1.EditValue = ""
            SimpleButton18.Enabled = False
        Else
            ButtonEdit1.EditValue = OpenFileDialog1.FileName
            SimpleButton18.Enabled = True
        End If
    End Sub


End Class
End Namespace
