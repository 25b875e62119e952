<Collection("QC"), Tidy>
Public Class QuoteTests
    ' One servers.txt entry (main_window.md §5.4): each group is "label#n" (String1, Number) in the
    ' order price, dd, dm, dy, th, tm, Vol, Open, Close, High, Low; a missing group stays empty.
    Private Shared Function Entry(zid As Integer, name As String, url As String, ParamArray groups() As String) As String
        Dim s = ":" & zid & ":" & name & "||" & url & "||test||.||,||0||0||"
        For i = 0 To 10
            Dim g = Split(If(i < groups.Length, groups(i), "") & "#0", "#")
            s &= g(0) & "||||||||0||" & g(1) & "||"
        Next
        Return s & "__"
    End Function

    Private Shared ReadOnly QuotesA As String = Entry(9101, "Test quotes A", "https://quotes-a.example/quote/[&wkn].html",
        "Last price", "Date", "Date#1", "Date#2", "Time", "Time#1", "Volume", "Opening", "Previous close", "Day high", "Day low")
    Private Shared ReadOnly Std As String() = {QuotesA, Entry(9102, "Test quotes B", "https://quotes-b.example/q/[&isin].txt", "Kurs:"),
        Entry(9103, "Test FX", "https://fx-a.example/fx/[&ticker].html", "Rate")}

    Private Shared Function Page(price As String, day As String) As String
        Return "<html><body><h1>Quote</h1><table><tr><td>Last price</td><td>" & price & " EUR</td></tr><tr><td>Date</td><td>" & day &
            "</td></tr><tr><td>Time</td><td>17:35</td></tr><tr><td>Volume</td><td>12.345</td></tr><tr><td>Opening</td><td>1.200,00</td></tr>" &
            "<tr><td>Previous close</td><td>1.210,00</td></tr><tr><td>Day high</td><td>1.240,00</td></tr><tr><td>Day low</td><td>1.190,50</td></tr></table></body></html>"
    End Function

    ' Serves a servers.txt with a new stamp and runs the program's own sync (run at start-up).
    Private Shared Sub Sync(ParamArray lines() As String)
        Serve("https://servers-a.example/servers.txt", "stamp " & Guid.NewGuid().ToString() & vbLf & String.Join(vbLf, lines) & vbLf)
        UI(Sub()
               GetType(QC3x.Start).GetMethod("Check_Servers", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Start(), Nothing)
               Start().ServersTableAdapter.Fill(Start().QCDataSet.Servers)
           End Sub)
    End Sub

    ' A new item in the portfolio of that name (new if need be), quoted by the source of that ZID; returns its ID.
    Private Shared Function NewItem(name As String, wkn As String, zid As Integer, Optional depot As String = Nothing) As Integer
        depot = If(depot, name)
        If CInt(Sql("SELECT COUNT(*) FROM Depots WHERE DepotName='" & depot & "'")) = 0 Then Sql("INSERT Depots (DepotName, Pos) VALUES ('" & depot & "', 99)")
        Sql("INSERT Items (Item, WKN, ISIN, TICKER, DepotID, ServerID) SELECT '" & name & "', '" & wkn & "', 'XX" & wkn & "', '" & wkn &
            "', (SELECT MAX(DepotID) FROM Depots WHERE DepotName='" & depot & "'), (SELECT ServerID FROM Servers WHERE ZID=" & zid & ")")
        Dim id = CInt(Sql("SELECT MAX(ID) FROM Items"))
        UI(Sub() Start().Fill_Tables())
        Return id
    End Function

    ' Shows the tab of the portfolio.
    Private Shared Sub ShowTab(depot As String)
        UI(Sub()
               Dim t = Start().XtraTabControl1
               t.SelectedTabPage = Enumerable.Range(0, t.TabPages.Count).Select(Function(i) t.TabPages(i)).First(Function(p) p.Text = depot)
           End Sub)
    End Sub

    ' Waits until an update run has ended and the bar items are enabled again.
    Private Shared Sub Idle()
        WaitFor(Function() Not QC3x.Module1.DownLoading AndAlso Start().BarButtonItem17.Enabled, "end of the update", 120)
    End Sub

    Private Shared Function Quotes(id As Integer) As Integer
        Return CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & id))
    End Function

    ' Shows the "all portfolios" tab and focuses the item's row.
    Private Shared Sub Focus(id As Integer)
        UI(Sub()
               Dim v = Start().GridView1
               Start().XtraTabControl1.SelectedTabPageIndex = 0
               For i = 0 To v.RowCount - 1
                   If CInt(v.GetRowCellValue(v.GetVisibleRowHandle(i), "ID")) = id Then v.FocusedRowHandle = v.GetVisibleRowHandle(i)
               Next
           End Sub)
    End Sub

    ' Opens the item window of the item (Edit security), as a double click on its row does.
    Private Shared Function OpenItem(id As Integer) As QC3x.Item
        Focus(id)
        Click(UI(Function() Start().BarButtonItem14))
        Return WaitForm(Of QC3x.Item)()
    End Function

    Private Shared Function Status(id As Integer) As String
        Return UI(Function() If(Start().QCDataSet.QCview.FindById(id)("Status"), "").ToString())
    End Function

    ' A new stamp brings new and changed sources; a source no longer listed and not used is removed.
    <Fact>
    Public Sub J40_server_list_sync_adds_updates_and_removes_sources()
        Sql("INSERT Servers (ZID, Name) VALUES (9199, 'gone')")
        Sync(Std.Concat({Entry(9104, "Test new", "https://new.example/[&isin]", "Price#2")}).ToArray())
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Servers WHERE ZID=9199")))
        Assert.Equal("https://new.example/[&isin]", Sql("SELECT URL FROM Servers WHERE ZID=9104"))
        Assert.Equal(2, CInt(Sql("SELECT Number FROM Servers WHERE ZID=9104")))
        Assert.Equal("Date", Sql("SELECT dm_String1 FROM Servers WHERE ZID=9101"))
        Assert.Equal(1, CInt(Sql("SELECT dm_Number FROM Servers WHERE ZID=9101")))
    End Sub

    ' Update Security downloads the item's page, parses it with its source and stores the quote.
    <Fact>
    Public Sub J3_update_security_stores_the_parsed_quote()
        Sync(Std)
        Dim id = NewItem("J3 Alpha", "J3WKN", 9101)
        Serve("https://quotes-a.example/quote/J3WKN.html", Page("1.234,56", "14.12.2025"))
        Focus(id)
        Click(UI(Function() Start().BarButtonItem17))
        WaitFor(Function() Status(id) <> "", "status")
        Assert.Equal("ok", Status(id))
        Assert.Equal(1234.56, CDbl(Sql("SELECT Quote FROM Hist WHERE ID=" & id)))
        Assert.Equal(New Date(2025, 12, 14, 17, 35, 0), CDate(Sql("SELECT QuoteDate FROM Hist WHERE ID=" & id)).AddSeconds(-CDate(Sql("SELECT QuoteDate FROM Hist WHERE ID=" & id)).Second))
        Assert.Equal(12345L, CLng(Sql("SELECT Volume FROM Hist WHERE ID=" & id)))
        Assert.Equal(1190.5, CDbl(Sql("SELECT Low FROM Hist WHERE ID=" & id)))
    End Sub

    ' The server test lists the sources that parse the item's page; the one picked becomes its source.
    <Fact>
    Public Sub C1_server_test_sets_the_source_picked()
        Sync(Std)
        Dim id = NewItem("C1 Gamma", "C1WKN", 9101)
        Serve("https://quotes-b.example/q/XXC1WKN.txt", "Gamma Kurs: 2.000,50 EUR")
        Dim f = OpenItem(id)
        Post(Sub() f.SimpleButton23.PerformClick())
        Dim t = WaitForm(Of QC3x.ServerTest)()
        WaitFor(Function() t.SimpleButton3.Visible, "server test")
        Dim b = CInt(Sql("SELECT ServerID FROM Servers WHERE ZID=9102"))
        UI(Sub()
               Dim r = t.Res.Rows.IndexOf(t.Res.Select("Id=" & b)(0))
               Assert.Equal(2000.5, CDbl(t.Res.Rows(r)("Kurs")))
               t.GridView1.FocusedRowHandle = Enumerable.Range(0, t.GridView1.RowCount).First(Function(h) CInt(t.GridView1.GetRowCellValue(h, "Id")) = b)
               t.SimpleButton3.PerformClick()
           End Sub)
        WaitFor(Function() CInt(Sql("SELECT ServerID FROM Items WHERE ID=" & id)) = b, "source picked")
        UI(Sub() f.SimpleButton1.PerformClick())
        Assert.Equal(b, CInt(Sql("SELECT ServerID FROM Items WHERE ID=" & id)))
    End Sub

    ' The ticker search lists the hits for the ISIN; the one taken over becomes the ticker.
    <Fact>
    Public Sub I3_ticker_search_takes_over_the_ticker_picked()
        Dim id = NewItem("I3 Delta", "I3WKN", 9101)
        Serve("https://query2.finance.yahoo.com/v1/finance/search?q=XXI3WKN&quotesCount=10&newsCount=0&enableFuzzyQuery=false&quotesQueryId=tss_match_phrase_query" &
              "&multiQuoteQueryId=multi_quote_single_token_query&newsQueryId=news_ss_symbols&enableCb=false&enableNavLinks=false&vespaNewsTimeoutMs=600",
              "{""count"":2,""quotes"":[{""exchange"":""GER"",""shortname"":""DELTA AG"",""symbol"":""DLT.DE"",""exchDisp"":""XETRA""}," &
              "{""exchange"":""FRA"",""shortname"":""DELTA AG INH"",""symbol"":""DLT.F"",""exchDisp"":""Frankfurt""}]}")
        Dim f = OpenItem(id)
        UI(Sub() f.SimpleButton24.PerformClick())
        UI(Sub()
               Assert.Equal(2, f.GridView5.RowCount)
               Assert.Equal("FRA:Frankfurt", f.GridView5.GetRowCellValue(1, "Exchange"))
               f.GridView5.FocusedRowHandle = 1
               f.SimpleButton26.PerformClick()
               f.SimpleButton1.PerformClick()
           End Sub)
        Assert.Equal("DLT.F", Sql("SELECT TICKER FROM Items WHERE ID=" & id))
    End Sub

    ' The item window's history download reads Yahoo's CSV for the dates chosen into Hist.
    <Fact>
    Public Sub I8_item_history_download_stores_the_csv_rows()
        Dim id = NewItem("I8 Epsilon", "I8WKN", 9101)
        Serve("https://query1.finance.yahoo.com/v7/finance/download/I8WKN?period1=1733011200&period2=1733616000&interval=1d&events=history",
              "Date,Open,High,Low,Close,Adj Close,Volume" & vbLf & "2024-12-02,10.0,11.0,9.5,10.5,10.5,1000" & vbLf & "2024-12-03,10.5,12.0,10.0,11.75,11.75,2000" & vbLf)
        Dim f = OpenItem(id)
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4
               f.DateEdit1.EditValue = New Date(2024, 12, 1)
               f.DateEdit2.EditValue = New Date(2024, 12, 8)
               f.SimpleButton14.PerformClick()
           End Sub)
        UI(Sub() f.SimpleButton1.PerformClick())
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM Hist WHERE ID=" & id)))
        Assert.Equal(New Date(2024, 12, 3, 23, 1, 0), CDate(Sql("SELECT MAX(QuoteDate) FROM Hist WHERE ID=" & id)))
        Assert.Equal(11.75, CDbl(Sql("SELECT MAX(Quote) FROM Hist WHERE ID=" & id)))
        Assert.Equal(12.0, CDbl(Sql("SELECT MAX(High) FROM Hist WHERE ID=" & id)))
    End Sub

    ' With news on, the feed's channel and items become the ticker's texts and links.
    <Fact>
    Public Sub J45_news_ticker_shows_the_feed_items()
        Serve("https://news-j45.example/feed.rss", "<rss version=""2.0""><channel><title>J45 News</title><link>https://news-j45.example/</link><item>" &
              "<title>First headline</title><link>https://news-j45.example/1</link><pubDate>Mon, 14 Dec 2026 17:40:00 +0100</pubDate></item></channel></rss>")
        UI(Sub() QC3x.Module1.Config.RSS_Enabled = False)
        Click(UI(Function() Start().BarButtonItem20))
        Dim f = WaitForm(Of QC3x.Configform)()
        UI(Sub()
               f.TextEdit29.Text = "https://news-j45.example/feed.rss"
               For Each c In {f.CheckEdit23, f.CheckEdit24, f.CheckEdit25, f.CheckEdit26, f.CheckEdit27}
                   c.Checked = c Is f.CheckEdit23
               Next
               f.CheckEdit33.Checked = True
               f.CheckEdit34.Checked = True
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() QC3x.Module1.TickerLabel(1).Text = "Mon, 14 Dec 2026 17:40:00 +0100 : First headline", "ticker text")
        Assert.Equal("https://news-j45.example/1", UI(Function() QC3x.Module1.TickerLabel(1).ToolTip))
        Assert.StartsWith("J45 News", UI(Function() QC3x.Module1.TickerLabel(0).Text))
        ' After another Settings › OK (each runs ResizeForm) the strip still lies on the ticker bar's row.
        Click(UI(Function() Start().BarButtonItem20))
        f = WaitForm(Of QC3x.Configform)()
        UI(Sub() f.SimpleButton1.PerformClick())
        Dim x = UI(Function() QC3x.Module1.TickerLabel(0).Left)
        WaitFor(Function() QC3x.Module1.TickerLabel(0).Left <> x, "ticker scrolls")
        Assert.Equal(UI(Function() Start().barDockControlTop.Bottom), UI(Function() Start().Label2.Bottom))
        UI(Sub()
               QC3x.Module1.Config.Ticker_on = False
               Start().init_RSS_Timer(False)
           End Sub)
    End Sub

    ' Update List updates the rows of the portfolio shown, not those of other portfolios.
    <Fact>
    Public Sub J2_update_list_updates_the_rows_shown()
        Sync(Std)
        Dim a = NewItem("J2 A", "J2WKNA", 9101, "J2"), b = NewItem("J2 B", "J2WKNB", 9101, "J2"), c = NewItem("J2 other", "J2WKNC", 9101)
        For Each w In {"J2WKNA", "J2WKNB", "J2WKNC"}
            Serve("https://quotes-a.example/quote/" & w & ".html", Page("10,00", "01.12.2025"))
        Next
        ShowTab("J2")
        Click(UI(Function() Start().BarButtonItem18))
        WaitFor(Function() Quotes(a) = 1 AndAlso Quotes(b) = 1, "quotes of the list")
        Idle()
        Assert.Equal(0, Quotes(c))
    End Sub

    ' Update all quotes takes every portfolio, hidden items included.
    <Fact>
    Public Sub J1_update_all_quotes_includes_hidden_items()
        Sync(Std)
        Dim id = NewItem("J1 hidden", "J1WKN", 9101)
        Sql("UPDATE Items SET Hide=1 WHERE ID=" & id)
        UI(Sub() Start().Fill_Tables())
        Serve("https://quotes-a.example/quote/J1WKN.html", Page("20,00", "02.12.2025"))
        Click(UI(Function() Start().BarButtonItem22))
        WaitFor(Function() Quotes(id) = 1, "quote of the hidden item", 60)
        Idle()
        Assert.Equal(20.0, CDbl(Sql("SELECT Quote FROM Hist WHERE ID=" & id)))
    End Sub

    ' Auto update on (settings window) runs Update all quotes when Timer2 has counted down.
    <Fact>
    Public Sub J4_auto_update_updates_on_the_timer()
        Sync(Std)
        Dim id = NewItem("J4 Theta", "J4WKN", 9101)
        Serve("https://quotes-a.example/quote/J4WKN.html", Page("30,00", "03.12.2025"))
        Click(UI(Function() Start().BarButtonItem20))
        Dim f = WaitForm(Of QC3x.Configform)()
        UI(Sub()
               f.CheckEdit22.Checked = True
               f.SpinEdit9.EditValue = 1
               f.RadioGroup4.EditValue = True
               f.SimpleButton1.PerformClick()
               Start().Timer2.Interval = 300
           End Sub)
        Try
            Assert.True(UI(Function() Start().Timer2.Enabled))
            WaitFor(Function() Quotes(id) = 1, "auto update", 60)
        Finally
            ' The timer is off once no update it started is under way: such an update switches the
            ' timer on again when it ends.
            WaitFor(Function()
                        QC3x.Module1.Config.AutoUpdate = False
                        Start().Timer2.Enabled = False
                        Start().Timer2.Interval = 60000
                        Return Not New StackTrace().GetFrames().Any(Function(x) x.GetMethod().Name = "Timer2_Tick")
                    End Function, "end of the timer's update")
            Idle()
        End Try
    End Sub

    ' One click on the stop button of the status bar ends an update started from the toolbar
    ' (both clicked with the mouse, as the user does) after the current item.
    <Fact>
    Public Sub J5_stop_button_ends_the_update()
        Sync(Std)
        Dim ids = Enumerable.Range(1, 20).Select(Function(i) NewItem("J5 " & i, "J5WKN" & i, 9101, "J5")).ToList()
        For i = 1 To 20
            Serve("https://quotes-a.example/quote/J5WKN" & i & ".html", Page("40,00", "04.12.2025"))
        Next
        ShowTab("J5")
        Dim v = UI(Function() Descendants(Start()).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).First(
                       Function(x) TypeOf x.Tag Is DevExpress.XtraBars.BarItemLink AndAlso CType(x.Tag, DevExpress.XtraBars.BarItemLink).Item Is Start().BarButtonItem18))
        Mouse(UI(Function() v.Owner.PointToScreen(New Drawing.Point(v.Bounds.X + v.Width \ 2, v.Bounds.Y + v.Height \ 2))))
        Dim e = UI(Function() Descendants(Start()).OfType(Of DevExpress.XtraEditors.ButtonEdit).First(Function(x) x.Properties Is Start().RepositoryItemButtonEdit1))
        WaitFor(Function() e.Controls.OfType(Of Button)().Count(Function(b) b.Visible) = 2, "stop button shown")
        Mouse(UI(Function() e.Controls.OfType(Of Button)().Last(Function(b) b.Visible).PointToScreen(New Drawing.Point(10, 10))))
        Idle()
        Assert.InRange(ids.Sum(Function(id) Quotes(id)), 1, 19)
    End Sub

    ' A click of the mouse's left button at that point of the screen, at once (MouseClick would wait
    ' for the running update to end).
    Private Shared Sub Mouse(p As Drawing.Point)
        Xdotool("mousemove --sync " & p.X & " " & p.Y & " click 1")
    End Sub

    ' Loading the history of a portfolio reads Yahoo's CSV for each of its items.
    <Fact>
    Public Sub J6_portfolio_history_download_stores_the_csv_rows()
        Dim id = NewItem("J6 Iota", "J6WKN", 9101)
        Serve("https://query1.finance.yahoo.com/v7/finance/download/J6WKN", "Date,Open,High,Low,Close,Adj Close,Volume" & vbLf &
              "2025-11-03,5.0,5.5,4.5,5.25,5.25,300" & vbLf & "2025-11-04,5.3,6.0,5.1,5.75,5.75,400" & vbLf)
        ShowTab("J6 Iota")
        Click(UI(Function() Start().BarButtonItem55))
        WaitFor(Function() Quotes(id) = 2, "history rows")
        Assert.Equal(5.75, CDbl(Sql("SELECT MAX(Quote) FROM Hist WHERE ID=" & id)))
    End Sub

    ' Thinning out keeps the last quote of each day of the item.
    <Fact>
    Public Sub J7_thin_out_keeps_the_last_quote_of_each_day()
        Dim id = NewItem("J7 Kappa", "J7WKN", 9101)
        Sql("INSERT Hist (ID, QuoteDate, Quote) VALUES (" & id & ", '20251201 09:00', 1), (" & id & ", '20251201 12:00', 2), (" & id & ", '20251201 17:30', 3), (" & id & ", '20251202 10:00', 4)")
        Focus(id)
        Click(UI(Function() Start().BarButtonItem36))
        WaitFor(Function() Quotes(id) = 2, "thinned out")
        Assert.Equal(7.0, CDbl(Sql("SELECT SUM(Quote) FROM Hist WHERE ID=" & id)))
    End Sub

    ' The settings window's exchange-rate download stores today's rate of each auto-update currency.
    <Fact>
    Public Sub A7_currency_download_stores_the_rate()
        Sync(Std)
        Sql("INSERT Currencies (Currency, AutoUpdate, Symbol, ServerID) SELECT 'CHF', 1, 'A7CHF', ServerID FROM Servers WHERE ZID=9103")
        Dim cur = CInt(Sql("SELECT MAX(CurID) FROM Currencies"))
        Serve("https://fx-a.example/fx/A7CHF.html", "<p>Rate</p><p>0,9250</p>")
        UI(Sub() Start().Fill_Tables())
        Click(UI(Function() Start().BarButtonItem20))
        Dim f = WaitForm(Of QC3x.Configform)()
        UI(Sub()
               f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3
               f.SimpleButton2.PerformClick()
               f.SimpleButton1.PerformClick()
           End Sub)
        Assert.Equal(0.925, CDbl(Sql("SELECT Quote FROM CurHist WHERE CurID=" & cur)))
        Assert.Equal(Today, CDate(Sql("SELECT QuoteDate FROM CurHist WHERE CurID=" & cur)))
    End Sub

    ' A change made in the quote sources window is saved with OK.
    <Fact>
    Public Sub J41_quote_sources_window_saves_a_change()
        Sync(Std)
        Dim sid = CInt(Sql("SELECT ServerID FROM Servers WHERE ZID=9102"))
        Click(UI(Function() Start().BarButtonItem13))
        Dim f = WaitForm(Of QC3x.Server)()
        UI(Sub()
               Dim h = Enumerable.Range(0, f.GridView1.RowCount).First(Function(i) CInt(f.GridView1.GetRowCellValue(i, "ServerID")) = sid)
               f.GridView1.SetRowCellValue(h, f.GridView1.Columns("Comment"), "edited in J41")
               f.SimpleButton1.PerformClick()
           End Sub)
        Assert.Equal("edited in J41", Sql("SELECT Comment FROM Servers WHERE ServerID=" & sid))
    End Sub

    ' The version check (Timer5) asks the update server.
    <Fact>
    Public Sub J52_version_check_asks_the_update_server()
        Serve("https://updates-primary.example/version.txt", "3.0.0")
        UI(Sub() Start().Timer5.Interval = 100)
        WaitFor(Function() File.ReadAllText(Environment.GetEnvironmentVariable("QC_TEST_WEBLOG")).Contains("GET https://updates-primary.example/version.txt 200"), "version request")
        WaitFor(Function() Now.Subtract(QC3x.Module1.DLversion).TotalMinutes < 1, "DLversion set")
    End Sub

    ' A page without the quote: Parse fails, the row's status names the missing text, nothing is stored.
    <Fact>
    Public Sub Page_without_the_quote_sets_a_parse_error()
        Sync(Std)
        Dim id = NewItem("Fault page", "FPWKN", 9101)
        Serve("https://quotes-a.example/quote/FPWKN.html", "<html><body>No quotes today</body></html>")
        Focus(id)
        Click(UI(Function() Start().BarButtonItem17))
        WaitFor(Function() Status(id) <> "", "status")
        Assert.Equal("Parse error (Quote): 'Last price'", Status(id))
        Assert.Equal(0, Quotes(id))
    End Sub

    ' A second quote at the same time replaces the first (unique index, error 2601).
    <Fact>
    Public Sub Quote_at_the_same_time_replaces_the_stored_one()
        Sync(Std)
        Dim id = NewItem("Fault dup", "FDWKN", 9101)
        For Each price In {"1,00", "2,00"}
            Serve("https://quotes-a.example/quote/FDWKN.html", Page(price, "05.12.2025"))
            UI(Sub() Start().QCDataSet.QCview.FindById(id)("Status") = DBNull.Value)
            Focus(id)
            Click(UI(Function() Start().BarButtonItem17))
            WaitFor(Function() Status(id) <> "", "status")
            Assert.Equal("ok", Status(id))
        Next
        Assert.Equal(1, Quotes(id))
        Assert.Equal(2.0, CDbl(Sql("SELECT Quote FROM Hist WHERE ID=" & id)))
    End Sub

    ' An entry without the closing "__" is skipped: its row keeps only its ZID.
    <Fact>
    Public Sub Server_entry_without_closing_marks_is_skipped()
        Sync(Std.Concat({Entry(9105, "Cut off", "https://cut.example/[&wkn]", "Price").TrimEnd("_"c)}).ToArray())
        Assert.Equal("", Sql("SELECT Name FROM Servers WHERE ZID=9105"))
        Assert.Equal("Test quotes A", Sql("SELECT Name FROM Servers WHERE ZID=9101"))
    End Sub

    ' A list with the stamp already applied changes nothing.
    <Fact>
    Public Sub Server_list_with_the_same_stamp_is_not_applied()
        Sync(Std)
        Dim list = File.ReadAllText(Web & "servers-a.example/servers.txt")
        Serve("https://servers-a.example/servers.txt", list.Replace("Test quotes A", "Renamed"))
        UI(Sub() GetType(QC3x.Start).GetMethod("Check_Servers", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Start(), Nothing))
        Assert.Equal("Test quotes A", Sql("SELECT Name FROM Servers WHERE ZID=9101"))
    End Sub
End Class
