' Delete, copy and repair actions for items, servers and depots, together with a set of ribbon
' menu handlers for the Start form. Each database routine creates its own connection from
' connectionString, runs a fixed sequence of SQL commands on it, and closes it in Finally. Grid
' handlers read the focused or visible rows of GridView1, call those routines, then refill
' datasets (Fill_QC, FillQCID, table adapters) and redraw the chart so the screen matches the
' changed tables. Most handlers begin with KeyClick and end with ResultClick, and messages come
' from the q text table and go to Log, LogErr or LogExc.
Imports System
Imports Microsoft.Win32
Imports System.ServiceProcess
Imports System.Management
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Calendar
Imports System.Web.HttpUtility
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils.About
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports System.Deployment.Application
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraCharts.Native


Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Remove..."

    ''' <summary>
    ''' ZID selects the Servers row to delete, while ID1 is the ServerID value that Items and
    ''' Currencies point to. References are counted first, and the server is deleted directly only
    ''' when there are none. Otherwise the user confirms, the references are set to NULL, and then
    ''' the row is deleted. Errors are logged and not rethrown.
    ''' </summary>
    Private Sub Remove_Server(ZID As Integer, ID1 As Integer, name As String)
        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)  ' define command object
        Try
            Dim n1 As Integer = -1 ' # of Server refs in Items
            Dim n2 As Integer = -1 ' # of Server refs in Currencies
            Dim s As String
            connection.Open()
            command.CommandText = "SELECT COUNT(*) FROM Items Where ServerID=" & ID1
            n1 = CType(command.ExecuteScalar, Integer)
            command.CommandText = "SELECT COUNT(*) FROM Currencies Where ServerID=" & ID1
            n2 = CType(command.ExecuteScalar, Integer)
            ' A removal is logged only when the delete actually affected at least one row.
            If n1 = 0 And n2 = 0 Then
                ' no refs at all
                command.CommandText = "Delete from Servers where ZID=" & ZID
                n1 = command.ExecuteNonQuery()
                If n1 > 0 Then Log(q(539) & " (ZID=" & ZID & ", " & name & ")")
            Else
                ' Ask for removing server reference
                ' --------------------------------
                s = q(77) & " " & name & " " & q(540) & vbLf & q(541) & " " & n1 & "/" & n2
                If XtraMessageBox.Show(s, "QuoteCompiler", System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                    command.CommandText = "Update Items Set ServerID=NULL where ServerID=" & ID1
                    Dim n As Integer = command.ExecuteNonQuery()
                    command.CommandText = "Update Currencies Set ServerID=NULL where ServerID=" & ID1
                    n += command.ExecuteNonQuery()
                    command.CommandText = "Delete from Servers where ZID=" & ZID
                    ' The server is deleted only if the updates cleared exactly as many references
                    ' as were counted. For example, counts of 3 and 2 require 5 updated rows. If
                    ' the rows changed between the count and the update, the delete is skipped.
                    If n = (n1 + n2) Then n = command.ExecuteNonQuery()
                    If n > 0 Then Log(q(539) & " (ZID=" & ZID & ", " & name & ")")
                End If
            End If
            connection.Close()
        Catch exc As Exception
            LogExc(exc)
        Finally
            connection.Close()
        End Try
    End Sub

    Private Sub Label1_LocationChanged(sender As Object, e As EventArgs)

    End Sub

#End Region

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs)
        ' reset GridView Order
        GridView1.ClearSorting()
    End Sub

    ' Remove Intraday Quotes
    Private Sub BarButtonItem36_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem36.ItemClick
        Dim ID1 As Integer
        Dim ItemNam As String

        ' A negative handle means no data row is focused, either because nothing is selected or a
        ' group row has focus.
        If GridView1.FocusedRowHandle >= 0 Then
            ID1 = CType(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID), Integer)
            ItemNam = CType(GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, colItem), String)
            Delete_Intraday(ID1, ItemNam)
            FillQCID(ID1)
            ' The quotes are reloaded before redrawing, so ChartControl2 shows the trimmed
            ' history.
            Chart.Charting(True, Dataset11, QCDataSet, ChartControl2, ID1, Config.Chart_Range, False)
        Else LogErr(q(352))  ' Item n.a.
        End If
        ResultClick()
    End Sub

    ' Remove Intraday Quotes incl. selected Items
    Private Sub BarButtonItem38_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem38.ItemClick
        ' Runs Delete_Intraday for every visible data row of GridView1. The focused row and the
        ' top row index are saved first, because Fill_QC rebuilds the list, and they are restored
        ' at the end.
        WaitOn()
        Dim iz As Long
        Dim ID1 As Long
        Dim ItemNam As String
        Dim iii As Integer = GridView1.FocusedRowHandle
        Dim tcn As Integer = GridView1.TopRowIndex
        Dim nn As Long
        nn = 0
        ' RowCount includes group rows, so the first pass counts only data rows to size the
        ' progress bar. For example, 3 expanded groups of 10 items give RowCount 33 and nn = 30.
        For iz = 0 To GridView1.RowCount - 1
            If GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(iz)) = False Then nn += 1
        Next
        Prog.Maximum = nn
        BarEditItem1.EditValue = 1
        For iz = 0 To GridView1.RowCount - 1
            If GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(iz)) = False Then
                ' The ID comes from the cell's display text and is converted implicitly to Long.
                ID1 = GridView1.GetRowCellDisplayText(GridView1.GetVisibleRowHandle(iz), colID)
                ItemNam = GridView1.GetRowCellDisplayText(GridView1.GetVisibleRowHandle(iz), colItem)
                Delete_Intraday(ID1, ItemNam)
                BarEditItem1.EditValue += 1
            End If
        Next iz
        Fill_QC()
        GridView1.FocusedRowHandle = iii
        If GridView1.FocusedRowHandle >= 0 Then
            ID1 = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
            Chart.Charting(True, Dataset11, QCDataSet, ChartControl2, ID1, Config.Chart_Range, False)
        End If
        ResultClick()
        WaitOff()
        BarEditItem1.EditValue = 0
        GridView1.TopRowIndex = tcn
    End Sub

    ''' <summary>
    ''' Keeps only the last quote of each calendar day for one item in Hist and deletes the earlier
    ''' intraday rows. The survivors are staged in the database table TempTable, everything else for
    ''' that ID is deleted, and TempTable is then dropped.
    ''' </summary>
    Public Sub Delete_Intraday(ID As Long, Name As String)
        Dim nc1 As Long
        Dim nc2 As Long

        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)  ' define command object

        Try
            connection.Open()
            ' SELECT INTO fails if the target table already exists, so any leftover TempTable is
            ' dropped first.
            command.CommandText = "if exists (select * from sysobjects where name = 'TempTable') drop table TempTable"
            command.ExecuteNonQuery()
            ' CONVERT style 112 yields yyyymmdd, so the grouping is per day and MAX(QuoteDate)
            ' picks each day's latest timestamp. For example, quotes at 10:00, 14:00 and 17:30 on
            ' one day leave only the 17:30 row in TempTable.
            command.CommandText = "SELECT ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume INTO TempTable FROM Hist WHERE (ID =" & ID & ") AND (QuoteDate IN (SELECT MAX(QuoteDate) FROM Hist AS Hist_1 WHERE(ID =" & ID & ") GROUP BY CONVERT(char(8), QuoteDate, 112))) "
            command.ExecuteNonQuery()
            command.CommandText = "Select Count(*) FROM Hist WHERE ID=" & ID
            nc1 = command.ExecuteScalar
            Try
                ' Rows are matched on QuoteDate and Quote, and the deletion is restricted by ID.
                ' The inner Try ensures that a failed delete still drops TempTable and writes the
                ' log line, with nc2 left at 0.
                command.CommandText = "DELETE FROM Hist WHERE Not Exists (SELECT * FROM TempTable WHERE TempTable.QuoteDate = Hist.QuoteDate AND TempTable.Quote = Hist.Quote) AND ID=" & ID
                nc2 = command.ExecuteNonQuery()
            Catch exc As Exception
                LogExc(exc)
            End Try
            command.CommandText = "if exists (select * from sysobjects where name = 'TempTable') drop table TempTable"
            command.ExecuteNonQuery()
            ' Subtraction binds tighter than &, so the parentheses show the total and the
            ' remaining count. With nc1 = 3 and nc2 = 2 the log reads (3/1).
            Log(Name & " - " & nc2 & " " & q(347) & " (" & nc1 & "/" & nc1 - nc2 & ").")
        Catch exc As SqlException
            LogExc(exc)
        Catch exc As Exception
            LogExc(exc)
        Finally
            connection.Close()
        End Try
        ' DoEvents lets the form repaint, for example the progress bar, between items during the
        ' batch loop.
        My.Application.DoEvents()
    End Sub

    ' clone Item
    Private Sub BarButtonItem39_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        ' Clones the focused item. The Items row is copied under the placeholder name 'QC_Tmp',
        ' its new ID is read back by that name, and the row is renamed to the original name. Hist,
        ' Docs and Trans rows are then copied to the new ID, each in its own Try so that one
        ' failure does not stop the others.
        Dim ID1 As Long
        Dim ID2 As Long
        Dim d As Long
        Dim IName As String

        KeyClick()
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)  ' define command object
        If GridView1.FocusedRowHandle >= 0 Then
            ID1 = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colID)
            IName = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, colItem)
            Try
                connection.Open()
                ' Items
                ' --------------------
                command.CommandText = "INSERT INTO Items (Item, WKN, ISIN, TICKER,CurID,SL,SB,IV, ST, QuoteFactor, Comments,Hide,ExcludeFromExport,Skip,StockExchange,HistSource,ServerID,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID,DepotID,Link,Link2) " &
                                      "Select 'QC_Tmp', WKN, ISIN, TICKER,CurID,SL,SB,IV, ST, QuoteFactor, Comments,Hide,ExcludeFromExport,Skip,StockExchange,HistSource,ServerID,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID,DepotID, Link,Link2 from Items Where ID=" & ID1
                ' The copy takes every listed column from the source row except Item, which is set
                ' to the placeholder.
                command.ExecuteNonQuery()
                ' Precondition: no other item is named 'QC_Tmp', because the first matching ID is
                ' taken as the clone.
                command.CommandText = "Select ID FROM Items WHERE ITEM='QC_Tmp'"
                ID2 = command.ExecuteScalar
                command.CommandText = "Update Items Set Item=(Select Item from Items Where ID=" & ID1 & ") Where ID=" & ID2
                command.ExecuteNonQuery()
                ' Hist
                ' --------------------
                Try
                    ' Every copy reuses the original rows' values and replaces only ID with ID2.
                    command.CommandText = "INSERT INTO Hist (ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume) " &
                                          "SELECT " & ID2 & ", QuoteDate, Quote, High, Low, " &
                                          "Open1, Close1, Volume FROM Hist Where ID=" & ID1
                    d = command.ExecuteNonQuery()
                Catch exc As Exception
                    LogExc(exc)
                End Try
                ' DOCs
                ' --------------------
                Try
                    command.CommandText = "INSERT INTO Docs (ID, DocDate, Name,FileName,FileType, Doc) " &
                                          "SELECT " & ID2 & ", DocDate, Name,FileName,FileType,Doc FROM Docs Where ID=" & ID1
                    d = command.ExecuteNonQuery()
                Catch exc As Exception
                    LogExc(exc)
                End Try
                ' Transactions
                ' --------------------
                Try
                    command.CommandText = "INSERT INTO Trans (ID, TransDate, Type,Shares,Price,Fee,Tax, CurrencyRate) " &
                                          "SELECT " & ID2 & ", TransDate, Type,Shares,Price,Fee,Tax, CurrencyRate FROM Trans Where ID=" & ID1
                    d = command.ExecuteNonQuery()
                Catch exc As Exception
                    LogExc(exc)
                End Try

                ' The item table and the item list are reloaded so the clone appears in the grid.
                Log(IName & " " & q(353) & " (" & ID1 & "/" & ID2 & ").")
                ItemsTableAdapter.Fill(QCDataSet.Items)
                Fill_QC() ' setup Itemlist
            Catch exc As SqlException
                LogExc(exc)
            Catch exc As Exception
                LogExc(exc)
            Finally
                connection.Close()
            End Try
        Else
            LogErr(442)
        End If
        Cursor = Cursors.Default
        ResultClick()

    End Sub

    ' move Tab right
    Private Sub BarButtonItem40_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        ' Moves the selected depot tab one place right by swapping its Pos value with the next
        ' tab's. Each tab's DepotID is stored in its Tooltip, and the tab index is written as the
        ' Pos value.
        Dim pos1, pos2 As Integer

        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)  ' define command object
        KeyClick()
        Try
            pos1 = XtraTabControl1.SelectedTabPageIndex
            pos2 = pos1 + 1
            ' Depot tabs occupy indices 1 to the depot count. For example, with 3 depots, tab 3
            ' gives pos2 = 4 and the handler exits. Finally still closes the connection, but no
            ' refill runs.
            If pos2 > QCDataSet.Depots.Rows.Count Then Exit Sub
            connection.Open()
            ' Both Pos values are changed before the reload, so the two depots simply trade
            ' places.
            command.CommandText = "Update Depots SET Pos=" & pos2 & " WHERE DepotID=" & CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer)
            command.ExecuteNonQuery()
            command.CommandText = "Update Depots SET Pos=" & pos1 & " WHERE DepotID=" & CType(XtraTabControl1.TabPages(pos2).Tooltip, Integer)
            command.ExecuteNonQuery()
            Log(q(359) & " (" & pos1 & "->" & pos2 & ")")
        Catch exc As SqlException
            LogExc(exc)
        Catch exc As Exception
            LogExc(exc)
        Finally
            connection.Close()
        End Try
        DepotsTableAdapter.Fill(QCDataSet.Depots)
        Tabs()
        ' Tabs() rebuilds the pages from the reloaded Depots, and the moved tab is selected again
        ' at its new index.
        XtraTabControl1.SelectedTabPageIndex = pos2
        ResultClick()
    End Sub

    ' move Tab left
    Private Sub BarButtonItem41_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem41.ItemClick
        ' Mirrors the move-right handler, swapping Pos with the tab to the left.
        Dim pos1, pos2 As Integer

        Dim connection As New SqlConnection(connectionString)
        Dim command As New SqlCommand("", connection)  ' define command object
        KeyClick()
        Try
            pos1 = XtraTabControl1.SelectedTabPageIndex
            pos2 = pos1 - 1
            ' The guard keeps tab 0 in place, so no depot can move in front of it.
            If pos2 < 1 Then Exit Sub
            connection.Open()
            command.CommandText = "Update Depots SET Pos=" & pos2 & " WHERE DepotID=" & CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer)
            command.ExecuteNonQuery()
            command.CommandText = "Update Depots SET Pos=" & pos1 & " WHERE DepotID=" & CType(XtraTabControl1.TabPages(pos2).Tooltip, Integer)
            command.ExecuteNonQuery()
            Log(q(359) & " (" & pos1 & "->" & pos2 & ")")
        Catch exc As SqlException
            LogExc(exc)
        Catch exc As Exception
            LogExc(exc)
        Finally
            connection.Close()
        End Try
        DepotsTableAdapter.Fill(QCDataSet.Depots)
        Tabs()
        XtraTabControl1.SelectedTabPageIndex = pos2
        ResultClick()
    End Sub

    ' Chart Show
    Private Sub BarButtonItem42_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem42.ItemClick
        ' Any error while opening the chart window is skipped silently.
        On Error Resume Next
        If GridView1.FocusedRowHandle >= 0 Then
            KeyClick()
            ' The flag is reset so the new Chart form starts its setup again.
            ChartInitialized = False
            Dim f = New Chart
            f.SetData1(BindingContext, QCDataSet)
            f.ShowDialog()
            f.Dispose()
        End If
    End Sub

    Private Sub BarButtonItem43_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem43.ItemClick
        Process.Start("https://www.quotes-vendor.example/")
    End Sub

    Private Sub BarButtonItem58_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem58.ItemClick
        Process.Start("https://www.youtube.com/channel/YOUR_CHANNEL_ID")
    End Sub

    Private Sub BarButtonItem44_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem44.ItemClick
        Process.Start("https://www.quotes-vendor.example/cms/index.php?id=10")
    End Sub

    Private Sub BarButtonItem35_ItemClick_1(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem35.ItemClick
        ' online-Banking
        Try
            ' Config.Bank is passed to the shell as is, and a failed start is only logged.
            System.Diagnostics.Process.Start(Config.Bank)
        Catch exc As Exception
            LogExc(exc)
        End Try
    End Sub

    ' Ticker starten
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' When the ticker is enabled, the display routine runs. Otherwise only the ticker text is
        ' refreshed.
        If Config.Ticker_on Then
            Anzeige()
        Else
            getTickerText(TickerType, True)
        End If
    End Sub

    Private Sub BarButtonItem46_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem46.ItemClick
        KeyClick()
        Configform.Import(2)
        ResultClick()
    End Sub

    Private Sub BarButtonItem48_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem48.ItemClick
        KeyClick()
        QCbackup()
        ResultClick()
    End Sub

    Private Sub BarButtonItem49_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem49.ItemClick
        KeyClick()
        QCrestore()
        ResultClick()
    End Sub

    ''' <summary>
    ''' Finds the index of the chosen range by scanning items 0 through TimeRange2, where the last
    ''' match wins and the result is 0 if nothing matches. That index is stored in
    ''' Config.Chart_Range2 and saved, and the value chart is redrawn.
    ''' </summary>
    Private Sub ComboBoxedit2_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.EditValueChanged
        On Error Resume Next
        Dim i2, a3 As Integer

        KeyClick()
        For i2 = 0 To TimeRange2
            If sender.editvalue = ComboBoxEdit2.Properties.Items(i2) Then a3 = i2
        Next
        Config.Chart_Range2 = a3
        save_Configfile()
        ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
    End Sub

    '*** Clipboard schreiben

    Private Sub set_Clipboard(a As String)
        ' Clipboard errors, for example when another process holds the clipboard, are ignored.
        On Error Resume Next
        KeyClick()
        Clipboard.Clear()
        Clipboard.SetText(a)
        ' The log reads the text back from the clipboard, so it shows what was actually stored.
        Log(q(436) & ": " & Clipboard.GetText)
    End Sub

    Private Sub BarButtonItem51_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem51.ItemClick
        ' Copies the display text of the focused cell in the focused column.
        set_Clipboard(GridView1.GetRowCellDisplayText(GridView1.FocusedRowHandle, GridView1.FocusedColumn))
    End Sub

    ' UpdateForm
    Private Sub BarButtonItem52_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem52.ItemClick
        Update1.ShowDialog()
    End Sub

    ' Reports
    Private Sub BarButtonItem53_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem53.ItemClick
        KeyClick()
        report.ShowDialog()
    End Sub

    Private Sub BarButtonItem54_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem54.ItemClick
        ' Builds a path to a ClickOnce application reference (.appref-ms) in the user's Start Menu
        ' programs folder, launches it through the shell, and then closes this form.
        Dim href As String = Environment.GetFolderPath(Environment.SpecialFolder.Programs) &
               "\quotes-vendor.example\QuoteCompiler QCfetcher 3.x.appref-ms"
        System.Diagnostics.Process.Start(href)
        Me.Close()
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub


    Private Sub RepositoryItemGridLookUpEdit1_Enter(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' A double click on the documents grid is passed to Item.GET_Document along with the grid
    ''' view.
    ''' </summary>
    Private Sub GridView6_DoubleClick(sender As Object, e As EventArgs) Handles GridView6.DoubleClick
        Item.GET_Document(sender)
    End Sub

    ' Show Link
    ' -----------------
    Private Sub RepositoryItemHyperLinkEdit1_Click(sender As Object, e As EventArgs) Handles RepositoryItemHyperLinkEdit1.Click
        ' Acts only when the focused column is one of the two link columns.
        Dim c As DevExpress.XtraGrid.Columns.GridColumn = GridView1.FocusedColumn
        If c Is colLink Or c Is colLink2 Then
            Dim href As String = ""
            Try
                href = CType(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, c), String)
                ' Empty links are ignored. A failed start logs both the exception and the link
                ' that was tried.
                If href <> "" Then
                    System.Diagnostics.Process.Start(href)
                End If
            Catch exc As Exception
                LogExc(exc)
                LogErr(q(477) & ": " & href)
            End Try
        End If
    End Sub

    ' import (getData) Hist QUotes
    Private Sub BarButtonItem55_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem55.ItemClick
        Configform.Load_Hist_Quotes(True, QCDataSet)
    End Sub

    ''' <summary>
    ''' When Navi is True, the navigation continues inside the control. Otherwise it is cancelled
    ''' and the URL is opened by the shell's default handler.
    ''' </summary>
    Private Sub WebBrowser1_Navigating(sender As Object, e As Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        On Error Resume Next
        Dim browser As WebBrowser = CType(sender, WebBrowser)
        If Navi = True Then
            e.Cancel = False
        Else
            e.Cancel = True
            System.Diagnostics.Process.Start(e.Url.ToString())
        End If
        ' Navi is reset after every navigation, so setting it lets exactly one further navigation
        ' stay inside the control.
        Navi = False
    End Sub

    Private Sub ChartControl2_CustomDrawCrosshair(sender As Object, e As CustomDrawCrosshairEventArgs) Handles ChartControl2.CustomDrawCrosshair

    End Sub
End Class
End Namespace
