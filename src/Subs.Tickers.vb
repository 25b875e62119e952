' Restores the five news ticker slots to their defaults: each slot is switched on and given a feed
' address and a display color, and the speed and reload values shared by all tickers are set.
Namespace QC3x
Partial Module Subs
    Public Sub Reset_Tickers()
        ' Ticker, Ticker_url and Ticker_Color all use the same index for the same slot, so each
        ' array must hold at least five entries.
        Config.Ticker(0) = True
        Config.Ticker(1) = True
        Config.Ticker(2) = True
        Config.Ticker(3) = True
        Config.Ticker(4) = True

        Config.Ticker_url(0) = "https://www.n-tv.de/181.rss"
        Config.Ticker_url(1) = "https://www.handelsblatt.com/contentexport/feed/finanzen/"
        Config.Ticker_url(2) = "https://www.finanznachrichten.de/rss-aktien-nachrichten"
        Config.Ticker_url(3) = "https://www.godmode-trader.de/feeds/deutschland-und-europa"
        Config.Ticker_url(4) = "https://finanzkasper.de/cms/index.php?id=61&type=9818"

        ' The three-argument FromArgb sets alpha to 255, so these colors are opaque like the named
        ' Gold.
        Config.Ticker_Color(0) = Drawing.Color.FromArgb(152, 251, 152)
        Config.Ticker_Color(1) = Drawing.Color.Gold
        Config.Ticker_Color(2) = Drawing.Color.FromArgb(245, 245, 220)
        Config.Ticker_Color(3) = Drawing.Color.FromArgb(221, 247, 252)
        Config.Ticker_Color(4) = Drawing.Color.FromArgb(255, 255, 110)

        Config.TickerSpeed = 4
        Config.TickerReload = 5

    End Sub

End Module
End Namespace
