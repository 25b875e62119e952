' Downloads daily historical quotes for one item from up to three web sources, walks the returned
' CSV or HTML text by plain string searches, and passes each day's values to Start.Write_Hist
' before redrawing the chart. The item's HistSource picks the source: 1, 2 or 3 runs one block,
' and 0 tries them in order, with GoTo jumping to the next block when a download or page check
' fails. The form stays disabled under a wait cursor for the whole run, and the Finally block
' restores it on every exit path. Start.BarEditItem1 shows progress, and DoEvents lets the UI
' repaint between rows.
Imports System.Globalization.CultureInfo
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors

Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' rowi supplies the symbol fields (TICKER, ISIN, WKN), the currency and the stored exchange.
    ''' Form_ says whether the exchange index comes from LookUpEdit1 or from the row. Dat1 and Dat2
    ''' bound the requested days.
    ''' </summary>
    Sub Hist_Quotes(ByVal rowi As QCDataSet.QCviewRow, ByVal Form_ As Boolean, ByVal Dat1 As Date, ByVal Dat2 As Date)
        'global, from form
        Dim DateS As Date, Date1Z As Date, Date2Z As Date
        Dim S1, S2, S3, Itemx, Symb, Symbol As String
        Dim address2 As String, ExchString As String
        'local
        Dim Y1, Y2, i, iold, k As Integer
        Dim Y4, Y6 As Short
        Dim Vol, VolX As Long
        Dim Hi, Lo, Clo, AClo As Double
        Dim MM1, MM2, JJ1, JJ2, JJ, LastJJ As Integer
        Dim MM, YY, LastMM, LastYY As String
        Dim IDX, Exch As Integer
        'local
        Dim R1, R2, E1, E2, R3, Et1, Et2 As Integer
        Dim TT As String
        Dim Source As Integer
        Dim CurS As String

        S3 = ""
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try

        ' HistSource is read from the Items table by the row's Id, not from the view row. A value
        ' outside 0 to 3 fails every source test and falls through to Fine without downloading.
        Source = Start.QCDataSet.Items.FindByID(rowi.Id).HistSource
        ' The currency code is used only in the second source's URL.
        CurS = Start.QCDataSet.Currencies.FindByCurID(rowi.CurID).Currency

        Log(q(492) & " " & rowi.Item)
        ' Source 0 starts here. A failure jumps to ArivaHist, but that block and the one after it
        ' run only for Source 0, so with Source 1 a failure ends at Fine.
        If Source = 0 Or Source = 1 Then '-----------------------------------------Yahoo BEGIN
            'download hist data from Yahoo
            If DateDiff(DateInterval.Day, Dat1.Date, Dat2.Date) <= 0 Then LogErr(q(339)) : Me.Cursor = Cursors.Default : Me.Enabled = True : Exit Sub ' if same date then exit
            'Loop until Days<=200
            ExchString = ""
            Symb = rowi.TICKER

            ' An empty ticker falls back to the ISIN, and the ISIN is then sent as the symbol.
            If Symb = "" Then LogErr("No Ticker in Item, trying ISIN...") : Symb = rowi.ISIN
            Symbol = Symb
            Log("Ticker: " & Symbol)
            Date1Z = Dat1
            Date2Z = Dat2
            ' Requests cover at most 200 days. For Dat2 500 days after Dat1, the windows are days
            ' 0–200, 200–400 and 400–500. Each shared boundary day is requested twice.
            If DateDiff("d", Date1Z, Dat2) > 200 Then Date2Z = DateAdd("d", 200, Date1Z)
            Prog.Minimum = 0
            ' The range spans the whole period, although progress is shown through BarEditItem1
            ' below.
            Prog.Maximum = DateDiff("d", Date1Z, Dat2)
            'Loop BEGIN
            Start.BarEditItem1.EditValue = 0
            Do
                Itemx = rowi.Item
                Log(Itemx & " : " & q(341) & " " & Date1Z & " " & q(338) & " " & Date2Z)
                MM1 = Month(Date1Z) - 1
                JJ1 = DateAndTime.Day(Date1Z)
                Y1 = Year(Date1Z)
                MM2 = Month(Date2Z) - 1
                JJ2 = DateAndTime.Day(Date2Z)
                Y2 = Year(Date2Z)
                Const tzOffset As Long = 621355968000000000L
                Dim UnixZero As Date = New Date(tzOffset)
                ' Seconds between the window date and UnixZero, built from tzOffset ticks.
                ' Math.Abs drops the sign, and CInt limits the value to the Integer range before
                ' it widens to Long.
                Dim startUnix As Long = CInt(Math.Abs(Date1Z.Subtract(UnixZero).TotalSeconds))
                Dim endUnix As Long = CInt(Math.Abs(Date2Z.Subtract(UnixZero).TotalSeconds))
                ' ExchString is empty in this block, so the symbol goes out unchanged. period1 and
                ' period2 carry the seconds computed above.
                address2 = "https://query1.finance.yahoo.com/v7/finance/download/" & Symbol & ExchString & "?period1=" & startUnix & "&period2=" & endUnix & "&interval=1d&events=history" 'OHLCV
                Log(q(342) & "," & Itemx & ", [" & Symb & "], URL " & address2)
                Log("URL=" & address2)
                ' S1 is handled as an error text, where empty means success, and S3 as the
                ' downloaded body.
                S1 = DL2(address2, S3)
                ' An empty body also counts as a failure and is logged as "No Source".
                If S1 <> "" Or S3 = "" Then
                    If S3 = "" Then S1 = "No Source"
                    LogErr("Yahoo Hist Download " & S1) : GoTo ArivaHist
                End If
                i = 1
                iold = 1
                LastJJ = 0
                LastMM = ""
                LastYY = ""
                ' Each CSV row is located by finding the next "-" after iold and backing up 4
                ' characters to the start of a yyyy-MM-dd date. When no "-" remains, InStr gives
                ' 0, i becomes -4 and parsing stops. An HTML comment opener also stops it.
                Do
                    i = InStr(iold, S3, "-", CompareMethod.Text)
                    i = i - 4
                    If i < 0 OrElse Mid(S3, i, 4) = "<!--" Then Exit Do
                    ' Successive commas split the row. E1 ends field 1 (the date), E2 ends field
                    ' 2, R3 ends field 3, iold ends field 4 and Et1 ends field 5. iold doubles as
                    ' the search start for the next row.
                    E1 = InStr(i, S3, ",", CompareMethod.Text)
                    E2 = InStr(E1 + 1, S3, ",", CompareMethod.Text)
                    R3 = InStr(E2 + 1, S3, ",", CompareMethod.Text)
                    iold = InStr(R3 + 1, S3, ",", CompareMethod.Text)
                    Et1 = InStr(iold + 1, S3, ",", CompareMethod.Text) - 1 + 1
                    Et2 = InStr(Et1 + 1, S3, ",", CompareMethod.Text) - 1
                    ' When the text contains "Adj Close", volume is the seventh field, running up
                    ' to the line feed or to the end of text on the last row. Otherwise the field
                    ' after Et1, up to the next comma, is read as volume.
                    If InStr(S3, "Adj Close", CompareMethod.Binary) > 0 Then
                        Et1 = Et2 + 1
                        Et2 = InStr(Et1 + 1, S3, vbLf, CompareMethod.Text) - 1
                        If Et2 = -1 Then Et2 = Len(S3)
                    End If
                    ' Date parts sit at fixed offsets from i: year at 0, month at 5, day at 8.
                    ' They are reassembled as dd.MM.yyyy and parsed with de-DE, so the result does
                    ' not depend on the user's culture.
                    JJ = CInt(Mid(S3, i + 8, 2))
                    MM = Mid(S3, i + 5, 2)
                    YY = Mid(S3, i, 4)
                    If LastJJ = 0 Then LastJJ = JJ
                    If LastMM = "" Then LastMM = MM
                    If LastYY = "" Then LastYY = YY
                    DateS = Date.Parse(JJ & "." & MM & "." & YY, CreateSpecificCulture("de-de"))
                    ' All three sources stamp their dates with 23:01:00, so rows from any of them
                    ' carry the same time of day.
                    DateS = CDate(DateS & " " & TimeValue("23:01:00"))
                    VolX = 0
                    Try
                        ' A volume that fails to parse is logged and left at 0, so the row is
                        ' still written.
                        VolX = CLng(Mid(S3, Et1 + 1, Et2 - Et1))
                    Catch ex As Exception
                        Log(q(670))
                    End Try
                    ' Arguments in order: field 5, date, volume, field 2, field 5 again, field 4,
                    ' field 3.
                    S1 = Start.Write_Hist(rowi, Val(Mid(S3, iold + 1, Et1 - iold - 1)), DateS, VolX, Val(Mid(S3, E1 + 1, E2 - E1 - 1)), Val(Mid(S3, iold + 1, Et1 - iold - 1)), Val(Mid(S3, R3 + 1, iold - R3 - 1)), Val(Mid(S3, E2 + 1, R3 - E2 - 1)))
                    ' "ok" is logged as progress, the q(380) result is passed over silently, and
                    ' any other text is logged as an error.
                    If S1 = "ok" Then
                        Log(Itemx & " " & DateS)
                    ElseIf S1 <> q(380) Then
                        LogErr(S1)
                    End If
                    Start.BarEditItem1.EditValue += 1.4
                    ' Exceptions from DoEvents are swallowed so one repaint problem does not stop
                    ' the import.
                    Try
                        My.Application.DoEvents()
                    Catch ex As Exception
                    End Try
                Loop
                ' The window loop stops once the current window start is 200 days or fewer from
                ' Dat2. Otherwise the window moves up by 200 days, and the last one is clipped to
                ' Dat2.
                If DateDiff("d", Date1Z, Dat2) <= 200 Then Exit Do
                Date1Z = Date2Z
                Date2Z = DateAdd("d", 200, Date2Z)
                If DateDiff("d", Date1Z, Dat2) < 200 Then Date2Z = Dat2
            Loop
            Start.BarEditItem1.EditValue = 0
            Me.Cursor = Cursors.Default
            Log(q(346) & " Yahoo.")
            Me.Enabled = True
            Start.Drawchartnow()
            Exit Sub
        End If '-----------------------------------------Yahoo END

ArivaHist:

        ' The symbol is tried in the order WKN, ISIN, TICKER. With none set, control skips to the
        ' third source.
        If Source = 0 Or Source = 2 Then '-----------------------------------------Ariva BEGIN
            Symb = rowi.WKN
            If Symb = "" Then Symb = rowi.ISIN
            If Symb = "" Then Symb = rowi.TICKER
            If Symb = "" Then LogErr("No Symbol (ISIN Or Ticker)") : GoTo StockWorldHist
            Exch = 0
            ' From the form, the lookup's value is used, and an empty lookup means index 0.
            ' Otherwise the row's stored exchange is used.
            If Form_ Then ' if called from form
                If IsDBNull(LookUpEdit1.EditValue) Then IDX = 0 Else IDX = LookUpEdit1.EditValue
            Else
                IDX = rowi.StockExchange
            End If
            ' Maps the exchange index to the boerse_id URL value. Any index without a case uses
            ' the same value as index 0.
            Select Case IDX
                Case 0 'Stuttgart
                    ExchString = "6"
                Case 1 'Frankfurt
                    ExchString = "1"
                Case 2 'Berlin
                    ExchString = "5"
                Case 3 'Hamburg
                    ExchString = "4"
                Case 4 'Munich
                    ExchString = "0"
                Case 5 'Dusseldorf
                    ExchString = "17"
                Case 6 'Hannover
                    ExchString = "85"
                Case 7 'Leipzig
                    ExchString = "58"
                Case 8 'NYSE
                    ExchString = "170"
                Case 9 'NASDAQ
                    ExchString = "130"
                Case 10 'TFS
                    ExchString = "39"
                Case 11 'Vienna
                    ExchString = "12"
                Case 12 'London
                    ExchString = "34"
                Case 13 'Paris
                    ExchString = "48"
                Case 14 'AMEX
                    ExchString = "131"
                Case 15 'ASX
                    ExchString = "207"
                Case 16 'HongKong
                    ExchString = "162"
                Case 17 'Madrid
                    ExchString = "16"
                Case 18 'Toronto
                    ExchString = "21"
                Case 19 'Shenzen
                    ExchString = "41"
                Case 20 'SIX
                    ExchString = "83"
                Case 21 'XETRA
                    ExchString = "83"
                Case Else
                    ExchString = "6"
            End Select
            Date1Z = Dat1
            Date2Z = Dat2
            Itemx = rowi.Item
            Prog.Minimum = 0
            ' Roughly the number of weekdays in the range: days × 5 / 7.
            Prog.Maximum = DateDiff("d", Date1Z, Dat2) * 5 / 7
            'Loop BEGIN
            Start.BarEditItem1.EditValue = 0
            ' Y6/Y4 is a year/month counter started one month before Dat1's month, so the first
            ' pass fetches Dat1's month. For Dat1 in March 2021, Y4 starts at 2 and becomes 3.
            Y6 = Year(Dat1)
            Y4 = Month(Dat1) - 1
Ariva4:     Do
                Y4 = Y4 + 1
                If Y4 = 13 Then Y4 = 1 : Y6 = Y6 + 1
                ' Compares months as 12 × year + month. With Dat2 in May 2021, June gives 12 ×
                ' 2021 + 6 > 12 × 2021 + 5, so the loop leaves through Ariva1.
                If 12 * Y6 + Y4 > 12 * Year(Dat2) + Month(Dat2) Then GoTo Ariva1
                ' Day 0 of the following month is the last day of month Y4. For example,
                ' DateSerial(2021, 4, 0) is 31 March 2021, and month 13 rolls over to 31 December.
                DateS = DateSerial(Y6, Y4 + 1, 0)
                address2 = "https://www.ariva.de/quote/historic.m?a=" & Symb & "&go=1&boerse_id=" & ExchString & "&month=" & Format(DateS, "yyyy-MM-dd") & "&currency=" & CurS & "&clean_split=1&clean_bezug=1"
                Log("URL=" & address2)
                S1 = DL2(address2, S3)
                ' A failed month abandons the later months and goes to the third source. Rows
                ' already written stay.
                If S1 <> "" Then LogErr("Ariva Hist Download " & S1) : GoTo StockWorldHist
                ' Quote characters are removed so that markers and fixed offsets below can be
                ' matched without them.
                S3 = Replace(S3, """", "")
                S2 = "Historische Kurse ("
                R1 = InStr(1, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340)) : GoTo StockWorldHist
' Each table row is found by the next "arrow0" after R1. When none is left, control re-enters the
' outer loop at Ariva4 for the next month. The date text starts 13 characters after the marker and
' ends at the next "</".
Ariva2:         S2 = "arrow0"
                R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then GoTo Ariva4
                R1 = R1 + 13
                S2 = "</"
                R2 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R2 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -2") : GoTo StockWorldHist
                Try
                    DateS = Date.Parse(Mid(S3, R1, R2 - R1), CreateSpecificCulture("de-de"))
                Catch ex As Exception
                    LogErr("Ariva Hist Download " & q(340) & " -3") : GoTo StockWorldHist
                End Try
                ' Rows dated before the day preceding Dat1, or after Dat2, are skipped through
                ' Ariva3, which continues the row search from the current position.
                If DateS < DateAdd(DateInterval.Day, -1, Dat1) Or DateS > Dat2 Then GoTo Ariva3
                'Actual DateS Read & Check 
                DateS = CDate(DateS & " " & TimeValue("23:01:00"))
                ' Four value cells follow, each found after a "right " marker. The first starts 8
                ' characters in, and the others start after the next ">". Each value runs to the
                ' next space and is parsed with de-DE. An unparsable value becomes 0, but a
                ' missing marker abandons this source.
                S2 = "right "
                R1 = InStr(R2, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -4") : GoTo StockWorldHist
                R1 = R1 + 8
                S2 = " "
                R2 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R2 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -5") : GoTo StockWorldHist
                Try
                    Lo = Double.Parse(Mid(S3, R1, R2 - R1), CreateSpecificCulture("de-de"))
                Catch ex As Exception
                    Lo = 0
                End Try
                S2 = "right "
                R1 = InStr(R2, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -6") : GoTo StockWorldHist
                S2 = ">"
                R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -7") : GoTo StockWorldHist
                R1 = R1 + 1
                S2 = " "
                R2 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R2 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -5") : GoTo StockWorldHist
                Try
                    AClo = Double.Parse(Mid(S3, R1, R2 - R1), CreateSpecificCulture("de-de"))
                Catch ex As Exception
                    AClo = 0
                End Try
                S2 = "right "
                R1 = InStr(R2, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -9") : GoTo StockWorldHist
                S2 = ">"
                R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -10") : GoTo StockWorldHist
                R1 = R1 + 1
                S2 = " "
                R2 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R2 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -11") : GoTo StockWorldHist
                Try
                    Hi = Double.Parse(Mid(S3, R1, R2 - R1), CreateSpecificCulture("de-de"))
                Catch ex As Exception
                    Hi = 0
                End Try
                S2 = "right "
                R1 = InStr(R2, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -12") : GoTo StockWorldHist
                S2 = ">"
                R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -13") : GoTo StockWorldHist
                R1 = R1 + 1
                S2 = " "
                R2 = InStr(R1, S3, S2, CompareMethod.Binary)
                If R2 < 2 Then LogErr("Ariva Hist Download " & q(340) & " -14") : GoTo StockWorldHist
                Try
                    Clo = Double.Parse(Mid(S3, R1, R2 - R1), CreateSpecificCulture("de-de"))
                Catch ex As Exception
                    Clo = 0
                End Try
                ' Arguments in order: Clo, date, Vol, Lo, Clo, Hi, AClo. Vol gets no value
                ' anywhere in this block.
                S1 = Start.Write_Hist(rowi, Clo, DateS, Vol, Lo, Clo, Hi, AClo)
                If S1 = "ok" Then
                    Log(Itemx & " " & DateS & " " & Clo)
                ElseIf S1 <> q(380) Then
                    LogErr(S1)
                End If
                Start.BarEditItem1.EditValue = Start.BarEditItem1.EditValue + 1
' Rows are iterated by GoTo Ariva2 and months by GoTo Ariva4, so the Loop statement is never
' reached. The only normal exit is the GoTo Ariva1 in the month check.
Ariva3:         My.Application.DoEvents()
                GoTo Ariva2
            Loop
Ariva1:
            Start.BarEditItem1.EditValue = 0
            Me.Cursor = Cursors.Default
            Log(q(346) & " Ariva.")
            Me.Enabled = True
            Start.Drawchartnow()
            Exit Sub
        End If ' ARIVA END

StockWorldHist: '-----------------------------------------------------Stockworld BEGIN
        ' The first request fetches a profile page only to read the site's own symbol, taken after
        ' "secu=" up to the next double quote. Later requests use that symbol.
        If Source = 0 Or Source = 3 Then
            Symb = rowi.WKN
            If Symb = "" Then Symb = rowi.ISIN
            If Symb = "" Then Symb = rowi.TICKER
            If Symb = "" Then LogErr("No Symbol") : GoTo Fine
            address2 = "http://www.stock-world.de/detail/profile.m?a=" & Symb
            Log("URL Ticker  " & address2)
            S1 = DL2(address2, S3)
            If S1 <> "" Then LogErr("Stockworld Hist Download " & S1) : GoTo Fine
            S2 = "Profil anzeigen"
            R1 = InStr(1, S3, S2, CompareMethod.Binary)
            If R1 < 2 Then LogErr("Stockworld Hist Download " & q(340)) : GoTo Fine
            S2 = "secu="
            R1 = InStr(R1, S3, S2, CompareMethod.Binary)
            If R1 < 2 Then LogErr("Stockworld Hist Download " & q(340)) : GoTo Fine
            R2 = InStr(R1 + Len(S2), S3, """", CompareMethod.Text)
            Symbol = Mid(S3, R1 + Len(S2), R2 - R1 - Len(S2))
            Log("Ticker " & Symbol)
            Date1Z = Dat1
            Date2Z = Dat2
            Prog.Minimum = 0
            Prog.Maximum = DateDiff("d", Date1Z, Dat2)
            'Loop BEGIN
            Start.BarEditItem1.EditValue = 0
            ' History pages are numbered from 0. After each page, the loop continues only if that
            ' page contains a link to page K + 1.
            K = 0
            Do
                address2 = "http://www.stock-world.de/detail/" & Symbol & "-Historisch.html?page=" & K
                S1 = DL2(address2, S3)
                ' A failed page or a page without the ">Schluss<" marker ends paging, and rows
                ' already written are kept.
                If S1 <> "" Then LogErr("Stockworld Hist Download " & S1) : Exit Do
                S2 = ">Schluss<"
                R1 = InStr(1, S3, S2, CompareMethod.Binary)
                If R1 < 2 Then LogErr("Stockworld Hist Download " & q(340)) : Exit Do
                Do
' Each row is located by the marker chain "arrow", "</td>", "<td>". The date is the next 8
' characters, parsed with de-DE, so it is read as a two-digit-year date such as dd.MM.yy.
ArivaX:             Try
                        S2 = "arrow"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = "</td>"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = "<td>"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        R1 = R1 + 4
                        TT = Mid(S3, R1, 8)
                        Try
                            DateS = Date.Parse(TT, CreateSpecificCulture("de-de"))
                            DateS = CDate(DateS & " " & TimeValue("23:01:00"))
                        Catch ex As Exception
                            LogExc(ex) : GoTo Fine
                        End Try
                        ' Rows after the range are skipped by searching on from R1. The first row
                        ' before the range ends the whole download at Fine, so the rows are
                        ' treated as ordered newest first.
                        If DateS > Date2Z Then GoTo ArivaX
                        If DateS < Date1Z Then GoTo Fine
                        'Actual DateS Read & Check 
                        S2 = "<td class="
                        R1 = InStr(R1 + 1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = ">"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        R1 = R1 + 1
                        S2 = "<"
                        R2 = InStr(R1, S3, S2, CompareMethod.Binary) - R1
                        If R2 < 1 Then Exit Do
                        S2 = Mid(S3, R1, R2)
                        Try
                            Lo = Double.Parse(S2, CreateSpecificCulture("de-de"))
                        Catch ex As Exception
                            LogExc(ex) : GoTo Fine
                        End Try
                        '
                        S2 = "<td class="
                        R1 = InStr(R1 + 1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = ">"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        R1 = R1 + 1
                        S2 = "<"
                        R2 = InStr(R1, S3, S2, CompareMethod.Binary) - R1
                        If R2 < 1 Then Exit Do
                        S2 = Mid(S3, R1, R2)
                        Try
                            AClo = Double.Parse(S2, CreateSpecificCulture("de-de"))
                        Catch ex As Exception
                            LogExc(ex) : GoTo Fine
                        End Try
                        '
                        S2 = "<td class="
                        R1 = InStr(R1 + 1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = ">"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        R1 = R1 + 1
                        S2 = "<"
                        R2 = InStr(R1, S3, S2, CompareMethod.Binary) - R1
                        If R2 < 1 Then Exit Do
                        S2 = Mid(S3, R1, R2)
                        Try
                            Hi = Double.Parse(S2, CreateSpecificCulture("de-de"))
                        Catch ex As Exception
                            LogExc(ex) : GoTo Fine
                        End Try
                        '
                        S2 = "<td class="
                        R1 = InStr(R1 + 1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = ">"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        R1 = R1 + 1
                        S2 = "<"
                        R2 = InStr(R1, S3, S2, CompareMethod.Binary) - R1
                        If R2 < 1 Then Exit Do
                        S2 = Mid(S3, R1, R2)
                        Try
                            Clo = Double.Parse(S2, CreateSpecificCulture("de-de"))
                        Catch ex As Exception
                            LogExc(ex) : GoTo Fine
                        End Try
                        '
                        S2 = "<td class="
                        R1 = InStr(R1 + 1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        S2 = ">"
                        R1 = InStr(R1, S3, S2, CompareMethod.Binary)
                        If R1 < 2 Then Exit Do
                        R1 = R1 + 1
                        S2 = "<"
                        R2 = InStr(R1, S3, S2, CompareMethod.Binary) - R1
                        If R2 < 1 Then Exit Do
                        S2 = Mid(S3, R1, R2)
                        Try
                            ' A "-" in the volume cell stands for no volume and is stored as 0.
                            If S2 = "-" Then Vol = 0 Else Vol = Double.Parse(S2, CreateSpecificCulture("de-de"))
                        Catch ex As Exception
                            LogExc(ex) : GoTo Fine
                        End Try
                        S1 = Start.Write_Hist(rowi, Clo, DateS, Vol, Lo, Clo, Hi, AClo)
                        If S1 = "ok" Then
                            Log(rowi.Item & ": " & DateS)
                        ElseIf S1 <> q(380) Then
                            LogErr(S1)
                        End If
                        Start.BarEditItem1.EditValue += 1.4
                        My.Application.DoEvents()
                    Catch ex As Exception
                        LogExc(ex)
                    End Try
                Loop
                ' Paging continues only while the current page links to the next page number.
                K = K + 1
                S2 = "/detail/" & Symbol & "-Historisch.html?page=" & K
                R1 = InStr(1, S3, S2, CompareMethod.Binary)
            Loop While R1 >= 2
        End If '-----------------------------------------------------Stockworld END
' Common end for every source that does not return earlier. It resets progress, restores the form
' and redraws the chart.
Fine:
        Start.BarEditItem1.EditValue = 0
        Me.Cursor = Cursors.Default
        Me.Enabled = True
        Start.Drawchartnow()
        Finally
            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

End Class
End Namespace
