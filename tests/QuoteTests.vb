<Collection("QC")>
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

    ' Serves a servers.txt with a new stamp and runs the program's own sync (J40, run at start-up).
    Private Shared Sub Sync(ParamArray lines() As String)
        Serve("https://servers-a.example/servers.txt", "stamp " & Guid.NewGuid().ToString() & vbLf & String.Join(vbLf, lines) & vbLf)
        UI(Sub()
               GetType(QC3x.Start).GetMethod("Check_Servers", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Start(), Nothing)
               Start().ServersTableAdapter.Fill(Start().QCDataSet.Servers)
           End Sub)
    End Sub

    ' A new item in a new portfolio, quoted by the source of that ZID; returns its ID.
    Private Shared Function NewItem(name As String, wkn As String, zid As Integer) As Integer
        Sql("INSERT Depots (DepotName, Pos) VALUES ('" & name & "', 99)")
        Sql("INSERT Items (Item, WKN, ISIN, TICKER, DepotID, ServerID) SELECT '" & name & "', '" & wkn & "', 'XX" & wkn & "', '" & wkn &
            "', MAX(DepotID), (SELECT ServerID FROM Servers WHERE ZID=" & zid & ") FROM Depots")
        Dim id = CInt(Sql("SELECT MAX(ID) FROM Items"))
        UI(Sub() Start().Fill_Tables())
        Return id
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

    ' J40: a new stamp brings new and changed sources; a source no longer listed and not used is removed.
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

    ' J3: Update Security downloads the item's page, parses it with its source and stores the quote.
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

    ' C1: the server test lists the sources that parse the item's page; the one picked becomes its source.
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

    ' I3: the ticker search lists the hits for the ISIN; the one taken over becomes the ticker.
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

    ' I8: the item window's history download reads Yahoo's CSV for the dates chosen into Hist.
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

    ' J45: with news on, the feed's channel and items become the ticker's texts and links.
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
               f.CheckEdit34.Checked = False
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() QC3x.Module1.TickerLabel(1).Text = "Mon, 14 Dec 2026 17:40:00 +0100 : First headline", "ticker text")
        Assert.Equal("https://news-j45.example/1", UI(Function() QC3x.Module1.TickerLabel(1).ToolTip))
        Assert.StartsWith("J45 News", UI(Function() QC3x.Module1.TickerLabel(0).Text))
    End Sub
End Class
