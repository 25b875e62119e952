' Part of the main Start form, covering report text, grid filtering, exports, wait mode and quote
' updates. It expands placeholder tokens such as [&WKN] or [&Date] from a header/footer template
' into lines written to an open file. It applies or clears the hidden-row filter on GridView1 and
' updates the row count and value chart after each change. A Timer2 countdown starts Update_All,
' which runs Update_View over hidden rows as well. For one grid row, the quote is fetched from the
' row's server URL template and the row's Status is written. WaitOn and WaitOff are meant to be
' used in pairs around long operations: they lock the UI and then free it again.
Imports System.ComponentModel
Imports System.Security.Principal
Imports System.Threading
Imports System.Deployment.Application
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports System.Windows.Forms.Control
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTab

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Walks hf_String one character at a time and tests each token at the current position, in the
    ''' fixed order shown. A match appends its value and moves i onto the token's closing bracket,
    ''' so Next resumes just after it. Later tests then see "]" and cannot match. [&amp;BR] writes
    ''' the trimmed text so far to file number filex and starts a new line. Text after the last
    ''' [&amp;BR] is left in strtext for the caller. Example: "Stand [&amp;Time.Hour]h" at 14:05:09
    ''' gives "Stand 14h".
    ''' </summary>
    Private Sub HeaderFooter(ByVal hf_String As String, ByRef strtext As String, ByVal filex As Integer, ByVal Row As QCDataSet.QCviewRow)
        ' Any failing statement is skipped, for example a null WKN or ISIN field, so that token
        ' adds nothing and the scan goes on.
        On Error Resume Next
        Dim i As Integer
        Dim k As Integer
        Dim tmpstring As String
        strtext = ""
        If Trim(hf_String) <> "" Then
            For i = 1 To Len(hf_String)
                k = 0
                tmpstring = "[&BR]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    PrintLine(filex, Trim(strtext))
                    strtext = ""
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                ' "[&Date]" cannot match inside "[&Date.Day]", because a 7-character Mid there
                ' returns "[&Date." and not "[&Date]". The same holds for the [&Time] and
                ' [&Time.Hour] pair.
                tmpstring = "[&WKN]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Trim(Row.WKN)
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&ISIN]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Trim(Row.ISIN)
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&Ticker]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Trim(Row.TICKER)
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If

                tmpstring = "[&Date]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Format(Now(), "dd.MM.yyyy")
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&Date.Day]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Format(Now(), "dd")
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&Date.Month]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Format(Now(), "MM")
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&Date.Year]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Format(Now(), "yyyy")
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If

                tmpstring = "[&Time]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    ' "HH" is the 24-hour hour, so 14:05:09 stays 14:05:09. Time.Hour and
                    ' Time.Minute cut positions 1-2 and 4-5 of this same format.
                    strtext = strtext & Format(Now(), "HH:mm:ss")
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&Time.Hour]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Mid(Format(Now(), "HH:mm:ss"), 1, 2)
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If
                tmpstring = "[&Time.Minute]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Mid(Format(Now(), "HH:mm:ss"), 4, 2)
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If

                tmpstring = "[&Timestamp]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Format(Now(), "yyyyMMddHHmmss")
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If

                ' Uses the first two characters of the trimmed ISIN as the country code. An ISIN
                ' shorter than two characters yields what is there.
                tmpstring = "[&CountryCode]"
                If Mid(hf_String, i, Len(tmpstring)) = tmpstring Then
                    strtext = strtext & Mid(Trim(Row.ISIN), 1, 2)
                    i = i + Len(tmpstring) - 1
                    k = 1
                End If

                ' k stays 0 only if no token matched at this position, so the character is copied
                ' literally.
                If k = 0 Then strtext = strtext & Mid(hf_String, i, 1)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Resets askforLanguage to 0 before the modal dialog, so 0 is returned unless the Language
    ''' dialog sets another value. The splash screen is closed first if it is showing.
    ''' </summary>
    Public Function Ask_for_Language() As Integer
        On Error Resume Next
        Dim x As Integer = 0
        askforLanguage = 0
        If SplashScreen1.Visible Then SplashScreen1.Close()
        Language.ShowDialog()
        x = askforLanguage
        Return x
    End Function

    ''' <summary>
    ''' Saves the new ShowHidden setting to the config file before the filter is reapplied.
    ''' </summary>
    Private Sub BarCheckItem1_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles BarCheckItem1.CheckedChanged
        KeyClick()
        Config.ShowHidden = BarCheckItem1.Checked
        save_Configfile()
        Change_Hide()
    End Sub

    Sub Change_Hide()
        GridView1.Columns.Item("Hide").ClearFilter()
        ' When ShowHidden is False, the Hide column is filtered on the value False, so only rows
        ' with Hide = False stay visible. When it is True, the filter stays cleared and every row
        ' shows.
        If Not Config.ShowHidden Then colHide.FilterInfo = New ColumnFilterInfo(colHide, Config.ShowHidden)
        ItemCount()
        ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
    End Sub

    Sub ItemCount()
        On Error Resume Next
        ' Caption is the q(12) text followed by the visible data rows, with GridView1.DataRowCount
        ' in brackets, e.g. "… 12 [40]" when 28 rows are filtered out.
        BarStaticItem11.Caption = q(12) & Visible_Rows() & " [" & GridView1.DataRowCount & "]"
    End Sub
    Private Sub set_Showhidden()
        GridView1.Columns.Item("Hide").ClearFilter()
        If Not Config.ShowHidden Then colHide.FilterInfo = New ColumnFilterInfo(colHide, Config.ShowHidden)
    End Sub
    ''' <summary>
    ''' Saves the selected tab, focused row and top row before Configform.Import(0), then restores
    ''' them afterwards so the user's place in the grid is kept.
    ''' </summary>
    Private Sub BarButtonItem28_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem28.ItemClick
        KeyClick()
        Dim xtab As Integer = XtraTabControl1.SelectedTabPageIndex
        Dim grid As Integer = GridView1.FocusedRowHandle
        Dim grid2 As Integer = GridView1.TopRowIndex
        Configform.Import(0)
        XtraTabControl1.SelectedTabPageIndex = xtab
        GridView1.FocusedRowHandle = grid
        GridView1.TopRowIndex = grid2
        ResultClick()
    End Sub
    Private Sub BarButtonItem29_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem29.ItemClick
        Configform.Import(1)
    End Sub

    ''' <summary>
    ''' Counter goes down once per tick. When it reaches 1, an update runs if autoupdate24 is set or
    ''' the time lies strictly between autoupdatefrom and autoupdateto. Counter is then reset to
    ''' autoupdatetime whether or not the update ran.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If Counter > 1 Then
            Counter = Counter - 1
        Else

            If Config.autoupdate24 Or (Config.autoupdatefrom < TimeOfDay And Config.autoupdateto > TimeOfDay) Then
                ' Update_All calls DoEvents, which can process further timer ticks. Disabling the
                ' timer here keeps them from starting a second update inside the first.
                Timer2.Enabled = False
                Update_All()
                Timer2.Enabled = True
            End If
            Counter = Config.autoupdatetime
        End If
    End Sub

    ''' <summary>
    ''' GridView1.RowCount includes group rows, so each visible handle is checked and only data rows
    ''' are counted. With 3 groups of 4 rows, RowCount is 15 and the result is 12.
    ''' </summary>
    Function Visible_Rows() As Long
        Dim i As Long
        Dim cntr As Long = 0
        For i = 0 To GridView1.RowCount - 1
            If Not GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(i)) Then cntr = cntr + 1
        Next i
        Return cntr
    End Function

    ''' <summary>
    ''' Shows the wait cursor and disables the tab control and every bar item except BarEditItem1,
    ''' BarEditItem2 and BarEditItem11, which stay usable during the work.
    ''' </summary>
    Public Sub WaitOn()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        XtraTabControl1.Enabled = False

        Dim Item As BarItem
        For Each Item In Bar2.Manager.Items
            If Item.Name = "BarEditItem1" Or Item.Name = "BarEditItem2" Or Item.Name = "BarEditItem11" Then
            Else
                Item.Enabled = False
            End If
        Next Item
    End Sub
    ''' <summary>
    ''' Re-enables the same set of bar items WaitOn disabled, reapplies FilterTab and restores the
    ''' cursor. DoEvents lets the UI repaint at once.
    ''' </summary>
    Public Sub WaitOff()
        XtraTabControl1.Enabled = True

        Dim Item As BarItem
        For Each Item In Bar2.Manager.Items
            If Item.Name = "BarEditItem1" Or Item.Name = "BarEditItem2" Or Item.Name = "BarEditItem11" Then
            Else
                Item.Enabled = True
            End If
        Next Item
        FilterTab()
        Cursor = Cursors.Default
        My.Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Button 0 opens the log file with its default program, and falls back to the system Notepad
    ''' if that throws. Button 1 sets the Stopp flag to True.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        KeyClick()
        Select Case e.Button.Index
            Case 0
                Try
                    Process.Start(file_Log)
                Catch ex As Exception
                    Shell(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\notepad.exe " & file_Log, vbNormalFocus)
                End Try
            Case 1
                Stopp = True
        End Select
    End Sub
    ''' <summary>
    ''' Each export writes a fixed file name in the user's Documents folder, overwriting the
    ''' previous export, and then opens it with the default program. AutoWidth is turned off so
    ''' columns keep their widths in the output. Any failure goes to LogExc.
    ''' </summary>
    Private Sub BarButtonItem33_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem33.ItemClick
        KeyClick()
        Try
            Dim Dateiname As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\QC_Export.htm"
            GridView1.OptionsPrint.AutoWidth = False
            Log(q(207) & ": " & Dateiname)
            GridView1.ExportToHtml(Dateiname)
            Log(q(348) & " " & q(316) & " " & Dateiname)
            Process.Start(Dateiname)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    Private Sub BarButtonItem31_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem31.ItemClick
        KeyClick()
        Try
            Dim Dateiname As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\QC_Export.xlsx"
            Log(q(207) & ": " & Dateiname)
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(Dateiname)
            Log(q(348) & " " & q(316) & " " & Dateiname)
            Process.Start(Dateiname)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    Private Sub BarButtonItem32_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem32.ItemClick
        KeyClick()
        Try
            Dim Dateiname As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\QC_Export.txt"
            Log(q(207) & ": " & Dateiname)
            GridView1.ExportToText(Dateiname)
            Log(q(348) & " " & q(316) & " " & Dateiname)
            Process.Start(Dateiname)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the BackgroundWorker thread. The same DLparams object is returned as the Result, so
    ''' BGW_Completed can read its LFD and URL.
    ''' </summary>
    Public Sub BGW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim paras As DLparams = CType(e.Argument, DLparams)
        DL2(paras.URL, paras.URL)
        e.Result = paras
    End Sub
    ''' <summary>
    ''' Stores paras.URL in column 0 of row paras.LFD of the Result array.
    ''' </summary>
    Public Sub BGW_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Dim paras As DLparams = CType(e.Result, DLparams)
        Result(paras.LFD, 0) = paras.URL
    End Sub
    ''' <summary>
    ''' Rows whose server ID is DBNull or 0 fail with q(165) before anything is fetched. If the row
    ''' has a currency with AutoUpdate and a server, its rate is refreshed first. An empty return
    ''' means success and writes the rate to the grid. A currency error is only logged and does not
    ''' stop the quote download.
    ''' </summary>
    Sub Download_Update_Item(ByVal RowHandle As Long)
        Dim URL As String, ErrorText As String, tmp As String, updateresult As String = ""
        Dim ID As Long
        Dim serverid As Long
        Dim rate As Double = 0
        Try
            ID = GridView1.GetRowCellValue(RowHandle, colID)
            If IsDBNull(GridView1.GetRowCellValue(RowHandle, colServerID)) Then
                ErrorText = q(165)
                GoTo Fehler
            ElseIf GridView1.GetRowCellValue(RowHandle, colServerID) = 0 Then
                ErrorText = q(165)
                GoTo Fehler
            End If
            serverid = GridView1.GetRowCellValue(RowHandle, colServerID)
            Dim QCv As QCDataSet.QCviewRow
            Dim server As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(serverid)
            Dim Curid As Integer = GridView1.GetRowCellValue(RowHandle, colCurID)
            Dim Downloader As DLclass
            If Curid <> 0 Then
                Dim Currency As QCDataSet.CurrenciesRow = QCDataSet.Currencies.FindByCurID(Curid)
                If Currency.AutoUpdate Then
                    If Not Currency.IsServerIDNull Then
                        Dim cs As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(Currency.ServerID)
                        Try
                            tmp = Configform.Download_Update_Currency(Currency.CurID, Currency.ServerID, Currency.Symbol, rate, cs, Currency.Inverse)
                            If tmp = "" Then GridView1.SetRowCellValue(RowHandle, colCurRate, rate)
                        Catch ex As Exception
                            LogExc(ex)
                        End Try
                    End If
                End If
            End If

            URL = Trim(server.URL)
            If URL = "" Then
                ErrorText = q(158)
                GoTo Fehler
            End If
            ' Replace is case-sensitive here, so the server URL must use the lower-case
            ' placeholders. Values come from the grid's display text, trimmed.
            URL = Replace(URL, "[&wkn]", Trim(GridView1.GetRowCellDisplayText(RowHandle, colWKN)))
            URL = Replace(URL, "[&isin]", Trim(GridView1.GetRowCellDisplayText(RowHandle, colISIN)))
            URL = Replace(URL, "[&ticker]", Trim(GridView1.GetRowCellDisplayText(RowHandle, colTICKER)))

            Downloader = New DLclass
            ' The download runs on its own thread, but Join blocks this thread until it ends, so
            ' the call is effectively synchronous. The single DoEvents lets the UI repaint once
            ' before that.
            Dim DLThread As New Thread(AddressOf Downloader.DL)
            Downloader.Urli = URL
            DLThread.Start()
            Application.DoEvents()
            DLThread.Join()
            updateresult = Downloader.strTexT1
            tmp = Downloader.TMP1
            ' A non-empty TMP1 is treated as a download error. A response beginning with "N/A" is
            ' treated as no data (q(191)).
            If tmp <> "" Then
                ErrorText = q(162) & ": " & tmp
                GoTo Fehler
            Else
                If Mid(updateresult, 1, 3) = "N/A" Then
                    ErrorText = q(191)
                    GoTo Fehler
                Else
                    If server.conv = True Then HtmlConvert(updateresult)
                    QCv = QCDataSet.QCview.FindById(ID)
                    ErrorText = Update_item(serverid, updateresult, QCv)
                End If
            End If
        Catch ex As Exception
            ErrorText = ex.Message
            GoTo Fehler
        End Try
        ' Reached after Update_item whatever text it returned, so Updated and both charts are
        ' refreshed on that path. The Fehler path skips this and only logs. Both paths store
        ' ErrorText as the row's Status and call FillQCID.
        QCDataSet.QCview.FindById(ID).Updated = Now()
        Drawchartnow()
        DrawValueChart()
        GoTo Okay
Fehler:
        LogErr(ErrorText)
Okay:
        QCDataSet.QCview.FindById(ID).Status = ErrorText
        FillQCID(ID)
    End Sub
    ''' <summary>
    ''' Switches to the first tab during the update. If hidden rows are filtered out, the filter is
    ''' cleared so Update_View also covers hidden rows, and then reapplied. The previous tab is
    ''' restored at the end.
    ''' </summary>
    Private Sub Update_All()
        Dim xtab As Integer = XtraTabControl1.SelectedTabPageIndex
        XtraTabControl1.SelectedTabPageIndex = 0
        My.Application.DoEvents()
        If Config.ShowHidden Then
            Update_View()
        Else
            colHide.ClearFilter()
            Update_View()
            colHide.FilterInfo = New ColumnFilterInfo(colHide, Config.ShowHidden)
        End If
        My.Application.DoEvents()
        My.Application.DoEvents()
        XtraTabControl1.SelectedTabPageIndex = xtab
        My.Application.DoEvents()
    End Sub


End Class
End Namespace
