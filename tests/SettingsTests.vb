Imports System.Reflection
Imports QC3x.Module1

' The settings window (Configform), opened from the main window's menu as the user does.
<Collection("QC"), Tidy>
Public Class SettingsTests

    ''' <summary>
    ''' Clicks the menu item without waiting for it to be enabled, then blocks in WaitForm until a
    ''' Configform is shown; every test reaches the window only through this and then reads or sets
    ''' its controls inside UI, on the UI thread.
    ''' </summary>
    Private Function Open(Optional item As DevExpress.XtraBars.BarItem = Nothing) As QC3x.Configform
        ' Without an argument the settings entry BarButtonItem20 is clicked; the export and import
        ' tests pass BarButtonItem24 or BarButtonItem23 instead and then check which tab page the
        ' window opened on.
        Click(If(item, UI(Function() Start().BarButtonItem20)))
        Return WaitForm(Of QC3x.Configform)()
    End Function

    ' OK (SimpleButton1) saves, applies and closes.
    Private Sub Ok(f As QC3x.Configform)
        ' PerformClick runs synchronously on the UI thread, so by the time the poll starts the
        ' save has run; if a refused editor keeps the window open, the wait fails under the name
        ' "settings closed".
        UI(Sub() f.SimpleButton1.PerformClick())
        WaitFor(Function() Not f.Visible, "settings closed")
    End Sub

    ' A new portfolio (and its tab) with one security; returns the security's ID.
    Private Function NewItem(name As String, Optional ticker As String = "") As Integer
        ' INSERT ... SELECT takes the count in the same statement, so the new portfolio goes after
        ' all others: with 3 portfolios its Pos is 4.
        Sql("INSERT Depots (DepotName, Pos) SELECT '" & name & "', COUNT(*) + 1 FROM Depots")
        ' MAX(DepotID) is the portfolio inserted just before, as long as IDs grow with each
        ' insert; the security reuses the portfolio name, gets WKN 'W' and ISIN 'DE0', and CurID
        ' 0, the currency the currency test treats as the base currency.
        Sql("INSERT Items (Item, WKN, ISIN, TICKER, CurID, DepotID) SELECT '" & name & "', 'W', 'DE0', '" & ticker & "', 0, MAX(DepotID) FROM Depots")
        ' Reloading the main window's tables gives the new portfolio its tab and lists the new
        ' security in the main grid.
        UI(Sub() Start().Fill_Tables())
        ' MAX(ID) returns the newest security with that name even if an earlier run left one with
        ' the same name.
        Return CInt(Sql("SELECT MAX(ID) FROM Items WHERE Item='" & name & "'"))
    End Function

    ' The handle of the row whose field has the value (-1: none); call on the UI thread.
    Private Function Row(v As DevExpress.XtraGrid.Views.Grid.GridView, field As String, value As Object) As Integer
        ' Walks the visible positions and turns each into a row handle, since sorting or grouping
        ' makes position and handle differ; both sides go through CStr, so an Integer ID of 7
        ' matches a cell holding 7.
        For i = 0 To v.RowCount - 1
            ' Returns the handle, not the position, because callers assign it to FocusedRowHandle.
            If CStr(v.GetRowCellValue(v.GetVisibleRowHandle(i), field)) = CStr(value) Then Return v.GetVisibleRowHandle(i)
        Next
        ' Callers that wait for a row poll for a result of 0 or more, so -1 also means "not there
        ' yet".
        Return -1
    End Function

    Private Sub Quote(id As Integer, d As Date)
        ' Every quote is 10, and the time part is kept in the yyyyMMdd HH:mm:ss text; the range
        ' test depends on the noon times and the export preview on the 10.
        Sql("INSERT Hist (ID, QuoteDate, Quote) VALUES (" & id & ", '" & d.ToString("yyyyMMdd HH:mm:ss") & "', 10)")
    End Sub

    ' The main window reloaded, on the tab of all portfolios.
    Private Sub ShowAll()
        ' Reloading first makes securities inserted by SQL show up; index 0 is the tab the later
        ' code treats as all portfolios.
        UI(Sub()
               Start().Fill_Tables()
               Start().XtraTabControl1.SelectedTabPageIndex = 0
           End Sub)
    End Sub

    ' A grid cell's button (the grid raises its repository item's ButtonClick); may open a message box.
    Private Sub Press(ri As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit)
        ' Calls the non-public RaiseButtonClick by reflection with the first button of the
        ' repository item; Post queues it instead of waiting, so the test thread stays free to
        ' answer a message box that would otherwise block the UI thread.
        Post(Sub() ri.GetType().GetMethod("RaiseButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ri, {Nothing, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(ri.Buttons(0))}))
    End Sub

    ' Moves the focus as the user does; False when the focused editor refused its value.
    Private Function Leave(f As QC3x.Configform, from As Control, [to] As Control) As Boolean
        ' Focuses the checked control, then the other; when validation refuses the value focus
        ' stays put, from still contains it, and the result is False.
        Return UI(Function()
                      from.Focus()
                      [to].Focus()
                      Return Not from.ContainsFocus
                  End Function)
    End Function

    ' The menu item opens the window showing the current settings and the database's lists.
    <Fact>
    Public Sub Settings_menu_shows_the_current_settings()
        ' Finally closes the window through OK even when an assertion fails, so the next test does
        ' not find a settings window still open.
        Dim f = Open()
        Try
            Assert.Equal(Config.ProxyName, UI(Function() f.ProxyNameTextEdit.Text))
            Assert.Equal(CStr(Config.ProxyPort), UI(Function() f.ProxyPortTextEdit.Text))
            ' At least two currencies are expected in the currency grid; the same-day test later
            ' picks USD from it.
            Assert.True(UI(Function() f.GridView6.RowCount) >= 2)
            ' The type grid has to show every row of the CategoryType table, with no filter.
            Assert.Equal(CInt(Sql("SELECT COUNT(*) FROM CategoryType")), UI(Function() f.GridView2.RowCount))
        Finally
            Ok(f)
        End Try
    End Sub

    ' OK copies the editors into Config, writes QC.ini and applies them to the main window.
    <Fact>
    Public Sub Ok_saves_the_settings_file_and_applies_them()
        Dim f = Open()
        ' CheckEdit29 is the editor behind Config.ShowFilter, as the assertions after OK show.
        UI(Sub() f.CheckEdit29.Checked = True)
        Ok(f)
        Assert.True(Config.ShowFilter)
        ' The settings file is checked as plain key=value text.
        Assert.Contains("showfilter=True", File.ReadAllText(file_Ini))
        Assert.Equal(DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways, UI(Function() Start().GridView1.OptionsView.ShowFilterPanelMode))
        ' Resets Config and the grid in memory only; the file keeps showfilter=True until a later
        ' OK writes it again.
        UI(Sub()
               Config.ShowFilter = False
               Start().GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
           End Sub)
    End Sub

    ' A new data folder gets the database and settings, and is kept in QC.instance for the next start.
    <Fact>
    Public Sub Data_folder_moves_with_the_database_and_is_remembered()
        ' The folder name ends in a backslash because the path is later joined to file names by
        ' plain concatenation, as in moved & "QC.mdf"; the GUID in N form keeps each run's folder
        ' new.
        Dim old = QCpath, moved = Path.Combine(Path.GetTempPath(), "qc-moved-" & Guid.NewGuid.ToString("N")) & "\"
        Directory.CreateDirectory(moved)
        Try
            Dim f = Open()
            UI(Sub() f.ButtonEdit12.Text = moved)
            Ok(f)
            Assert.Equal(moved, QCpath)
            ' After OK both the database file and the settings file must exist in the new folder.
            Assert.True(File.Exists(moved & "QC.mdf") AndAlso File.Exists(moved & "QC.ini"))
            ' The instance file has to hold exactly the path, with no line break after it.
            Assert.Equal(moved, File.ReadAllText(file_instance))
            ' Sql still has to reach the database after the move and read the same schema version.
            Assert.Equal(52L, CLng(Sql("SELECT Version FROM DBstatus")))
        Finally
            ' Moving back happens in Finally so a failed assertion does not leave later tests
            ' working in the temporary folder.
            Dim f = Open()
            UI(Sub() f.ButtonEdit12.Text = old)
            Ok(f)
        End Try
        Assert.Equal(old, QCpath)
        Assert.Equal(old, File.ReadAllText(file_instance))
    End Sub

    ' The proxy fields are enabled with the check box, the port must be a number, and OK saves them.
    <Fact>
    Public Sub Proxy_port_must_be_a_number()
        Dim f = Open()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage2)
        ' With the check box off, the port editor is disabled, which the next assertion checks.
        UI(Sub() f.UseProxyCheckEdit.Checked = False)
        Assert.False(UI(Function() f.ProxyPortTextEdit.Enabled))
        UI(Sub() f.UseProxyCheckEdit.Checked = True)
        UI(Sub() f.ProxyPortTextEdit.Text = "80a")
        ' "80a" is refused, so focus stays in the port editor.
        Assert.False(Leave(f, f.ProxyPortTextEdit, f.ProxyNameTextEdit))
        UI(Sub() f.ProxyPortTextEdit.Text = "")
        ' An empty port is accepted and replaced by "0", as the next assertion checks.
        Assert.True(Leave(f, f.ProxyPortTextEdit, f.ProxyNameTextEdit))
        Assert.Equal("0", UI(Function() f.ProxyPortTextEdit.Text))
        ' The port comes from the QC_TEST_WEBPORT environment variable, and OK must write that
        ' same text after proxyport=.
        Dim port = Environment.GetEnvironmentVariable("QC_TEST_WEBPORT")
        UI(Sub() f.ProxyPortTextEdit.Text = port)
        Ok(f)
        Assert.Contains("proxyport=" & port, File.ReadAllText(file_Ini))
    End Sub

    ' The click sounds are saved (the key click is kernel32 Beep, Windows only: switched off again here).
    <Fact>
    Public Sub Click_sounds_are_saved()
        Dim f = Open()
        UI(Sub() f.KeyclickCheckEdit.Checked = True)
        Ok(f)
        Assert.True(Config.KeyClick)
        Assert.Contains("keyclick=True", File.ReadAllText(file_Ini))
        ' Only Config is reset, on the UI thread; the saved file still holds keyclick=True.
        UI(Sub() Config.KeyClick = False)
    End Sub

    ' A currency added in the grid, a rate added in its detail, a rate deleted; the base currency renamed.
    <Fact>
    Public Sub Currencies_and_rates_are_edited_in_the_grids()
        Dim f = Open()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3)
        UI(Sub()
               ' The new row goes through NewItemRowHandle and is posted by UpdateCurrentRow, so
               ' the insert has reached the database before the next query looks for XA6.
               f.GridView6.AddNewRow()
               f.GridView6.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "Currency", "XA6")
               f.GridView6.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "AutoUpdate", False)
               f.GridView6.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "Inverse", False)
               f.GridView6.UpdateCurrentRow()
           End Sub)
        Dim cur = CInt(Sql("SELECT CurID FROM Currencies WHERE Currency='XA6'"))
        UI(Sub()
               ' Focusing the new currency in the master view makes GridView7, its detail, show
               ' that currency's rates.
               f.GridView6.FocusedRowHandle = Row(f.GridView6, "CurID", cur)
               f.GridView7.AddNewRow()
               ' Entered at 13:00, the rate is looked up below at midnight of the same day: only
               ' the date part is stored, 2020-05-04 13:00 becoming 20200504 00:00:00.
               f.GridView7.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "QuoteDate", #2020-05-04 13:00:00#)
               f.GridView7.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "Quote", 1.25)
               f.GridView7.UpdateCurrentRow()
           End Sub)
        Assert.Equal(1.25, CDbl(Sql("SELECT Quote FROM CurHist WHERE CurID=" & cur & " AND QuoteDate='20200504 00:00:00'")))
        UI(Sub()
               ' The detail view has to be the grid's focused view, or the delete button would not
               ' act on the rate.
               f.CurrenciesGridControl1.FocusedView = f.GridView7
               f.GridView7.FocusedRowHandle = Row(f.GridView7, "Quote", 1.25)
           End Sub)
        ' No message box is answered here; the poll waits until the deletion reaches the table.
        Press(f.RepositoryItemButtonEdit5)
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM CurHist WHERE CurID=" & cur)) = 0, "rate deleted")
        ' The base currency is CurID 0; its old name is kept so it can be restored.
        Dim base = CStr(Sql("SELECT Currency FROM Currencies WHERE CurID=0"))
        UI(Sub()
               ' The rename is saved when focus leaves TextEdit35, here by moving focus to the
               ' grid.
               f.TextEdit35.Text = "EUX"
               f.TextEdit35.Focus()
               f.GridView6.GridControl.Focus()
           End Sub)
        WaitFor(Function() CStr(Sql("SELECT Currency FROM Currencies WHERE CurID=0")) = "EUX", "base currency")
        UI(Sub()
               ' Focusing before setting the old name means leaving the editor on OK saves it
               ' back, as the final assertion checks.
               f.TextEdit35.Focus()
               f.TextEdit35.Text = base
           End Sub)
        Ok(f)
        Assert.Equal(base, CStr(Sql("SELECT Currency FROM Currencies WHERE CurID=0")))
    End Sub

    ' A second rate of a currency on the same day is refused by the unique index (2601).
    <Fact>
    Public Sub Second_rate_on_the_same_day_is_refused()
        Dim f = Open()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3)
        ' The count below takes USD to be CurID 1.
        UI(Sub() f.GridView6.FocusedRowHandle = Row(f.GridView6, "Currency", "USD"))
        ' Both rates fall on 1990-01-02; the second insert is refused, so one row remains.
        For Each r In {0.5, 0.7}
            UI(Sub()
                   f.GridView7.AddNewRow()
                   f.GridView7.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "QuoteDate", #1990-01-02 10:00:00#)
                   f.GridView7.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "Quote", r)
                   f.GridView7.UpdateCurrentRow()
               End Sub)
        Next
        Ok(f)
        ' The refused rate is still stored at midnight, as in the previous test.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM CurHist WHERE CurID=1 AND QuoteDate='19900102 00:00:00'")))
        Assert.Contains(QC3x.Module1.q(435), File.ReadAllText(Data & "QC.log"))
        ' Removes the stored rate so a second run can insert it again.
        Sql("DELETE FROM CurHist WHERE CurID=1 AND QuoteDate='19900102 00:00:00'")
    End Sub

    ' A category added, renamed and deleted in its grid.
    <Fact>
    Public Sub Category_is_added_renamed_and_deleted()
        Dim f = Open()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage19)
        UI(Sub()
               f.GridView3.AddNewRow()
               f.GridView3.SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "CategoryRegion", "Region A8")
               f.GridView3.UpdateCurrentRow()
           End Sub)
        ' The new region's CatID is read back from the table, because the grid got it only from
        ' the insert.
        Dim id = CInt(Sql("SELECT CatID FROM CategoryRegion WHERE CategoryRegion='Region A8'"))
        UI(Sub()
               f.GridView3.FocusedRowHandle = Row(f.GridView3, "CatID", id)
               ' The rename goes through the focused row and UpdateCurrentRow, which writes it to
               ' the table at once.
               f.GridView3.SetRowCellValue(f.GridView3.FocusedRowHandle, "CategoryRegion", "Region A8b")
               f.GridView3.UpdateCurrentRow()
           End Sub)
        Assert.Equal("Region A8b", CStr(Sql("SELECT CategoryRegion FROM CategoryRegion WHERE CatID=" & id)))
        ' Press posts the click, so Answer can confirm the box that opens; the poll then waits for
        ' the row to go.
        Press(f.RepositoryItemButtonEdit1)
        Answer("OK")
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM CategoryRegion WHERE CatID=" & id)) = 0, "category deleted")
        Ok(f)
    End Sub

    ' A category still used by a security is not deleted (foreign key): message q(304), row kept.
    <Fact>
    Public Sub Category_in_use_is_not_deleted()
        Dim item = NewItem("Item A8")
        Sql("INSERT CategoryCustom (CategoryCustom) VALUES ('Custom A8')")
        Dim id = CInt(Sql("SELECT CatID FROM CategoryCustom WHERE CategoryCustom='Custom A8'"))
        ' Tying the security to the new custom category is what makes the database refuse the
        ' deletion.
        Sql("UPDATE Items SET CategoryCustomID=" & id & " WHERE ID=" & item)
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage19
               f.GridView5.FocusedRowHandle = Row(f.GridView5, "CatID", id)
           End Sub)
        ' Two boxes follow the click in this order: the confirmation, then the error message.
        Press(f.RepositoryItemButtonEdit4)
        Answer("OK")
        Answer("OK")
        ' The refusal is logged with the ERR - prefix in front of the message text.
        Assert.Contains("ERR - " & QC3x.Module1.q(304), File.ReadAllText(Data & "QC.log"))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM CategoryCustom WHERE CatID=" & id)))
        ' After the refused delete the grid is filled again, and the poll waits until the category
        ' row is back in it.
        WaitFor(Function() Row(f.GridView5, "CatID", id) >= 0, "categories refilled")
        Ok(f)
    End Sub

    ' The export template of the focused security is previewed, with a placeholder from the list.
    <Fact>
    Public Sub Export_template_is_previewed_for_the_focused_security()
        Dim item = NewItem("Item A9")
        Quote(item, Now.AddDays(-1))
        ShowAll()
        ' The main grid row with that Id is focused, because the preview shows the focused
        ' security.
        UI(Sub() Start().GridView1.FocusedRowHandle = Row(Start().GridView1, "Id", item))
        ' BarButtonItem24 opens the window on the export tab, XtraTabPage4, as the next assertion
        ' checks.
        Dim f = Open(UI(Function() Start().BarButtonItem24))
        Assert.Same(UI(Function() f.XtraTabPage4), UI(Function() f.XtraTabControl1.SelectedTabPage))
        UI(Sub()
               f.XtraTabControl2.SelectedTabPageIndex = 1
               f.TextEdit6.Text = ""
               ' Choosing entries of ComboBoxEdit4 appends their placeholder text to the emptied
               ' template: picking 0 then 2 gives DT(f, 0) & DT(f, 2).
               f.ComboBoxEdit4.SelectedIndex = 0
               f.ComboBoxEdit4.SelectedIndex = 2
           End Sub)
        Assert.Equal(DT(f, 0) & DT(f, 2), UI(Function() f.TextEdit6.Text))
        ' The preview of that template for the focused security reads "Item A910": its name "Item
        ' A9" followed by its quote of 10.
        Assert.Equal("Item A910", UI(Function() f.RichTextBox1.Text))
        Ok(f)
        ' OK stores the built template in Config.exportformat_custom1.
        Assert.Equal(DT(f, 0) & DT(f, 2), Config.exportformat_custom1)
    End Sub

    Private Function DT(f As QC3x.Configform, i As Integer) As String
        ' Reads the first column of row i of DT1 on the UI thread, the text the test expects a
        ' pick of entry i to append.
        Return UI(Function() CStr(DT1.Rows(i)(0)))
    End Function

    ' "export now", clicked right after its file was chosen, writes the focused portfolio's
    ' securities in the active template to that file.
    <Fact>
    Public Sub Export_now_writes_the_template_file()
        Quote(NewItem("Item A9x"), Now.AddDays(-1))
        ShowAll()
        Dim target = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".txt")
        Dim f = Open(UI(Function() Start().BarButtonItem24))
        UI(Sub()
               ' The template is saved with OK first, so the export run after reopening uses it.
               f.RadioGroup1.SelectedIndex = 2
               f.TextEdit9.Text = "[&Name]|[&WKN]"
           End Sub)
        Ok(f)
        f = Open(UI(Function() Start().BarButtonItem24))
        ' A real mouse click opens the file dialog from the ButtonEdit15 button, and FileDialog
        ' fills in and confirms the target.
        MouseClick(UI(Function() f.ButtonEdit15.Controls.OfType(Of Button).First()))
        FileDialog(target)
        ' Clicked right after the dialog closed, as the test's heading describes; the poll then
        ' waits for the file to appear.
        MouseClick(f.SimpleButton8)
        WaitFor(Function() File.Exists(target), "export written")
        Ok(f)
        ' "[&Name]|[&WKN]" becomes "Item A9x|W", the WKN being the fixed 'W' from NewItem.
        Assert.Contains("Item A9x|W", File.ReadAllText(target))
    End Sub

    ' The import template is checked against the sample line of its file.
    <Fact>
    Public Sub Import_template_is_checked_against_the_sample_line()
        Dim target = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".csv")
        ' The sample file has a header line, then one data line.
        File.WriteAllText(target, "Date;Close" & vbLf & "05/04/2020;101.5" & vbLf)
        ' BarButtonItem23 opens the window on the import tab, XtraTabPage9.
        Dim f = Open(UI(Function() Start().BarButtonItem23))
        Assert.Same(UI(Function() f.XtraTabPage9), UI(Function() f.XtraTabControl1.SelectedTabPage))
        UI(Sub()
               f.RadioGroup3.SelectedIndex = 1
               f.ButtonEdit17.Text = target
               f.TextEdit26.Text = "[&Date];[&Quote]"
           End Sub)
        ' Checked against the header line, the template fails at [&Date], whose text there is
        ' "Date".
        Assert.Equal(QC3x.Module1.q(258) & " - [&Date]: Date", UI(Function() f.Label66.Text))
        ' The text goes into the spin editor's inner control with no Enter, so the value counts
        ' only once Leave moves focus away.
        UI(Sub() f.SpinEdit4.Controls(0).Text = "1") ' typed, no Enter
        Leave(f, f.SpinEdit4, f.TextEdit26)
        ' With the sample line set to 1, the check runs against "05/04/2020;101.5" and the label
        ' shows a different message.
        Assert.Equal(QC3x.Module1.q(261), UI(Function() f.Label66.Text))
        ' Fields separated by spaces: each space is stepped over.
        File.WriteAllText(target, "Date Close Volume" & vbLf & "05/04/2020 101 300" & vbLf)
        ' Three space-separated fields, "05/04/2020 101 300", still pass with a template that has
        ' one space between placeholders.
        UI(Sub() f.TextEdit26.Text = "[&Date] [&Quote] [&Volume]")
        Assert.Equal(QC3x.Module1.q(261), UI(Function() f.Label66.Text))
        ' The template is put back, so Config.importformat1 after OK is the one with the
        ' semicolon.
        UI(Sub() f.TextEdit26.Text = "[&Date];[&Quote]")
        Ok(f)
        Assert.Equal("[&Date];[&Quote]", Config.importformat1)
        Assert.Equal(target, Config.importfile2)
    End Sub

    ' Automatic updates switched on start the main window's timer.
    <Fact>
    Public Sub Automatic_update_starts_the_timer()
        Dim f = Open()
        UI(Sub()
               f.CheckEdit22.Checked = True
               ' 240 is saved as autoupdatetime=240 on OK.
               f.SpinEdit9.Value = 240
           End Sub)
        Ok(f)
        Assert.True(Config.AutoUpdate)
        ' Switching automatic updates on enables the main window's Timer2, and switching them off
        ' below disables it again.
        Assert.True(UI(Function() Start().Timer2.Enabled))
        Assert.Contains("autoupdatetime=240", File.ReadAllText(file_Ini))
        f = Open()
        UI(Sub() f.CheckEdit22.Checked = False)
        Ok(f)
        Assert.False(UI(Function() Start().Timer2.Enabled))
    End Sub

    ' Text colours switched on give the main grid its format rules.
    <Fact>
    Public Sub Grid_colours_rebuild_the_format_rules()
        Dim f = Open()
        UI(Sub()
               f.CheckEdit31.Checked = True
               ' FGcolor_plus is compared by ARGB value because the stored Color can differ from
               ' Color.Blue as an object.
               f.ColorEdit11.EditValue = System.Drawing.Color.Blue
           End Sub)
        Ok(f)
        Assert.Equal(System.Drawing.Color.Blue.ToArgb, Config.FGcolor_plus.ToArgb)
        ' Switched on, the colours add format rules to the main grid; switched off, none are left.
        Assert.True(UI(Function() Start().GridView1.FormatRules.Count) > 0)
        f = Open()
        UI(Sub() f.CheckEdit31.Checked = False)
        Ok(f)
        Assert.Equal(0, UI(Function() Start().GridView1.FormatRules.Count))
    End Sub

    ' Moving-average days must be a whole number above 2; a valid one is saved.
    <Fact>
    Public Sub Moving_average_days_must_be_above_two()
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage22
               f.TextEdit37.Text = "2"
           End Sub)
        ' "2" is refused, so focus stays in TextEdit37; "21" is accepted and ends up in
        ' Config.Chart_MA38_Days.
        Assert.False(Leave(f, f.TextEdit37, f.TextEdit38))
        UI(Sub() f.TextEdit37.Text = "21")
        Assert.True(Leave(f, f.TextEdit37, f.TextEdit38))
        Ok(f)
        Assert.Equal(21, Config.Chart_MA38_Days)
    End Sub

    ' "default feeds" puts the default news feeds back into the editors.
    <Fact>
    Public Sub Default_feeds_are_restored()
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage20
               f.TextEdit29.Text = "https://feeds.example/a14"
               ' The button fills the editor with Config.Ticker_url(0); the typed URL never
               ' reached Config, which the next assertion shows.
               f.SimpleButton5.PerformClick()
           End Sub)
        Assert.Equal(Config.Ticker_url(0), UI(Function() f.TextEdit29.Text))
        Assert.NotEqual("https://feeds.example/a14", Config.Ticker_url(0))
        Ok(f)
    End Sub

    ' A skin chosen in the list is applied at once and saved on OK.
    <Fact>
    Public Sub Skin_is_applied_and_saved()
        Dim old = UI(Function() Start().DefaultLookAndFeel1.LookAndFeel.SkinName)
        Dim f = Open()
        UI(Sub() f.ComboBoxEdit21.EditValue = "Black")
        ' Choosing a skin applies it to the main window before OK; OK only writes skin= to the
        ' file.
        Assert.Equal("Black", UI(Function() Start().DefaultLookAndFeel1.LookAndFeel.SkinName))
        Ok(f)
        Assert.Contains("skin=Black", File.ReadAllText(file_Ini))
        ' The old skin name is put back in memory, while the file keeps skin=Black.
        UI(Sub() Start().DefaultLookAndFeel1.LookAndFeel.SkinName = old)
    End Sub

    ' Decimals of the list and the bank address are saved and applied.
    <Fact>
    Public Sub Display_options_are_applied()
        Dim f = Open()
        UI(Sub()
               f.SpinEdit14.Value = 3
               f.TextEdit34.Text = "https://bank.example/a16"
           End Sub)
        Ok(f)
        Assert.Equal("https://bank.example/a16", Config.Bank)
        ' Three decimals give the quote column the format "0.000"; Trim drops any padding around
        ' it.
        Assert.Equal("0.000", UI(Function() Start().colQuote.DisplayFormat.FormatString.Trim()))
        f = Open()
        ' Set back to 2 so later tests see the usual decimals.
        UI(Sub() f.SpinEdit14.Value = 2)
        Ok(f)
    End Sub

    ' Backup folder and frequency are saved.
    <Fact>
    Public Sub Backup_settings_are_saved()
        Dim f = Open()
        UI(Sub()
               f.ButtonEdit13.Text = Path.GetTempPath()
               f.RadioGroup5.EditValue = 2
           End Sub)
        Ok(f)
        Assert.Equal(2, CInt(Config.Backup_Frequency))
        ' The backup folder is written as given, right after backup_directory=.
        Assert.Contains("backup_directory=" & Path.GetTempPath(), File.ReadAllText(file_Ini))
        f = Open()
        ' The frequency is reset to 0 and saved again, so later tests do not start with backups
        ' switched on.
        UI(Sub() f.RadioGroup5.EditValue = 0)
        Ok(f)
    End Sub

    ' The Min/Max reference date is written to DBstatus.
    <Fact>
    Public Sub Min_max_date_is_written_to_the_database()
        ' The old date is kept so it can be written back at the end.
        Dim old As Date = Sql("SELECT MinMax FROM DBstatus")
        Dim f = Open()
        UI(Sub() f.DateEdit2.EditValue = #2015-06-30#)
        Ok(f)
        Assert.Equal(#2015-06-30#, CDate(Sql("SELECT MinMax FROM DBstatus")))
        f = Open()
        ' Reopening shows the stored date, so the window reads it from DBstatus.
        Assert.Equal(#2015-06-30#, UI(Function() CDate(f.DateEdit2.EditValue)))
        UI(Sub() f.DateEdit2.EditValue = old)
        Ok(f)
    End Sub

    ' Quotes dated after today are deleted; cancelled, nothing is.
    <Fact>
    Public Sub Future_quotes_are_deleted()
        Dim item = NewItem("Item A19")
        Quote(item, Now.AddDays(-1))
        ' One quote yesterday, one in three days; only the second one lies after today.
        Quote(item, Now.AddDays(3))
        Dim f = Open()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage21)
        ' Post, because the button opens a modal box; Cancel must leave both quotes in place.
        Post(Sub() f.SimpleButton6.PerformClick())
        Answer("Cancel")
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & item)))
        ' The second click is a real mouse click, made right after the box closed; OK then removes
        ' only the quote dated after today.
        MouseClick(f.SimpleButton6) ' right after the box closed
        Answer("OK")
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & item)) = 1, "future quote deleted")
        Assert.True(CDate(Sql("SELECT QuoteDate FROM Hist WHERE ID=" & item)) < Now)
        ' This test closes the window with a mouse click, then waits the way Ok does.
        MouseClick(f.SimpleButton1)
        WaitFor(Function() Not f.Visible, "settings closed")
    End Sub

    ' Quotes in a date range, its first midnight included, are deleted (all portfolios).
    <Fact>
    Public Sub Quotes_in_a_date_range_are_deleted()
        Dim item = NewItem("Item A20")
        ' Quotes at midnight on the 1st, at noon on the 2nd and at noon on the 5th; the range from
        ' the 1st to the 3rd removes the first two, and only the one on the 5th remains.
        Quote(item, #1991-03-01#)
        Quote(item, #1991-03-02 12:00:00#)
        Quote(item, #1991-03-05 12:00:00#)
        ' Tab 0, the tab of all portfolios, is selected before opening, since the deletion is said
        ' to cover all portfolios.
        UI(Sub() Start().XtraTabControl1.SelectedTabPageIndex = 0)
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage21
               f.DateEdit5.EditValue = #1991-03-01#
               f.DateEdit6.EditValue = #1991-03-03#
           End Sub)
        Post(Sub() f.SimpleButton10.PerformClick())
        Answer("OK")
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & item)) = 1, "quote in range deleted")
        Assert.Equal(#1991-03-05 12:00:00#, CDate(Sql("SELECT QuoteDate FROM Hist WHERE ID=" & item)))
        Ok(f)
    End Sub

    ' Historical quotes of the portfolio's securities are loaded (Yahoo's CSV through the web stand-in).
    <Fact>
    Public Sub Historical_quotes_are_loaded_for_the_portfolio()
        Dim item = NewItem("Item A21", "A21.DE")
        ' Serve answers this URL with a single CSV row dated 2021-06-01 whose Close is 11.5.
        Serve("https://query1.finance.yahoo.com/v7/finance/download/A21.DE", "Date,Open,High,Low,Close,Adj Close,Volume" & vbLf & "2021-06-01,10,12,9,11.5,11.5,700" & vbLf)
        ' The last tab is the newest portfolio, since NewItem gives it the highest Pos; the quotes
        ' are loaded for the portfolio on that tab.
        UI(Sub() Start().XtraTabControl1.SelectedTabPage = Start().XtraTabControl1.TabPages(Start().XtraTabControl1.TabPages.Count - 1))
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage2
               f.CheckEdit32.Checked = False
               ' The date range from 2021-05-01 to 2021-07-01 contains the one served row.
               f.DateEdit3.EditValue = #2021-05-01#
               f.DateEdit4.EditValue = #2021-07-01#
               f.SimpleButton9.PerformClick()
           End Sub)
        Ok(f)
        UI(Sub() Start().XtraTabControl1.SelectedTabPageIndex = 0)
        ' The loaded quote is stored at 23:01:00 on its day, and only a query with that exact time
        ' finds it.
        Assert.Equal(11.5, CDbl(Sql("SELECT Quote FROM Hist WHERE ID=" & item & " AND QuoteDate='20210601 23:01:00'")))
    End Sub

    ' "optimise database" rebuilds the indexes.
    <Fact>
    Public Sub Indexes_are_rebuilt()
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage21
               f.SimpleButton7.PerformClick()
           End Sub)
        Ok(f)
        Dim log = File.ReadAllText(Data & "QC.log")
        ' Only the log written after the last occurrence of q(423) is searched, so lines from
        ' earlier runs in the same file do not count.
        Assert.Contains(QC3x.Module1.q(425), log.Substring(log.LastIndexOf(QC3x.Module1.q(423))))
        Assert.DoesNotContain("EXC", log.Substring(log.LastIndexOf(QC3x.Module1.q(423))))
    End Sub

    ' "restore panel layout" brings a closed panel back.
    <Fact>
    Public Sub Default_panel_layout_is_restored()
        ' The panel is hidden first, so a Visible state after OK can only come from the restore
        ' button.
        UI(Sub() Start().DockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden)
        Dim f = Open()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage21
               f.SimpleButton14.PerformClick()
           End Sub)
        Ok(f)
        Assert.Equal(DevExpress.XtraBars.Docking.DockVisibility.Visible, UI(Function() Start().DockPanel1.Visibility))
    End Sub

    ' All benchmark assignments are deleted after the confirmation.
    <Fact>
    Public Sub Benchmarks_are_deleted()
        Dim a = NewItem("Item A25"), b = NewItem("Item A25b")
        ' The benchmark pair uses two new securities, so the row has items to refer to.
        Sql("INSERT Benchmarks (ID, BM) VALUES (" & a & ", " & b & ")")
        Dim f = Open()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage21)
        Post(Sub() f.SimpleButton3.PerformClick())
        Answer("OK")
        ' After the confirmation the whole Benchmarks table has to be empty, including rows that
        ' other tests left behind.
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Benchmarks")) = 0, "benchmarks deleted")
        Ok(f)
    End Sub
End Class
