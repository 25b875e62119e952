Imports QC3x

' Transactions, merge dialog and report window.
<Collection("QC"), Tidy>
Public Class ReportTests
    Private Shared ReportDepot As Integer

    ' A portfolio made through the program with its tab selected: the stock <isin>1 bought 10 at
    ' 30 twenty days ago and the hidden ETF <isin>2 bought 5 at 30, both quoted 40 ten days ago, in EUR.
    Private Shared Function Depot(name As String, isin As String) As Integer
        Dim f = Open(Of Depotname)(UI(Function() Start().BarButtonItem9))
        UI(Sub() f.TextEdit1.Text = name)
        Press(f.SimpleButton1)
        WaitFor(Function() CInt(Sql("SELECT COUNT(*) FROM Depots WHERE DepotName='" & name & "'")) = 1, name)
        Dim id = CInt(Sql("SELECT DepotID FROM Depots WHERE DepotName='" & name & "'"))
        WaitFor(Function() Start().XtraTabControl1.SelectedTabPage.Tooltip = CStr(id), name & " tab")
        For k = 1 To 2
            Sql("INSERT INTO Items (Item, ISIN, CurID, DepotID, CategoryTypeID, CategoryRegionID, CategorySectorID, Hide) VALUES ('" &
                name & k & "', '" & isin & k & "', 0, " & id & ", " & If(k = 1, 1, 4) & ", 1, 1, " & k - 1 & ")")
            Dim i = Sql("SELECT ID FROM Items WHERE ISIN='" & isin & k & "'")
            Sql("INSERT INTO Hist (ID, QuoteDate, Quote) VALUES (" & i & ", '" & Format(Today.AddDays(-10), "yyyyMMdd") & " 00:00:00', 40)")
            Sql("INSERT INTO Trans (ID, TransDate, Type, Shares, Price) VALUES (" & i & ", '" & Format(Today.AddDays(-20), "yyyyMMdd") & " 00:00:00', 1, " & If(k = 1, 10, 5) & ", 30)")
        Next
        UI(Sub()
               Start().Fill_Tables()
               Dim t = Start().XtraTabControl1
               For p = 0 To t.TabPages.Count - 1
                   If t.TabPages(p).Tooltip = CStr(id) Then t.SelectedTabPageIndex = p
               Next
           End Sub)
        Return id
    End Function

    ' Clicks a main window item once the window is idle (not busy with an earlier job) and waits for its window.
    Private Shared Function Open(Of T As Form)(item As DevExpress.XtraBars.BarItem) As T
        WaitFor(Function() item.Enabled AndAlso Start().XtraTabControl1.Enabled, item.Name)
        Click(item)
        Return WaitForm(Of T)()
    End Function

    ' Fills the file name into the open WinForms file dialog and confirms it.
    Private Shared Sub PickFile(file As String)
        Dim d = WaitForm(Of Form)("DialogForm")
        Dim ok = UI(Function()
                        Descendants(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                        Return Descendants(d).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")
                    End Function)
        Post(Sub() ok.PerformClick())
    End Sub

    ' The lines of a file once the program has closed it.
    Private Shared Function LinesOf(file As String) As String()
        Try
            Return IO.File.ReadAllLines(file)
        Catch
            Return {}
        End Try
    End Function

    Private Shared Sub Pick(cb As DevExpress.XtraEditors.ComboBoxEdit, text As String)
        UI(Sub() cb.SelectedIndex = cb.Properties.Items.IndexOf(text))
    End Sub

    ' Clicks the nav bar link of a report item.
    Private Shared Sub Nav(f As report, item As DevExpress.XtraNavBar.NavBarItem)
        UI(Sub()
               Dim l = Descendants(f).OfType(Of LinkLabel).First(Function(x) x.Text = item.Caption)
               GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New LinkLabelLinkClickedEventArgs(l.Links(0))})
           End Sub)
    End Sub

    Private Shared Function OpenReport() As report
        If ReportDepot = 0 Then ReportDepot = Depot("Report depot", "XR000000000")
        Dim f = Open(Of report)(UI(Function() Start().BarButtonItem53))
        UI(Sub() f.ShowHiddenButton.Checked = False)
        Return f
    End Function

    ' Mono's file dialog falls back to the Desktop folder, which this machine may lack.
    Private Shared Function OpenTransactions() As Transactions
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Return Open(Of Transactions)(UI(Function() Start().BarButtonItem2))
    End Function

    ' Clicks a button once its window takes clicks; Post where the click opens a modal window.
    Private Shared Sub Press(b As Button, Optional post As Boolean = False)
        WaitFor(Function() b.CanSelect, b.Name)
        If post Then App.Post(Sub() b.PerformClick()) Else UI(Sub() b.PerformClick())
    End Sub

    Private Shared Sub Close(f As Form, b As Button)
        Press(b)
        WaitFor(Function() Not f.Visible, f.Name & " closed")
    End Sub

    ' One QIF record (MDY date, ISIN as name) and a temporary QIF file of records.
    Private Shared Function Rec(d As Date, type As String, isin As String, cur As String, ParamArray more() As String) As String
        Return String.Join(vbLf, {"D" & d.Month & "." & d.Day & "." & d.Year, "N" & type, "Y" & isin, "@" & isin}.Concat(more).Concat({"F" & cur, "^", ""}))
    End Function

    Private Shared Function Qif(ParamArray recs() As String) As String
        Dim file = Path.GetTempFileName() & ".qif"
        IO.File.WriteAllText(file, "!Option:MDY" & vbLf & "!Type:Invst" & vbLf & String.Join("", recs))
        Return file
    End Function

    Private Shared Finished As Boolean

    ' Chooses the file for the import preview and starts the import; Done waits for its last log line.
    Private Shared Sub Import(f As Transactions, file As String)
        Press(f.ButtonEdit7.Controls.OfType(Of Button).First(), True)
        PickFile(file)
        WaitFor(Function() f.SimpleButton1.Enabled, "import preview")
        UI(Sub()
               Finished = False
               RemoveHandler Start().BarEditItem2.EditValueChanged, AddressOf Logged
               AddHandler Start().BarEditItem2.EditValueChanged, AddressOf Logged
           End Sub)
        MouseClick(f.SimpleButton1) ' right after the file dialog closed
    End Sub

    Private Shared Sub Logged(sender As Object, e As EventArgs)
        If CStr(Start().BarEditItem2.EditValue) = "---------- " & Module1.q(626) Then Finished = True
    End Sub

    Private Shared Sub Done()
        WaitFor(Function() Finished, "import finished")
    End Sub

    ' A purchase for a security of the portfolio, and one for a missing security in a new currency.
    <Fact>
    Public Sub T1_QIF_import_stores_records_and_creates_missing_security_and_currency()
        Dim id = Depot("QIF import", "XT100000000")
        Dim file = Qif(Rec(#3/5/2026#, "Kauf", "XT1000000001", "EUR", "I71.25", "Q10.5", "U748.13"),
                       Rec(#6/1/2026#, "Kauf", "XT1NEW000001", "ZAR", "I2.5", "Q100", "U250"))
        Dim f = OpenTransactions()
        UI(Sub() f.CheckEdit1.Checked = True)
        Import(f, file)
        Done()
        Close(f, f.SimpleButton2)
        Assert.Equal(10.5, CDbl(Sql("SELECT Shares FROM Trans t JOIN Items i ON i.ID = t.ID WHERE i.ISIN = 'XT1000000001' AND TransDate = '20260305 00:00:00' AND Price = 71.25")))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Trans t JOIN Items i ON i.ID = t.ID JOIN Currencies c ON c.CurID = i.CurID " &
                                 "WHERE i.ISIN = 'XT1NEW000001' AND i.Item = 'XT1NEW000001' AND c.Currency = 'ZAR' AND i.DepotID = " & id & " AND t.Shares = 100")))
    End Sub

    ' A record already stored is asked about (Trans_Multi) and skipped; a price below 1 compares exactly.
    <Fact>
    Public Sub T1_duplicate_record_is_asked_for_and_skipped()
        Depot("QIF twice", "XT200000000")
        Dim file = Qif(Rec(#3/5/2026#, "Kauf", "XT2000000001", "EUR", "I0.75", "Q100", "U75"))
        Dim f = OpenTransactions()
        Import(f, file)
        Done()
        IO.File.Copy(file, file & "2.qif")
        Import(f, file & "2.qif")
        Dim m = WaitForm(Of Trans_Multi)()
        Press(m.SimpleButton2)
        Done()
        Close(f, f.SimpleButton2)
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Trans t JOIN Items i ON i.ID = t.ID WHERE i.ISIN = 'XT2000000001' AND Price = 0.75")))
    End Sub

    ' A split record, once confirmed, splits the earlier transactions and quotes.
    <Fact>
    Public Sub T1_split_record_splits_transactions_and_quotes_when_confirmed()
        Depot("QIF split", "XT300000000")
        Dim f = OpenTransactions()
        Import(f, Qif(Rec(Today.AddDays(-5), "WP-Splitt", "XT3000000001", "EUR", "Q1|2")))
        Answer("Yes")
        Done()
        Close(f, f.SimpleButton2)
        Assert.Equal(20.0, CDbl(Sql("SELECT Shares FROM Trans t JOIN Items i ON i.ID = t.ID WHERE i.ISIN = 'XT3000000001'")))
        Assert.Equal(20.0, CDbl(Sql("SELECT Quote FROM Hist h JOIN Items i ON i.ID = h.ID WHERE i.ISIN = 'XT3000000001'")))
    End Sub

    ' The transactions of the current portfolio are written as QIF.
    <Fact>
    Public Sub T2_QIF_export_writes_the_portfolio_transactions()
        Depot("QIF export", "XT400000000")
        Dim file = Path.GetTempFileName() & ".qif"
        Dim f = OpenTransactions()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage2)
        Press(f.SimpleButton4, True)
        PickFile(file)
        WaitFor(Function() LinesOf(file).Count(Function(l) l = "^") = 2, "export file")
        Close(f, f.SimpleButton3)
        Dim lines = LinesOf(file)
        Dim d = Today.AddDays(-20)
        Assert.Equal({"!Option:MDY", "!Type:Invst", "D" & d.Month & "." & d.Day & "." & d.Year}, lines.Take(3))
        Assert.Equal({"@XT4000000001", "I30", "Q10", "U300.00"}, lines.SkipWhile(Function(l) l <> "@XT4000000001").Take(4))
        Assert.Contains("@XT4000000002", lines)
    End Sub

    ' The close button of the export tab closes the window.
    <Fact>
    Public Sub T3_close_button_closes_the_transactions_window()
        Dim f = OpenTransactions()
        UI(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage2)
        Close(f, f.SimpleButton3)
    End Sub

    ' OK hands the picked portfolio to the caller, which moves the items there.
    <Fact>
    Public Sub M1_merge_dialog_hands_on_the_picked_portfolio()
        Dim b = Depot("Merge target", "XM200000000")
        Depot("Merge source", "XM100000000")
        Dim f = Open(Of MergePortfolios)(UI(Function() Start().BarButtonItem57))
        Pick(f.ComboBoxEdit1, b & ": Merge target")
        Close(f, f.SimpleButton2)
        WaitFor(Function() Start().BarButtonItem9.Enabled AndAlso CInt(Sql("SELECT COUNT(*) FROM Items WHERE DepotID=" & b)) = 4, "merge")
    End Sub

    ' OK without a pick keeps the dialog open; Cancel then closes it with no merge.
    <Fact>
    Public Sub M1_merge_without_pick_stays_open_and_cancel_merges_nothing()
        Dim f = Open(Of MergePortfolios)(UI(Function() Start().BarButtonItem57))
        ' The window is the one of an earlier merge: its pick is taken back.
        UI(Sub() f.ComboBoxEdit1.EditValue = Nothing)
        Press(f.SimpleButton2)
        Assert.True(UI(Function() f.Visible AndAlso Module1.Merge2 = 0))
        Close(f, f.SimpleButton1)
        Assert.Equal(0L, UI(Function() Module1.Merge2))
    End Sub

    ' The overview lists the transactions found by the search text, hidden items left out.
    <Fact>
    Public Sub R1_overview_lists_the_found_transactions()
        Dim f = OpenReport()
        Nav(f, f.NavBarItem1)
        UI(Sub() f.ButtonEdit1.EditValue = "XR000000000")
        Press(f.ButtonEdit1.Controls.OfType(Of Button).First())
        Assert.Equal(1, UI(Function() f.GridView3.RowCount))
        Assert.Equal(300.0, UI(Function() CDbl(f.GridView3.GetRowCellValue(0, "Total"))))
        Close(f, f.SimpleButton1)
    End Sub

    ' Reopening the report lists each portfolio once, so a pick still maps to its portfolio.
    <Fact>
    Public Sub Reopened_report_lists_each_portfolio_once()
        Dim f = OpenReport()
        Close(f, f.SimpleButton1)
        f = OpenReport()
        Dim n = UI(Function() f.ComboBoxEdit1.Properties.Items.Count)
        Close(f, f.SimpleButton1)
        Assert.Equal(1 + CInt(Sql("SELECT COUNT(*) FROM Depots")), n)
    End Sub

    ' Value, invested capital and profit of the chosen portfolio over one month.
    <Fact>
    Public Sub R2_value_chart_draws_value_invest_and_profit_of_the_portfolio()
        Dim f = OpenReport()
        Nav(f, f.NavBarItem2)
        UI(Sub()
               f.CheckValue.Checked = True : f.CheckInvest.Checked = True : f.CheckProfit.Checked = True
               f.ComboBoxEdit2.SelectedIndex = 1
           End Sub)
        Pick(f.ComboBoxEdit1, "Report depot")
        Dim last = UI(Function() Enumerable.Range(0, f.ChartControl1.Series.Count).Select(Function(i) f.ChartControl1.Series(i).Points(f.ChartControl1.Series(i).Points.Count - 1).Values(0)).ToArray())
        Close(f, f.SimpleButton1)
        Assert.Equal({400.0, 300.0, 100.0}, last)
    End Sub

    ' The report tab shows the printable report of the chosen portfolio.
    <Fact>
    Public Sub R3_report_builds_the_print_preview()
        Dim f = OpenReport()
        Pick(f.ComboBoxEdit3, "Report depot")
        Nav(f, f.NavBarItem5)
        Assert.True(UI(Function() f.PrintControl1.PrintingSystem IsNot Nothing AndAlso f.PreviewBar1.Visible AndAlso f.GridView3.RowCount = 1))
        Close(f, f.SimpleButton1)
    End Sub

    ' The four category pies of the chosen portfolio.
    <Fact>
    Public Sub R4_pie_charts_share_the_value_by_category()
        Dim f = OpenReport()
        Pick(f.ComboBoxEdit4, "Report depot")
        Dim items = UI(Function() {f.NavBarItem6, f.NavBarItem7, f.NavBarItem8, f.NavBarItem9})
        Dim expect = {"Stock", "Germany", "Energy", Module1.q(109)}
        For k = 0 To 3
            Nav(f, items(k))
            Assert.Equal({expect(k) & ": 100.0 %"}, UI(Function() f.ChartControl2.Series(0).Points.Cast(Of DevExpress.XtraCharts.SeriesPoint).Select(Function(p) CStr(p.Argument)).ToArray()))
        Next
        Close(f, f.SimpleButton1)
    End Sub

    ' The hidden-items button adds the hidden ETF to the pie.
    <Fact>
    Public Sub R5_hidden_items_button_includes_hidden_items()
        Dim f = OpenReport()
        Pick(f.ComboBoxEdit4, "Report depot")
        Nav(f, f.NavBarItem6)
        Press(f.ShowHiddenButton)
        Dim args = UI(Function() f.ChartControl2.Series(0).Points.Cast(Of DevExpress.XtraCharts.SeriesPoint).Select(Function(p) CStr(p.Argument)).OrderBy(Function(s) s).ToArray())
        Close(f, f.SimpleButton1)
        Assert.Equal({"ETF: 33.3 %", "Stock: 66.7 %"}, args)
    End Sub

    ' The chart data goes to Documents\QC_Export <portfolio> .csv, latest point first.
    <Fact>
    Public Sub R6_csv_export_writes_the_chart_data()
        Dim file = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/QC_Export Report depot .csv"
        IO.File.Delete(file)
        Dim f = OpenReport()
        Nav(f, f.NavBarItem2)
        UI(Sub()
               f.CheckValue.Checked = True : f.CheckInvest.Checked = True : f.CheckProfit.Checked = False
               f.ComboBoxEdit2.SelectedIndex = 1
           End Sub)
        Pick(f.ComboBoxEdit1, "Report depot")
        Press(f.SimpleButton3)
        Close(f, f.SimpleButton1)
        Dim lines = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        Assert.Equal("Date;Value;Invested", lines(0))
        Assert.EndsWith(";400.00;300.00", lines(1))
    End Sub
End Class
