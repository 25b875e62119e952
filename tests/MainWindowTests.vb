<Collection("QC"), Tidy>
Public Class MainWindowTests
    Private Sub SelectTab(name As String)
        UI(Sub() Start().XtraTabControl1.SelectedTabPageIndex = Tabs().IndexOf(name))
    End Sub

    Private Function Tabs() As List(Of String)
        Return UI(Function() Enumerable.Range(0, Start().XtraTabControl1.TabPages.Count).Select(Function(i) Start().XtraTabControl1.TabPages(i).Text).ToList())
    End Function

    Private Function Rows() As List(Of String)
        Return UI(Function() Enumerable.Range(0, Start().GridView1.RowCount).Select(Function(i) CStr(Start().GridView1.GetRowCellValue(Start().GridView1.GetVisibleRowHandle(i), "Item"))).ToList())
    End Function

    ' Calls a protected or internal member, as the user's mouse or keyboard would raise it.
    Private Function Raise(target As Object, method As String, ParamArray args() As Object) As Object
        Return UI(Function() target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args))
    End Function

    ' Closes a window, also one still loading.
    Private Sub CloseForm(f As Form)
        WaitFor(Function()
                    If f.Visible Then f.Close()
                    Return Not f.Visible
                End Function, "closed " & f.Name)
    End Sub

    ' Closes a popup menu the test opened.
    Private Sub ClosePopup(menu As DevExpress.XtraBars.PopupMenu)
        UI(Sub() CType(menu.GetType().GetField("_menu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(menu), ToolStripDropDown).Close())
    End Sub

    ' Lets a clicked handler run to its end.
    Private Sub Settle()
        Threading.Thread.Sleep(1000)
        UI(Sub() Application.DoEvents())
    End Sub

    Private Sub Focus(item As String)
        UI(Sub() Start().GridView1.FocusedRowHandle = Enumerable.Range(0, Start().GridView1.RowCount).Select(Function(i) Start().GridView1.GetVisibleRowHandle(i)).First(Function(h) CStr(Start().GridView1.GetRowCellValue(h, "Item")) = item))
    End Sub

    ' A portfolio tab shows only that portfolio's securities, "all portfolios" shows all.
    <Fact>
    Public Sub Portfolio_tab_filters_the_grid_by_depot()
        NewDepot("J8 A") : AddItem("J8 item A")
        NewDepot("J8 B") : AddItem("J8 item B")
        SelectTab("J8 A")
        Assert.Contains("J8 item A", Rows())
        Assert.DoesNotContain("J8 item B", Rows())
        UI(Sub() Start().XtraTabControl1.SelectedTabPageIndex = 0)
        Assert.Contains("J8 item B", Rows())
    End Sub

    ' Rename the selected portfolio.
    <Fact>
    Public Sub Rename_portfolio_changes_name_and_tab()
        Dim id = NewDepot("J10 old")
        Click(UI(Function() Start().BarButtonItem10))
        Dim f = WaitForm(Of QC3x.Depotname)()
        Assert.Equal("J10 old", UI(Function() f.TextEdit1.Text))
        UI(Sub()
               f.TextEdit1.Text = "J10 new"
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() Start().XtraTabControl1.SelectedTabPage?.Text = "J10 new", "renamed tab")
        Assert.Equal("J10 new", Sql("SELECT DepotName FROM Depots WHERE DepotID=" & id))
    End Sub

    ' Deleting a portfolio names the benchmark links of its securities, removes them and
    ' cascades to its securities and their quotes.
    <Fact>
    Public Sub Delete_portfolio_removes_benchmarks_items_and_tab()
        Dim other = AddItemIn("J11 keep", "J11 other")
        Dim id = NewDepot("J11 gone")
        Dim item = AddItem("J11 bench")
        Sql("INSERT INTO Benchmarks (ID, BM) VALUES (" & other & "," & item & "); INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & item & ",'20240102 12:00:00',5)")
        Click(UI(Function() Start().BarButtonItem11))
        Answer("OK")
        WaitFor(Function() Not Tabs().Contains("J11 gone"), "tab removed")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Depots WHERE DepotID=" & id)))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Items WHERE ID=" & item)))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & item)))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Benchmarks WHERE ID=" & other)))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Depots WHERE Pos=" & Sql("SELECT COUNT(*) FROM Depots"))))
    End Sub

    Private Function AddItemIn(depot As String, item As String) As Integer
        NewDepot(depot)
        Return AddItem(item)
    End Function

    ' Move a portfolio tab left and back right.
    <Fact>
    Public Sub Move_portfolio_tab_left_and_right()
        Dim a = NewDepot("J12 A")
        Dim b = NewDepot("J12 B")
        Dim pa = CInt(Sql("SELECT Pos FROM Depots WHERE DepotID=" & a))
        Click(UI(Function() Start().BarButtonItem41))
        WaitFor(Function() Tabs().IndexOf("J12 B") = pa, "B moved left")
        Assert.Equal(pa, CInt(Sql("SELECT Pos FROM Depots WHERE DepotID=" & b)))
        Assert.Equal(pa + 1, CInt(Sql("SELECT Pos FROM Depots WHERE DepotID=" & a)))
        Click(UI(Function() Start().BarButtonItem40))
        WaitFor(Function() Tabs().IndexOf("J12 A") = pa, "B moved right")
        Assert.Equal(pa + 1, UI(Function() Start().XtraTabControl1.SelectedTabPageIndex))
    End Sub

    ' A portfolio colour is stored and shown as the tab's image.
    <Fact>
    Public Sub Portfolio_colour_sets_color_and_tab_image()
        Dim id = NewDepot("J13")
        Click(UI(Function() Start().BarButtonItem68))
        WaitFor(Function() Start().XtraTabControl1.SelectedTabPage?.ImageIndex = 55, "tab image 55")
        Assert.Equal(5, CInt(Sql("SELECT Color FROM Depots WHERE DepotID=" & id)))
    End Sub

    ' Copying a portfolio copies its securities with quotes and transactions.
    <Fact>
    Public Sub Copy_portfolio_copies_items_quotes_and_transactions()
        NewDepot("J15")
        Dim item = AddItem("J15 item")
        Sql("INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & item & ",'20240102 12:00:00',5); INSERT INTO Trans (ID, TransDate, Type, Shares, Price) VALUES (" & item & ",'20240102 12:00:00',0,10,5)")
        Click(UI(Function() Start().BarButtonItem56))
        Dim name = "J15_" & UI(Function() QC3x.Module1.q(554))
        WaitFor(Function() Start().XtraTabControl1.Enabled AndAlso Start().XtraTabControl1.SelectedTabPage?.Text = name, "copy tab")
        Dim copy = CInt(Sql("SELECT ID FROM Items JOIN Depots ON Depots.DepotID=Items.DepotID WHERE DepotName='" & name & "'"))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & copy)))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Trans WHERE ID=" & copy)))
        Assert.Equal(New List(Of String) From {"J15 item"}, Rows())
    End Sub

    ' Merging moves the selected portfolio's securities to the one chosen in the dialog.
    <Fact>
    Public Sub Merge_portfolios_moves_items()
        Dim target = NewDepot("J16 to")
        NewDepot("J16 from")
        Dim item = AddItem("J16 item")
        Click(UI(Function() Start().BarButtonItem57))
        Dim f = WaitForm(Of QC3x.MergePortfolios)()
        UI(Sub()
               f.ComboBoxEdit1.Focus()
               f.ComboBoxEdit1.SelectedIndex = f.ComboBoxEdit1.Properties.Items.IndexOf(target & ": J16 to")
               f.SimpleButton2.PerformClick()
           End Sub)
        WaitFor(Function() Start().XtraTabControl1.Enabled AndAlso Start().XtraTabControl1.SelectedTabPage?.Text = "J16 to", "target tab")
        Assert.Equal(target, CInt(Sql("SELECT DepotID FROM Items WHERE ID=" & item)))
        Assert.Contains("J16 item", Rows())
    End Sub

    ' The transactions window opens for the focused security and the portfolio.
    <Fact>
    Public Sub Transactions_open_for_item_and_portfolio()
        NewDepot("J17")
        AddItem("J17 item")
        Focus("J17 item")
        Click(UI(Function() Start().BarButtonItem2))
        Dim f = WaitForm(Of QC3x.Transactions)()
        Assert.EndsWith("J17 item", UI(Function() f.RadioButton1.Text))
        Assert.EndsWith("J17", UI(Function() f.RadioButton2.Text))
        CloseForm(f)
    End Sub

    ' Add security opens the item dialog on a new row of the selected portfolio, also when
    ' an earlier add left a row with the marker name behind.
    <Fact>
    Public Sub Add_security_opens_item_dialog_for_new_row()
        Dim depot = NewDepot("J19")
        Sql("INSERT Items (DepotID,Item,CurID,Hide,Skip,ExcludeFromExport) VALUES (" & depot & ",'QCnew',0,0,0,0)")
        Dim stray = CLng(Sql("SELECT MAX(ID) FROM Items WHERE Item='QCnew'"))
        Click(UI(Function() Start().BarButtonItem12))
        Dim f = WaitForm(Of QC3x.Item)()
        Assert.Equal("", UI(Function() f.ItemTextBox.Text))
        UI(Sub()
               f.ItemTextBox.Focus()
               f.ItemTextBox.Text = "J19 item"
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() Rows().Contains("J19 item"), "row J19 item")
        Assert.Equal(depot, CInt(Sql("SELECT DepotID FROM Items WHERE Item='J19 item'")))
        Assert.Equal("QCnew", Sql("SELECT Item FROM Items WHERE ID=" & stray))
        Sql("DELETE FROM Items WHERE ID=" & stray)
    End Sub

    ' Edit security opens the item dialog of the focused row.
    <Fact>
    Public Sub Edit_security_opens_item_dialog_of_focused_row()
        NewDepot("J20")
        AddItem("J20 a")
        AddItem("J20 b")
        Focus("J20 a")
        Click(UI(Function() Start().BarButtonItem14))
        Dim f = WaitForm(Of QC3x.Item)()
        Assert.Equal("J20 a", UI(Function() f.ItemTextBox.Text))
        CloseForm(f)
        Focus("J20 b")
        Post(Sub() Raise(UI(Function() Start().GridView1), "RaiseDoubleClick"))
        f = WaitForm(Of QC3x.Item)()
        Assert.Equal("J20 b", UI(Function() f.ItemTextBox.Text))
        CloseForm(f)
    End Sub

    ' Delete security after confirmation, with its benchmark links.
    <Fact>
    Public Sub Delete_security_removes_row()
        NewDepot("J21")
        Dim id = AddItem("J21 item")
        Focus("J21 item")
        Click(UI(Function() Start().BarButtonItem15))
        Answer("OK")
        WaitFor(Function() Not Rows().Contains("J21 item"), "row removed")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Items WHERE ID=" & id)))
    End Sub

    ' Clone security copies the row with its quotes.
    <Fact>
    Public Sub Clone_security_copies_item_and_quotes()
        NewDepot("J22")
        Dim id = AddItem("J22 item")
        Sql("INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & id & ",'20240102 12:00:00',5)")
        Focus("J22 item")
        Click(UI(Function() Start().BarButtonItem39))
        WaitFor(Function() Rows().Where(Function(r) r = "J22 item").Count() = 2, "two rows")
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM Hist JOIN Items ON Items.ID=Hist.ID WHERE Item='J22 item'")))
    End Sub

    ' A right click on a portfolio tab opens the portfolio menu, its colour entry enabled there only.
    <Fact>
    Public Sub Tab_context_menu_opens_for_portfolio_tab()
        NewDepot("J14")
        UI(Sub() Start().BarSubItem15.Enabled = False)
        Raise(UI(Function() Start().XtraTabControl1), "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.True(UI(Function() Start().BarSubItem15.Enabled))
        UI(Sub() Start().XtraTabControl1.SelectedTabPageIndex = 0)
        Raise(UI(Function() Start().XtraTabControl1), "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Assert.False(UI(Function() Start().BarSubItem15.Enabled))
        ClosePopup(UI(Function() Start().PopupMenu2))
    End Sub

    ' The value chart shows value, invested and profit of the portfolio.
    <Fact>
    Public Sub Value_chart_shows_value_invest_and_profit()
        NewDepot("J18")
        Dim id = AddItem("J18 item")
        Sql("INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & id & ",'" & Today.AddDays(-20).ToString("yyyyMMdd") & " 12:00:00',12); INSERT INTO Trans (ID, TransDate, Type, Shares, Price) VALUES (" & id & ",'" & Today.AddDays(-30).ToString("yyyyMMdd") & " 12:00:00',1,10,10)")
        UI(Sub()
               Start().CheckValue.Checked = True
               Start().CheckInvest.Checked = True
               Start().CheckProfit.Checked = True
           End Sub)
        Dim last = Function(i As Integer) UI(Function() Start().ChartControl1.Series(i).Points(Start().ChartControl1.Series(i).Points.Count - 1).Values(0))
        WaitFor(Function() Start().ChartControl1.Series.Count = 3 AndAlso Start().ChartControl1.Series(2).Points.Count > 0, "three series")
        Assert.Equal({120.0, 100.0, 20.0}, {last(0), last(1), last(2)})
    End Sub

    ' Hidden securities are left out unless "show hidden" is on (also right after the start).
    <Fact>
    Public Sub Show_hidden_toggles_hidden_items()
        NewDepot("J23")
        Dim id = AddItem("J23 hidden")
        Sql("UPDATE Items SET Hide=1 WHERE ID=" & id)
        UI(Sub() Start().FillQCID(id))
        Assert.False(UI(Function() QC3x.Module1.Config.ShowHidden))
        Assert.DoesNotContain("J23 hidden", Rows())
        Click(UI(Function() Start().BarCheckItem1))
        WaitFor(Function() Rows().Contains("J23 hidden"), "hidden row shown")
        Click(UI(Function() Start().BarCheckItem1))
        WaitFor(Function() Not Rows().Contains("J23 hidden"), "hidden row hidden")
    End Sub

    ' A click on a link cell hands the item's URL to the shell (which Mono cannot start here,
    ' so the program logs it as not opened).
    <Fact>
    Public Sub Link_cell_opens_url()
        NewDepot("J24")
        Dim id = AddItem("J24 item")
        Sql("UPDATE Items SET Link='https://quotes.example/j24' WHERE ID=" & id)
        UI(Sub() Start().FillQCID(id))
        Focus("J24 item")
        UI(Sub() Start().GridView1.FocusedColumn = Start().colLink)
        Dim click = CType(GetType(DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit).GetField("ClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(UI(Function() Start().RepositoryItemHyperLinkEdit1)), EventHandler)
        UI(Sub() click(Nothing, EventArgs.Empty))
        Assert.Contains(UI(Function() QC3x.Module1.q(477)) & ": https://quotes.example/j24", File.ReadAllText(Data & "QC.log"))
    End Sub

    ' The drop-down button of the Documents cell (shown from the column chooser) opens the popup
    ' of the focused item's documents; a double click writes one out for the shell to open.
    <Fact>
    Public Sub Documents_of_focused_item_open()
        NewDepot("J25")
        Dim id = AddItem("J25 item")
        AddItem("J25 other")
        Sql("INSERT INTO Docs (ID, DocDate, Name, FileName, FileType, Doc) VALUES (" & id & ",'20240102 12:00:00','Report','j25.txt',1,CAST('J25 text' AS VARBINARY(max)))")
        UI(Sub() Start().DocsTableAdapter1.Fill(Start().QCDataSet.Docs))
        Focus("J25 other")
        Focus("J25 item")
        Assert.Equal(1, UI(Function() Start().GridView6.RowCount))
        UI(Sub()
               Start().colDocs1.Visible = True
               Start().GridView1.FocusedColumn = Start().colDocs1
           End Sub)
        Raise(UI(Function() Start().GridControl1.Controls.OfType(Of Control).First()), "OnKeyDown", New KeyEventArgs(Keys.F2))
        Dim b As Button = Nothing
        WaitFor(Function()
                    b = Start().GridControl1.Controls.OfType(Of Control).SelectMany(Function(c) c.Controls.OfType(Of DevExpress.XtraEditors.PopupContainerEdit)).SelectMany(Function(c) c.Controls.OfType(Of Button)).FirstOrDefault()
                    Return b IsNot Nothing
                End Function, "documents cell editor")
        MouseClick(b)
        WaitFor(Function() Start().DocsGridControl.Visible, "documents popup")
        Dim f = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "/j25.txt"
        File.Delete(f)
        UI(Sub() Start().GridView6.FocusedRowHandle = 0)
        Raise(UI(Function() Start().GridView6), "RaiseDoubleClick")
        Assert.Equal("J25 text", File.ReadAllText(f))
        MouseClick(b)
        UI(Sub() Start().colDocs1.Visible = False)
    End Sub

    ' Copy cell with Ctrl+C in the grid (the window previews its keys) and from the menu. The
    ' grid is scrolled to its right end: a click on the Security cell goes to that fixed column, not
    ' to one scrolled under it.
    <Fact>
    Public Sub Copy_cell_puts_text_on_clipboard()
        NewDepot("J26")
        AddItem("J26 item")
        Dim at = UI(Function()
                        Dim v = Start().GridView1, c = Start().colItem
                        Dim hs = Descendants(Start().GridControl1).OfType(Of HScrollBar).First()
                        hs.Value = hs.Maximum - hs.LargeChange + 1
                        Application.DoEvents() ' drawn, as the user sees it before the click
                        Dim x = 14 + v.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn).Where(Function(k) k.Visible AndAlso k.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left AndAlso k.VisibleIndex < c.VisibleIndex).Sum(Function(k) k.Width) + c.Width \ 2
                        Return New Drawing.Point(x, If(v.OptionsView.ShowGroupPanel, 30, 0) + v.Appearance.HeaderPanel.Font.Height + 8 + (v.Appearance.Row.Font.Height + 6) \ 2)
                    End Function)
        MouseClick(UI(Function() Start().GridControl1), at)
        WaitFor(Function() Start().GridView1.FocusedColumn Is Start().colItem, "Security cell clicked")
        Xdotool("key ctrl+c")
        WaitFor(Function() Clipboard.GetText() = "J26 item", "clipboard (Ctrl+C)")
        UI(Sub() Clipboard.SetText("-"))
        Click(UI(Function() Start().BarButtonItem51))
        WaitFor(Function() Clipboard.GetText() = "J26 item", "clipboard")
    End Sub

    ' The grid's context menu opens on the grid's menu event.
    <Fact>
    Public Sub Grid_context_menu_shows()
        Dim shown = False
        Dim h As System.ComponentModel.CancelEventHandler = Sub(s, e) shown = True
        UI(Sub() AddHandler Start().PopupMenu1.BeforePopup, h)
        Raise(UI(Function() Start().GridView1), "RaisePopupMenu")
        UI(Sub() RemoveHandler Start().PopupMenu1.BeforePopup, h)
        ClosePopup(UI(Function() Start().PopupMenu1))
        Assert.True(shown)
    End Sub

    ' Reset layout shows the columns again in their defined order.
    <Fact>
    Public Sub Reset_layout_restores_columns()
        UI(Sub() Start().colWKN.Visible = False)
        Click(UI(Function() Start().BarButtonItem4))
        WaitFor(Function() Start().colWKN.Visible, "WKN shown")
    End Sub

    ' Save the layout to a file, load it from the layout menu, delete it there; the
    ' Watchlist layout loads from the menu.
    <Fact>
    Public Sub Layouts_save_load_and_delete()
        Dim file = QC3x.Module1.path_Layouts.Replace("\", "/") & "J29.xml"
        UI(Sub() Start().colWKN.Visible = False)
        Click(UI(Function() Start().BarButtonItem61))
        Dim d = WaitForm(Of Form)("DialogForm")
        UI(Sub()
               d.Controls.OfType(Of Control).SelectMany(Function(c) {c}.Concat(c.Controls.OfType(Of Control))).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
               d.AcceptButton.PerformClick()
           End Sub)
        WaitFor(Function() IO.File.Exists(file), "layout file")
        Click(LayoutItem(UI(Function() Start().BarSubItem10), "Watchlist"))
        WaitFor(Function() Start().colTICKER.Visible AndAlso Not Start().colDepotID.Visible, "watchlist layout")
        Click(LayoutItem(UI(Function() Start().BarSubItem10), "Depot"))
        WaitFor(Function() Not Start().colTICKER.Visible AndAlso Start().colDepotID.Visible, "depot layout")
        Click(LayoutItem(UI(Function() Start().BarSubItem10), "J29"))
        WaitFor(Function() Not Start().colWKN.Visible, "J29 layout")
        Click(LayoutItem(UI(Function() Start().BarSubItem11), "J29"))
        Answer("OK")
        WaitFor(Function() Not IO.File.Exists(file), "layout deleted")
        Click(UI(Function() Start().BarButtonItem4))
        Settle()
    End Sub

    Private Function LayoutItem(menu As DevExpress.XtraBars.BarSubItem, caption As String) As DevExpress.XtraBars.BarItem
        Return UI(Function() Enumerable.Range(0, menu.ItemLinks.Count).Select(Function(i) menu.ItemLinks(i).Item).First(Function(i) i.Caption = caption))
    End Function

    ' Export the grid to Excel, text and HTML in the documents folder (then handed to the shell).
    <Fact>
    Public Sub Export_grid_to_files()
        NewDepot("J31")
        AddItem("J31 item")
        Dim docs = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/QC_Export."
        For Each x In {"xlsx", "txt", "htm"}
            File.Delete(docs & x)
        Next
        Click(UI(Function() Start().BarButtonItem31))
        Click(UI(Function() Start().BarButtonItem32))
        Click(UI(Function() Start().BarButtonItem33))
        WaitFor(Function() File.Exists(docs & "htm"), "exports")
        ' The Trend column's sparkline has no text.
        Dim xlsx = String.Join(" ", MiniExcelLibs.MiniExcel.Query(docs & "xlsx").Cast(Of IDictionary(Of String, Object)).SelectMany(Function(r) r.Values))
        For Each s In {xlsx, File.ReadAllText(docs & "txt"), File.ReadAllText(docs & "htm")}
            Assert.Contains("J31 item", s)
            Assert.DoesNotContain("System.Double[]", s)
        Next
        Settle()
    End Sub

    ' A stop loss at or above the quote colours the cell; Share is the row's part of the tab's value.
    <Fact>
    Public Sub Stop_loss_hit_and_share_are_shown()
        NewDepot("J32")
        Dim id = AddItem("J32 item")
        Sql("UPDATE Items SET SL=50 WHERE ID=" & id & "; INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & id & ",'20240102 12:00:00',40); INSERT INTO Trans (ID, TransDate, Type, Shares, Price) VALUES (" & id & ",'20240101 12:00:00',1,1,40)")
        UI(Sub() Start().FillQCID(id))
        Focus("J32 item")
        Dim e = UI(Function() New DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs(Start().GridView1.FocusedRowHandle, Start().colSL, New DevExpress.Utils.AppearanceObject))
        Raise(UI(Function() Start().GridView1), "RaiseRowCellStyle", e)
        Assert.Equal(QC3x.Module1.Config.BGcolor_minus, e.Appearance.BackColor)
        Assert.Equal(100.0, CDbl(UI(Function() Start().GridView1.GetFocusedRowCellValue(Start().colShare))))
    End Sub

    ' The quote chart follows the focused row.
    <Fact>
    Public Sub Quote_chart_follows_focused_row()
        NewDepot("J33")
        AddItem("J33 a")
        AddItem("J33 b")
        Focus("J33 a")
        WaitFor(Function() Start().ChartControl2.Titles.Count > 0 AndAlso Start().ChartControl2.Titles(0).Text.Contains("J33 a"), "chart of a")
        Focus("J33 b")
        WaitFor(Function() Start().ChartControl2.Titles.Count > 0 AndAlso Start().ChartControl2.Titles(0).Text.Contains("J33 b"), "chart of b")
    End Sub

    ' Chart type and scale are kept in the settings and drawn.
    <Fact>
    Public Sub Chart_options_are_saved_and_drawn()
        Click(UI(Function() Start().BarCheckItem4))
        WaitFor(Function() QC3x.Module1.Config.Chart_Type = 1, "candles")
        Click(UI(Function() Start().BarToggleSwitchItem1))
        WaitFor(Function() Not QC3x.Module1.Config.Chart_Linear, "log scale")
        Dim ini = File.ReadAllText(Data & "QC.ini")
        Click(UI(Function() Start().BarToggleSwitchItem1))
        Click(UI(Function() Start().BarCheckItem3))
        WaitFor(Function() QC3x.Module1.Config.Chart_Type = 0 AndAlso QC3x.Module1.Config.Chart_Linear, "line, linear")
        Assert.Contains("chart_type=1", ini)
        Assert.Contains("chart_linear=False", ini)
    End Sub

    ' The chart window opens for the focused item.
    <Fact>
    Public Sub Chart_window_opens()
        NewDepot("J35")
        AddItem("J35 item")
        Focus("J35 item")
        Click(UI(Function() Start().BarButtonItem42))
        Dim f = WaitForm(Of QC3x.Chart)()
        WaitFor(Function() f.ChartControl1.Titles.Count > 0 AndAlso f.ChartControl1.Titles(0).Text.Contains("J35 item"), "chart of J35 item")
        CloseForm(f)
    End Sub
End Class
