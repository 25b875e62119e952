<Collection("QC"), Tidy>
Public Class StartTests
    ' The first start creates the database (Ini_DB at the current version) and the main window loads,
    ' its quotes with the 4 decimals of QC.ini after the saved grid layout was restored.
    <Fact>
    Public Sub First_start_creates_the_database_and_loads_the_main_window()
        Assert.Equal("0.0000", QuoteFormat.Trim())
        Assert.Equal(52L, CLng(Sql("SELECT Version FROM DBstatus")))
        Assert.Equal(0, CInt(Sql("SELECT CurID FROM Currencies WHERE Currency='EUR'")))
        Assert.True(UI(Function() Start().Visible AndAlso Start().XtraTabControl1.TabPages.Count >= 1))
    End Sub

    ' A new portfolio gets its row and its tab.
    <Fact>
    Public Sub New_portfolio_adds_a_depot_and_its_tab()
        Click(UI(Function() Start().BarButtonItem9))
        Dim f = WaitForm(Of QC3x.Depotname)()
        UI(Sub()
               f.TextEdit1.Text = "Depot J9"
               f.SimpleButton1.PerformClick()
           End Sub)
        WaitFor(Function() Enumerable.Range(0, Start().XtraTabControl1.TabPages.Count).Any(Function(i) Start().XtraTabControl1.TabPages(i).Text = "Depot J9"), "tab Depot J9")
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Depots WHERE DepotName='Depot J9'")))
    End Sub
End Class
