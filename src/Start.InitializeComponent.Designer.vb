Namespace QC3x
Partial Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim ConstantLine1 As DevExpress.XtraCharts.ConstantLine = New DevExpress.XtraCharts.ConstantLine()
        Dim XyDiagramPane1 As DevExpress.XtraCharts.XYDiagramPane = New DevExpress.XtraCharts.XYDiagramPane()
        Dim SecondaryAxisY1 As DevExpress.XtraCharts.SecondaryAxisY = New DevExpress.XtraCharts.SecondaryAxisY()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim AreaSeriesView2 As DevExpress.XtraCharts.AreaSeriesView = New DevExpress.XtraCharts.AreaSeriesView()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView3 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView4 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView5 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView6 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView7 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView8 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView9 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView10 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView11 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView12 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView13 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series14 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView14 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series15 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView15 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series16 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView16 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series17 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesView17 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWKN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colISIN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTICKER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLast = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLastx = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUpdated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVolume = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOpen1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClose1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLow = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHigh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colW52Low = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colW52High = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVolatility = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colComments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHide = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colExcludeFromExport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSkip = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStockExchange = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colServerID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ServersLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCategoryTypeID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryTypeLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCategoryRegionID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryRegionLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colDepotID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DepotLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colQuoteDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCurID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CurrencyLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCurRate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvestX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDividendsX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFeesX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPaid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colInvest = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colValueX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDividends = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFees = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChangeId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChange = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGainPro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIntraday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIntradayPro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlusminus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPlusminusPro = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCategorySectorID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategorySectorLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colCategoryCustomID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryCustomLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colShare = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.colStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarButtonItem50 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem51 = New DevExpress.XtraBars.BarButtonItem()
        Me.colLink = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarButtonItem52 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem53 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem54 = New DevExpress.XtraBars.BarButtonItem()
        Me.DocsTableAdapter1 = New QC3x.QCDataSetTableAdapters.DocsTableAdapter()
        Me.DocsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.DocsGridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDocID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDocDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.colLink2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarButtonItem55 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemProgressBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.panelContainer2 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.NewsPanel = New DevExpress.XtraBars.Docking.DockPanel()
        Me.NewsPanel_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.NewsTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem()
        Me.BarEditItem6 = New DevExpress.XtraBars.BarEditItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.DockPanel4 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel4_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.DockPanel5 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel5_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDataAdapter2 = New System.Data.SqlClient.SqlDataAdapter()
        Me.BarButtonItem56 = New DevExpress.XtraBars.BarButtonItem()
        Me.colTaxes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTaxesX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colST = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CheckInvest = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckValue = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckProfit = New DevExpress.XtraEditors.CheckEdit()
        Me.BarButtonItem57 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem58 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem59 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem60 = New DevExpress.XtraBars.BarButtonItem()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.BarSubItem10 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem61 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem62 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem11 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem63 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.BarButtonItem64 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem65 = New DevExpress.XtraBars.BarButtonItem()
        Me.colTrend = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.colDocs1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Dataset11 = New QC3x.DataSet1()
        Me.ChartControl2 = New DevExpress.XtraCharts.ChartControl()
        Me.RepositoryItemSparklineEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSparklineEdit()
        Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.Bar7 = New DevExpress.XtraBars.Bar()
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.Bar8 = New DevExpress.XtraBars.Bar()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarSubItem12 = New DevExpress.XtraBars.BarSubItem()
        Me.BarToggleSwitchItem1 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateTimeOffsetEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateTimeOffsetEdit()
        Me.BarToggleSwitchItem2 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem4 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarSubItem13 = New DevExpress.XtraBars.BarSubItem()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarEditItem7 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BarSubItem14 = New DevExpress.XtraBars.BarSubItem()
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem()
        Me.BarToggleSwitchItem3 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem5 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem6 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem7 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem8 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.RepositoryItemToggleSwitch1 = New DevExpress.XtraEditors.Repository.RepositoryItemToggleSwitch()
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BarToggleSwitchItem9 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem10 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem11 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem12 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem13 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem14 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem15 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.panelContainer1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.BarCheckItem3 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem4 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem5 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem6 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem7 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem8 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem9 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem10 = New DevExpress.XtraBars.BarCheckItem()
        Me.RepositoryItemImageComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem()
        Me.BarSubItem15 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem66 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem67 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem68 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem69 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem70 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem71 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem72 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarToggleSwitchItem16 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem17 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.colDiv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDivYield = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarSubItem16 = New DevExpress.XtraBars.BarSubItem()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem11 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem12 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem13 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem14 = New DevExpress.XtraBars.BarCheckItem()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem11 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ItemsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ItemsTableAdapter = New QC3x.QCDataSetTableAdapters.ItemsTableAdapter()
        Me.DepotsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DepotsTableAdapter = New QC3x.QCDataSetTableAdapters.DepotsTableAdapter()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.HistTableAdapter = New QC3x.QCDataSetTableAdapters.HistTableAdapter()
        Me.TransBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TransTableAdapter = New QC3x.QCDataSetTableAdapters.TransTableAdapter()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.ServersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ServersTableAdapter = New QC3x.QCDataSetTableAdapters.ServersTableAdapter()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem16 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem15 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem14 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarButtonItem36 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem37 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu2 = New DevExpress.XtraBars.PopupMenu()
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem9 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem43 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem44 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem45 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem42 = New DevExpress.XtraBars.BarButtonItem()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.BarButtonItem46 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem48 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem47 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem49 = New DevExpress.XtraBars.BarButtonItem()
        Me.QCviewBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.QCviewTableAdapter = New QC3x.QCDataSetTableAdapters.QCviewTableAdapter()
        Me.CategoryTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryTypeTableAdapter = New QC3x.QCDataSetTableAdapters.CategoryTypeTableAdapter()
        Me.CategoryRegionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryRegionTableAdapter = New QC3x.QCDataSetTableAdapters.CategoryRegionTableAdapter()
        Me.CategorySectorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategorySectorTableAdapter = New QC3x.QCDataSetTableAdapters.CategorySectorTableAdapter()
        Me.CategoryCustomBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryCustomTableAdapter = New QC3x.QCDataSetTableAdapters.CategoryCustomTableAdapter()
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager()
        Me.DockPanel2 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel2_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.CurrenciesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CurrenciesTableAdapter = New QC3x.QCDataSetTableAdapters.CurrenciesTableAdapter()
        Me.QCDataSet = New QC3x.QCDataSet()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dataset11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ItemsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrenciesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocsGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.PopupContainerControl1.SuspendLayout()
        Me.PanelControl2.SuspendLayout()
        Me.panelContainer1.SuspendLayout()
        Me.panelContainer2.SuspendLayout()
        Me.DockPanel2.SuspendLayout()
        Me.DockPanel2_Container.SuspendLayout()
        Me.DockPanel1.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        Me.NewsPanel.SuspendLayout()
        Me.NewsPanel_Container.SuspendLayout()
        Me.SuspendLayout()
        '
        'QCDataSet
        '
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.QCDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Dataset11
        '
        Me.Dataset11.DataSetName = "DataSet1"
        Me.Dataset11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DocsBindingSource
        '
        Me.DocsBindingSource.DataMember = "Docs"
        Me.DocsBindingSource.DataSource = Me.QCDataSet
        '
        'NewsTableBindingSource
        '
        Me.NewsTableBindingSource.DataMember = "NewsTable"
        Me.NewsTableBindingSource.DataSource = Me.QCDataSet
        '
        'ItemsBindingSource
        '
        Me.ItemsBindingSource.DataMember = "Items"
        Me.ItemsBindingSource.DataSource = Me.QCDataSet
        '
        'DepotsBindingSource
        '
        Me.DepotsBindingSource.DataMember = "Depots"
        Me.DepotsBindingSource.DataSource = Me.QCDataSet
        '
        'TransBindingSource1
        '
        Me.TransBindingSource1.DataMember = "Trans"
        Me.TransBindingSource1.DataSource = Me.QCDataSet
        '
        'ServersBindingSource
        '
        Me.ServersBindingSource.DataMember = "Servers"
        Me.ServersBindingSource.DataSource = Me.QCDataSet
        '
        'QCviewBindingSource
        '
        Me.QCviewBindingSource.DataMember = "QCview"
        Me.QCviewBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryTypeBindingSource
        '
        Me.CategoryTypeBindingSource.DataMember = "CategoryType"
        Me.CategoryTypeBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryRegionBindingSource
        '
        Me.CategoryRegionBindingSource.DataMember = "CategoryRegion"
        Me.CategoryRegionBindingSource.DataSource = Me.QCDataSet
        '
        'CategorySectorBindingSource
        '
        Me.CategorySectorBindingSource.DataMember = "CategorySector"
        Me.CategorySectorBindingSource.DataSource = Me.QCDataSet
        '
        'CategoryCustomBindingSource
        '
        Me.CategoryCustomBindingSource.DataMember = "CategoryCustom"
        Me.CategoryCustomBindingSource.DataSource = Me.QCDataSet
        '
        'CurrenciesBindingSource
        '
        Me.CurrenciesBindingSource.DataMember = "Currencies"
        Me.CurrenciesBindingSource.DataSource = Me.QCDataSet
        '
        'DocsTableAdapter1
        '
        Me.DocsTableAdapter1.ClearBeforeFill = True
        '
        'ItemsTableAdapter
        '
        Me.ItemsTableAdapter.ClearBeforeFill = True
        '
        'DepotsTableAdapter
        '
        Me.DepotsTableAdapter.ClearBeforeFill = True
        '
        'HistTableAdapter
        '
        Me.HistTableAdapter.ClearBeforeFill = True
        '
        'TransTableAdapter
        '
        Me.TransTableAdapter.ClearBeforeFill = True
        '
        'ServersTableAdapter
        '
        Me.ServersTableAdapter.ClearBeforeFill = True
        '
        'QCviewTableAdapter
        '
        Me.QCviewTableAdapter.ClearBeforeFill = True
        '
        'CategoryTypeTableAdapter
        '
        Me.CategoryTypeTableAdapter.ClearBeforeFill = True
        '
        'CategoryRegionTableAdapter
        '
        Me.CategoryRegionTableAdapter.ClearBeforeFill = True
        '
        'CategorySectorTableAdapter
        '
        Me.CategorySectorTableAdapter.ClearBeforeFill = True
        '
        'CategoryCustomTableAdapter
        '
        Me.CategoryCustomTableAdapter.ClearBeforeFill = True
        '
        'CurrenciesTableAdapter
        '
        Me.CurrenciesTableAdapter.ClearBeforeFill = True
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar3, Me.Bar4, Me.Bar2, Me.Bar5, Me.Bar6, Me.Bar7, Me.Bar8})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem50, Me.BarButtonItem51, Me.BarButtonItem52, Me.BarButtonItem53, Me.BarButtonItem54, Me.BarButtonItem55, Me.BarEditItem6, Me.BarButtonItem56, Me.BarButtonItem57, Me.BarButtonItem58, Me.BarButtonItem59, Me.BarButtonItem60, Me.BarSubItem10, Me.BarButtonItem61, Me.BarButtonItem62, Me.BarSubItem11, Me.BarButtonItem63, Me.BarLinkContainerItem1, Me.BarButtonItem64, Me.BarButtonItem65, Me.BarButtonItem2, Me.BarSubItem12, Me.BarToggleSwitchItem1, Me.BarToggleSwitchItem2, Me.BarToggleSwitchItem4, Me.BarSubItem13, Me.BarEditItem3, Me.BarEditItem7, Me.BarEditItem4, Me.BarSubItem14, Me.BarListItem1, Me.BarToggleSwitchItem3, Me.BarToggleSwitchItem5, Me.BarToggleSwitchItem6, Me.BarToggleSwitchItem7, Me.BarToggleSwitchItem8, Me.BarToggleSwitchItem9, Me.BarToggleSwitchItem10, Me.BarToggleSwitchItem11, Me.BarToggleSwitchItem12, Me.BarToggleSwitchItem13, Me.BarToggleSwitchItem14, Me.BarToggleSwitchItem15, Me.BarCheckItem3, Me.BarCheckItem4, Me.BarCheckItem5, Me.BarCheckItem6, Me.BarCheckItem7, Me.BarCheckItem8, Me.BarCheckItem9, Me.BarCheckItem10, Me.BarToolbarsListItem1, Me.BarSubItem15, Me.BarButtonItem3, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem66, Me.BarButtonItem67, Me.BarButtonItem68, Me.BarButtonItem69, Me.BarButtonItem70, Me.BarButtonItem71, Me.BarButtonItem72, Me.BarToggleSwitchItem16, Me.BarToggleSwitchItem17, Me.BarSubItem16, Me.BarCheckItem2, Me.BarCheckItem11, Me.BarCheckItem12, Me.BarCheckItem13, Me.BarCheckItem14, Me.BarSubItem1, Me.BarStaticItem1, Me.BarSubItem2, Me.BarSubItem3, Me.BarStaticItem2, Me.BarStaticItem4, Me.BarStaticItem11, Me.BarEditItem1, Me.BarButtonItem1, Me.BarButtonItem4, Me.BarButtonItem7, Me.BarStaticItem3, Me.BarStaticItem5, Me.BarSubItem4, Me.BarSubItem5, Me.BarButtonItem8, Me.BarStaticItem16, Me.BarStaticItem15, Me.BarStaticItem14, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarSubItem6, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarButtonItem27, Me.BarCheckItem1, Me.BarButtonItem28, Me.BarButtonItem29, Me.BarEditItem2, Me.BarStaticItem6, Me.BarStaticItem7, Me.BarButtonItem31, Me.BarButtonItem32, Me.BarButtonItem30, Me.BarButtonItem33, Me.BarSubItem7, Me.BarButtonItem34, Me.BarButtonItem36, Me.BarSubItem8, Me.BarButtonItem37, Me.BarButtonItem38, Me.BarButtonItem39, Me.BarButtonItem40, Me.BarButtonItem41, Me.BarSubItem9, Me.BarButtonItem43, Me.BarButtonItem44, Me.BarButtonItem45, Me.BarButtonItem35, Me.BarButtonItem42, Me.BarButtonItem46, Me.BarButtonItem48, Me.BarButtonItem47, Me.BarButtonItem49})
        Me.BarManager1.MainMenu = Me.Bar1
        Me.BarManager1.MaxItemId = 139
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar2, Me.RepositoryItemTextEdit3, Me.RepositoryItemDateEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemDateEdit2, Me.RepositoryItemDateEdit3, Me.RepositoryItemDateTimeOffsetEdit1, Me.RepositoryItemComboBox2, Me.RepositoryItemDateEdit4, Me.RepositoryItemDateEdit5, Me.RepositoryItemComboBox3, Me.RepositoryItemCheckEdit1, Me.RepositoryItemToggleSwitch1, Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemButtonEdit2, Me.RepositoryItemRadioGroup1, Me.RepositoryItemImageComboBox2, Me.RepositoryItemProgressBar1, Me.RepositoryItemButtonEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
        Me.BarManager1.StatusBar = Me.Bar2
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main menu"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem9)})
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Main menu"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Tools"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 1
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem22), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7, True)})
        Me.Bar3.Text = "Tools"
        '
        'Bar4
        '
        Me.Bar4.BarName = "Ticker"
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 2
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = "Ticker"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Status bar"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem2, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem6, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem3, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Status bar"
        '
        'Bar5
        '
        Me.Bar5.BarName = "Chart type"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem10, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem9)})
        Me.Bar5.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar5.Text = "Chart type"
        '
        'Bar6
        '
        Me.Bar6.BarName = "Chart range"
        Me.Bar6.DockCol = 1
        Me.Bar6.DockRow = 0
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem13)})
        Me.Bar6.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar6.Text = "Chart range"
        '
        'Bar7
        '
        Me.Bar7.BarName = "Chart settings"
        Me.Bar7.DockCol = 2
        Me.Bar7.DockRow = 0
        Me.Bar7.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem14)})
        Me.Bar7.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar7.Text = "Chart settings"
        '
        'Bar8
        '
        Me.Bar8.BarName = "Benchmark"
        Me.Bar8.DockCol = 3
        Me.Bar8.DockRow = 0
        Me.Bar8.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem16)})
        Me.Bar8.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar8.Text = "Benchmark"
        '
        'BarButtonItem52
        '
        Me.BarButtonItem52.Caption = "Program update"
        '
        'BarButtonItem54
        '
        Me.BarButtonItem54.Caption = "QCfetcher"
        '
        'BarSubItem10
        '
        Me.BarSubItem10.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem61), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem62), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem11)})
        '
        'BarSubItem11
        '
        Me.BarSubItem11.Caption = "Delete layout"
        '
        'BarSubItem12
        '
        Me.BarSubItem12.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem17)})
        '
        'BarSubItem13
        '
        Me.BarSubItem13.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem7)})
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Edit = Me.RepositoryItemDateEdit4
        '
        'BarEditItem7
        '
        Me.BarEditItem7.Edit = Me.RepositoryItemDateEdit5
        '
        'BarEditItem4
        '
        Me.BarEditItem4.Edit = Me.RepositoryItemComboBox3
        '
        'BarSubItem14
        '
        Me.BarSubItem14.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem8, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem11, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem14)})
        '
        'BarCheckItem3
        '
        Me.BarCheckItem3.Caption = "Line"
        Me.BarCheckItem3.GroupIndex = 1
        '
        'BarCheckItem4
        '
        Me.BarCheckItem4.Caption = "Candles"
        Me.BarCheckItem4.GroupIndex = 1
        '
        'BarCheckItem5
        '
        Me.BarCheckItem5.Caption = "OHLC"
        Me.BarCheckItem5.GroupIndex = 1
        '
        'BarCheckItem6
        '
        Me.BarCheckItem6.Caption = "H"
        Me.BarCheckItem6.GroupIndex = 2
        '
        'BarCheckItem7
        '
        Me.BarCheckItem7.Caption = "D"
        Me.BarCheckItem7.GroupIndex = 2
        '
        'BarCheckItem8
        '
        Me.BarCheckItem8.Caption = "W"
        Me.BarCheckItem8.GroupIndex = 2
        '
        'BarCheckItem9
        '
        Me.BarCheckItem9.Caption = "M"
        Me.BarCheckItem9.GroupIndex = 2
        '
        'BarCheckItem10
        '
        Me.BarCheckItem10.GroupIndex = 2
        '
        'BarSubItem15
        '
        Me.BarSubItem15.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem66), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem67), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem68), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem69), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem70), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem71), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem72)})
        '
        'BarSubItem16
        '
        Me.BarSubItem16.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem12, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem14)})
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.Caption = "Benchmark"
        '
        'BarCheckItem12
        '
        Me.BarCheckItem12.GroupIndex = 3
        '
        'BarCheckItem13
        '
        Me.BarCheckItem13.GroupIndex = 3
        '
        'BarCheckItem14
        '
        Me.BarCheckItem14.GroupIndex = 3
        '
        'BarSubItem1
        '
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem23, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem24), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem28, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem29), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem46), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem25, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem53, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem35), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8, True)})
        '
        'BarSubItem2
        '
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem10, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7)})
        '
        'BarSubItem3
        '
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem56, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem57), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem41, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem15, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True)})
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Edit = Me.RepositoryItemProgressBar1
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39)})
        '
        'BarSubItem5
        '
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem51, True)})
        '
        'BarSubItem6
        '
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem22), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem55, True)})
        '
        'BarEditItem2
        '
        Me.BarEditItem2.AutoFillWidth = True
        Me.BarEditItem2.Edit = Me.RepositoryItemButtonEdit1
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem34), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem36, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem38), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem48, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem49)})
        '
        'BarSubItem8
        '
        Me.BarSubItem8.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem31), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem32), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem33)})
        '
        'BarSubItem9
        '
        Me.BarSubItem9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem44), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem59), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem58), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem60), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem43), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem52, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem54)})
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem36), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem51, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'PopupMenu2
        '
        Me.PopupMenu2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem56, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem57), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem41, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem15, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True)})
        Me.PopupMenu2.Manager = Me.BarManager1
        Me.PopupMenu2.Name = "PopupMenu2"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1200, 75)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 676)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1200, 24)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 75)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 601)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1200, 75)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 601)
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager1
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(450, 26)
        '
        'ImageCollection1
        '
        Me.ImageCollection1.Images.SetKeyName(6, "All.png")
        Me.ImageCollection1.Images.SetKeyName(50, "Color0.png")
        Me.ImageCollection1.Images.SetKeyName(51, "Color1.png")
        Me.ImageCollection1.Images.SetKeyName(52, "Color2.png")
        Me.ImageCollection1.Images.SetKeyName(53, "Color3.png")
        Me.ImageCollection1.Images.SetKeyName(54, "Color4.png")
        Me.ImageCollection1.Images.SetKeyName(55, "Color5.png")
        Me.ImageCollection1.Images.SetKeyName(56, "Color6.png")
        Me.ImageCollection1.Images.SetKeyName(57, "Color7.png")
        Me.ImageCollection1.Images.SetKeyName(58, "Color8.png")
        Me.ImageCollection1.Images.SetKeyName(59, "Color9.png")
        Me.ImageCollection1.Images.SetKeyName(60, "Benchmark.png")
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Images = Me.ImageCollection1
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 75)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(750, 24)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.QCviewBindingSource
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 99)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.DepotLookUpEdit, Me.ServersLookUpEdit, Me.CategoryTypeLookUpEdit, Me.CategoryRegionLookUpEdit, Me.CategorySectorLookUpEdit, Me.CategoryCustomLookUpEdit, Me.CurrencyLookUpEdit, Me.RepositoryItemHyperLinkEdit1, Me.RepositoryItemPopupContainerEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(750, 577)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepotID, Me.colID, Me.colItem, Me.colWKN, Me.colISIN, Me.colTICKER, Me.colQuote, Me.colQuoteDate, Me.colLast, Me.colLastx, Me.colCurID, Me.colCurRate, Me.colIntraday, Me.colIntradayPro, Me.colPlusminus, Me.colPlusminusPro, Me.colUpdated, Me.colVolume, Me.colOpen1, Me.colClose1, Me.colLow, Me.colHigh, Me.colW52Low, Me.colW52High, Me.colMin, Me.colMax, Me.colVolatility, Me.colSL, Me.colSB, Me.colQuantity, Me.colPaid, Me.colInvest, Me.colInvestX, Me.colValue, Me.colValueX, Me.colDividends, Me.colDividendsX, Me.colFees, Me.colFeesX, Me.colChangeId, Me.colChange, Me.colGain, Me.colGainPro, Me.colAPR, Me.colShare, Me.colServerID, Me.colComments, Me.colStatus, Me.colHide, Me.colExcludeFromExport, Me.colSkip, Me.colStockExchange, Me.colCategoryTypeID, Me.colCategoryRegionID, Me.colCategorySectorID, Me.colCategoryCustomID, Me.colLink, Me.colLink2, Me.colDocs1, Me.colTaxes, Me.colTaxesX, Me.colIV, Me.colST, Me.colTrend, Me.colDiv, Me.colDivYield})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        '
        'colDepotID
        '
        Me.colDepotID.ColumnEdit = Me.DepotLookUpEdit
        Me.colDepotID.FieldName = "DepotID"
        Me.colDepotID.Name = "colDepotID"
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colItem
        '
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        '
        'colWKN
        '
        Me.colWKN.FieldName = "WKN"
        Me.colWKN.Name = "colWKN"
        '
        'colISIN
        '
        Me.colISIN.FieldName = "ISIN"
        Me.colISIN.Name = "colISIN"
        '
        'colTICKER
        '
        Me.colTICKER.FieldName = "TICKER"
        Me.colTICKER.Name = "colTICKER"
        '
        'colQuote
        '
        Me.colQuote.FieldName = "Quote"
        Me.colQuote.Name = "colQuote"
        '
        'colQuoteDate
        '
        Me.colQuoteDate.FieldName = "QuoteDate"
        Me.colQuoteDate.Name = "colQuoteDate"
        '
        'colLast
        '
        Me.colLast.FieldName = "Last"
        Me.colLast.Name = "colLast"
        '
        'colLastx
        '
        Me.colLastx.FieldName = "Lastx"
        Me.colLastx.Name = "colLastx"
        '
        'colCurID
        '
        Me.colCurID.ColumnEdit = Me.CurrencyLookUpEdit
        Me.colCurID.FieldName = "CurID"
        Me.colCurID.Name = "colCurID"
        '
        'colCurRate
        '
        Me.colCurRate.FieldName = "CurRate"
        Me.colCurRate.Name = "colCurRate"
        '
        'colIntraday
        '
        Me.colIntraday.FieldName = "Intraday"
        Me.colIntraday.Name = "colIntraday"
        '
        'colIntradayPro
        '
        Me.colIntradayPro.FieldName = "IntradayPro"
        Me.colIntradayPro.Name = "colIntradayPro"
        '
        'colPlusminus
        '
        Me.colPlusminus.FieldName = "Plusminus"
        Me.colPlusminus.Name = "colPlusminus"
        '
        'colPlusminusPro
        '
        Me.colPlusminusPro.FieldName = "PlusminusPro"
        Me.colPlusminusPro.Name = "colPlusminusPro"
        '
        'colUpdated
        '
        Me.colUpdated.FieldName = "Updated"
        Me.colUpdated.Name = "colUpdated"
        '
        'colVolume
        '
        Me.colVolume.FieldName = "Volume"
        Me.colVolume.Name = "colVolume"
        '
        'colOpen1
        '
        Me.colOpen1.FieldName = "Open1"
        Me.colOpen1.Name = "colOpen1"
        '
        'colClose1
        '
        Me.colClose1.FieldName = "Close1"
        Me.colClose1.Name = "colClose1"
        '
        'colLow
        '
        Me.colLow.FieldName = "Low"
        Me.colLow.Name = "colLow"
        '
        'colHigh
        '
        Me.colHigh.FieldName = "High"
        Me.colHigh.Name = "colHigh"
        '
        'colW52Low
        '
        Me.colW52Low.FieldName = "W52Low"
        Me.colW52Low.Name = "colW52Low"
        '
        'colW52High
        '
        Me.colW52High.FieldName = "W52High"
        Me.colW52High.Name = "colW52High"
        '
        'colMin
        '
        Me.colMin.FieldName = "Min"
        Me.colMin.Name = "colMin"
        '
        'colMax
        '
        Me.colMax.FieldName = "Max"
        Me.colMax.Name = "colMax"
        '
        'colVolatility
        '
        Me.colVolatility.FieldName = "Volatility"
        Me.colVolatility.Name = "colVolatility"
        '
        'colSL
        '
        Me.colSL.FieldName = "SL"
        Me.colSL.Name = "colSL"
        '
        'colSB
        '
        Me.colSB.FieldName = "SB"
        Me.colSB.Name = "colSB"
        '
        'colQuantity
        '
        Me.colQuantity.FieldName = "Quantity"
        Me.colQuantity.Name = "colQuantity"
        '
        'colPaid
        '
        Me.colPaid.FieldName = "Paid"
        Me.colPaid.Name = "colPaid"
        '
        'colInvest
        '
        Me.colInvest.FieldName = "Invest"
        Me.colInvest.Name = "colInvest"
        '
        'colInvestX
        '
        Me.colInvestX.FieldName = "InvestX"
        Me.colInvestX.Name = "colInvestX"
        '
        'colValue
        '
        Me.colValue.FieldName = "Value"
        Me.colValue.Name = "colValue"
        '
        'colValueX
        '
        Me.colValueX.FieldName = "ValueX"
        Me.colValueX.Name = "colValueX"
        '
        'colDividends
        '
        Me.colDividends.FieldName = "Dividends"
        Me.colDividends.Name = "colDividends"
        '
        'colDividendsX
        '
        Me.colDividendsX.FieldName = "DividendsX"
        Me.colDividendsX.Name = "colDividendsX"
        '
        'colFees
        '
        Me.colFees.FieldName = "Fees"
        Me.colFees.Name = "colFees"
        '
        'colFeesX
        '
        Me.colFeesX.FieldName = "FeesX"
        Me.colFeesX.Name = "colFeesX"
        '
        'colChangeId
        '
        Me.colChangeId.FieldName = "ChangeId"
        Me.colChangeId.Name = "colChangeId"
        '
        'colChange
        '
        Me.colChange.FieldName = "Change"
        Me.colChange.Name = "colChange"
        '
        'colGain
        '
        Me.colGain.FieldName = "Gain"
        Me.colGain.Name = "colGain"
        '
        'colGainPro
        '
        Me.colGainPro.FieldName = "GainPro"
        Me.colGainPro.Name = "colGainPro"
        '
        'colAPR
        '
        Me.colAPR.FieldName = "APR"
        Me.colAPR.Name = "colAPR"
        '
        'colShare
        '
        Me.colShare.FieldName = "Share"
        Me.colShare.Name = "colShare"
        Me.colShare.UnboundDataType = GetType(Double)
        '
        'colServerID
        '
        Me.colServerID.ColumnEdit = Me.ServersLookUpEdit
        Me.colServerID.FieldName = "ServerID"
        Me.colServerID.Name = "colServerID"
        '
        'colComments
        '
        Me.colComments.FieldName = "Comments"
        Me.colComments.Name = "colComments"
        '
        'colStatus
        '
        Me.colStatus.FieldName = "Status"
        Me.colStatus.Name = "colStatus"
        '
        'colHide
        '
        Me.colHide.FieldName = "Hide"
        Me.colHide.Name = "colHide"
        '
        'colExcludeFromExport
        '
        Me.colExcludeFromExport.FieldName = "ExcludeFromExport"
        Me.colExcludeFromExport.Name = "colExcludeFromExport"
        '
        'colSkip
        '
        Me.colSkip.FieldName = "Skip"
        Me.colSkip.Name = "colSkip"
        '
        'colStockExchange
        '
        Me.colStockExchange.FieldName = "StockExchange"
        Me.colStockExchange.Name = "colStockExchange"
        '
        'colCategoryTypeID
        '
        Me.colCategoryTypeID.ColumnEdit = Me.CategoryTypeLookUpEdit
        Me.colCategoryTypeID.FieldName = "CategoryTypeID"
        Me.colCategoryTypeID.Name = "colCategoryTypeID"
        '
        'colCategoryRegionID
        '
        Me.colCategoryRegionID.ColumnEdit = Me.CategoryRegionLookUpEdit
        Me.colCategoryRegionID.FieldName = "CategoryRegionID"
        Me.colCategoryRegionID.Name = "colCategoryRegionID"
        '
        'colCategorySectorID
        '
        Me.colCategorySectorID.ColumnEdit = Me.CategorySectorLookUpEdit
        Me.colCategorySectorID.FieldName = "CategorySectorID"
        Me.colCategorySectorID.Name = "colCategorySectorID"
        '
        'colCategoryCustomID
        '
        Me.colCategoryCustomID.ColumnEdit = Me.CategoryCustomLookUpEdit
        Me.colCategoryCustomID.FieldName = "CategoryCustomID"
        Me.colCategoryCustomID.Name = "colCategoryCustomID"
        '
        'colLink
        '
        Me.colLink.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.colLink.FieldName = "Link"
        Me.colLink.Name = "colLink"
        '
        'colLink2
        '
        Me.colLink2.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.colLink2.FieldName = "Link2"
        Me.colLink2.Name = "colLink2"
        '
        'colDocs1
        '
        Me.colDocs1.ColumnEdit = Me.RepositoryItemPopupContainerEdit1
        Me.colDocs1.FieldName = "Docs1"
        Me.colDocs1.Name = "colDocs1"
        '
        'colTaxes
        '
        Me.colTaxes.FieldName = "Taxes"
        Me.colTaxes.Name = "colTaxes"
        '
        'colTaxesX
        '
        Me.colTaxesX.FieldName = "TaxesX"
        Me.colTaxesX.Name = "colTaxesX"
        '
        'colIV
        '
        Me.colIV.FieldName = "IV"
        Me.colIV.Name = "colIV"
        '
        'colST
        '
        Me.colST.FieldName = "ST"
        Me.colST.Name = "colST"
        '
        'colTrend
        '
        Me.colTrend.ColumnEdit = Me.RepositoryItemSparklineEdit1
        Me.colTrend.FieldName = "Trend"
        Me.colTrend.Name = "colTrend"
        Me.colTrend.UnboundDataType = GetType(Object)
        '
        'colDiv
        '
        Me.colDiv.FieldName = "Div"
        Me.colDiv.Name = "colDiv"
        '
        'colDivYield
        '
        Me.colDivYield.FieldName = "DivYield"
        Me.colDivYield.Name = "colDivYield"
        '
        'DepotLookUpEdit
        '
        Me.DepotLookUpEdit.DataSource = Me.DepotsBindingSource
        Me.DepotLookUpEdit.DisplayMember = "DepotName"
        Me.DepotLookUpEdit.NullText = ""
        Me.DepotLookUpEdit.ValueMember = "DepotID"
        '
        'ServersLookUpEdit
        '
        Me.ServersLookUpEdit.DataSource = Me.ServersBindingSource
        Me.ServersLookUpEdit.DisplayMember = "Name"
        Me.ServersLookUpEdit.NullText = ""
        Me.ServersLookUpEdit.ValueMember = "ServerID"
        '
        'CategoryTypeLookUpEdit
        '
        Me.CategoryTypeLookUpEdit.DataSource = Me.CategoryTypeBindingSource
        Me.CategoryTypeLookUpEdit.DisplayMember = "CategoryType"
        Me.CategoryTypeLookUpEdit.NullText = ""
        Me.CategoryTypeLookUpEdit.ValueMember = "CatID"
        '
        'CategoryRegionLookUpEdit
        '
        Me.CategoryRegionLookUpEdit.DataSource = Me.CategoryRegionBindingSource
        Me.CategoryRegionLookUpEdit.DisplayMember = "CategoryRegion"
        Me.CategoryRegionLookUpEdit.NullText = ""
        Me.CategoryRegionLookUpEdit.ValueMember = "CatID"
        '
        'CategorySectorLookUpEdit
        '
        Me.CategorySectorLookUpEdit.DataSource = Me.CategorySectorBindingSource
        Me.CategorySectorLookUpEdit.DisplayMember = "CategorySector"
        Me.CategorySectorLookUpEdit.NullText = ""
        Me.CategorySectorLookUpEdit.ValueMember = "CatID"
        '
        'CategoryCustomLookUpEdit
        '
        Me.CategoryCustomLookUpEdit.DataSource = Me.CategoryCustomBindingSource
        Me.CategoryCustomLookUpEdit.DisplayMember = "CategoryCustom"
        Me.CategoryCustomLookUpEdit.NullText = ""
        Me.CategoryCustomLookUpEdit.ValueMember = "CatID"
        '
        'CurrencyLookUpEdit
        '
        Me.CurrencyLookUpEdit.DataSource = Me.CurrenciesBindingSource
        Me.CurrencyLookUpEdit.DisplayMember = "Currency"
        Me.CurrencyLookUpEdit.NullText = ""
        Me.CurrencyLookUpEdit.ValueMember = "CurID"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.PopupControl = Me.PopupContainerControl1
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.DocsGridControl)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(450, 160)
        '
        'DocsGridControl
        '
        Me.DocsGridControl.DataSource = Me.DocsBindingSource
        Me.DocsGridControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DocsGridControl.MainView = Me.GridView6
        Me.DocsGridControl.Name = "DocsGridControl"
        Me.DocsGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox1})
        Me.DocsGridControl.TabIndex = 0
        Me.DocsGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView6})
        '
        'GridView6
        '
        Me.GridView6.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDocID, Me.colDocDate, Me.colFileType, Me.colName, Me.colFileName, Me.colID3})
        Me.GridView6.GridControl = Me.DocsGridControl
        Me.GridView6.Name = "GridView6"
        '
        'colDocID
        '
        Me.colDocID.FieldName = "DocID"
        Me.colDocID.Name = "colDocID"
        Me.colDocID.Visible = True
        '
        'colDocDate
        '
        Me.colDocDate.FieldName = "DocDate"
        Me.colDocDate.Name = "colDocDate"
        Me.colDocDate.Visible = True
        '
        'colFileType
        '
        Me.colFileType.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.colFileType.FieldName = "FileType"
        Me.colFileType.Name = "colFileType"
        Me.colFileType.Visible = True
        '
        'colName
        '
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.Visible = True
        '
        'colFileName
        '
        Me.colFileName.FieldName = "FileName"
        Me.colFileName.Name = "colFileName"
        Me.colFileName.Visible = True
        '
        'colID3
        '
        Me.colID3.FieldName = "ID"
        Me.colID3.Name = "colID3"
        Me.colID3.Visible = True
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.panelContainer1})
        '
        'panelContainer1
        '
        Me.panelContainer1.Controls.Add(Me.DockPanel2)
        Me.panelContainer1.Controls.Add(Me.panelContainer2)
        Me.panelContainer1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.panelContainer1.Location = New System.Drawing.Point(750, 75)
        Me.panelContainer1.Name = "panelContainer1"
        Me.panelContainer1.Size = New System.Drawing.Size(450, 601)
        Me.panelContainer1.Text = "panelContainer1"
        '
        'DockPanel2
        '
        Me.DockPanel2.Controls.Add(Me.DockPanel2_Container)
        Me.DockPanel2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel2.Name = "DockPanel2"
        Me.DockPanel2.Size = New System.Drawing.Size(450, 320)
        Me.DockPanel2.Text = "Chart"
        '
        'DockPanel2_Container
        '
        Me.DockPanel2_Container.Controls.Add(Me.ChartControl2)
        Me.DockPanel2_Container.Controls.Add(Me.StandaloneBarDockControl1)
        Me.DockPanel2_Container.Name = "DockPanel2_Container"
        '
        'panelContainer2
        '
        Me.panelContainer2.ActiveChild = Me.DockPanel1
        Me.panelContainer2.Controls.Add(Me.DockPanel1)
        Me.panelContainer2.Controls.Add(Me.NewsPanel)
        Me.panelContainer2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.panelContainer2.Location = New System.Drawing.Point(0, 320)
        Me.panelContainer2.Name = "panelContainer2"
        Me.panelContainer2.Size = New System.Drawing.Size(450, 281)
        Me.panelContainer2.Tabbed = True
        Me.panelContainer2.Text = "panelContainer2"
        '
        'DockPanel1
        '
        Me.DockPanel1.Controls.Add(Me.DockPanel1_Container)
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.Text = "Portfolio value"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.ChartControl1)
        Me.DockPanel1_Container.Controls.Add(Me.PanelControl2)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.CheckValue)
        Me.PanelControl2.Controls.Add(Me.CheckInvest)
        Me.PanelControl2.Controls.Add(Me.CheckProfit)
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit2)
        Me.PanelControl2.Controls.Add(Me.CheckEdit3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(450, 26)
        Me.PanelControl2.TabIndex = 0
        '
        'CheckValue
        '
        Me.CheckValue.Location = New System.Drawing.Point(4, 3)
        Me.CheckValue.Name = "CheckValue"
        Me.CheckValue.Size = New System.Drawing.Size(78, 20)
        Me.CheckValue.TabIndex = 0
        '
        'CheckInvest
        '
        Me.CheckInvest.Location = New System.Drawing.Point(84, 3)
        Me.CheckInvest.Name = "CheckInvest"
        Me.CheckInvest.Size = New System.Drawing.Size(78, 20)
        Me.CheckInvest.TabIndex = 1
        '
        'CheckProfit
        '
        Me.CheckProfit.Location = New System.Drawing.Point(164, 3)
        Me.CheckProfit.Name = "CheckProfit"
        Me.CheckProfit.Size = New System.Drawing.Size(78, 20)
        Me.CheckProfit.TabIndex = 2
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(244, 3)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit2.TabIndex = 3
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(350, 3)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Size = New System.Drawing.Size(96, 20)
        Me.CheckEdit3.TabIndex = 4
        '
        'NewsPanel
        '
        Me.NewsPanel.Controls.Add(Me.NewsPanel_Container)
        Me.NewsPanel.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.NewsPanel.Name = "NewsPanel"
        Me.NewsPanel.Text = "News"
        '
        'NewsPanel_Container
        '
        Me.NewsPanel_Container.Controls.Add(Me.WebBrowser1)
        Me.NewsPanel_Container.Name = "NewsPanel_Container"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Name = "WebBrowser1"
        '
        'DockPanel4
        '
        Me.DockPanel4.Controls.Add(Me.DockPanel4_Container)
        Me.DockPanel4.Name = "DockPanel4"
        '
        'DockPanel5
        '
        Me.DockPanel5.Controls.Add(Me.DockPanel5_Container)
        Me.DockPanel5.Name = "DockPanel5"
        '
        'ChartControl1
        '
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.TabIndex = 1
        '
        'ChartControl2
        '
        ConstantLine1.AxisValueSerializable = "0"
        ConstantLine1.Visible = False
        XyDiagram2.AxisY.ConstantLines.AddRange(New DevExpress.XtraCharts.ConstantLine() {ConstantLine1})
        XyDiagramPane1.Name = "Volume"
        XyDiagramPane1.PaneID = 0
        XyDiagramPane1.Weight = 0.25R
        XyDiagram2.Panes.AddRange(New DevExpress.XtraCharts.XYDiagramPane() {XyDiagramPane1})
        SecondaryAxisY1.AxisID = 0
        SecondaryAxisY1.Name = "Secondary AxisY 1"
        SecondaryAxisY1.VisibleInPanesSerializable = "0"
        XyDiagram2.SecondaryAxesY.AddRange(New DevExpress.XtraCharts.SecondaryAxisY() {SecondaryAxisY1})
        Me.ChartControl2.Diagram = XyDiagram2
        Me.ChartControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl2.Name = "ChartControl2"
        Series1.ArgumentDataMember = "ChartHist.QuoteDate"
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series1.DataSource = Me.Dataset11
        Series1.Name = "Quote"
        Series1.ValueDataMembersSerializable = "ChartHist.Quote"
        Series1.View = LineSeriesView1
        Series2.ArgumentDataMember = "ChartHist.QuoteDate"
        Series2.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series2.DataSource = Me.Dataset11
        Series2.Name = "QuoteArea"
        Series2.ShowInLegend = False
        Series2.ValueDataMembersSerializable = "ChartHist.Quote"
        Series2.View = AreaSeriesView2
        Series3.Name = "UpperBand"
        Series3.View = LineSeriesView3
        Series4.Name = "MiddleBand"
        Series4.View = LineSeriesView4
        Series5.Name = "LowerBand"
        Series5.View = LineSeriesView5
        Series6.Name = "MA_UpperBand"
        Series6.View = LineSeriesView6
        Series7.Name = "MA_MiddleBand"
        Series7.View = LineSeriesView7
        Series8.Name = "MA_LowerBand"
        Series8.View = LineSeriesView8
        Series9.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series9.Name = "Paid"
        Series9.View = LineSeriesView9
        Series10.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series10.Name = "SL"
        Series10.View = LineSeriesView10
        Series11.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series11.Name = "SB"
        Series11.View = LineSeriesView11
        Series12.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series12.Name = "IV"
        Series12.View = LineSeriesView12
        Series13.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series13.Name = "ST"
        Series13.View = LineSeriesView13
        Series14.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series14.Name = "Buy"
        Series14.View = LineSeriesView14
        Series15.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series15.Name = "Sell"
        Series15.View = LineSeriesView15
        Series16.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series16.Name = "Div"
        Series16.View = LineSeriesView16
        Series17.ArgumentDataMember = "ChartHist.QuoteDate"
        Series17.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series17.DataSource = Me.Dataset11
        Series17.Name = "Volume"
        Series17.ValueDataMembersSerializable = "ChartHist.Volume"
        SideBySideBarSeriesView17.AxisYName = "Secondary AxisY 1"
        SideBySideBarSeriesView17.PaneName = "Volume"
        Series17.View = SideBySideBarSeriesView17
        Me.ChartControl2.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4, Series5, Series6, Series7, Series8, Series9, Series10, Series11, Series12, Series13, Series14, Series15, Series16, Series17}
        Me.ChartControl2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(0, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1200, 23)
        Me.Label2.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        '
        'Timer3
        '
        Me.Timer3.Interval = 40
        '
        'Timer4
        '
        Me.Timer4.Interval = 600
        '
        'Timer5
        '
        Me.Timer5.Interval = 6000
        '
        'Timer6
        '
        Me.Timer6.Interval = 600
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'Start
        '
        Me.ClientSize = New System.Drawing.Size(1200, 700)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.panelContainer1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "Start"
        Me.Text = "QC"
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dataset11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ItemsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrenciesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocsGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NewsPanel_Container.ResumeLayout(False)
        Me.NewsPanel.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1.ResumeLayout(False)
        Me.DockPanel2_Container.ResumeLayout(False)
        Me.DockPanel2.ResumeLayout(False)
        Me.panelContainer2.ResumeLayout(False)
        Me.panelContainer1.ResumeLayout(False)
        Me.PanelControl2.ResumeLayout(False)
        Me.PopupContainerControl1.ResumeLayout(False)
        Me.XtraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
