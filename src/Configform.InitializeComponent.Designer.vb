Namespace QC3x
Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'The settings window: one tab page per area; captions come from Configform_Load (q(n)).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProxyPasswordTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ProxyUsernameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ProxyPortTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.ProxyNameTextEdit = New DevExpress.XtraEditors.TextEdit()
        Me.UseProxyCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.ButtonEdit3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit6 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ButtonEdit4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit7 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.ButtonEdit5 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit8 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.ButtonEdit6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit9 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CheckEdit12 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit10 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit13 = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.XtraTabControl3 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage10 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.CheckEdit14 = New DevExpress.XtraEditors.CheckEdit()
        Me.ButtonEdit8 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit15 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage11 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.CheckEdit16 = New DevExpress.XtraEditors.CheckEdit()
        Me.ButtonEdit9 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit17 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage12 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.CheckEdit18 = New DevExpress.XtraEditors.CheckEdit()
        Me.ButtonEdit10 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit19 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit13 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit14 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.XtraTabPage13 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.CheckEdit20 = New DevExpress.XtraEditors.CheckEdit()
        Me.ButtonEdit11 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit21 = New DevExpress.XtraEditors.CheckEdit()
        Me.ComboBoxEdit15 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit16 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        Me.RadioGroup3 = New DevExpress.XtraEditors.RadioGroup()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.RichTextBox3 = New RichTextBox()
        Me.XtraTabControl4 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage14 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage15 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage16 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage17 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit17 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit27 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit19 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit20 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.SpinEdit3 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.SpinEdit5 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit6 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.SpinEdit7 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit8 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CheckEdit11 = New DevExpress.XtraEditors.CheckEdit()
        Me.ButtonEdit2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.TimeEdit1 = New DevExpress.XtraEditors.TimeEdit()
        Me.CheckEdit22 = New DevExpress.XtraEditors.CheckEdit()
        Me.TimeEdit2 = New DevExpress.XtraEditors.TimeEdit()
        Me.SpinEdit9 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.RadioGroup4 = New DevExpress.XtraEditors.RadioGroup()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.XtraTabPage18 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.ColorEdit1 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.ColorEdit5 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.ColorEdit4 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ColorEdit3 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.ColorEdit2 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.SpinEdit10 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.XtraTabPage19 = New DevExpress.XtraTab.XtraTabPage()
        Me.CategoryRegionGridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCategoryRegion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryTypeGridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCategoryType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategoryCustomGridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCategoryCustom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CategorySectorGridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCategorySector = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ResultclickCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.KeyclickCheckEdit = New DevExpress.XtraEditors.CheckEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colCatID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.XtraTabPage20 = New DevExpress.XtraTab.XtraTabPage()
        Me.CheckEdit23 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.ColorEdit6 = New DevExpress.XtraEditors.ColorEdit()
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit()
        Me.ColorEdit10 = New DevExpress.XtraEditors.ColorEdit()
        Me.TextEdit33 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit27 = New DevExpress.XtraEditors.CheckEdit()
        Me.ColorEdit9 = New DevExpress.XtraEditors.ColorEdit()
        Me.TextEdit32 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit26 = New DevExpress.XtraEditors.CheckEdit()
        Me.ColorEdit8 = New DevExpress.XtraEditors.ColorEdit()
        Me.TextEdit31 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit25 = New DevExpress.XtraEditors.CheckEdit()
        Me.ColorEdit7 = New DevExpress.XtraEditors.ColorEdit()
        Me.TextEdit30 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit24 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.SpinEdit12 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit11 = New DevExpress.XtraEditors.SpinEdit()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckEdit29 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit28 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextEdit34 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.ButtonEdit13 = New DevExpress.XtraEditors.ButtonEdit()
        Me.RadioGroup5 = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.QCDataSet = New QC3x.QCDataSet()
        Me.CategoryCustomBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryCustomTableAdapter = New QC3x.QCDataSetTableAdapters.CategoryCustomTableAdapter()
        Me.CategoryRegionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryRegionTableAdapter = New QC3x.QCDataSetTableAdapters.CategoryRegionTableAdapter()
        Me.CategorySectorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategorySectorTableAdapter = New QC3x.QCDataSetTableAdapters.CategorySectorTableAdapter()
        Me.CategoryTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CategoryTypeTableAdapter = New QC3x.QCDataSetTableAdapters.CategoryTypeTableAdapter()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckEdit30 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl()
        Me.CheckEdit31 = New DevExpress.XtraEditors.CheckEdit()
        Me.ColorEdit12 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit11 = New DevExpress.XtraEditors.ColorEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.CurrenciesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CurrenciesTableAdapter = New QC3x.QCDataSetTableAdapters.CurrenciesTableAdapter()
        Me.CurrenciesGridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCurrency1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAutoUpdate1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSymbol1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colServerID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colQuoteDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colQuote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CurHistBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CurHistTableAdapter = New QC3x.QCDataSetTableAdapters.CurHistTableAdapter()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDepotID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ServersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ServersTableAdapter = New QC3x.QCDataSetTableAdapters.ServersTableAdapter()
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.DepotsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DepotsTableAdapter = New QC3x.QCDataSetTableAdapters.DepotsTableAdapter()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCurID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit35 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPage22 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit39 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit38 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit37 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit36 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl17 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit()
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckEdit32 = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit41 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit40 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.ButtonEdit12 = New DevExpress.XtraEditors.ButtonEdit()
        Me.CheckEdit33 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.SpinEdit13 = New DevExpress.XtraEditors.SpinEdit()
        Me.CheckEdit34 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.DateEdit7 = New DevExpress.XtraEditors.DateEdit()
        Me.GroupControl18 = New DevExpress.XtraEditors.GroupControl()
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.DataSet11 = New QC3x.DataSet1()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.ButtonEdit14 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit15 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit16 = New DevExpress.XtraEditors.ButtonEdit()
        Me.colInverse = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TextEdit42 = New DevExpress.XtraEditors.TextEdit()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextEdit43 = New DevExpress.XtraEditors.TextEdit()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.TextEdit44 = New DevExpress.XtraEditors.TextEdit()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TextEdit45 = New DevExpress.XtraEditors.TextEdit()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ButtonEdit7 = New DevExpress.XtraEditors.ButtonEdit()
        Me.TextEdit46 = New DevExpress.XtraEditors.TextEdit()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextEdit47 = New DevExpress.XtraEditors.TextEdit()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.ButtonEdit17 = New DevExpress.XtraEditors.ButtonEdit()
        Me.TextEdit48 = New DevExpress.XtraEditors.TextEdit()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.ButtonEdit18 = New DevExpress.XtraEditors.ButtonEdit()
        Me.TextEdit49 = New DevExpress.XtraEditors.TextEdit()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.ButtonEdit19 = New DevExpress.XtraEditors.ButtonEdit()
        Me.XtraTabPage21 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl19 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit()
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.ButtonEdit21 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit20 = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.ColorEdit22 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit21 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit20 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit19 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit18 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit17 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit16 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit15 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit14 = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEdit13 = New DevExpress.XtraEditors.ColorEdit()
        Me.CheckEdit35 = New DevExpress.XtraEditors.CheckEdit()
        Me.ColorEdit23 = New DevExpress.XtraEditors.ColorEdit()
        Me.TextEdit54 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.ColorEdit25 = New DevExpress.XtraEditors.ColorEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit52 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit53 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.ColorEdit24 = New DevExpress.XtraEditors.ColorEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit50 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit51 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckEdit36 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit38 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit37 = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.TrackBarControl1 = New DevExpress.XtraEditors.TrackBarControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl20 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.SpinEdit15 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit14 = New DevExpress.XtraEditors.SpinEdit()
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraFolderBrowserDialog1 = New DevExpress.XtraEditors.XtraFolderBrowserDialog(Me.components)
        Me.SpinEdit16 = New DevExpress.XtraEditors.SpinEdit()
        Me.ColorEdit26 = New DevExpress.XtraEditors.ColorEdit()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckEdit39 = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit55 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryRegionGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCustomGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrenciesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurrenciesGridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurHistBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.GroupControl1.SuspendLayout()
        Me.GroupControl18.SuspendLayout()
        Me.GroupControl14.SuspendLayout()
        Me.GroupControl12.SuspendLayout()
        Me.GroupControl10.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.GroupControl2.SuspendLayout()
        Me.GroupControl7.SuspendLayout()
        Me.GroupControl17.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        Me.GroupControl3.SuspendLayout()
        Me.GroupControl4.SuspendLayout()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage5.SuspendLayout()
        Me.PanelControl1.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        Me.PanelControl2.SuspendLayout()
        Me.XtraTabPage7.SuspendLayout()
        Me.PanelControl3.SuspendLayout()
        Me.XtraTabPage8.SuspendLayout()
        Me.PanelControl4.SuspendLayout()
        Me.XtraTabPage9.SuspendLayout()
        Me.GroupControl6.SuspendLayout()
        Me.XtraTabControl4.SuspendLayout()
        Me.XtraTabPage14.SuspendLayout()
        Me.XtraTabPage15.SuspendLayout()
        Me.XtraTabPage16.SuspendLayout()
        Me.XtraTabPage17.SuspendLayout()
        Me.XtraTabControl3.SuspendLayout()
        Me.XtraTabPage10.SuspendLayout()
        Me.XtraTabPage11.SuspendLayout()
        Me.XtraTabPage12.SuspendLayout()
        Me.XtraTabPage13.SuspendLayout()
        Me.PanelControl5.SuspendLayout()
        Me.PanelControl6.SuspendLayout()
        Me.PanelControl7.SuspendLayout()
        Me.PanelControl8.SuspendLayout()
        Me.XtraTabPage18.SuspendLayout()
        Me.GroupControl8.SuspendLayout()
        Me.GroupControl15.SuspendLayout()
        Me.XtraTabPage19.SuspendLayout()
        Me.XtraTabPage20.SuspendLayout()
        Me.XtraTabPage21.SuspendLayout()
        Me.GroupControl19.SuspendLayout()
        Me.GroupControl13.SuspendLayout()
        Me.GroupControl5.SuspendLayout()
        Me.GroupControl11.SuspendLayout()
        Me.GroupControl20.SuspendLayout()
        Me.XtraTabPage22.SuspendLayout()
        Me.GroupControl16.SuspendLayout()
        Me.SuspendLayout()
        '
        'CurrenciesGridControl1: currencies (GridView6) with the detail levels securities (GridView8) and rates (GridView7)
        '
        GridLevelNode1.LevelTemplate = Me.GridView8
        GridLevelNode1.RelationName = "FK__Items__CurID__7DB89C09"
        GridLevelNode2.LevelTemplate = Me.GridView7
        GridLevelNode2.RelationName = "FK__CurHist__CurID__0662F0A3"
        Me.CurrenciesGridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1, GridLevelNode2})
        Me.CurrenciesGridControl1.MainView = Me.GridView6
        Me.CurrenciesGridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemDateEdit1, Me.RepositoryItemButtonEdit5})
        Me.CurrenciesGridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView7, Me.GridView8, Me.GridView6})
        Me.GridView6.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCurrency1, Me.colSymbol1, Me.colServerID1, Me.colAutoUpdate1, Me.colInverse, Me.GridColumn2, Me.colCurID})
        Me.GridView6.GridControl = Me.CurrenciesGridControl1
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView6.OptionsView.ShowGroupPanel = False
        Me.colCurrency1.FieldName = "Currency"
        Me.colCurrency1.Name = "colCurrency1"
        Me.colCurrency1.Visible = True
        Me.colCurrency1.VisibleIndex = 0
        Me.colCurrency1.Width = 60
        Me.colSymbol1.FieldName = "Symbol"
        Me.colSymbol1.Name = "colSymbol1"
        Me.colSymbol1.Visible = True
        Me.colSymbol1.VisibleIndex = 1
        Me.colSymbol1.Width = 90
        Me.colServerID1.FieldName = "ServerID"
        Me.colServerID1.Name = "colServerID1"
        Me.colServerID1.Visible = True
        Me.colServerID1.VisibleIndex = 2
        Me.colServerID1.Width = 120
        Me.colServerID1.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colAutoUpdate1.FieldName = "AutoUpdate"
        Me.colAutoUpdate1.Name = "colAutoUpdate1"
        Me.colAutoUpdate1.Visible = True
        Me.colAutoUpdate1.VisibleIndex = 3
        Me.colAutoUpdate1.Width = 50
        Me.colInverse.FieldName = "Inverse"
        Me.colInverse.Name = "colInverse"
        Me.colInverse.Visible = True
        Me.colInverse.VisibleIndex = 4
        Me.colInverse.Width = 50
        Me.GridColumn2.FieldName = "CurID"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 5
        Me.GridColumn2.Width = 30
        Me.GridColumn2.Caption = " "
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemButtonEdit5
        Me.colCurID.FieldName = "CurID"
        Me.colCurID.Name = "colCurID"
        Me.GridView7.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colQuoteDate, Me.colQuote, Me.GridColumn1})
        Me.GridView7.GridControl = Me.CurrenciesGridControl1
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridView7.OptionsView.ShowGroupPanel = False
        Me.colQuoteDate.FieldName = "QuoteDate"
        Me.colQuoteDate.Name = "colQuoteDate"
        Me.colQuoteDate.Visible = True
        Me.colQuoteDate.VisibleIndex = 0
        Me.colQuoteDate.Width = 100
        Me.colQuoteDate.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.colQuote.FieldName = "Quote"
        Me.colQuote.Name = "colQuote"
        Me.colQuote.Visible = True
        Me.colQuote.VisibleIndex = 1
        Me.colQuote.Width = 100
        Me.GridColumn1.FieldName = "CurHistID"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 30
        Me.GridColumn1.Caption = " "
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemButtonEdit5
        Me.GridView8.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepotID, Me.colItem})
        Me.GridView8.GridControl = Me.CurrenciesGridControl1
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsBehavior.Editable = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        Me.colDepotID.FieldName = "DepotID"
        Me.colDepotID.Name = "colDepotID"
        Me.colDepotID.Visible = True
        Me.colDepotID.VisibleIndex = 0
        Me.colDepotID.Width = 100
        Me.colDepotID.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.Visible = True
        Me.colItem.VisibleIndex = 1
        Me.colItem.Width = 200
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        Me.RepositoryItemButtonEdit5.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Category grids: one column each, whose editor carries the delete button
        '
        Me.CategoryTypeGridControl.MainView = Me.GridView2
        Me.CategoryTypeGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2})
        Me.CategoryTypeGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCatID, Me.colCategoryType})
        Me.GridView2.GridControl = Me.CategoryTypeGridControl
        Me.GridView2.Name = "GridView2"
        Me.colCategoryType.FieldName = "CategoryType"
        Me.colCategoryType.Name = "colCategoryType"
        Me.colCategoryType.Visible = True
        Me.colCategoryType.VisibleIndex = 0
        Me.colCategoryType.Width = 150
        Me.colCategoryType.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.CategoryRegionGridControl.MainView = Me.GridView3
        Me.CategoryRegionGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.CategoryRegionGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCategoryRegion})
        Me.GridView3.GridControl = Me.CategoryRegionGridControl
        Me.GridView3.Name = "GridView3"
        Me.colCategoryRegion.FieldName = "CategoryRegion"
        Me.colCategoryRegion.Name = "colCategoryRegion"
        Me.colCategoryRegion.Visible = True
        Me.colCategoryRegion.VisibleIndex = 0
        Me.colCategoryRegion.Width = 150
        Me.colCategoryRegion.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.CategorySectorGridControl.MainView = Me.GridView4
        Me.CategorySectorGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3})
        Me.CategorySectorGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCategorySector})
        Me.GridView4.GridControl = Me.CategorySectorGridControl
        Me.GridView4.Name = "GridView4"
        Me.colCategorySector.FieldName = "CategorySector"
        Me.colCategorySector.Name = "colCategorySector"
        Me.colCategorySector.Visible = True
        Me.colCategorySector.VisibleIndex = 0
        Me.colCategorySector.Width = 150
        Me.colCategorySector.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        Me.CategoryCustomGridControl.MainView = Me.GridView5
        Me.CategoryCustomGridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit4})
        Me.CategoryCustomGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        Me.GridView5.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCategoryCustom})
        Me.GridView5.GridControl = Me.CategoryCustomGridControl
        Me.GridView5.Name = "GridView5"
        Me.colCategoryCustom.FieldName = "CategoryCustom"
        Me.colCategoryCustom.Name = "colCategoryCustom"
        Me.colCategoryCustom.Visible = True
        Me.colCategoryCustom.VisibleIndex = 0
        Me.colCategoryCustom.Width = 150
        Me.colCategoryCustom.ColumnEdit = Me.RepositoryItemButtonEdit4
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        Me.colCatID.FieldName = "CatID"
        Me.colCatID.Name = "colCatID"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(780, 522)
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage9, Me.XtraTabPage18, Me.XtraTabPage19, Me.XtraTabPage20, Me.XtraTabPage21, Me.XtraTabPage22})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl18)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl14)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.KeyclickCheckEdit)
        Me.GroupControl1.Controls.Add(Me.ResultclickCheckEdit)
        Me.GroupControl1.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(370, 80)
        Me.KeyclickCheckEdit.Location = New System.Drawing.Point(10, 28)
        Me.KeyclickCheckEdit.Name = "KeyclickCheckEdit"
        Me.KeyclickCheckEdit.Size = New System.Drawing.Size(350, 20)
        Me.ResultclickCheckEdit.Location = New System.Drawing.Point(10, 52)
        Me.ResultclickCheckEdit.Name = "ResultclickCheckEdit"
        Me.ResultclickCheckEdit.Size = New System.Drawing.Size(350, 20)
        '
        'GroupControl18
        '
        Me.GroupControl18.Controls.Add(Me.LabelControl22)
        Me.GroupControl18.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl18.Controls.Add(Me.LabelControl23)
        Me.GroupControl18.Location = New System.Drawing.Point(390, 10)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(374, 80)
        Me.LabelControl22.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl22.Name = "LabelControl22"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(150, 28)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(210, 20)
        Me.LabelControl23.Location = New System.Drawing.Point(10, 57)
        Me.LabelControl23.Name = "LabelControl23"
        '
        'GroupControl14
        '
        Me.GroupControl14.Controls.Add(Me.CheckEdit28)
        Me.GroupControl14.Controls.Add(Me.CheckEdit29)
        Me.GroupControl14.Controls.Add(Me.Label86)
        Me.GroupControl14.Controls.Add(Me.SpinEdit14)
        Me.GroupControl14.Controls.Add(Me.Label87)
        Me.GroupControl14.Controls.Add(Me.SpinEdit15)
        Me.GroupControl14.Controls.Add(Me.LabelControl42)
        Me.GroupControl14.Controls.Add(Me.SpinEdit16)
        Me.GroupControl14.Controls.Add(Me.LabelControl43)
        Me.GroupControl14.Controls.Add(Me.LabelControl44)
        Me.GroupControl14.Controls.Add(Me.ColorEdit26)
        Me.GroupControl14.Location = New System.Drawing.Point(10, 100)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(370, 190)
        Me.CheckEdit28.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit28.Name = "CheckEdit28"
        Me.CheckEdit28.Size = New System.Drawing.Size(350, 20)
        Me.CheckEdit29.Location = New System.Drawing.Point(10, 52)
        Me.CheckEdit29.Name = "CheckEdit29"
        Me.CheckEdit29.Size = New System.Drawing.Size(350, 20)
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(10, 81)
        Me.Label86.Name = "Label86"
        Me.SpinEdit14.Location = New System.Drawing.Point(250, 78)
        Me.SpinEdit14.Name = "SpinEdit14"
        Me.SpinEdit14.Size = New System.Drawing.Size(80, 20)
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 107)
        Me.Label87.Name = "Label87"
        Me.SpinEdit15.Location = New System.Drawing.Point(250, 104)
        Me.SpinEdit15.Name = "SpinEdit15"
        Me.SpinEdit15.Size = New System.Drawing.Size(80, 20)
        Me.LabelControl42.Location = New System.Drawing.Point(10, 133)
        Me.LabelControl42.Name = "LabelControl42"
        Me.SpinEdit16.Location = New System.Drawing.Point(250, 130)
        Me.SpinEdit16.Name = "SpinEdit16"
        Me.SpinEdit16.Size = New System.Drawing.Size(80, 20)
        Me.LabelControl43.Location = New System.Drawing.Point(10, 159)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl44.Location = New System.Drawing.Point(150, 159)
        Me.LabelControl44.Name = "LabelControl44"
        Me.ColorEdit26.Location = New System.Drawing.Point(250, 156)
        Me.ColorEdit26.Name = "ColorEdit26"
        Me.ColorEdit26.Size = New System.Drawing.Size(100, 20)
        '
        'GroupControl12
        '
        Me.GroupControl12.Controls.Add(Me.CheckEdit37)
        Me.GroupControl12.Controls.Add(Me.CheckEdit38)
        Me.GroupControl12.Location = New System.Drawing.Point(390, 100)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(374, 80)
        Me.CheckEdit37.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit37.Name = "CheckEdit37"
        Me.CheckEdit37.Size = New System.Drawing.Size(354, 20)
        Me.CheckEdit38.Location = New System.Drawing.Point(10, 52)
        Me.CheckEdit38.Name = "CheckEdit38"
        Me.CheckEdit38.Size = New System.Drawing.Size(354, 20)
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.LabelControl8)
        Me.GroupControl10.Controls.Add(Me.TextEdit34)
        Me.GroupControl10.Controls.Add(Me.PictureBox1)
        Me.GroupControl10.Location = New System.Drawing.Point(390, 190)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(374, 100)
        Me.LabelControl8.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl8.Name = "LabelControl8"
        Me.TextEdit34.Location = New System.Drawing.Point(10, 50)
        Me.TextEdit34.Name = "TextEdit34"
        Me.TextEdit34.Size = New System.Drawing.Size(354, 20)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage2.Controls.Add(Me.CheckEdit30)
        Me.XtraTabPage2.Controls.Add(Me.CheckEdit36)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl17)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.UseProxyCheckEdit)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl2.Controls.Add(Me.ProxyNameTextEdit)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.ProxyPortTextEdit)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.ProxyUsernameTextEdit)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.ProxyPasswordTextEdit)
        Me.GroupControl2.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(370, 160)
        Me.UseProxyCheckEdit.Location = New System.Drawing.Point(10, 28)
        Me.UseProxyCheckEdit.Name = "UseProxyCheckEdit"
        Me.UseProxyCheckEdit.Size = New System.Drawing.Size(350, 20)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 57)
        Me.Label1.Name = "Label1"
        Me.ProxyNameTextEdit.Location = New System.Drawing.Point(150, 54)
        Me.ProxyNameTextEdit.Name = "ProxyNameTextEdit"
        Me.ProxyNameTextEdit.Size = New System.Drawing.Size(210, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 83)
        Me.Label2.Name = "Label2"
        Me.ProxyPortTextEdit.Location = New System.Drawing.Point(150, 80)
        Me.ProxyPortTextEdit.Name = "ProxyPortTextEdit"
        Me.ProxyPortTextEdit.Size = New System.Drawing.Size(80, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 109)
        Me.Label3.Name = "Label3"
        Me.ProxyUsernameTextEdit.Location = New System.Drawing.Point(150, 106)
        Me.ProxyUsernameTextEdit.Name = "ProxyUsernameTextEdit"
        Me.ProxyUsernameTextEdit.Size = New System.Drawing.Size(210, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 135)
        Me.Label4.Name = "Label4"
        Me.ProxyPasswordTextEdit.Location = New System.Drawing.Point(150, 132)
        Me.ProxyPasswordTextEdit.Name = "ProxyPasswordTextEdit"
        Me.ProxyPasswordTextEdit.Size = New System.Drawing.Size(210, 20)
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.CheckEdit22)
        Me.GroupControl7.Controls.Add(Me.Label68)
        Me.GroupControl7.Controls.Add(Me.SpinEdit9)
        Me.GroupControl7.Controls.Add(Me.Label69)
        Me.GroupControl7.Controls.Add(Me.RadioGroup4)
        Me.GroupControl7.Controls.Add(Me.Label70)
        Me.GroupControl7.Controls.Add(Me.TimeEdit1)
        Me.GroupControl7.Controls.Add(Me.Label71)
        Me.GroupControl7.Controls.Add(Me.TimeEdit2)
        Me.GroupControl7.Controls.Add(Me.Label72)
        Me.GroupControl7.Location = New System.Drawing.Point(390, 10)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(374, 160)
        Me.CheckEdit22.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit22.Name = "CheckEdit22"
        Me.CheckEdit22.Size = New System.Drawing.Size(354, 20)
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(10, 57)
        Me.Label68.Name = "Label68"
        Me.SpinEdit9.Location = New System.Drawing.Point(90, 54)
        Me.SpinEdit9.Name = "SpinEdit9"
        Me.SpinEdit9.Size = New System.Drawing.Size(60, 20)
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(160, 57)
        Me.Label69.Name = "Label69"
        Me.RadioGroup4.Location = New System.Drawing.Point(10, 80)
        Me.RadioGroup4.Name = "RadioGroup4"
        Me.RadioGroup4.Size = New System.Drawing.Size(80, 64)
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(95, 120)
        Me.Label70.Name = "Label70"
        Me.TimeEdit1.Location = New System.Drawing.Point(135, 117)
        Me.TimeEdit1.Name = "TimeEdit1"
        Me.TimeEdit1.Size = New System.Drawing.Size(70, 20)
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(210, 120)
        Me.Label71.Name = "Label71"
        Me.TimeEdit2.Location = New System.Drawing.Point(245, 117)
        Me.TimeEdit2.Name = "TimeEdit2"
        Me.TimeEdit2.Size = New System.Drawing.Size(70, 20)
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(320, 120)
        Me.Label72.Name = "Label72"
        '
        'GroupControl17
        '
        Me.GroupControl17.Controls.Add(Me.CheckEdit32)
        Me.GroupControl17.Controls.Add(Me.LabelControl13)
        Me.GroupControl17.Controls.Add(Me.DateEdit3)
        Me.GroupControl17.Controls.Add(Me.LabelControl14)
        Me.GroupControl17.Controls.Add(Me.DateEdit4)
        Me.GroupControl17.Controls.Add(Me.LabelControl15)
        Me.GroupControl17.Controls.Add(Me.SimpleButton9)
        Me.GroupControl17.Location = New System.Drawing.Point(10, 210)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(754, 110)
        Me.CheckEdit32.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit32.Name = "CheckEdit32"
        Me.CheckEdit32.Size = New System.Drawing.Size(400, 20)
        Me.LabelControl13.Location = New System.Drawing.Point(10, 57)
        Me.LabelControl13.Name = "LabelControl13"
        Me.DateEdit3.Location = New System.Drawing.Point(60, 54)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit3.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit3.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl14.Location = New System.Drawing.Point(190, 57)
        Me.LabelControl14.Name = "LabelControl14"
        Me.DateEdit4.Location = New System.Drawing.Point(240, 54)
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit4.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit4.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl15.Location = New System.Drawing.Point(10, 83)
        Me.LabelControl15.Name = "LabelControl15"
        Me.SimpleButton9.Location = New System.Drawing.Point(480, 54)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(264, 24)
        Me.CheckEdit30.Location = New System.Drawing.Point(10, 180)
        Me.CheckEdit30.Name = "CheckEdit30"
        Me.CheckEdit30.Size = New System.Drawing.Size(370, 20)
        Me.CheckEdit36.Location = New System.Drawing.Point(390, 180)
        Me.CheckEdit36.Name = "CheckEdit36"
        Me.CheckEdit36.Size = New System.Drawing.Size(374, 20)
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.CurrenciesGridControl1)
        Me.XtraTabPage3.Controls.Add(Me.LabelControl40)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit35)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton2)
        Me.XtraTabPage3.Controls.Add(Me.ChartControl1)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(774, 494)
        Me.CurrenciesGridControl1.Location = New System.Drawing.Point(10, 10)
        Me.CurrenciesGridControl1.Name = "CurrenciesGridControl1"
        Me.CurrenciesGridControl1.Size = New System.Drawing.Size(480, 474)
        Me.LabelControl40.Location = New System.Drawing.Point(500, 13)
        Me.LabelControl40.Name = "LabelControl40"
        Me.TextEdit35.Location = New System.Drawing.Point(640, 10)
        Me.TextEdit35.Name = "TextEdit35"
        Me.TextEdit35.Size = New System.Drawing.Size(60, 20)
        Me.SimpleButton2.Location = New System.Drawing.Point(500, 38)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(264, 24)
        Me.ChartControl1.Location = New System.Drawing.Point(500, 70)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Size = New System.Drawing.Size(264, 414)
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage4.Controls.Add(Me.XtraTabControl2)
        Me.XtraTabPage4.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage4.Controls.Add(Me.RichTextBox1)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.CheckEdit1)
        Me.GroupControl3.Controls.Add(Me.CheckEdit2)
        Me.GroupControl3.Controls.Add(Me.CheckEdit3)
        Me.GroupControl3.Controls.Add(Me.CheckEdit4)
        Me.GroupControl3.Controls.Add(Me.Label67)
        Me.GroupControl3.Controls.Add(Me.DateEdit1)
        Me.GroupControl3.Controls.Add(Me.Label89)
        Me.GroupControl3.Controls.Add(Me.DateEdit7)
        Me.GroupControl3.Controls.Add(Me.SimpleButton8)
        Me.GroupControl3.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(370, 180)
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Size = New System.Drawing.Size(350, 20)
        Me.CheckEdit2.Location = New System.Drawing.Point(10, 52)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Size = New System.Drawing.Size(350, 20)
        Me.CheckEdit3.Location = New System.Drawing.Point(10, 76)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Size = New System.Drawing.Size(350, 20)
        Me.CheckEdit4.Location = New System.Drawing.Point(10, 100)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Size = New System.Drawing.Size(350, 20)
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(10, 127)
        Me.Label67.Name = "Label67"
        Me.DateEdit1.Location = New System.Drawing.Point(130, 124)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(10, 153)
        Me.Label89.Name = "Label89"
        Me.DateEdit7.Location = New System.Drawing.Point(130, 150)
        Me.DateEdit7.Name = "DateEdit7"
        Me.DateEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit7.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit7.Size = New System.Drawing.Size(110, 20)
        Me.SimpleButton8.Location = New System.Drawing.Point(250, 148)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(110, 24)
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(10, 196)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.Size = New System.Drawing.Size(754, 214)
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8})
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.Label93)
        Me.XtraTabPage5.Controls.Add(Me.Label5)
        Me.XtraTabPage5.Controls.Add(Me.Label6)
        Me.XtraTabPage5.Controls.Add(Me.Label9)
        Me.XtraTabPage5.Controls.Add(Me.Label7)
        Me.XtraTabPage5.Controls.Add(Me.Label10)
        Me.XtraTabPage5.Controls.Add(Me.Label8)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit42)
        Me.XtraTabPage5.Controls.Add(Me.ButtonEdit1)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit1)
        Me.XtraTabPage5.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit2)
        Me.XtraTabPage5.Controls.Add(Me.ComboBoxEdit2)
        Me.XtraTabPage5.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage5.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(748, 186)
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.CheckEdit5)
        Me.PanelControl1.Controls.Add(Me.ButtonEdit2)
        Me.PanelControl1.Controls.Add(Me.CheckEdit11)
        Me.PanelControl1.Location = New System.Drawing.Point(10, 114)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(728, 60)
        Me.CheckEdit5.Location = New System.Drawing.Point(5, 6)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Size = New System.Drawing.Size(250, 20)
        Me.ButtonEdit2.Location = New System.Drawing.Point(260, 6)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Size = New System.Drawing.Size(460, 20)
        Me.CheckEdit11.Location = New System.Drawing.Point(5, 32)
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Size = New System.Drawing.Size(450, 20)
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(10, 11)
        Me.Label93.Name = "Label93"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(300, 11)
        Me.Label5.Name = "Label5"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 37)
        Me.Label6.Name = "Label6"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(510, 37)
        Me.Label9.Name = "Label9"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 63)
        Me.Label7.Name = "Label7"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(510, 63)
        Me.Label10.Name = "Label10"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 89)
        Me.Label8.Name = "Label8"
        Me.TextEdit42.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit42.Name = "TextEdit42"
        Me.TextEdit42.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit1.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Size = New System.Drawing.Size(378, 20)
        Me.TextEdit1.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit2.Location = New System.Drawing.Point(80, 60)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(628, 60)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit3.Location = New System.Drawing.Point(80, 86)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(420, 20)
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.Label94)
        Me.XtraTabPage6.Controls.Add(Me.Label90)
        Me.XtraTabPage6.Controls.Add(Me.Label15)
        Me.XtraTabPage6.Controls.Add(Me.Label11)
        Me.XtraTabPage6.Controls.Add(Me.Label14)
        Me.XtraTabPage6.Controls.Add(Me.Label12)
        Me.XtraTabPage6.Controls.Add(Me.Label13)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit43)
        Me.XtraTabPage6.Controls.Add(Me.ButtonEdit14)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit6)
        Me.XtraTabPage6.Controls.Add(Me.ComboBoxEdit4)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit5)
        Me.XtraTabPage6.Controls.Add(Me.ComboBoxEdit3)
        Me.XtraTabPage6.Controls.Add(Me.TextEdit4)
        Me.XtraTabPage6.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(748, 186)
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.CheckEdit6)
        Me.PanelControl2.Controls.Add(Me.ButtonEdit3)
        Me.PanelControl2.Controls.Add(Me.CheckEdit12)
        Me.PanelControl2.Location = New System.Drawing.Point(10, 114)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(728, 60)
        Me.CheckEdit6.Location = New System.Drawing.Point(5, 6)
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Size = New System.Drawing.Size(250, 20)
        Me.ButtonEdit3.Location = New System.Drawing.Point(260, 6)
        Me.ButtonEdit3.Name = "ButtonEdit3"
        Me.ButtonEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit3.Size = New System.Drawing.Size(460, 20)
        Me.CheckEdit12.Location = New System.Drawing.Point(5, 32)
        Me.CheckEdit12.Name = "CheckEdit12"
        Me.CheckEdit12.Size = New System.Drawing.Size(450, 20)
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(10, 11)
        Me.Label94.Name = "Label94"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(300, 11)
        Me.Label90.Name = "Label90"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 37)
        Me.Label15.Name = "Label15"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(510, 37)
        Me.Label11.Name = "Label11"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 63)
        Me.Label14.Name = "Label14"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(510, 63)
        Me.Label12.Name = "Label12"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 89)
        Me.Label13.Name = "Label13"
        Me.TextEdit43.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit43.Name = "TextEdit43"
        Me.TextEdit43.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit14.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit14.Name = "ButtonEdit14"
        Me.ButtonEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit14.Size = New System.Drawing.Size(378, 20)
        Me.TextEdit6.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit5.Location = New System.Drawing.Point(80, 60)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(628, 60)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit4.Location = New System.Drawing.Point(80, 86)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(420, 20)
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.Label95)
        Me.XtraTabPage7.Controls.Add(Me.Label91)
        Me.XtraTabPage7.Controls.Add(Me.Label20)
        Me.XtraTabPage7.Controls.Add(Me.Label16)
        Me.XtraTabPage7.Controls.Add(Me.Label19)
        Me.XtraTabPage7.Controls.Add(Me.Label17)
        Me.XtraTabPage7.Controls.Add(Me.Label18)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit44)
        Me.XtraTabPage7.Controls.Add(Me.ButtonEdit15)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit9)
        Me.XtraTabPage7.Controls.Add(Me.ComboBoxEdit6)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit8)
        Me.XtraTabPage7.Controls.Add(Me.ComboBoxEdit5)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit7)
        Me.XtraTabPage7.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(748, 186)
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.CheckEdit8)
        Me.PanelControl3.Controls.Add(Me.ButtonEdit5)
        Me.PanelControl3.Controls.Add(Me.CheckEdit13)
        Me.PanelControl3.Location = New System.Drawing.Point(10, 114)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(728, 60)
        Me.CheckEdit8.Location = New System.Drawing.Point(5, 6)
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Size = New System.Drawing.Size(250, 20)
        Me.ButtonEdit5.Location = New System.Drawing.Point(260, 6)
        Me.ButtonEdit5.Name = "ButtonEdit5"
        Me.ButtonEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit5.Size = New System.Drawing.Size(460, 20)
        Me.CheckEdit13.Location = New System.Drawing.Point(5, 32)
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Size = New System.Drawing.Size(450, 20)
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(10, 11)
        Me.Label95.Name = "Label95"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(300, 11)
        Me.Label91.Name = "Label91"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 37)
        Me.Label20.Name = "Label20"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(510, 37)
        Me.Label16.Name = "Label16"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 63)
        Me.Label19.Name = "Label19"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(510, 63)
        Me.Label17.Name = "Label17"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 89)
        Me.Label18.Name = "Label18"
        Me.TextEdit44.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit44.Name = "TextEdit44"
        Me.TextEdit44.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit15.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit15.Name = "ButtonEdit15"
        Me.ButtonEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit15.Size = New System.Drawing.Size(378, 20)
        Me.TextEdit9.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit8.Location = New System.Drawing.Point(80, 60)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(628, 60)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit7.Location = New System.Drawing.Point(80, 86)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(420, 20)
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.Label96)
        Me.XtraTabPage8.Controls.Add(Me.Label92)
        Me.XtraTabPage8.Controls.Add(Me.Label25)
        Me.XtraTabPage8.Controls.Add(Me.Label21)
        Me.XtraTabPage8.Controls.Add(Me.Label24)
        Me.XtraTabPage8.Controls.Add(Me.Label22)
        Me.XtraTabPage8.Controls.Add(Me.Label23)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit45)
        Me.XtraTabPage8.Controls.Add(Me.ButtonEdit16)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit12)
        Me.XtraTabPage8.Controls.Add(Me.ComboBoxEdit8)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit11)
        Me.XtraTabPage8.Controls.Add(Me.ComboBoxEdit7)
        Me.XtraTabPage8.Controls.Add(Me.TextEdit10)
        Me.XtraTabPage8.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(748, 186)
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.CheckEdit9)
        Me.PanelControl4.Controls.Add(Me.ButtonEdit6)
        Me.PanelControl4.Controls.Add(Me.CheckEdit10)
        Me.PanelControl4.Location = New System.Drawing.Point(10, 114)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(728, 60)
        Me.CheckEdit9.Location = New System.Drawing.Point(5, 6)
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Size = New System.Drawing.Size(250, 20)
        Me.ButtonEdit6.Location = New System.Drawing.Point(260, 6)
        Me.ButtonEdit6.Name = "ButtonEdit6"
        Me.ButtonEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit6.Size = New System.Drawing.Size(460, 20)
        Me.CheckEdit10.Location = New System.Drawing.Point(5, 32)
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Size = New System.Drawing.Size(450, 20)
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(10, 11)
        Me.Label96.Name = "Label96"
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(300, 11)
        Me.Label92.Name = "Label92"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 37)
        Me.Label25.Name = "Label25"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(510, 37)
        Me.Label21.Name = "Label21"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 63)
        Me.Label24.Name = "Label24"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(510, 63)
        Me.Label22.Name = "Label22"
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 89)
        Me.Label23.Name = "Label23"
        Me.TextEdit45.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit45.Name = "TextEdit45"
        Me.TextEdit45.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit16.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit16.Name = "ButtonEdit16"
        Me.ButtonEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit16.Size = New System.Drawing.Size(378, 20)
        Me.TextEdit12.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit11.Location = New System.Drawing.Point(80, 60)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(628, 60)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit10.Location = New System.Drawing.Point(80, 86)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Size = New System.Drawing.Size(420, 20)
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label26)
        Me.GroupControl4.Controls.Add(Me.RadioGroup1)
        Me.GroupControl4.Location = New System.Drawing.Point(390, 10)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(374, 180)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 28)
        Me.Label26.Name = "Label26"
        Me.RadioGroup1.Location = New System.Drawing.Point(10, 48)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Size = New System.Drawing.Size(354, 120)
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 416)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(754, 70)
        '
        'XtraTabPage9
        '
        Me.XtraTabPage9.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage9.Controls.Add(Me.XtraTabControl3)
        Me.XtraTabPage9.Name = "XtraTabPage9"
        Me.XtraTabPage9.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.Label49)
        Me.GroupControl6.Controls.Add(Me.XtraTabControl4)
        Me.GroupControl6.Controls.Add(Me.RadioGroup3)
        Me.GroupControl6.Controls.Add(Me.RichTextBox3)
        Me.GroupControl6.Controls.Add(Me.Label66)
        Me.GroupControl6.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(754, 474)
        '
        'XtraTabControl4
        '
        Me.XtraTabControl4.Location = New System.Drawing.Point(10, 140)
        Me.XtraTabControl4.Name = "XtraTabControl4"
        Me.XtraTabControl4.Size = New System.Drawing.Size(734, 126)
        Me.XtraTabControl4.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage14, Me.XtraTabPage15, Me.XtraTabPage16, Me.XtraTabPage17})
        '
        'XtraTabPage14
        '
        Me.XtraTabPage14.Controls.Add(Me.Label97)
        Me.XtraTabPage14.Controls.Add(Me.Label27)
        Me.XtraTabPage14.Controls.Add(Me.Label51)
        Me.XtraTabPage14.Controls.Add(Me.Label59)
        Me.XtraTabPage14.Controls.Add(Me.Label50)
        Me.XtraTabPage14.Controls.Add(Me.Label58)
        Me.XtraTabPage14.Controls.Add(Me.TextEdit46)
        Me.XtraTabPage14.Controls.Add(Me.ButtonEdit7)
        Me.XtraTabPage14.Controls.Add(Me.TextEdit25)
        Me.XtraTabPage14.Controls.Add(Me.ComboBoxEdit17)
        Me.XtraTabPage14.Controls.Add(Me.SpinEdit1)
        Me.XtraTabPage14.Controls.Add(Me.SpinEdit2)
        Me.XtraTabPage14.Name = "XtraTabPage14"
        Me.XtraTabPage14.Size = New System.Drawing.Size(728, 98)
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(10, 11)
        Me.Label97.Name = "Label97"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(300, 11)
        Me.Label27.Name = "Label27"
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(10, 37)
        Me.Label51.Name = "Label51"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(510, 37)
        Me.Label59.Name = "Label59"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(10, 63)
        Me.Label50.Name = "Label50"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(300, 63)
        Me.Label58.Name = "Label58"
        Me.TextEdit46.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit46.Name = "TextEdit46"
        Me.TextEdit46.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit7.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit7.Name = "ButtonEdit7"
        Me.ButtonEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit7.Size = New System.Drawing.Size(358, 20)
        Me.TextEdit25.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(90, 20)
        Me.SpinEdit1.Location = New System.Drawing.Point(230, 60)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Size = New System.Drawing.Size(60, 20)
        Me.SpinEdit2.Location = New System.Drawing.Point(520, 60)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Size = New System.Drawing.Size(60, 20)
        '
        'XtraTabPage15
        '
        Me.XtraTabPage15.Controls.Add(Me.Label98)
        Me.XtraTabPage15.Controls.Add(Me.Label99)
        Me.XtraTabPage15.Controls.Add(Me.Label52)
        Me.XtraTabPage15.Controls.Add(Me.Label60)
        Me.XtraTabPage15.Controls.Add(Me.Label55)
        Me.XtraTabPage15.Controls.Add(Me.Label61)
        Me.XtraTabPage15.Controls.Add(Me.TextEdit47)
        Me.XtraTabPage15.Controls.Add(Me.ButtonEdit17)
        Me.XtraTabPage15.Controls.Add(Me.TextEdit26)
        Me.XtraTabPage15.Controls.Add(Me.ComboBoxEdit18)
        Me.XtraTabPage15.Controls.Add(Me.SpinEdit4)
        Me.XtraTabPage15.Controls.Add(Me.SpinEdit3)
        Me.XtraTabPage15.Name = "XtraTabPage15"
        Me.XtraTabPage15.Size = New System.Drawing.Size(728, 98)
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(10, 11)
        Me.Label98.Name = "Label98"
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(300, 11)
        Me.Label99.Name = "Label99"
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 37)
        Me.Label52.Name = "Label52"
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(510, 37)
        Me.Label60.Name = "Label60"
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(10, 63)
        Me.Label55.Name = "Label55"
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(300, 63)
        Me.Label61.Name = "Label61"
        Me.TextEdit47.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit47.Name = "TextEdit47"
        Me.TextEdit47.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit17.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit17.Name = "ButtonEdit17"
        Me.ButtonEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit17.Size = New System.Drawing.Size(358, 20)
        Me.TextEdit26.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(90, 20)
        Me.SpinEdit4.Location = New System.Drawing.Point(230, 60)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Size = New System.Drawing.Size(60, 20)
        Me.SpinEdit3.Location = New System.Drawing.Point(520, 60)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Size = New System.Drawing.Size(60, 20)
        '
        'XtraTabPage16
        '
        Me.XtraTabPage16.Controls.Add(Me.Label100)
        Me.XtraTabPage16.Controls.Add(Me.Label101)
        Me.XtraTabPage16.Controls.Add(Me.Label53)
        Me.XtraTabPage16.Controls.Add(Me.Label62)
        Me.XtraTabPage16.Controls.Add(Me.Label56)
        Me.XtraTabPage16.Controls.Add(Me.Label63)
        Me.XtraTabPage16.Controls.Add(Me.TextEdit48)
        Me.XtraTabPage16.Controls.Add(Me.ButtonEdit18)
        Me.XtraTabPage16.Controls.Add(Me.TextEdit27)
        Me.XtraTabPage16.Controls.Add(Me.ComboBoxEdit19)
        Me.XtraTabPage16.Controls.Add(Me.SpinEdit6)
        Me.XtraTabPage16.Controls.Add(Me.SpinEdit5)
        Me.XtraTabPage16.Name = "XtraTabPage16"
        Me.XtraTabPage16.Size = New System.Drawing.Size(728, 98)
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(10, 11)
        Me.Label100.Name = "Label100"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(300, 11)
        Me.Label101.Name = "Label101"
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(10, 37)
        Me.Label53.Name = "Label53"
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(510, 37)
        Me.Label62.Name = "Label62"
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(10, 63)
        Me.Label56.Name = "Label56"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(300, 63)
        Me.Label63.Name = "Label63"
        Me.TextEdit48.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit48.Name = "TextEdit48"
        Me.TextEdit48.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit18.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit18.Name = "ButtonEdit18"
        Me.ButtonEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit18.Size = New System.Drawing.Size(358, 20)
        Me.TextEdit27.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(90, 20)
        Me.SpinEdit6.Location = New System.Drawing.Point(230, 60)
        Me.SpinEdit6.Name = "SpinEdit6"
        Me.SpinEdit6.Size = New System.Drawing.Size(60, 20)
        Me.SpinEdit5.Location = New System.Drawing.Point(520, 60)
        Me.SpinEdit5.Name = "SpinEdit5"
        Me.SpinEdit5.Size = New System.Drawing.Size(60, 20)
        '
        'XtraTabPage17
        '
        Me.XtraTabPage17.Controls.Add(Me.Label102)
        Me.XtraTabPage17.Controls.Add(Me.Label103)
        Me.XtraTabPage17.Controls.Add(Me.Label54)
        Me.XtraTabPage17.Controls.Add(Me.Label64)
        Me.XtraTabPage17.Controls.Add(Me.Label57)
        Me.XtraTabPage17.Controls.Add(Me.Label65)
        Me.XtraTabPage17.Controls.Add(Me.TextEdit49)
        Me.XtraTabPage17.Controls.Add(Me.ButtonEdit19)
        Me.XtraTabPage17.Controls.Add(Me.TextEdit28)
        Me.XtraTabPage17.Controls.Add(Me.ComboBoxEdit20)
        Me.XtraTabPage17.Controls.Add(Me.SpinEdit8)
        Me.XtraTabPage17.Controls.Add(Me.SpinEdit7)
        Me.XtraTabPage17.Name = "XtraTabPage17"
        Me.XtraTabPage17.Size = New System.Drawing.Size(728, 98)
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(10, 11)
        Me.Label102.Name = "Label102"
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(300, 11)
        Me.Label103.Name = "Label103"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(10, 37)
        Me.Label54.Name = "Label54"
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(510, 37)
        Me.Label64.Name = "Label64"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(10, 63)
        Me.Label57.Name = "Label57"
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(300, 63)
        Me.Label65.Name = "Label65"
        Me.TextEdit49.Location = New System.Drawing.Point(80, 8)
        Me.TextEdit49.Name = "TextEdit49"
        Me.TextEdit49.Size = New System.Drawing.Size(200, 20)
        Me.ButtonEdit19.Location = New System.Drawing.Point(360, 8)
        Me.ButtonEdit19.Name = "ButtonEdit19"
        Me.ButtonEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit19.Size = New System.Drawing.Size(358, 20)
        Me.TextEdit28.Location = New System.Drawing.Point(80, 34)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Size = New System.Drawing.Size(420, 20)
        Me.ComboBoxEdit20.Location = New System.Drawing.Point(628, 34)
        Me.ComboBoxEdit20.Name = "ComboBoxEdit20"
        Me.ComboBoxEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit20.Size = New System.Drawing.Size(90, 20)
        Me.SpinEdit8.Location = New System.Drawing.Point(230, 60)
        Me.SpinEdit8.Name = "SpinEdit8"
        Me.SpinEdit8.Size = New System.Drawing.Size(60, 20)
        Me.SpinEdit7.Location = New System.Drawing.Point(520, 60)
        Me.SpinEdit7.Name = "SpinEdit7"
        Me.SpinEdit7.Size = New System.Drawing.Size(60, 20)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 28)
        Me.Label49.Name = "Label49"
        Me.RadioGroup3.Location = New System.Drawing.Point(10, 46)
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Size = New System.Drawing.Size(354, 88)
        Me.RichTextBox3.Location = New System.Drawing.Point(10, 272)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(734, 110)
        Me.Label66.Location = New System.Drawing.Point(10, 388)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(734, 76)
        '
        'XtraTabControl3
        '
        Me.XtraTabControl3.Name = "XtraTabControl3"
        Me.XtraTabControl3.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage10, Me.XtraTabPage11, Me.XtraTabPage12, Me.XtraTabPage13})
        Me.XtraTabControl3.Visible = False
        '
        'XtraTabPage10
        '
        Me.XtraTabPage10.Controls.Add(Me.Label28)
        Me.XtraTabPage10.Controls.Add(Me.RichTextBox2)
        Me.XtraTabPage10.Controls.Add(Me.RadioGroup2)
        Me.XtraTabPage10.Controls.Add(Me.ButtonEdit4)
        Me.XtraTabPage10.Controls.Add(Me.CheckEdit7)
        Me.XtraTabPage10.Controls.Add(Me.Label29)
        Me.XtraTabPage10.Controls.Add(Me.Label30)
        Me.XtraTabPage10.Controls.Add(Me.TextEdit13)
        Me.XtraTabPage10.Controls.Add(Me.Label31)
        Me.XtraTabPage10.Controls.Add(Me.TextEdit14)
        Me.XtraTabPage10.Controls.Add(Me.Label32)
        Me.XtraTabPage10.Controls.Add(Me.TextEdit15)
        Me.XtraTabPage10.Controls.Add(Me.Label33)
        Me.XtraTabPage10.Controls.Add(Me.PanelControl5)
        Me.XtraTabPage10.Controls.Add(Me.ComboBoxEdit9)
        Me.XtraTabPage10.Controls.Add(Me.ComboBoxEdit10)
        Me.XtraTabPage10.Name = "XtraTabPage10"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.CheckEdit14)
        Me.PanelControl5.Controls.Add(Me.ButtonEdit8)
        Me.PanelControl5.Controls.Add(Me.CheckEdit15)
        Me.PanelControl5.Name = "PanelControl5"
        Me.CheckEdit14.Name = "CheckEdit14"
        Me.ButtonEdit8.Name = "ButtonEdit8"
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.Label28.Name = "Label28"
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.ButtonEdit4.Name = "ButtonEdit4"
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.Label29.Name = "Label29"
        Me.Label30.Name = "Label30"
        Me.TextEdit13.Name = "TextEdit13"
        Me.Label31.Name = "Label31"
        Me.TextEdit14.Name = "TextEdit14"
        Me.Label32.Name = "Label32"
        Me.TextEdit15.Name = "TextEdit15"
        Me.Label33.Name = "Label33"
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        '
        'XtraTabPage11
        '
        Me.XtraTabPage11.Controls.Add(Me.Label34)
        Me.XtraTabPage11.Controls.Add(Me.Label35)
        Me.XtraTabPage11.Controls.Add(Me.TextEdit16)
        Me.XtraTabPage11.Controls.Add(Me.Label36)
        Me.XtraTabPage11.Controls.Add(Me.TextEdit17)
        Me.XtraTabPage11.Controls.Add(Me.Label37)
        Me.XtraTabPage11.Controls.Add(Me.TextEdit18)
        Me.XtraTabPage11.Controls.Add(Me.Label38)
        Me.XtraTabPage11.Controls.Add(Me.PanelControl6)
        Me.XtraTabPage11.Controls.Add(Me.ComboBoxEdit11)
        Me.XtraTabPage11.Controls.Add(Me.ComboBoxEdit12)
        Me.XtraTabPage11.Name = "XtraTabPage11"
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.CheckEdit16)
        Me.PanelControl6.Controls.Add(Me.ButtonEdit9)
        Me.PanelControl6.Controls.Add(Me.CheckEdit17)
        Me.PanelControl6.Name = "PanelControl6"
        Me.CheckEdit16.Name = "CheckEdit16"
        Me.ButtonEdit9.Name = "ButtonEdit9"
        Me.CheckEdit17.Name = "CheckEdit17"
        Me.Label34.Name = "Label34"
        Me.Label35.Name = "Label35"
        Me.TextEdit16.Name = "TextEdit16"
        Me.Label36.Name = "Label36"
        Me.TextEdit17.Name = "TextEdit17"
        Me.Label37.Name = "Label37"
        Me.TextEdit18.Name = "TextEdit18"
        Me.Label38.Name = "Label38"
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        '
        'XtraTabPage12
        '
        Me.XtraTabPage12.Controls.Add(Me.Label39)
        Me.XtraTabPage12.Controls.Add(Me.Label40)
        Me.XtraTabPage12.Controls.Add(Me.TextEdit19)
        Me.XtraTabPage12.Controls.Add(Me.Label41)
        Me.XtraTabPage12.Controls.Add(Me.TextEdit20)
        Me.XtraTabPage12.Controls.Add(Me.Label42)
        Me.XtraTabPage12.Controls.Add(Me.TextEdit21)
        Me.XtraTabPage12.Controls.Add(Me.Label43)
        Me.XtraTabPage12.Controls.Add(Me.PanelControl7)
        Me.XtraTabPage12.Controls.Add(Me.ComboBoxEdit13)
        Me.XtraTabPage12.Controls.Add(Me.ComboBoxEdit14)
        Me.XtraTabPage12.Name = "XtraTabPage12"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.CheckEdit18)
        Me.PanelControl7.Controls.Add(Me.ButtonEdit10)
        Me.PanelControl7.Controls.Add(Me.CheckEdit19)
        Me.PanelControl7.Name = "PanelControl7"
        Me.CheckEdit18.Name = "CheckEdit18"
        Me.ButtonEdit10.Name = "ButtonEdit10"
        Me.CheckEdit19.Name = "CheckEdit19"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.TextEdit19.Name = "TextEdit19"
        Me.Label41.Name = "Label41"
        Me.TextEdit20.Name = "TextEdit20"
        Me.Label42.Name = "Label42"
        Me.TextEdit21.Name = "TextEdit21"
        Me.Label43.Name = "Label43"
        Me.ComboBoxEdit13.Name = "ComboBoxEdit13"
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        '
        'XtraTabPage13
        '
        Me.XtraTabPage13.Controls.Add(Me.Label44)
        Me.XtraTabPage13.Controls.Add(Me.Label45)
        Me.XtraTabPage13.Controls.Add(Me.TextEdit22)
        Me.XtraTabPage13.Controls.Add(Me.Label46)
        Me.XtraTabPage13.Controls.Add(Me.TextEdit23)
        Me.XtraTabPage13.Controls.Add(Me.Label47)
        Me.XtraTabPage13.Controls.Add(Me.TextEdit24)
        Me.XtraTabPage13.Controls.Add(Me.Label48)
        Me.XtraTabPage13.Controls.Add(Me.PanelControl8)
        Me.XtraTabPage13.Controls.Add(Me.ComboBoxEdit15)
        Me.XtraTabPage13.Controls.Add(Me.ComboBoxEdit16)
        Me.XtraTabPage13.Name = "XtraTabPage13"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.CheckEdit20)
        Me.PanelControl8.Controls.Add(Me.ButtonEdit11)
        Me.PanelControl8.Controls.Add(Me.CheckEdit21)
        Me.PanelControl8.Name = "PanelControl8"
        Me.CheckEdit20.Name = "CheckEdit20"
        Me.ButtonEdit11.Name = "ButtonEdit11"
        Me.CheckEdit21.Name = "CheckEdit21"
        Me.Label44.Name = "Label44"
        Me.Label45.Name = "Label45"
        Me.TextEdit22.Name = "TextEdit22"
        Me.Label46.Name = "Label46"
        Me.TextEdit23.Name = "TextEdit23"
        Me.Label47.Name = "Label47"
        Me.TextEdit24.Name = "TextEdit24"
        Me.Label48.Name = "Label48"
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        '
        'XtraTabPage18
        '
        Me.XtraTabPage18.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage18.Controls.Add(Me.GroupControl15)
        Me.XtraTabPage18.Name = "XtraTabPage18"
        Me.XtraTabPage18.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.Label73)
        Me.GroupControl8.Controls.Add(Me.ColorEdit1)
        Me.GroupControl8.Controls.Add(Me.Label74)
        Me.GroupControl8.Controls.Add(Me.ColorEdit2)
        Me.GroupControl8.Controls.Add(Me.Label75)
        Me.GroupControl8.Controls.Add(Me.ColorEdit3)
        Me.GroupControl8.Controls.Add(Me.Label76)
        Me.GroupControl8.Controls.Add(Me.ColorEdit4)
        Me.GroupControl8.Controls.Add(Me.Label77)
        Me.GroupControl8.Controls.Add(Me.ColorEdit5)
        Me.GroupControl8.Controls.Add(Me.Label78)
        Me.GroupControl8.Controls.Add(Me.SpinEdit10)
        Me.GroupControl8.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(370, 190)
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(10, 31)
        Me.Label73.Name = "Label73"
        Me.ColorEdit1.Location = New System.Drawing.Point(250, 28)
        Me.ColorEdit1.Name = "ColorEdit1"
        Me.ColorEdit1.Size = New System.Drawing.Size(110, 20)
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(10, 57)
        Me.Label74.Name = "Label74"
        Me.ColorEdit2.Location = New System.Drawing.Point(250, 54)
        Me.ColorEdit2.Name = "ColorEdit2"
        Me.ColorEdit2.Size = New System.Drawing.Size(110, 20)
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(10, 83)
        Me.Label75.Name = "Label75"
        Me.ColorEdit3.Location = New System.Drawing.Point(250, 80)
        Me.ColorEdit3.Name = "ColorEdit3"
        Me.ColorEdit3.Size = New System.Drawing.Size(110, 20)
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(10, 109)
        Me.Label76.Name = "Label76"
        Me.ColorEdit4.Location = New System.Drawing.Point(250, 106)
        Me.ColorEdit4.Name = "ColorEdit4"
        Me.ColorEdit4.Size = New System.Drawing.Size(110, 20)
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(10, 135)
        Me.Label77.Name = "Label77"
        Me.ColorEdit5.Location = New System.Drawing.Point(250, 132)
        Me.ColorEdit5.Name = "ColorEdit5"
        Me.ColorEdit5.Size = New System.Drawing.Size(110, 20)
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(10, 161)
        Me.Label78.Name = "Label78"
        Me.SpinEdit10.Location = New System.Drawing.Point(250, 158)
        Me.SpinEdit10.Name = "SpinEdit10"
        Me.SpinEdit10.Size = New System.Drawing.Size(110, 20)
        '
        'GroupControl15
        '
        Me.GroupControl15.Controls.Add(Me.CheckEdit31)
        Me.GroupControl15.Controls.Add(Me.LabelControl6)
        Me.GroupControl15.Controls.Add(Me.ColorEdit11)
        Me.GroupControl15.Controls.Add(Me.LabelControl7)
        Me.GroupControl15.Controls.Add(Me.ColorEdit12)
        Me.GroupControl15.Location = New System.Drawing.Point(390, 10)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(374, 110)
        Me.CheckEdit31.Location = New System.Drawing.Point(10, 28)
        Me.CheckEdit31.Name = "CheckEdit31"
        Me.CheckEdit31.Size = New System.Drawing.Size(354, 20)
        Me.LabelControl6.Location = New System.Drawing.Point(10, 57)
        Me.LabelControl6.Name = "LabelControl6"
        Me.ColorEdit11.Location = New System.Drawing.Point(250, 54)
        Me.ColorEdit11.Name = "ColorEdit11"
        Me.ColorEdit11.Size = New System.Drawing.Size(110, 20)
        Me.LabelControl7.Location = New System.Drawing.Point(10, 83)
        Me.LabelControl7.Name = "LabelControl7"
        Me.ColorEdit12.Location = New System.Drawing.Point(250, 80)
        Me.ColorEdit12.Name = "ColorEdit12"
        Me.ColorEdit12.Size = New System.Drawing.Size(110, 20)
        '
        'XtraTabPage19
        '
        Me.XtraTabPage19.Controls.Add(Me.CategoryTypeGridControl)
        Me.XtraTabPage19.Controls.Add(Me.CategoryRegionGridControl)
        Me.XtraTabPage19.Controls.Add(Me.CategorySectorGridControl)
        Me.XtraTabPage19.Controls.Add(Me.CategoryCustomGridControl)
        Me.XtraTabPage19.Name = "XtraTabPage19"
        Me.XtraTabPage19.Size = New System.Drawing.Size(774, 494)
        Me.CategoryTypeGridControl.Location = New System.Drawing.Point(10, 10)
        Me.CategoryTypeGridControl.Name = "CategoryTypeGridControl"
        Me.CategoryTypeGridControl.Size = New System.Drawing.Size(184, 474)
        Me.CategoryRegionGridControl.Location = New System.Drawing.Point(200, 10)
        Me.CategoryRegionGridControl.Name = "CategoryRegionGridControl"
        Me.CategoryRegionGridControl.Size = New System.Drawing.Size(184, 474)
        Me.CategorySectorGridControl.Location = New System.Drawing.Point(390, 10)
        Me.CategorySectorGridControl.Name = "CategorySectorGridControl"
        Me.CategorySectorGridControl.Size = New System.Drawing.Size(184, 474)
        Me.CategoryCustomGridControl.Location = New System.Drawing.Point(580, 10)
        Me.CategoryCustomGridControl.Name = "CategoryCustomGridControl"
        Me.CategoryCustomGridControl.Size = New System.Drawing.Size(184, 474)
        '
        'XtraTabPage20
        '
        Me.XtraTabPage20.Controls.Add(Me.Label81)
        Me.XtraTabPage20.Controls.Add(Me.Label82)
        Me.XtraTabPage20.Controls.Add(Me.Label83)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit23)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit29)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit6)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit24)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit30)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit7)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit25)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit31)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit8)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit26)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit32)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit9)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit27)
        Me.XtraTabPage20.Controls.Add(Me.TextEdit33)
        Me.XtraTabPage20.Controls.Add(Me.ColorEdit10)
        Me.XtraTabPage20.Controls.Add(Me.Label84)
        Me.XtraTabPage20.Controls.Add(Me.SpinEdit11)
        Me.XtraTabPage20.Controls.Add(Me.Label85)
        Me.XtraTabPage20.Controls.Add(Me.SpinEdit12)
        Me.XtraTabPage20.Controls.Add(Me.Label88)
        Me.XtraTabPage20.Controls.Add(Me.SpinEdit13)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit33)
        Me.XtraTabPage20.Controls.Add(Me.CheckEdit34)
        Me.XtraTabPage20.Controls.Add(Me.SimpleButton5)
        Me.XtraTabPage20.Name = "XtraTabPage20"
        Me.XtraTabPage20.Size = New System.Drawing.Size(774, 494)
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(10, 10)
        Me.Label81.Name = "Label81"
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(70, 10)
        Me.Label82.Name = "Label82"
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(600, 10)
        Me.Label83.Name = "Label83"
        Me.CheckEdit23.Location = New System.Drawing.Point(10, 30)
        Me.CheckEdit23.Name = "CheckEdit23"
        Me.CheckEdit23.Properties.Caption = ""
        Me.CheckEdit23.Size = New System.Drawing.Size(50, 20)
        Me.TextEdit29.Location = New System.Drawing.Point(70, 30)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Size = New System.Drawing.Size(520, 20)
        Me.ColorEdit6.Location = New System.Drawing.Point(600, 30)
        Me.ColorEdit6.Name = "ColorEdit6"
        Me.ColorEdit6.Size = New System.Drawing.Size(164, 20)
        Me.CheckEdit24.Location = New System.Drawing.Point(10, 56)
        Me.CheckEdit24.Name = "CheckEdit24"
        Me.CheckEdit24.Properties.Caption = ""
        Me.CheckEdit24.Size = New System.Drawing.Size(50, 20)
        Me.TextEdit30.Location = New System.Drawing.Point(70, 56)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.Size = New System.Drawing.Size(520, 20)
        Me.ColorEdit7.Location = New System.Drawing.Point(600, 56)
        Me.ColorEdit7.Name = "ColorEdit7"
        Me.ColorEdit7.Size = New System.Drawing.Size(164, 20)
        Me.CheckEdit25.Location = New System.Drawing.Point(10, 82)
        Me.CheckEdit25.Name = "CheckEdit25"
        Me.CheckEdit25.Properties.Caption = ""
        Me.CheckEdit25.Size = New System.Drawing.Size(50, 20)
        Me.TextEdit31.Location = New System.Drawing.Point(70, 82)
        Me.TextEdit31.Name = "TextEdit31"
        Me.TextEdit31.Size = New System.Drawing.Size(520, 20)
        Me.ColorEdit8.Location = New System.Drawing.Point(600, 82)
        Me.ColorEdit8.Name = "ColorEdit8"
        Me.ColorEdit8.Size = New System.Drawing.Size(164, 20)
        Me.CheckEdit26.Location = New System.Drawing.Point(10, 108)
        Me.CheckEdit26.Name = "CheckEdit26"
        Me.CheckEdit26.Properties.Caption = ""
        Me.CheckEdit26.Size = New System.Drawing.Size(50, 20)
        Me.TextEdit32.Location = New System.Drawing.Point(70, 108)
        Me.TextEdit32.Name = "TextEdit32"
        Me.TextEdit32.Size = New System.Drawing.Size(520, 20)
        Me.ColorEdit9.Location = New System.Drawing.Point(600, 108)
        Me.ColorEdit9.Name = "ColorEdit9"
        Me.ColorEdit9.Size = New System.Drawing.Size(164, 20)
        Me.CheckEdit27.Location = New System.Drawing.Point(10, 134)
        Me.CheckEdit27.Name = "CheckEdit27"
        Me.CheckEdit27.Properties.Caption = ""
        Me.CheckEdit27.Size = New System.Drawing.Size(50, 20)
        Me.TextEdit33.Location = New System.Drawing.Point(70, 134)
        Me.TextEdit33.Name = "TextEdit33"
        Me.TextEdit33.Size = New System.Drawing.Size(520, 20)
        Me.ColorEdit10.Location = New System.Drawing.Point(600, 134)
        Me.ColorEdit10.Name = "ColorEdit10"
        Me.ColorEdit10.Size = New System.Drawing.Size(164, 20)
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(10, 173)
        Me.Label84.Name = "Label84"
        Me.SpinEdit11.Location = New System.Drawing.Point(250, 170)
        Me.SpinEdit11.Name = "SpinEdit11"
        Me.SpinEdit11.Size = New System.Drawing.Size(80, 20)
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(10, 199)
        Me.Label85.Name = "Label85"
        Me.SpinEdit12.Location = New System.Drawing.Point(250, 196)
        Me.SpinEdit12.Name = "SpinEdit12"
        Me.SpinEdit12.Size = New System.Drawing.Size(80, 20)
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(10, 225)
        Me.Label88.Name = "Label88"
        Me.SpinEdit13.Location = New System.Drawing.Point(250, 222)
        Me.SpinEdit13.Name = "SpinEdit13"
        Me.SpinEdit13.Size = New System.Drawing.Size(80, 20)
        Me.CheckEdit33.Location = New System.Drawing.Point(390, 170)
        Me.CheckEdit33.Name = "CheckEdit33"
        Me.CheckEdit33.Size = New System.Drawing.Size(374, 20)
        Me.CheckEdit34.Location = New System.Drawing.Point(390, 196)
        Me.CheckEdit34.Name = "CheckEdit34"
        Me.CheckEdit34.Size = New System.Drawing.Size(374, 20)
        Me.SimpleButton5.Location = New System.Drawing.Point(390, 222)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(200, 24)
        '
        'XtraTabPage21
        '
        Me.XtraTabPage21.Controls.Add(Me.GroupControl19)
        Me.XtraTabPage21.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage21.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage21.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage21.Controls.Add(Me.GroupControl20)
        Me.XtraTabPage21.Name = "XtraTabPage21"
        Me.XtraTabPage21.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl19
        '
        Me.GroupControl19.Controls.Add(Me.LabelControl1)
        Me.GroupControl19.Controls.Add(Me.SimpleButton6)
        Me.GroupControl19.Controls.Add(Me.LabelControl5)
        Me.GroupControl19.Controls.Add(Me.SimpleButton7)
        Me.GroupControl19.Controls.Add(Me.LabelControl19)
        Me.GroupControl19.Controls.Add(Me.LabelControl20)
        Me.GroupControl19.Controls.Add(Me.DateEdit5)
        Me.GroupControl19.Controls.Add(Me.LabelControl21)
        Me.GroupControl19.Controls.Add(Me.DateEdit6)
        Me.GroupControl19.Controls.Add(Me.SimpleButton10)
        Me.GroupControl19.Controls.Add(Me.SimpleButton11)
        Me.GroupControl19.Controls.Add(Me.SimpleButton12)
        Me.GroupControl19.Controls.Add(Me.SimpleButton14)
        Me.GroupControl19.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl19.Name = "GroupControl19"
        Me.GroupControl19.Size = New System.Drawing.Size(754, 170)
        Me.LabelControl1.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.SimpleButton6.Location = New System.Drawing.Point(644, 28)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton6.Text = "Start"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 57)
        Me.LabelControl5.Name = "LabelControl5"
        Me.SimpleButton7.Location = New System.Drawing.Point(644, 54)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton7.Text = "Start"
        Me.LabelControl19.Location = New System.Drawing.Point(10, 83)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl20.Location = New System.Drawing.Point(30, 109)
        Me.LabelControl20.Name = "LabelControl20"
        Me.DateEdit5.Location = New System.Drawing.Point(80, 106)
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit5.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit5.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl21.Location = New System.Drawing.Point(220, 109)
        Me.LabelControl21.Name = "LabelControl21"
        Me.DateEdit6.Location = New System.Drawing.Point(270, 106)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit6.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit6.Size = New System.Drawing.Size(120, 20)
        Me.SimpleButton10.Location = New System.Drawing.Point(644, 106)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton10.Text = "Start"
        Me.SimpleButton11.Location = New System.Drawing.Point(10, 138)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(240, 24)
        Me.SimpleButton11.Text = "Reset settings"
        Me.SimpleButton12.Location = New System.Drawing.Point(257, 138)
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(240, 24)
        Me.SimpleButton12.Text = "Reset layouts"
        Me.SimpleButton14.Location = New System.Drawing.Point(504, 138)
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(240, 24)
        Me.SimpleButton14.Text = "Restore panel layout"
        '
        'GroupControl13
        '
        Me.GroupControl13.Controls.Add(Me.LabelControl2)
        Me.GroupControl13.Controls.Add(Me.ButtonEdit13)
        Me.GroupControl13.Controls.Add(Me.RadioGroup5)
        Me.GroupControl13.Controls.Add(Me.LabelControl3)
        Me.GroupControl13.Controls.Add(Me.LabelControl4)
        Me.GroupControl13.Location = New System.Drawing.Point(10, 190)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(370, 140)
        Me.LabelControl2.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl2.Name = "LabelControl2"
        Me.ButtonEdit13.Location = New System.Drawing.Point(90, 28)
        Me.ButtonEdit13.Name = "ButtonEdit13"
        Me.ButtonEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit13.Size = New System.Drawing.Size(270, 20)
        Me.RadioGroup5.Location = New System.Drawing.Point(10, 54)
        Me.RadioGroup5.Name = "RadioGroup5"
        Me.RadioGroup5.Size = New System.Drawing.Size(170, 80)
        Me.LabelControl3.Location = New System.Drawing.Point(190, 60)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl4.Location = New System.Drawing.Point(190, 80)
        Me.LabelControl4.Name = "LabelControl4"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.LabelControl24)
        Me.GroupControl5.Controls.Add(Me.ButtonEdit12)
        Me.GroupControl5.Controls.Add(Me.ButtonEdit20)
        Me.GroupControl5.Controls.Add(Me.LabelControl25)
        Me.GroupControl5.Controls.Add(Me.ButtonEdit21)
        Me.GroupControl5.Location = New System.Drawing.Point(390, 190)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(374, 140)
        Me.LabelControl24.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl24.Name = "LabelControl24"
        Me.ButtonEdit12.Location = New System.Drawing.Point(110, 28)
        Me.ButtonEdit12.Name = "ButtonEdit12"
        Me.ButtonEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit12.Size = New System.Drawing.Size(254, 20)
        Me.ButtonEdit20.Location = New System.Drawing.Point(110, 54)
        Me.ButtonEdit20.Name = "ButtonEdit20"
        Me.ButtonEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.ButtonEdit20.Size = New System.Drawing.Size(254, 20)
        Me.LabelControl25.Location = New System.Drawing.Point(10, 89)
        Me.LabelControl25.Name = "LabelControl25"
        Me.ButtonEdit21.Location = New System.Drawing.Point(110, 86)
        Me.ButtonEdit21.Name = "ButtonEdit21"
        Me.ButtonEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.ButtonEdit21.Size = New System.Drawing.Size(254, 20)
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.LabelControl41)
        Me.GroupControl11.Controls.Add(Me.DateEdit2)
        Me.GroupControl11.Location = New System.Drawing.Point(10, 340)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(370, 60)
        Me.LabelControl41.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl41.Name = "LabelControl41"
        Me.DateEdit2.Location = New System.Drawing.Point(150, 28)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit2.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit2.Size = New System.Drawing.Size(150, 20)
        '
        'GroupControl20
        '
        Me.GroupControl20.Controls.Add(Me.SimpleButton13)
        Me.GroupControl20.Controls.Add(Me.LabelControl46)
        Me.GroupControl20.Controls.Add(Me.SimpleButton3)
        Me.GroupControl20.Location = New System.Drawing.Point(390, 340)
        Me.GroupControl20.Name = "GroupControl20"
        Me.GroupControl20.Size = New System.Drawing.Size(374, 90)
        Me.SimpleButton13.Location = New System.Drawing.Point(10, 28)
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(240, 24)
        Me.LabelControl46.Location = New System.Drawing.Point(10, 62)
        Me.LabelControl46.Name = "LabelControl46"
        Me.SimpleButton3.Location = New System.Drawing.Point(264, 58)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 22)
        Me.SimpleButton3.Text = "Start"
        '
        'XtraTabPage22
        '
        Me.XtraTabPage22.Controls.Add(Me.GroupControl16)
        Me.XtraTabPage22.Name = "XtraTabPage22"
        Me.XtraTabPage22.Size = New System.Drawing.Size(774, 494)
        '
        'GroupControl16
        '
        Me.GroupControl16.Controls.Add(Me.LabelControl9)
        Me.GroupControl16.Controls.Add(Me.TextEdit36)
        Me.GroupControl16.Controls.Add(Me.ColorEdit13)
        Me.GroupControl16.Controls.Add(Me.LabelControl10)
        Me.GroupControl16.Controls.Add(Me.TextEdit37)
        Me.GroupControl16.Controls.Add(Me.ColorEdit14)
        Me.GroupControl16.Controls.Add(Me.LabelControl11)
        Me.GroupControl16.Controls.Add(Me.TextEdit38)
        Me.GroupControl16.Controls.Add(Me.ColorEdit15)
        Me.GroupControl16.Controls.Add(Me.LabelControl12)
        Me.GroupControl16.Controls.Add(Me.TextEdit39)
        Me.GroupControl16.Controls.Add(Me.ColorEdit16)
        Me.GroupControl16.Controls.Add(Me.LabelControl18)
        Me.GroupControl16.Controls.Add(Me.LabelControl16)
        Me.GroupControl16.Controls.Add(Me.TextEdit40)
        Me.GroupControl16.Controls.Add(Me.LabelControl17)
        Me.GroupControl16.Controls.Add(Me.TextEdit41)
        Me.GroupControl16.Controls.Add(Me.ColorEdit17)
        Me.GroupControl16.Controls.Add(Me.LabelControl31)
        Me.GroupControl16.Controls.Add(Me.LabelControl32)
        Me.GroupControl16.Controls.Add(Me.TextEdit51)
        Me.GroupControl16.Controls.Add(Me.LabelControl33)
        Me.GroupControl16.Controls.Add(Me.TextEdit50)
        Me.GroupControl16.Controls.Add(Me.ColorEdit24)
        Me.GroupControl16.Controls.Add(Me.LabelControl34)
        Me.GroupControl16.Controls.Add(Me.LabelControl35)
        Me.GroupControl16.Controls.Add(Me.TextEdit53)
        Me.GroupControl16.Controls.Add(Me.LabelControl36)
        Me.GroupControl16.Controls.Add(Me.TextEdit52)
        Me.GroupControl16.Controls.Add(Me.ColorEdit25)
        Me.GroupControl16.Controls.Add(Me.LabelControl37)
        Me.GroupControl16.Controls.Add(Me.TextEdit54)
        Me.GroupControl16.Controls.Add(Me.CheckEdit35)
        Me.GroupControl16.Controls.Add(Me.ColorEdit23)
        Me.GroupControl16.Controls.Add(Me.CheckEdit39)
        Me.GroupControl16.Controls.Add(Me.LabelControl26)
        Me.GroupControl16.Controls.Add(Me.ColorEdit18)
        Me.GroupControl16.Controls.Add(Me.LabelControl27)
        Me.GroupControl16.Controls.Add(Me.ColorEdit19)
        Me.GroupControl16.Controls.Add(Me.LabelControl28)
        Me.GroupControl16.Controls.Add(Me.ColorEdit20)
        Me.GroupControl16.Controls.Add(Me.LabelControl29)
        Me.GroupControl16.Controls.Add(Me.ColorEdit21)
        Me.GroupControl16.Controls.Add(Me.LabelControl30)
        Me.GroupControl16.Controls.Add(Me.ColorEdit22)
        Me.GroupControl16.Controls.Add(Me.LabelControl38)
        Me.GroupControl16.Controls.Add(Me.TrackBarControl1)
        Me.GroupControl16.Controls.Add(Me.LabelControl39)
        Me.GroupControl16.Controls.Add(Me.LabelControl45)
        Me.GroupControl16.Controls.Add(Me.TextEdit55)
        Me.GroupControl16.Location = New System.Drawing.Point(10, 10)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(754, 474)
        Me.LabelControl9.Location = New System.Drawing.Point(10, 31)
        Me.LabelControl9.Name = "LabelControl9"
        Me.TextEdit36.Location = New System.Drawing.Point(230, 28)
        Me.TextEdit36.Name = "TextEdit36"
        Me.TextEdit36.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit13.Location = New System.Drawing.Point(460, 28)
        Me.ColorEdit13.Name = "ColorEdit13"
        Me.ColorEdit13.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl10.Location = New System.Drawing.Point(10, 57)
        Me.LabelControl10.Name = "LabelControl10"
        Me.TextEdit37.Location = New System.Drawing.Point(230, 54)
        Me.TextEdit37.Name = "TextEdit37"
        Me.TextEdit37.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit14.Location = New System.Drawing.Point(460, 54)
        Me.ColorEdit14.Name = "ColorEdit14"
        Me.ColorEdit14.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl11.Location = New System.Drawing.Point(10, 83)
        Me.LabelControl11.Name = "LabelControl11"
        Me.TextEdit38.Location = New System.Drawing.Point(230, 80)
        Me.TextEdit38.Name = "TextEdit38"
        Me.TextEdit38.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit15.Location = New System.Drawing.Point(460, 80)
        Me.ColorEdit15.Name = "ColorEdit15"
        Me.ColorEdit15.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl12.Location = New System.Drawing.Point(10, 109)
        Me.LabelControl12.Name = "LabelControl12"
        Me.TextEdit39.Location = New System.Drawing.Point(230, 106)
        Me.TextEdit39.Name = "TextEdit39"
        Me.TextEdit39.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit16.Location = New System.Drawing.Point(460, 106)
        Me.ColorEdit16.Name = "ColorEdit16"
        Me.ColorEdit16.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl18.Location = New System.Drawing.Point(10, 135)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl16.Location = New System.Drawing.Point(120, 135)
        Me.LabelControl16.Name = "LabelControl16"
        Me.TextEdit40.Location = New System.Drawing.Point(230, 132)
        Me.TextEdit40.Name = "TextEdit40"
        Me.TextEdit40.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl17.Location = New System.Drawing.Point(300, 135)
        Me.LabelControl17.Name = "LabelControl17"
        Me.TextEdit41.Location = New System.Drawing.Point(390, 132)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit17.Location = New System.Drawing.Point(460, 132)
        Me.ColorEdit17.Name = "ColorEdit17"
        Me.ColorEdit17.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl31.Location = New System.Drawing.Point(10, 161)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl32.Location = New System.Drawing.Point(120, 161)
        Me.LabelControl32.Name = "LabelControl32"
        Me.TextEdit51.Location = New System.Drawing.Point(230, 158)
        Me.TextEdit51.Name = "TextEdit51"
        Me.TextEdit51.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl33.Location = New System.Drawing.Point(300, 161)
        Me.LabelControl33.Name = "LabelControl33"
        Me.TextEdit50.Location = New System.Drawing.Point(390, 158)
        Me.TextEdit50.Name = "TextEdit50"
        Me.TextEdit50.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit24.Location = New System.Drawing.Point(460, 158)
        Me.ColorEdit24.Name = "ColorEdit24"
        Me.ColorEdit24.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl34.Location = New System.Drawing.Point(10, 187)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl35.Location = New System.Drawing.Point(120, 187)
        Me.LabelControl35.Name = "LabelControl35"
        Me.TextEdit53.Location = New System.Drawing.Point(230, 184)
        Me.TextEdit53.Name = "TextEdit53"
        Me.TextEdit53.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl36.Location = New System.Drawing.Point(300, 187)
        Me.LabelControl36.Name = "LabelControl36"
        Me.TextEdit52.Location = New System.Drawing.Point(390, 184)
        Me.TextEdit52.Name = "TextEdit52"
        Me.TextEdit52.Size = New System.Drawing.Size(60, 20)
        Me.ColorEdit25.Location = New System.Drawing.Point(460, 184)
        Me.ColorEdit25.Name = "ColorEdit25"
        Me.ColorEdit25.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl37.Location = New System.Drawing.Point(120, 213)
        Me.LabelControl37.Name = "LabelControl37"
        Me.TextEdit54.Location = New System.Drawing.Point(230, 210)
        Me.TextEdit54.Name = "TextEdit54"
        Me.TextEdit54.Size = New System.Drawing.Size(60, 20)
        Me.CheckEdit35.Location = New System.Drawing.Point(10, 240)
        Me.CheckEdit35.Name = "CheckEdit35"
        Me.CheckEdit35.Size = New System.Drawing.Size(210, 20)
        Me.ColorEdit23.Location = New System.Drawing.Point(230, 240)
        Me.ColorEdit23.Name = "ColorEdit23"
        Me.ColorEdit23.Size = New System.Drawing.Size(120, 20)
        Me.CheckEdit39.Location = New System.Drawing.Point(10, 266)
        Me.CheckEdit39.Name = "CheckEdit39"
        Me.CheckEdit39.Size = New System.Drawing.Size(380, 20)
        Me.LabelControl26.Location = New System.Drawing.Point(400, 243)
        Me.LabelControl26.Name = "LabelControl26"
        Me.ColorEdit18.Location = New System.Drawing.Point(560, 240)
        Me.ColorEdit18.Name = "ColorEdit18"
        Me.ColorEdit18.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl27.Location = New System.Drawing.Point(400, 269)
        Me.LabelControl27.Name = "LabelControl27"
        Me.ColorEdit19.Location = New System.Drawing.Point(560, 266)
        Me.ColorEdit19.Name = "ColorEdit19"
        Me.ColorEdit19.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl28.Location = New System.Drawing.Point(400, 295)
        Me.LabelControl28.Name = "LabelControl28"
        Me.ColorEdit20.Location = New System.Drawing.Point(560, 292)
        Me.ColorEdit20.Name = "ColorEdit20"
        Me.ColorEdit20.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl29.Location = New System.Drawing.Point(400, 321)
        Me.LabelControl29.Name = "LabelControl29"
        Me.ColorEdit21.Location = New System.Drawing.Point(560, 318)
        Me.ColorEdit21.Name = "ColorEdit21"
        Me.ColorEdit21.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl30.Location = New System.Drawing.Point(400, 347)
        Me.LabelControl30.Name = "LabelControl30"
        Me.ColorEdit22.Location = New System.Drawing.Point(560, 344)
        Me.ColorEdit22.Name = "ColorEdit22"
        Me.ColorEdit22.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl38.Location = New System.Drawing.Point(10, 381)
        Me.LabelControl38.Name = "LabelControl38"
        Me.TrackBarControl1.Location = New System.Drawing.Point(180, 372)
        Me.TrackBarControl1.Name = "TrackBarControl1"
        Me.TrackBarControl1.Size = New System.Drawing.Size(300, 45)
        Me.LabelControl39.Location = New System.Drawing.Point(490, 381)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl45.Location = New System.Drawing.Point(10, 431)
        Me.LabelControl45.Name = "LabelControl45"
        Me.TextEdit55.Location = New System.Drawing.Point(180, 428)
        Me.TextEdit55.Name = "TextEdit55"
        Me.TextEdit55.Size = New System.Drawing.Size(60, 20)
        Me.SimpleButton1.Location = New System.Drawing.Point(680, 529)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        '
        'Radio groups: 1 and 3 are read by SelectedIndex, 4 and 5 by EditValue
        '
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem()})
        Me.RadioGroup3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem()})
        Me.RadioGroup4.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "0 - 24"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "")})
        Me.RadioGroup5.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, ""), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, ""), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, ""), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "")})
        '
        'Chart of the focused currency's rates (Charting fills DataSet11.CurHist)
        '
        Series1.ArgumentDataMember = "CurHist.QuoteDate"
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series1.DataSource = Me.DataSet11
        Series1.Name = "Quote"
        Series1.ShowInLegend = False
        Series1.ValueDataMembersSerializable = "CurHist.Quote"
        Series1.View = LineSeriesView1
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        '
        'Data: datasets, binding sources, table adapters, the chart's adapter
        '
        Me.DataSet11.DataSetName = "DataSet1"
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.CategoryTypeBindingSource.DataMember = "CategoryType"
        Me.CategoryTypeBindingSource.DataSource = Me.QCDataSet
        Me.CategoryRegionBindingSource.DataMember = "CategoryRegion"
        Me.CategoryRegionBindingSource.DataSource = Me.QCDataSet
        Me.CategorySectorBindingSource.DataMember = "CategorySector"
        Me.CategorySectorBindingSource.DataSource = Me.QCDataSet
        Me.CategoryCustomBindingSource.DataMember = "CategoryCustom"
        Me.CategoryCustomBindingSource.DataSource = Me.QCDataSet
        Me.CurrenciesBindingSource.DataMember = "Currencies"
        Me.CurrenciesBindingSource.DataSource = Me.QCDataSet
        Me.CurHistBindingSource.DataMember = "CurHist"
        Me.CurHistBindingSource.DataSource = Me.QCDataSet
        Me.ServersBindingSource.DataMember = "Servers"
        Me.ServersBindingSource.DataSource = Me.QCDataSet
        Me.DepotsBindingSource.DataMember = "Depots"
        Me.DepotsBindingSource.DataSource = Me.QCDataSet
        Me.CategoryTypeTableAdapter.ClearBeforeFill = True
        Me.CategoryRegionTableAdapter.ClearBeforeFill = True
        Me.CategorySectorTableAdapter.ClearBeforeFill = True
        Me.CategoryCustomTableAdapter.ClearBeforeFill = True
        Me.CurrenciesTableAdapter.ClearBeforeFill = True
        Me.CurHistTableAdapter.ClearBeforeFill = True
        Me.ServersTableAdapter.ClearBeforeFill = True
        Me.DepotsTableAdapter.ClearBeforeFill = True
        Me.SqlSelectCommand1.CommandText = "SELECT QuoteDate, Quote FROM CurHist"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        '
        'Configform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 560)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryRegionGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryTypeGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCustomGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorySectorGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCustomBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryRegionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategorySectorBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrenciesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurrenciesGridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurHistBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.XtraTabPage22.ResumeLayout(False)
        Me.GroupControl20.ResumeLayout(False)
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl19.ResumeLayout(False)
        Me.XtraTabPage21.ResumeLayout(False)
        Me.XtraTabPage20.ResumeLayout(False)
        Me.XtraTabPage19.ResumeLayout(False)
        Me.GroupControl15.ResumeLayout(False)
        Me.GroupControl8.ResumeLayout(False)
        Me.XtraTabPage18.ResumeLayout(False)
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl5.ResumeLayout(False)
        Me.XtraTabPage13.ResumeLayout(False)
        Me.XtraTabPage12.ResumeLayout(False)
        Me.XtraTabPage11.ResumeLayout(False)
        Me.XtraTabPage10.ResumeLayout(False)
        Me.XtraTabControl3.ResumeLayout(False)
        Me.XtraTabPage17.ResumeLayout(False)
        Me.XtraTabPage16.ResumeLayout(False)
        Me.XtraTabPage15.ResumeLayout(False)
        Me.XtraTabPage14.ResumeLayout(False)
        Me.XtraTabControl4.ResumeLayout(False)
        Me.GroupControl6.ResumeLayout(False)
        Me.XtraTabPage9.ResumeLayout(False)
        Me.PanelControl4.ResumeLayout(False)
        Me.XtraTabPage8.ResumeLayout(False)
        Me.PanelControl3.ResumeLayout(False)
        Me.XtraTabPage7.ResumeLayout(False)
        Me.PanelControl2.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraTabPage5.ResumeLayout(False)
        Me.XtraTabControl2.ResumeLayout(False)
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.GroupControl17.ResumeLayout(False)
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl12.ResumeLayout(False)
        Me.GroupControl14.ResumeLayout(False)
        Me.GroupControl18.ResumeLayout(False)
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
