' These are the configuration form's maintenance handlers. They insert single quotes into Hist,
' delete quotes by date, rebuild table indexes, reload historical quotes per item, and edit the
' category and currency grids. Every database action opens its own SqlConnection from
' Module1.connectionString, builds the SQL as text, runs it, logs the outcome and closes the
' connection in a Finally block. The grid delete buttons share one sequence: confirm, delete the
' focused row, push the change through the matching Update function, call ResultClick on success,
' then refill the adapter. Paired tab controls and radio groups keep each other's selected index
' in step and store it in Config.
Imports QC3x.Subs
Imports QC3x.QCDataSet
Imports QC3x.Module1
Imports System.ComponentModel
Imports System.Windows.Forms

Imports System.Net.Mail
Imports System.Xml.Serialization
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports QC3x.QCDataSet.CurHistDataTable

Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.Win32
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports System.Security.Principal


Namespace QC3x
Partial Public Class Configform
    ''' <summary>
    ''' Builds an INSERT into Hist naming only the columns whose values are non-negative, so -1
    ''' works as "no value" for every optional field. Example: value -1 and Close 12.5 gives Quote
    ''' 12.5. If value and Close are both -1, nothing is written.
    ''' </summary>
    Private Sub saveQuote(ByVal ID As Long, ByVal hist As HistType)

        Dim cn As SqlConnection = New SqlConnection(Module1.connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", cn)

        Dim Item As String


        ' If there is no explicit value, the close is used as the quote, and if there is no close
        ' either, the method returns before opening a connection.
        If hist.value = -1 Then
            If hist.Close = -1F Then
                Exit Sub
            Else
                hist.value = hist.Close
            End If
        End If

        ' A date equal to CDate("01.01.2000") is treated as unset and replaced with the current
        ' time, so the row always gets a QuoteDate.
        If hist.Value_date = CDate("01.01.2000") Then hist.Value_date = Now()

        ' A negative ID skips the insert silently, with no log entry.
        If ID >= 0 Then

            Try


                Item = "INSERT Hist (ID,Quote,QuoteDate"
                ' Str always writes a period as the decimal separator and puts a leading space
                ' before non-negative numbers, so the SQL text does not depend on the culture. The
                ' date is written as yyyyMMdd HH:mm:ss.
                Dim Values As String = ") Values (" & ID & "," & Str(hist.value) & _
                    ",'" & Format(hist.Value_date, "yyyyMMdd HH:mm:ss") & "'"
                ' Each optional column is appended to the column list and the value list in the
                ' same order, so names and values line up. Example: volume 100, Open -1, Close
                ' 12.5 gives "(ID,Quote,QuoteDate,Volume,Close1) Values (…, 100, 12.5)".
                If hist.volume >= 0 Then
                    Item += ",Volume"
                    Values += "," & Str(hist.volume)
                End If
                If hist.Open >= 0 Then
                    Item += ",Open1"
                    Values += "," & Str(hist.Open)
                End If
                If hist.Close >= 0 Then
                    Item += ",Close1"
                    Values += "," & Str(hist.Close)
                End If
                If hist.Low >= 0 Then
                    Item += ",Low"
                    Values += "," & Str(hist.Low)
                End If

                If hist.High >= 0 Then

                    Item += ",High"
                    Values += "," & Str(hist.High)
                End If


                cmd.CommandText = Item + Values + ")"
                cn.Open()
                ' LogSQL receives the affected row count along with the statement text.
                LogSQL(cmd.ExecuteNonQuery, cmd.CommandText)


                ' Item is reused here for the item's name, which goes into the log line. The
                ' insert has already run, so a failed lookup is logged by the Catch, but the row
                ' stays in Hist.
                Item = Start.QCDataSet.Items.FindByID(ID).Item
                Log(q(161) & " " & Item & " : " & hist.Value_date & " - " & hist.value)


            Catch ex As Exception
                LogExc(ex)
            Finally
                cn.Close()
            End Try
        End If

    End Sub

    Private Sub DateEdit1_EditValueChanged1(sender As Object, e As EventArgs) Handles DateEdit1.EditValueChanged
        ' Config.exportFrom changes only when a value is present, so clearing the editor keeps the
        ' previous export start.
        If DateEdit1.EditValue Is Nothing = False Then Config.exportFrom = DateEdit1.EditValue
    End Sub

    Private Sub DateEdit7_EditValueChanged1(sender As Object, e As EventArgs) Handles DateEdit7.EditValueChanged
        ' Same rule for the export end date.
        If DateEdit7.EditValue Is Nothing = False Then Config.exportTo = DateEdit7.EditValue
    End Sub

    Private Sub RadioGroup4_Click(sender As Object, e As EventArgs) Handles RadioGroup4.Click

        KeyClick()

    End Sub

    Private Sub CheckEdit22_Click(sender As Object, e As EventArgs) Handles CheckEdit22.Click
        KeyClick()
    End Sub

    ''' <summary>
    ''' Each category grid writes an edited row back through its own Update function as soon as the
    ''' row is committed.
    ''' </summary>
    Private Sub GridView2_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView2.RowUpdated
        UpdateCategoryType()
    End Sub

    Private Sub GridView3_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView3.RowUpdated
        UpdateCategoryRegion()
    End Sub
    Private Sub GridView4_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView4.RowUpdated
        UpdateCategorySector()
    End Sub
    Private Sub GridView5_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles GridView5.RowUpdated
        UpdateCategoryCustom()
    End Sub
    ''' <summary>
    ''' Delete button for the category-type grid. A return value of 0 from UpdateCategoryType is
    ''' treated as failure: it is logged and shown, and ResultClick is skipped.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        KeyClick()

        If XtraMessageBox.Show(q(305) & " " & GridView2.GetFocusedDisplayText & " ?", q(305), System.Windows.Forms.MessageBoxButtons.OKCancel) = DialogResult.OK Then

            GridView2.DeleteRow(GridView2.FocusedRowHandle)

            If UpdateCategoryType() = 0 Then

                LogErr(q(304))
                XtraMessageBox.Show(q(304), q(305), System.Windows.Forms.MessageBoxButtons.OK)
            Else

                ResultClick()
            End If


            ' The refill runs in both branches, so the grid is reloaded from the database whether
            ' the delete reached it or not.
            CategoryTypeTableAdapter.Fill(C_QCDataset.CategoryType)

        End If
    End Sub

    ''' <summary>
    ''' Same confirm, delete, update and refill sequence for the region grid.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        KeyClick()

        If XtraMessageBox.Show(q(305) & " " & GridView3.GetFocusedDisplayText & " ?", q(305), System.Windows.Forms.MessageBoxButtons.OKCancel) = DialogResult.OK Then

            GridView3.DeleteRow(GridView3.FocusedRowHandle)

            If UpdateCategoryRegion() = 0 Then

                LogErr(q(304))
                XtraMessageBox.Show(q(304), q(305), System.Windows.Forms.MessageBoxButtons.OK)
            Else

                ResultClick()
            End If


            CategoryRegionTableAdapter.Fill(C_QCDataset.CategoryRegion)

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the sector grid.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        KeyClick()

        If XtraMessageBox.Show(q(305) & " " & GridView4.GetFocusedDisplayText & " ?", q(305), System.Windows.Forms.MessageBoxButtons.OKCancel) = DialogResult.OK Then

            GridView4.DeleteRow(GridView4.FocusedRowHandle)

            If UpdateCategorySector() = 0 Then

                LogErr(q(304))
                XtraMessageBox.Show(q(304), q(305), System.Windows.Forms.MessageBoxButtons.OK)
            Else

                ResultClick()
            End If


            CategorySectorTableAdapter.Fill(C_QCDataset.CategorySector)

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for the custom category grid.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit4_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick
        KeyClick()

        If XtraMessageBox.Show(q(305) & " " & GridView5.GetFocusedDisplayText & " ?", q(305), System.Windows.Forms.MessageBoxButtons.OKCancel) = DialogResult.OK Then

            GridView5.DeleteRow(GridView5.FocusedRowHandle)

            If UpdateCategoryCustom() = 0 Then

                LogErr(q(304))
                XtraMessageBox.Show(q(304), q(305), System.Windows.Forms.MessageBoxButtons.OK)
            Else

                ResultClick()
            End If


            CategoryCustomTableAdapter.Fill(C_QCDataset.CategoryCustom)

        End If
    End Sub

    Private Sub GridView1_ValidateRow(sender As Object, e As ValidateRowEventArgs)

    End Sub

    Private Sub CheckEdit28_Click(sender As Object, e As EventArgs) Handles CheckEdit28.Click
        KeyClick()
    End Sub

    Private Sub CheckEdit29_Click(sender As Object, e As EventArgs) Handles CheckEdit29.Click
        KeyClick()
    End Sub

    ''' <summary>
    ''' One handler covers all five ticker checkboxes.
    ''' </summary>
    Private Sub CheckEdit23_27_Click(sender As Object, e As EventArgs) Handles CheckEdit27.Click, CheckEdit26.Click, CheckEdit25.Click, CheckEdit24.Click, CheckEdit23.Click
        KeyClick()
    End Sub

    Private Sub XtraTabControl4_Click(sender As Object, e As EventArgs) Handles XtraTabControl4.Click
        ' Setting the radio group raises its SelectedIndexChanged, which also stores
        ' Config.importtype. The tab page order must therefore match the radio item order.
        RadioGroup3.SelectedIndex = XtraTabControl4.SelectedTabPageIndex
    End Sub

    Private Sub RadioGroup3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup3.SelectedIndexChanged
        ' Writing back the same index to the tab control does not change its index again, so the
        ' two handlers do not loop.
        XtraTabControl4.SelectedTabPageIndex = RadioGroup3.SelectedIndex
        Config.importtype = RadioGroup3.SelectedIndex
    End Sub

    Private Sub XtraTabControl2_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl2.SelectedPageChanged
        ' This pair syncs on page change, unlike the import pair, which syncs on a click.
        RadioGroup1.SelectedIndex = XtraTabControl2.SelectedTabPageIndex
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged
        XtraTabControl2.SelectedTabPageIndex = RadioGroup1.SelectedIndex
        ' The selected index itself is stored as the export type.
        Config.exporttype = RadioGroup1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Deletes quotes dated from tomorrow on, after confirmation. The form is disabled while it
    ''' runs and re-enabled in Finally, even after an error.
    ''' </summary>
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click

        KeyClick()

        If XtraMessageBox.Show(q(401) & ". " & q(402), q(402), System.Windows.Forms.MessageBoxButtons.OKCancel) = DialogResult.OK Then
            Dim cn As SqlConnection = New SqlConnection(Module1.connectionString)
            Dim cmd As SqlCommand = New SqlCommand("", cn)

            KeyClick()

            Try

                Me.Enabled = False


                Log(q(401))

                cn.Open()
                ' Deletes everything from the midnight that starts tomorrow. Run on 5 March, it
                ' removes quotes from 6 March 00:00:00 on, so today's quotes stay.
                cmd.CommandText = "DELETE FROM Hist WHERE QuoteDate >='" & Format(DateAdd(DateInterval.Day, 1, Now), "yyyyMMdd 00:00:00") & "'"
                ' ExecuteNonQuery returns the number of deleted rows, and that count is logged.
                Log(cmd.ExecuteNonQuery.ToString & " " & q(130))


                ResultClick()

            Catch ex As Exception
                LogExc(ex)
            Finally
                cn.Close()
                Me.Enabled = True
            End Try

        End If

    End Sub

    Private Sub ButtonEdit12_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit12.ButtonClick

        ' The picker starts at QCpath. The chosen folder gets a trailing backslash here, but not
        ' for the backup folder below.
        XtraFolderBrowserDialog1.SelectedPath = Module1.QCpath

        If XtraFolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then ButtonEdit12.Text = XtraFolderBrowserDialog1.SelectedPath & "\"


    End Sub

    Private Sub ButtonEdit13_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ButtonEdit13.ButtonClick
        XtraFolderBrowserDialog1.SelectedPath = Config.Backup_Directory

        If XtraFolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then ButtonEdit13.Text = XtraFolderBrowserDialog1.SelectedPath

    End Sub

    ''' <summary>
    ''' Rebuilds all indexes on eight tables in a fixed order. Each rebuild has its own Try, so a
    ''' failure on one table is logged and the rest still run.
    ''' </summary>
    Sub Rebuild_Database()

        Dim cn As SqlConnection = New SqlConnection(Module1.connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", cn)

        Log(q(423))

        ' A failure to open the connection ends here with a log entry and no ResultClick.
        Try

            cn.Open()

            cmd.CommandText = "ALTER INDEX ALL ON Items REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON Hist REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON Trans REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON Servers REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON Depots REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON Currencies REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON CurHist REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            cmd.CommandText = "ALTER INDEX ALL ON Docs REBUILD"
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                LogExc(ex)
            End Try

            ' The completion message and ResultClick follow even when some individual rebuilds
            ' failed.
            Log(q(425))

            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Times a QCview reload before and after the index rebuild, so the two log lines can be
    ''' compared. Example: 1234 ms is logged as "1.234 s", and 1500 ms as "1.5 s".
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        KeyClick()
        Dim d0 As Date

        Try
            d0 = Now
            Start.QCviewTableAdapter.Fill(Me.QCDataSet.QCview)
        Catch ex As Exception
            LogExc(ex)
        End Try
        ' d0 is set before the Fill, so the elapsed time is logged even when the Fill throws.
        Log("QC Table loading: " & Format((Now - d0).TotalMilliseconds / 1000, "0.### s"))

        Rebuild_Database()

        Try
            d0 = Now
            Start.QCviewTableAdapter.Fill(Me.QCDataSet.QCview)
        Catch ex As Exception
            LogExc(ex)
        End Try
        Log("QC Table loading: " & Format((Now - d0).TotalMilliseconds / 1000, "0.### s"))
    End Sub

    ''' <summary>
    ''' Removes the time from QuoteDate before saving, so a currency-history entry made at 14:35 is
    ''' stored as midnight of that day. The table is then refilled from the database.
    ''' </summary>
    Private Sub GridView7_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles GridView7.RowUpdated

        Dim row As CurHistRow

        row = e.Row.row
        row.QuoteDate = row.QuoteDate.Date
        UpdateCurHist()

        CurHistTableAdapter.Fill(C_QCDataset.CurHist)

    End Sub

    ''' <summary>
    ''' One delete button serves both the currency view and the currency-history view. Validate and
    ''' the two EndEdit calls commit pending edits first. The focused view's Name then decides which
    ''' Update function runs.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit5_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick

        Dim changedView As GridView

        KeyClick()

        Try
            Me.Validate()
            CurHistBindingSource.EndEdit()
            CurrenciesBindingSource.EndEdit()

            changedView = CurrenciesGridControl1.FocusedView
            changedView.DeleteRow(changedView.FocusedRowHandle)
            If changedView.Name = "GridView6" Then UpdateCurrencies()
            If changedView.Name = "GridView7" Then UpdateCurHist()
            ResultClick()

        Catch ex As Exception
            LogExc(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Both views share this handler. The chart always follows GridView6's focused currency, so
    ''' moving through history rows keeps the same currency chart.
    ''' </summary>
    Private Sub GridView6_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles GridView6.FocusedRowChanged, GridView7.FocusedRowChanged
        Charting(GridView6.GetRowCellValue(GridView6.FocusedRowHandle, colCurID))
    End Sub

    Private Sub GridView6_RowUpdated(sender As Object, e As RowObjectEventArgs) Handles GridView6.RowUpdated
        UpdateCurrencies()
    End Sub

    Private Sub TextEdit35_Validated(sender As Object, e As EventArgs) Handles TextEdit35.Validated
        ' The base currency is recomputed once TextEdit35 passes validation.
        set_BaseCurrency()
    End Sub

    ''' <summary>
    ''' Restores ticker defaults, then copies the five ticker slots (indexes 0 to 4), their URLs and
    ''' colors, the speed and the reload interval back into the editors.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Reset_Tickers()
        CheckEdit23.EditValue = Config.Ticker(0)
        CheckEdit24.EditValue = Config.Ticker(1)
        CheckEdit25.EditValue = Config.Ticker(2)
        CheckEdit26.EditValue = Config.Ticker(3)
        CheckEdit27.EditValue = Config.Ticker(4)
        TextEdit29.Text = Config.Ticker_url(0)
        TextEdit30.Text = Config.Ticker_url(1)
        TextEdit31.Text = Config.Ticker_url(2)
        TextEdit32.Text = Config.Ticker_url(3)
        TextEdit33.Text = Config.Ticker_url(4)

        ColorEdit6.EditValue = Config.Ticker_Color(0)
        ColorEdit7.EditValue = Config.Ticker_Color(1)
        ColorEdit8.EditValue = Config.Ticker_Color(2)
        ColorEdit9.EditValue = Config.Ticker_Color(3)
        ColorEdit10.EditValue = Config.Ticker_Color(4)

        SpinEdit11.EditValue = Config.TickerSpeed
        SpinEdit12.EditValue = Config.TickerReload

    End Sub

    ''' <summary>
    ''' Shared error text shown for any of these editors when validation cancels. TextEdit40 is
    ''' listed here, but its validation is handled separately.
    ''' </summary>
    Private Sub TextEdit36_InvalidValue(sender As Object, e As InvalidValueExceptionEventArgs) Handles TextEdit41.InvalidValue, TextEdit39.InvalidValue, TextEdit38.InvalidValue, TextEdit37.InvalidValue, TextEdit36.InvalidValue, TextEdit40.InvalidValue
        e.ExceptionMode = ExceptionMode.DisplayError
        e.ErrorText = q(448)
    End Sub

    ''' <summary>
    ''' The text must convert to an Integer greater than 2. Late binding uses VB conversion, which
    ''' rounds, so "2.6" becomes 3 and passes, "2" is rejected, and "abc" fails to convert and
    ''' cancels.
    ''' </summary>
    Private Sub TextEdit36_Validating(sender As Object, e As CancelEventArgs) Handles TextEdit41.Validating, TextEdit39.Validating, TextEdit38.Validating, TextEdit37.Validating, TextEdit36.Validating
        Dim temp As Integer

        Try

            temp = sender.text
        Catch ex As Exception
            e.Cancel = True
            Exit Sub
        End Try

        If temp <= 2 Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' TextEdit40 only has to convert to a Double; no range is checked.
    ''' </summary>
    Private Sub TextEdit40_Validating(sender As Object, e As CancelEventArgs) Handles TextEdit40.Validating
        Dim temp As Double

        Try

            temp = sender.text
        Catch ex As Exception
            e.Cancel = True
            Exit Sub
        End Try
    End Sub

    Private Sub ProxyPortTextEdit_EditValueChanged(sender As Object, e As EventArgs) Handles ProxyPortTextEdit.EditValueChanged

    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        KeyClick()
        ' Delegates the export entirely to Start.
        Start.ExportQuotePortfolio()
    End Sub

    ''' <summary>
    ''' When the box is checked, the fixed date range is ignored, because Load_Hist_Quotes then
    ''' derives each item's range itself, so both date editors are disabled.
    ''' </summary>
    Private Sub CheckEdit32_CheckStateChanged(sender As Object, e As EventArgs) Handles CheckEdit32.CheckStateChanged
        If CheckEdit32.Checked = False Then
            DateEdit3.Enabled = True
            DateEdit4.Enabled = True
        Else
            DateEdit3.Enabled = False
            DateEdit4.Enabled = False

        End If
    End Sub

    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        ' The checkbox state selects flexible or fixed ranges, and the form's dataset is passed
        ' for the item lookups.
        Load_Hist_Quotes(CheckEdit32.Checked, C_QCDataset)
    End Sub

    ''' <summary>
    ''' For every item from getListofItems, fetches historical quotes over a date range and then
    ''' refreshes that item through Start.FillQCID. ResultClick runs once, after all items are done.
    ''' </summary>
    Sub Load_Hist_Quotes(FlexDate As Boolean, ByRef QCDataset1 As QCDataSet)

        KeyClick()

        Cursor = Cursors.WaitCursor

        Dim i As Integer
        Dim DateFrom, DateTo As Date

        Dim itemList As List(Of Integer) = getListofItems()

        For i = 0 To itemList.Count - 1
            ' With flexible dates, each item's range runs from its newest stored quote to now.
            If FlexDate Then
                Try
                    DateFrom = getLastDate(itemList(i))
                    DateTo = Now
                Catch ex As Exception
                    ' If this branch throws, DateFrom and DateTo keep the values from the previous
                    ' item.
                    LogExc(ex)
                End Try
            Else
                ' With fixed dates, every item uses the same two editor values.
                DateFrom = DateEdit3.EditValue
                DateTo = DateEdit4.EditValue
            End If
            Item.Hist_Quotes(QCDataset1.QCview.FindById(itemList(i)), False, DateFrom, DateTo)
            Start.FillQCID(itemList(i))
        Next

        Cursor = Cursors.Default
        ResultClick()

    End Sub

    ''' <summary>
    ''' Starts with a fallback of 30 days before now. If the item has no quotes, MAX returns NULL,
    ''' the conversion to Date throws, the empty Catch swallows it, and the fallback is returned.
    ''' Example: called on 31 March for an item with no Hist rows, it returns 1 March at the current
    ''' time.
    ''' </summary>
    Private Function getLastDate(indi As Integer) As Date

        Dim cn As SqlConnection = New SqlConnection(Module1.connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", cn)

        getLastDate = DateAdd("d", -30, Now)

        Try
            cn.Open()
            cmd.CommandText = "SELECT MAX(QuoteDate) From Hist WHERE  ID=" & indi
            getLastDate = cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            cn.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the IDs of items whose Skip is 0, taken from QCView. The depot is read from the
    ''' tooltip of the selected tab in Start's tab control; a tooltip that does not convert gives 0,
    ''' which means all depots.
    ''' </summary>
    Private Function getListofItems() As List(Of Integer)

        Dim dr As SqlDataReader
        Dim cn As SqlConnection = New SqlConnection(Module1.connectionString)
        Dim cmd As SqlCommand = New SqlCommand("", cn)
        Dim list As New List(Of Integer)
        Dim ID As Integer

        Try
            ID = Start.XtraTabControl1.SelectedTabPage.Tooltip
        Catch ex As Exception
            ID = 0
        End Try

        Try
            cn.Open()

            If ID = 0 Then
                cmd.CommandText = "SELECT ID From QCView WHERE Skip=0"
            Else
                ' A non-zero depot limits the list to that depot's items.
                cmd.CommandText = "SELECT ID From QCView WHERE Skip=0 AND DepotID=" & ID
            End If

            dr = cmd.ExecuteReader
            Do While dr.Read
                list.Add(dr(0))
            Loop
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' dr is still Nothing if opening the connection failed, so the check avoids closing a
            ' reader that was never created.
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        End Try

        getListofItems = list


    End Function

    ''' <summary>
    ''' Deletes quotes between the two date editors, after confirmation, optionally limited to one
    ''' depot. The form is disabled during the run.
    ''' </summary>
    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click

        KeyClick()

        If XtraMessageBox.Show(q(495) & ". " & q(402), q(402), System.Windows.Forms.MessageBoxButtons.OKCancel) = DialogResult.OK Then
            Dim cn As SqlConnection = New SqlConnection(Module1.connectionString)
            Dim cmd As SqlCommand = New SqlCommand("", cn)

            KeyClick()

            Try

                Me.Enabled = False

                Log(q(495))

                Dim result As Integer
                Dim d As Integer = 0

                ' There is no fallback here: a tooltip that does not convert throws inside the
                ' Try, so nothing is deleted and the error is logged.
                d = Start.XtraTabControl1.SelectedTabPage.Tooltip

                cn.Open()

                If d = 0 Then
                    ' The lower bound is inclusive and the upper strict. For 1 March to 3 March it
                    ' deletes quotes from 1 March 00:00:00 and before 3 March 23:59:59; rows exactly
                    ' on the upper instant stay.
                    cmd.CommandText = "DELETE FROM Hist WHERE QuoteDate >='" & Format(DateEdit5.DateTime, "yyyyMMdd 00:00:00") & "' AND QuoteDate <'" & Format(DateEdit6.DateTime, "yyyyMMdd 23:59:59") & "'"
                Else
                    ' The depot filter uses a subquery on Items, while getListofItems filters on
                    ' QCView.
                    cmd.CommandText = "DELETE FROM Hist WHERE QuoteDate >='" & Format(DateEdit5.DateTime, "yyyyMMdd 00:00:00") & "' AND QuoteDate <'" & Format(DateEdit6.DateTime, "yyyyMMdd 23:59:59") & "' AND (ID IN (SELECT ID FROM Items WHERE DepotID = " & d & "))"
                End If

                result = cmd.ExecuteNonQuery
                Log(result.ToString & " " & q(130))

                ResultClick()

                ' The quote view is reloaded after the delete so the main window stops showing
                ' removed rows.
                Start.Fill_QC()


            Catch ex As Exception
                LogExc(ex)
            Finally
                cn.Close()
                Me.Enabled = True
            End Try

        End If
    End Sub


    Private Sub CheckEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles CheckEdit2.EditValueChanged
        ' Delegates to the extracted handler.
        CheckEdit2_EditValueChangedExtracted()
    End Sub


End Class
End Namespace
