Imports DevExpress.XtraCharts
Imports QC3x.Module1

<Collection("QC"), Tidy>
Public Class ChartItemTests
    Private Shared DepotMade As Boolean

    ' A security in this class's portfolio through "add security", with one daily quote for each of
    ' the last days (10, 11, 12, ... at 17:30); returns its ID.
    Private Function NewItem(name As String, Optional days As Integer = 40) As Integer
        If Not DepotMade Then
            NewDepot("Chart/Item tests")
            DepotMade = True
        End If
        UI(Sub() Start().XtraTabControl1.SelectedTabPageIndex = Enumerable.Range(0, Start().XtraTabControl1.TabPages.Count).First(Function(i) Start().XtraTabControl1.TabPages(i).Text = "Chart/Item tests"))
        Dim id = AddItem(name)
        For i = days To 1 Step -1
            Sql("INSERT INTO Hist (ID, QuoteDate, Quote, Volume) VALUES (" & id & ",'" & Today.AddDays(-i).ToString("yyyyMMdd") & " 17:30:00'," & (10 + i Mod 7) & ",1000)")
        Next
        Focus(name)
        Return id
    End Function

    Private Sub Focus(name As String)
        UI(Sub()
               Dim v = Start().GridView1
               v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).Select(Function(i) v.GetVisibleRowHandle(i)).First(Function(h) CStr(v.GetRowCellValue(h, "Item")) = name)
           End Sub)
    End Sub

    ' The chart window of the focused security through the main window's Chart item, drawn over
    ' one year, line chart, automatic time frame, no benchmark.
    Private Function OpenChart() As QC3x.Chart
        UI(Sub()
               Config.Chart_Range = 6 : Config.Chart_Type = 0 : Config.Chart_Timeframe = 0 : Config.Chart_BenchmarkType = 0
           End Sub)
        Click(UI(Function() Start().BarButtonItem42))
        Dim f = WaitForm(Of QC3x.Chart)()
        WaitFor(Function() f.Dataset11.ChartHist.Rows.Count > 0, "chart drawn")
        Return f
    End Function

    Private Sub CloseForm(f As Form)
        UI(Sub() f.Close())
        WaitFor(Function() Not f.Visible, "window closed")
    End Sub

    ' The toolbar or menu entry of a bar item in a window; the menus on its way are opened (they fill when they open).
    Private Function Entry(f As Form, item As DevExpress.XtraBars.BarItem) As ToolStripItem
        Return Find(Descendants(f).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)), item)
    End Function

    Private Function Find(items As IEnumerable(Of ToolStripItem), item As DevExpress.XtraBars.BarItem) As ToolStripItem
        For Each i In items.ToList()
            Dim l = TryCast(i.Tag, DevExpress.XtraBars.BarItemLink)
            If l IsNot Nothing AndAlso l.Item Is item Then Return i
            Dim d = TryCast(i, ToolStripDropDownItem)
            If d Is Nothing Then Continue For
            d.ShowDropDown()
            Dim r = Find(d.DropDownItems.Cast(Of ToolStripItem), item)
            If r IsNot Nothing Then Return r
            d.HideDropDown()
        Next
        Return Nothing
    End Function

    Private Sub HideMenus(f As Form)
        For Each d In Descendants(f).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.OfType(Of ToolStripDropDownItem))
            d.HideDropDown()
        Next
    End Sub

    ' Clicks a bar item of a window through its toolbar or menu entry, as a user does.
    Private Sub ClickIn(f As Form, item As DevExpress.XtraBars.BarItem)
        Post(Sub()
                 Entry(f, item).PerformClick()
                 HideMenus(f)
             End Sub)
    End Sub

    ' Clicks a bar item of a window with the real mouse in its bar's overflow drop-down, where the
    ' window's default size leaves it.
    Private Sub OverflowClick(f As Form, item As DevExpress.XtraBars.BarItem)
        Dim s = UI(Function() Entry(f, item).Owner)
        Assert.Equal(ToolStripItemPlacement.Overflow, UI(Function() Entry(f, item).Placement))
        MouseClick(s, UI(Function() New Drawing.Point(s.OverflowButton.Bounds.X + 5, s.OverflowButton.Bounds.Y + 5)))
        WaitFor(Function() s.OverflowButton.DropDown.Visible, "overflow drop-down")
        Dim v = UI(Function() s.OverflowButton.DropDown.Items.Cast(Of ToolStripItem).First(Function(i) TypeOf i.Tag Is DevExpress.XtraBars.BarItemLink AndAlso CType(i.Tag, DevExpress.XtraBars.BarItemLink).Item Is item))
        MouseClick(s.OverflowButton.DropDown, UI(Function() New Drawing.Point(v.Bounds.X + v.Width \ 2, v.Bounds.Y + v.Height \ 2)))
    End Sub

    ' The editor a bar edit item shows in a window's toolbar or menu (the menu is left open).
    Private Function BarEditor(f As Form, item As DevExpress.XtraBars.BarEditItem) As DevExpress.XtraEditors.BaseEdit
        Return UI(Function() Descendants(CType(Entry(f, item), ToolStripControlHost).Control).OfType(Of DevExpress.XtraEditors.BaseEdit).First())
    End Function

    Private Function Diagram(f As QC3x.Chart) As XYDiagram
        Return CType(f.ChartControl1.Diagram, XYDiagram)
    End Function

    ' The Chart item opens the chart of the focused security and draws its quotes.
    <Fact>
    Public Sub Chart_item_opens_and_draws_the_focused_security()
        NewItem("C1 item")
        Dim f = OpenChart()
        Assert.Equal(40, UI(Function() f.Dataset11.ChartHist.Rows.Count))
        Assert.Contains("C1 item", UI(Function() f.ChartControl1.Titles(0).Text))
        Assert.Equal(6, UI(Function() Config.Chart_Range))
        CloseForm(f)
    End Sub

    ' The main window's chart panel is drawn by the chart engine for the focused security.
    <Fact>
    Public Sub Main_window_panel_chart_draws_the_focused_security()
        NewItem("C2 item", 10)
        UI(Sub() Start().Drawchartnow())
        WaitFor(Function() Start().ChartControl2.Titles.Count > 0 AndAlso Start().ChartControl2.Titles(0).Text.Contains("C2 item"), "panel chart title")
        Assert.True(UI(Function() Start().Dataset11.ChartHist.Rows.Count) >= 1)
    End Sub

    ' A preset range redraws from that start and is saved; its combo shows at the window's default size.
    <Fact>
    Public Sub Time_range_preset_is_drawn_and_saved()
        NewItem("C3 item", 120)
        Dim f = OpenChart()
        Assert.Equal(ToolStripItemPlacement.Main, UI(Function() Entry(f, f.BarEditItem3).Placement))
        Dim ed = BarEditor(f, f.BarEditItem3)
        UI(Sub() ed.EditValue = q(367))
        WaitFor(Function() Config.Chart_Range = 4, "range 3 months")
        Assert.Equal(Today.AddMonths(-3), UI(Function() CDate(f.BarEditItem1.EditValue).Date))
        Assert.Contains("chart_range=4", File.ReadAllText(Data & "QC.ini"))
        ' A start typed into From (keys, then Return) redraws from it; the box shows the date whole.
        Dim box = UI(Function() Descendants(BarEditor(f, f.BarEditItem1)).OfType(Of TextBox).First())
        Assert.True(UI(Function() TextRenderer.MeasureText(box.Text, box.Font).Width <= box.ClientSize.Width), "date cut off")
        MouseClick(box)
        Xdotool("key ctrl+a")
        Xdotool("type " & Today.AddMonths(-2).ToString("d"))
        Xdotool("key Return")
        WaitFor(Function() Config.Chart_Range = 0 AndAlso Config.Chart_Start = Today.AddMonths(-2), "typed start")
        CloseForm(f)
    End Sub

    ' Choosing candlesticks (in the toolbar's overflow at the window's default size) draws the
    ' price as a candlestick series of low/high/open/close.
    <Fact>
    Public Sub Candlestick_chart_type_is_drawn_and_saved()
        NewItem("C4 item")
        Dim f = OpenChart()
        OverflowClick(f, f.BarCheckItem4)
        WaitFor(Function() TypeOf f.ChartControl1.Series(0).View Is CandleStickSeriesView, "candlestick view")
        Assert.Equal(1, UI(Function() Config.Chart_Type))
        Assert.Contains("chart_type=1", File.ReadAllText(Data & "QC.ini"))
        CloseForm(f)
    End Sub

    ' The weekly time frame (in the toolbar's overflow) aggregates the year by weeks.
    <Fact>
    Public Sub Weekly_time_frame_aggregates_by_week()
        NewItem("C5 item")
        Dim f = OpenChart()
        OverflowClick(f, f.BarCheckItem10)
        WaitFor(Function() Diagram(f).AxisX.DateTimeScaleOptions.MeasureUnit = DateTimeMeasureUnit.Week AndAlso Config.Chart_Timeframe = 3, "weekly")
        Assert.Contains("chart_timeframe=3", File.ReadAllText(Data & "QC.ini"))
        CloseForm(f)
    End Sub

    ' Switching the volume on shows the volume pane and saves the switch; switching it off hides it.
    <Fact>
    Public Sub Volume_switch_shows_the_volume_pane()
        NewItem("C6 item")
        Dim f = OpenChart()
        Dim was = UI(Function() Config.Chart_Volume)
        Dim pane = Function() CType(Diagram(f).Panes.GetPaneByName("Volume"), XYDiagramPane).Visibility = ChartElementVisibility.Visible
        ClickIn(f, f.BarToggleSwitchItem14)
        WaitFor(Function() Config.Chart_Volume <> was AndAlso pane() <> was, "volume toggled")
        ClickIn(f, f.BarToggleSwitchItem14)
        WaitFor(Function() Config.Chart_Volume = was AndAlso pane() = was, "volume back")
        CloseForm(f)
    End Sub

    ' "trading days only" is saved and leaves out weekends: Friday to Monday is as wide as Thursday to Friday.
    <Fact>
    Public Sub Trading_days_only_is_saved_and_applied()
        NewItem("C7 item")
        UI(Sub() Config.Chart_Workdaysonly = False)
        Dim f = OpenChart()
        ClickIn(f, f.BarToggleSwitchItem17)
        WaitFor(Function() Config.Chart_Workdaysonly, "trading days on")
        Assert.Contains("chart_workdaysonly=True", File.ReadAllText(Data & "QC.ini"))
        Dim fri = Today.AddDays(-7 - (Today.DayOfWeek + 2) Mod 7)
        Dim x = Function(d As Date) Diagram(f).DiagramToPoint(d, 10).Point.X
        WaitFor(Function() x(fri) > x(fri.AddDays(-1)) AndAlso Math.Abs(x(fri.AddDays(3)) - 2 * x(fri) + x(fri.AddDays(-1))) <= 1, "weekend left out")
        ClickIn(f, f.BarToggleSwitchItem17)
        WaitFor(Function() Not Config.Chart_Workdaysonly, "trading days off")
        CloseForm(f)
    End Sub

    ' A security picked in the benchmark popup is stored for this security and drawn in percent.
    <Fact>
    Public Sub Picked_benchmark_is_stored_and_drawn_in_percent()
        Dim bm = NewItem("C8 benchmark")
        Dim id = NewItem("C8 item")
        Dim f = OpenChart()
        ClickIn(f, f.BarCheckItem14)
        WaitFor(Function() f.BarEditItem4.Enabled, "picker enabled")
        Dim ed = CType(BarEditor(f, f.BarEditItem4), DevExpress.XtraEditors.PopupContainerEdit)
        UI(Sub()
               ed.ShowPopup()
               Dim v = CType(f.SimpleButton2.Parent.Controls.OfType(Of DevExpress.XtraGrid.GridControl)().First().MainView, DevExpress.XtraGrid.Views.Grid.GridView)
               v.SelectRow(Enumerable.Range(0, v.DataRowCount).First(Function(h) CInt(v.GetRowCellValue(h, "ID")) = bm))
               f.SimpleButton2.PerformClick()
               HideMenus(f)
           End Sub)
        WaitFor(Function() Sql("SELECT COUNT(*) FROM Benchmarks WHERE ID=" & id & " AND BM=" & bm) = 1, "benchmark stored")
        WaitFor(Function() f.Dataset11.Tables.Contains("x0") AndAlso f.Dataset11.Tables("x0").Rows.Count > 0, "benchmark drawn")
        Assert.Equal(100.0, UI(Function() CDbl(f.Dataset11.Tables("x0").Rows(0)("Quote"))), 6)
        Assert.Equal(100.0, UI(Function() CDbl(f.Dataset11.ChartHist.Rows(0)("Quote"))), 6)
        ClickIn(f, f.BarCheckItem12)
        WaitFor(Function() Config.Chart_BenchmarkType = 0, "no benchmark")
        CloseForm(f)
    End Sub

    ' A horizontal line is drawn where the chart is clicked; clearing removes the drawings.
    <Fact>
    Public Sub Horizontal_line_is_drawn_and_cleared()
        NewItem("C9 item")
        Dim f = OpenChart()
        Dim mouse = Sub(name As String) UI(Sub() GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ChartControl1, {New MouseEventArgs(MouseButtons.Left, 1, f.ChartControl1.Width \ 2, f.ChartControl1.Height \ 2, 0)}))
        Dim lines = Function() Diagram(f).AxisY.ConstantLines.Cast(Of ConstantLine).Count(Function(l) l.Name.StartsWith(q(547)))
        UI(Sub()
               f.ChartControl1.Refresh()
               f.SimpleButton5.PerformClick()
           End Sub)
        mouse("OnMouseDown")
        mouse("OnMouseUp")
        Assert.Equal(1, UI(lines))
        UI(Sub() f.SimpleButton8.PerformClick())
        Assert.Equal(0, UI(lines))
        CloseForm(f)
    End Sub

    ' "export as image" writes QC_Chart.png into the documents folder (the shell open then fails here).
    <Fact>
    Public Sub Export_as_image_writes_the_png()
        NewItem("C10 item")
        Dim png = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/QC_Chart.png"
        File.Delete(png)
        Dim f = OpenChart()
        ClickIn(f, f.BarButtonItem22)
        WaitFor(Function() File.Exists(png), "QC_Chart.png")
        CloseForm(f)
        Assert.Equal(&H89, File.ReadAllBytes(png)(0))
    End Sub

    ' The window opens at the saved size, saves a new size and closes on Escape.
    <Fact>
    Public Sub Chart_window_keeps_its_size_and_closes_on_escape()
        NewItem("C11 item")
        UI(Sub() Config.Chart_Width = 850)
        Dim f = OpenChart()
        Assert.Equal(850, UI(Function() f.Width))
        UI(Sub()
               f.Width = 870
               GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
               GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Escape)})
           End Sub)
        WaitFor(Function() Not f.Visible, "closed")
        Assert.Contains("chart_width=870", File.ReadAllText(Data & "QC.ini"))
        Assert.False(UI(Function() ChartInitialized))
    End Sub

    ' The item window of the focused security through "edit security".
    Private Function OpenItem() As QC3x.Item
        Click(UI(Function() Start().BarButtonItem14))
        Return WaitForm(Of QC3x.Item)()
    End Function

    Private Sub CloseItem(f As QC3x.Item)
        UI(Sub() f.SimpleButton1.PerformClick())
        WaitFor(Function() Not f.Visible, "item window closed")
    End Sub

    Private Function Export() As String
        Return File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/QC_Export.txt")
    End Function

    ' Fields typed into the item window, one after the other, reach the Items row.
    <Fact>
    Public Sub Item_master_data_is_saved()
        Dim id = NewItem("I1 item", 1)
        Dim f = OpenItem()
        UI(Sub()
               f.WKNTextBox.Focus() : f.WKNTextBox.Text = "I1WKN"
               f.SkipCheckEdit.Focus() : f.SkipCheckEdit.Checked = True
               f.TextEdit4.Focus() : f.TextEdit4.Text = "2.5"
           End Sub)
        CloseItem(f)
        Assert.Equal("I1WKN", Sql("SELECT WKN FROM Items WHERE ID=" & id))
        Assert.True(CBool(Sql("SELECT Skip FROM Items WHERE ID=" & id)))
        Assert.Equal(2.5, CDbl(Sql("SELECT QuoteFactor FROM Items WHERE ID=" & id)))
    End Sub

    ' The server form opened from the item window saves an edited server; the item keeps the
    ' server chosen and names it with its ZID.
    <Fact>
    Public Sub Server_form_edits_and_item_takes_the_chosen_server()
        Dim id = NewItem("I2 item", 1)
        Sql("INSERT INTO Servers (ZID, Name, URL) VALUES (5, 'I2 server', 'https://i2.example/[&isin]')")
        Dim sid = CInt(Sql("SELECT ServerID FROM Servers WHERE Name='I2 server'"))
        Dim f = OpenItem()
        Post(Sub() f.SimpleButton17.PerformClick())
        Dim s = WaitForm(Of QC3x.Server)()
        UI(Sub()
               s.GridView1.SetRowCellValue(Enumerable.Range(0, s.GridView1.DataRowCount).First(Function(h) CInt(s.GridView1.GetRowCellValue(h, "ServerID")) = sid), "Name", "I2 server B")
               s.SimpleButton1.PerformClick()
           End Sub)
        Assert.Equal("I2 server B", Sql("SELECT Name FROM Servers WHERE ServerID=" & sid))
        UI(Sub()
               f.ServerIDLookUpEdit.Focus()
               f.ServerIDLookUpEdit.EditValue = sid
           End Sub)
        Assert.Contains("I2 server B   ZID:5", UI(Function() f.Label18.Text))
        CloseItem(f)
        Assert.Equal(sid, CInt(Sql("SELECT ServerID FROM Items WHERE ID=" & id)))
        ' The source goes with its use, so that a later server list sync has nothing to ask.
        Sql("UPDATE Items SET ServerID=NULL WHERE ID=" & id)
        Sql("DELETE FROM Servers WHERE ServerID=" & sid)
    End Sub

    ' A transaction row: the user clicks the new row's Date cell and types the date (3 days ago).
    Private Sub AddTrans(f As QC3x.Item, type As Integer, shares As Double, price As Double, fee As Double)
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3
               Application.DoEvents() ' drawn, as the user sees it before the click
           End Sub)
        MouseClick(f.GridControl2, New Drawing.Point(60, 30))
        Dim typed = Today.AddDays(-3).ToString("d")
        WaitFor(Function() f.GridView3.IsEditing, "date cell editor")
        Xdotool("type " & typed)
        WaitFor(Function() Descendants(f.GridControl2).OfType(Of TextBox).Any(Function(b) b.Text = typed), "date typed")
        ' Tab goes from cell to cell of the row; Tab from its last cell stores it.
        Dim n = UI(Function() f.GridView3.RowCount)
        Xdotool("key Tab")
        WaitFor(Function() f.GridView3.FocusedColumn.FieldName = "Type" AndAlso Not f.GridView3.IsEditing, "Tab to the type")
        UI(Sub() f.GridView3.SetRowCellValue(f.GridView3.FocusedRowHandle, "Type", type))
        For Each v In {shares, price, fee}
            Xdotool("key Tab")
            Xdotool("type " & v)
        Next
        Xdotool("key Tab Tab Tab Tab")
        WaitFor(Function() f.GridView3.RowCount = n + 1, "row stored")
    End Sub

    ' A sell entered in the transactions grid is stored with negative shares; Delete removes it.
    <Fact>
    Public Sub Sell_is_stored_negative_and_deleted()
        Dim id = NewItem("I4 item", 1)
        Dim f = OpenItem()
        AddTrans(f, enumTrans.Sell, 10, 5, 1)
        Assert.Equal(-10.0, CDbl(Sql("SELECT Shares FROM Trans WHERE ID=" & id)))
        Assert.Equal(Today.AddDays(-3), CDate(Sql("SELECT TransDate FROM Trans WHERE ID=" & id)))
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3
               f.GridView3.FocusedRowHandle = 0
               f.SimpleButton6.PerformClick()
           End Sub)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Trans WHERE ID=" & id)))
        CloseItem(f)
    End Sub

    ' A dividend keeps only its amount: shares and fee are stored as 0.
    <Fact>
    Public Sub Dividend_is_stored_without_shares_and_fee()
        Dim id = NewItem("I4 div item", 1)
        Dim f = OpenItem()
        AddTrans(f, enumTrans.Div, 10, 30, 2)
        CloseItem(f)
        Assert.Equal("0/0/30", Sql("SELECT CAST(Shares AS INT) || '/' || CAST(Fee AS INT) || '/' || CAST(Price AS INT) FROM Trans WHERE ID=" & id))
    End Sub

    ' The transactions grid is exported as text.
    <Fact>
    Public Sub Transactions_grid_is_exported_as_text()
        NewItem("I5 item", 1)
        Dim f = OpenItem()
        AddTrans(f, enumTrans.Buy, 3, 7.25, 0)
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3
               f.SimpleButton12.PerformClick()
           End Sub)
        CloseItem(f)
        Assert.Contains("7.25", Export())
    End Sub

    ' A quote edited in the history grid is saved; a deleted quote is removed.
    <Fact>
    Public Sub History_quote_is_edited_and_deleted()
        Dim id = NewItem("I6 item", 3)
        Dim f = OpenItem()
        UI(Sub()
               f.GridView1.FocusedRowHandle = 0
               f.GridView1.SetRowCellValue(0, "Quote", 99.5)
               f.GridView1.UpdateCurrentRow()
           End Sub)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & id & " AND Quote=99.5")))
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4
               f.GridView1.FocusedRowHandle = 1
               f.SimpleButton5.PerformClick()
           End Sub)
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        CloseItem(f)
    End Sub

    ' A quote of 0 is refused; when the user does not correct it, the stored quotes stay (the
    ' second row: the first is also the binding source's current row, which is in an edit already).
    <Fact>
    Public Sub Zero_quote_is_refused()
        Dim id = NewItem("I6 zero item", 2)
        Dim f = OpenItem()
        UI(Sub()
               f.GridView1.FocusedRowHandle = 1
               f.GridView1.SetRowCellValue(1, "Quote", 0)
           End Sub)
        Post(Sub() f.GridView1.UpdateCurrentRow())
        Answer("No")
        WaitFor(Function() CDbl(f.GridView1.GetRowCellValue(1, "Quote")) > 0, "quote restored")
        CloseItem(f)
        Assert.Equal(23.0, CDbl(Sql("SELECT SUM(Quote) FROM Hist WHERE ID=" & id)))
    End Sub

    ' The history grid is exported as text.
    <Fact>
    Public Sub History_grid_is_exported_as_text()
        NewItem("I7 item", 3)
        Dim f = OpenItem()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4
               f.SimpleButton9.PerformClick()
           End Sub)
        CloseItem(f)
        Assert.Contains("13.00", Export())
    End Sub

    ' Only the last quote of a day is kept.
    <Fact>
    Public Sub Intraday_quotes_are_reduced_to_the_last_of_the_day()
        Dim id = NewItem("I9 item", 1)
        Dim d = Today.AddDays(-1).ToString("yyyyMMdd")
        Sql("INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & id & ",'" & d & " 09:00:00',1); INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & id & ",'" & d & " 12:00:00',2)")
        Dim f = OpenItem()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4
               f.SimpleButton16.PerformClick()
           End Sub)
        CloseItem(f)
        Assert.Equal(11.0, CDbl(Sql("SELECT SUM(Quote) FROM Hist WHERE ID=" & id)))
    End Sub

    ' A 1:2 split on a day picked in the calendar (the month before, its top row) halves the
    ' earlier quotes and doubles the earlier shares at half the price; later ones stay.
    <Fact>
    Public Sub Split_halves_quotes_and_doubles_shares()
        Dim id = NewItem("I10 item", 1)
        Sql("INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & id & ",'" & Today.AddDays(-100).ToString("yyyyMMdd") & " 17:30:00',30)")
        Sql("INSERT INTO Trans (ID, TransDate, Type, Shares, Price) VALUES (" & id & ",'" & Today.AddDays(-100).ToString("yyyyMMdd") & " 12:00:00',1,10,20)")
        Sql("INSERT INTO Trans (ID, TransDate, Type, Shares, Price) VALUES (" & id & ",'" & Today.AddDays(-2).ToString("yyyyMMdd") & " 12:00:00',1,7,20)")
        Dim f = OpenItem()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4)
        Post(Sub() f.SimpleButton7.PerformClick())
        Dim s = WaitForm(Of QC3x.SplitForm)()
        UI(Sub()
               s.TextEdit1.Text = "1"
               s.TextEdit2.Text = "2"
           End Sub)
        MouseClick(UI(Function() s.DateEdit1.Controls.OfType(Of Button).First()))
        Dim cal As Control = Nothing
        WaitFor(Function()
                    cal = Application.OpenForms.OfType(Of Form).SelectMany(Function(x) x.Controls.OfType(Of Control)).FirstOrDefault(Function(c) c.GetType().Name = "DayPicker")
                    Return cal IsNot Nothing
                End Function, "calendar")
        Dim size = UI(Function() cal.Size)
        MouseClick(cal, New Drawing.Point(size.Width \ 14, size.Height \ 16))
        MouseClick(cal, New Drawing.Point(size.Width \ 14, size.Height * 5 \ 16))
        WaitFor(Function() cal.IsDisposed, "day picked")
        MouseClick(s.SimpleButton1)
        WaitFor(Function() Not s.Visible, "split closed")
        CloseItem(f)
        Assert.Equal("15/11", Sql("SELECT GROUP_CONCAT(CAST(Quote AS INT), '/') FROM (SELECT Quote FROM Hist WHERE ID=" & id & " ORDER BY QuoteDate)"))
        Assert.Equal("20/10 7/20", Sql("SELECT GROUP_CONCAT(CAST(Shares AS INT) || '/' || CAST(Price AS INT), ' ') FROM (SELECT Shares, Price FROM Trans WHERE ID=" & id & " ORDER BY TransDate)"))
    End Sub

    ' "Check" tries the three history sources: Yahoo (a CSV served for the ticker) works,
    ' Ariva and stock-world (nothing served) fail; no quote is stored.
    <Fact>
    Public Sub Check_reports_each_history_source()
        Dim id = NewItem("I11 item", 1)
        Serve("https://query1.finance.yahoo.com/v7/finance/download/I11TICK", "Date,Open,High,Low,Close,Adj Close,Volume" & vbLf & Today.AddDays(-1).ToString("yyyy-MM-dd") & ",10,12,9,11.5,11.5,700" & vbLf)
        Dim f = OpenItem()
        UI(Sub()
               f.TICKERTextBox.Focus() : f.TICKERTextBox.Text = "I11TICK"
               f.WKNTextBox.Focus()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4
               f.SimpleButton22.PerformClick()
           End Sub)
        Dim log = File.ReadAllText(file_Log)
        Assert.Contains(q(490) & " 1 Yahoo: ok", log)
        Assert.Contains(q(490) & " 2 Ariva: " & q(340), log)
        Assert.Contains(q(490) & " 3 stock-world: " & q(340), log)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        CloseItem(f)
    End Sub

    ' The item window's Chart button opens the chart of this security.
    <Fact>
    Public Sub Item_chart_button_opens_its_chart()
        Dim id = NewItem("I12 item")
        Dim f = OpenItem()
        Post(Sub() f.SimpleButton15.PerformClick())
        Dim c = WaitForm(Of QC3x.Chart)()
        WaitFor(Function() c.Dataset11.ChartHist.Rows.Count > 0, "chart drawn")
        Assert.Contains("I12 item", UI(Function() c.Text))
        CloseForm(c)
        CloseItem(f)
    End Sub

    ' A text file is uploaded into Docs, opened (written back to the cache folder; the shell
    ' open then fails here) and deleted.
    <Fact>
    Public Sub Document_is_uploaded_opened_and_deleted()
        Dim id = NewItem("I13 item", 1)
        File.WriteAllText(Data & "I13.txt", "I13 content")
        Dim f = OpenItem()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage5
               f.TextEdit2.Text = "I13 doc"
           End Sub)
        MouseClick(UI(Function() Descendants(f.ButtonEdit1).OfType(Of Button).First()))
        FileDialog(Data & "I13.txt")
        WaitFor(Function() f.SimpleButton18.Enabled, "file chosen")
        MouseClick(f.SimpleButton18) ' right after the file dialog closed
        WaitFor(Function() CStr(Sql("SELECT Name FROM Docs WHERE ID=" & id)) = "I13 doc", "document uploaded")
        UI(Sub()
               f.GridView4.FocusedRowHandle = 0
               f.GET_Document(f.GridView4)
           End Sub)
        Dim opened = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "/I13.txt" ' Mono: no cache folder, so the root
        Assert.Equal("I13 content", File.ReadAllText(opened))
        File.Delete(opened)
        Post(Sub() f.SimpleButton19.PerformClick())
        Answer("OK")
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Docs WHERE ID=" & id)) = 0, "document deleted")
        CloseItem(f)
    End Sub

    ' The main window's document grid offers the document types the item window builds.
    <Fact>
    Public Sub Main_window_document_types_come_from_the_item_window()
        Assert.Equal({8, 6, 7, 1, 2, 3, 4, 5, 9}, UI(Function() Start().RepositoryItemImageComboBox1.Items.Cast(Of DevExpress.XtraEditors.Controls.ImageComboBoxItem).Select(Function(i) CInt(i.Value)).ToArray()))
    End Sub
End Class
