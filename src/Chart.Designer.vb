Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting.BarCode

Namespace QC3x
Partial Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Chart))
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim ConstantLine3 As DevExpress.XtraCharts.ConstantLine = New DevExpress.XtraCharts.ConstantLine()
        Dim XyDiagramPane3 As DevExpress.XtraCharts.XYDiagramPane = New DevExpress.XtraCharts.XYDiagramPane()
        Dim SecondaryAxisY3 As DevExpress.XtraCharts.SecondaryAxisY = New DevExpress.XtraCharts.SecondaryAxisY()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView11 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim AreaSeriesView7 As DevExpress.XtraCharts.AreaSeriesView = New DevExpress.XtraCharts.AreaSeriesView()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView12 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView13 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView14 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView15 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView16 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView17 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series14 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView18 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series15 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView19 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series16 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView20 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series17 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView21 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series18 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView22 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series19 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView23 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series20 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView24 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series21 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim LineSeriesView25 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim Series22 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesView3 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim LineSeriesView26 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Me.Dataset11 = New QC3x.DataSet1()
        Me.QCDataSet = New QC3x.QCDataSet()
        Me.HistTableAdapter = New QC3x.QCDataSetTableAdapters.HistTableAdapter()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.BarToggleSwitchItem2 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem3 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem4 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem5 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem17 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem18 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.BarToggleSwitchItem6 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem7 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem8 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem9 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem10 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem11 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem12 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem13 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem14 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem15 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarToggleSwitchItem16 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.BarCheckItem12 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem13 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem14 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem4 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem5 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem7 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem8 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem9 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem10 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem11 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem5 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem()
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarToggleSwitchItem1 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarCheckItem6 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarToolbarsListItem2 = New DevExpress.XtraBars.BarToolbarsListItem()
        Me.RepositoryItemTrackBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemTrackBar()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.QCviewBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colDepotID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.DepotsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.colItem1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.NavBarGroup3 = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarGroupControlContainer3 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem()
        Me.PopupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
        Me.popupGridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.popupGridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.QCviewTableAdapter = New QC3x.QCDataSetTableAdapters.QCviewTableAdapter()
        Me.colDepotID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DepotsTableAdapter = New QC3x.QCDataSetTableAdapters.DepotsTableAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        CType(Me.Dataset11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavBarControl1.SuspendLayout()
        Me.NavBarGroupControlContainer3.SuspendLayout()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupControlContainer1.SuspendLayout()
        CType(Me.popupGridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagramPane3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SecondaryAxisY3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(AreaSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dataset11
        '
        Me.Dataset11.DataSetName = "DataSet1"
        Me.Dataset11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'QCDataSet
        '
        Me.QCDataSet.DataSetName = "QCDataSet"
        Me.QCDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'HistTableAdapter
        '
        Me.HistTableAdapter.ClearBeforeFill = True
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.ImageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarEditItem1, Me.BarEditItem2, Me.BarEditItem3, Me.BarSubItem2, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarButtonItem20, Me.BarEditItem5, Me.BarSubItem3, Me.BarMdiChildrenListItem1, Me.BarToolbarsListItem1, Me.BarButtonItem22, Me.BarCheckItem1, Me.BarToggleSwitchItem1, Me.BarEditItem4, Me.BarSubItem1, Me.BarSubItem4, Me.BarToggleSwitchItem2, Me.BarToggleSwitchItem3, Me.BarToggleSwitchItem4, Me.BarToggleSwitchItem5, Me.BarSubItem5, Me.BarToggleSwitchItem6, Me.BarToggleSwitchItem7, Me.BarToggleSwitchItem8, Me.BarToggleSwitchItem9, Me.BarToggleSwitchItem10, Me.BarToggleSwitchItem11, Me.BarToggleSwitchItem12, Me.BarToggleSwitchItem13, Me.BarToggleSwitchItem14, Me.BarToggleSwitchItem15, Me.BarToggleSwitchItem16, Me.BarCheckItem2, Me.BarCheckItem4, Me.BarCheckItem5, Me.BarCheckItem6, Me.BarCheckItem7, Me.BarCheckItem8, Me.BarCheckItem9, Me.BarCheckItem10, Me.BarCheckItem11, Me.BarToolbarsListItem2, Me.BarToggleSwitchItem17, Me.BarToggleSwitchItem18, Me.BarSubItem6, Me.BarCheckItem12, Me.BarCheckItem13, Me.BarCheckItem14})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 111
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemTrackBar1, Me.RepositoryItemComboBox1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemRadioGroup1, Me.RepositoryItemColorEdit1, Me.RepositoryItemButtonEdit1, Me.RepositoryItemRadioGroup2, Me.RepositoryItemComboBox2, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemGridLookUpEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemCheckEdit2, Me.RepositoryItemComboBox3, Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemPopupContainerEdit1})
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 3"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.BarEditItem3, "", False, True, True, 100, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", False, False, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem4, "", True, False, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem5, "", True, False, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem22, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem6, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarCheckItem2, "", True, False, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.BarCheckItem4, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, Me.BarCheckItem5, "", False, False, True, 0), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarCheckItem7, "", True, False, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarCheckItem8, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem11)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableClose = True
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Custom 3"
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "Time Range"
        Me.BarEditItem3.Edit = Me.RepositoryItemComboBox1
        Me.BarEditItem3.Id = 5
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.DropDownRows = 11
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Time Range"
        Me.BarSubItem1.Id = 75
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.BarEditItem1, "", False, False, True, 82, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(CType((DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width), DevExpress.XtraBars.BarLinkUserDefines), Me.BarEditItem2, "", False, False, True, 80, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "From"
        Me.BarEditItem1.CaptionAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BarEditItem1.CaptionToEditorIndent = 0
        Me.BarEditItem1.ContentHorizontalAlignment = DevExpress.XtraBars.BarItemContentAlignment.Far
        Me.BarEditItem1.Edit = Me.RepositoryItemDateEdit1
        Me.BarEditItem1.Id = 0
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = " To"
        Me.BarEditItem2.CaptionAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BarEditItem2.CaptionToEditorIndent = 5
        Me.BarEditItem2.ContentHorizontalAlignment = DevExpress.XtraBars.BarItemContentAlignment.Far
        Me.BarEditItem2.Edit = Me.RepositoryItemDateEdit2
        Me.BarEditItem2.Id = 1
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "Settings"
        Me.BarSubItem4.Id = 76
        Me.BarSubItem4.ImageOptions.Image = CType(resources.GetObject("BarSubItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem18)})
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'BarToggleSwitchItem2
        '
        Me.BarToggleSwitchItem2.Caption = "BarToggleSwitchItem2"
        Me.BarToggleSwitchItem2.Id = 77
        Me.BarToggleSwitchItem2.ImageOptions.Image = CType(resources.GetObject("BarToggleSwitchItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarToggleSwitchItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarToggleSwitchItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarToggleSwitchItem2.Name = "BarToggleSwitchItem2"
        '
        'BarToggleSwitchItem3
        '
        Me.BarToggleSwitchItem3.Caption = "BarToggleSwitchItem3"
        Me.BarToggleSwitchItem3.Id = 78
        Me.BarToggleSwitchItem3.ImageOptions.Image = CType(resources.GetObject("BarToggleSwitchItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarToggleSwitchItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarToggleSwitchItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarToggleSwitchItem3.Name = "BarToggleSwitchItem3"
        '
        'BarToggleSwitchItem4
        '
        Me.BarToggleSwitchItem4.Caption = "BarToggleSwitchItem4"
        Me.BarToggleSwitchItem4.Id = 79
        Me.BarToggleSwitchItem4.ImageOptions.Image = CType(resources.GetObject("BarToggleSwitchItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarToggleSwitchItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarToggleSwitchItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarToggleSwitchItem4.Name = "BarToggleSwitchItem4"
        '
        'BarToggleSwitchItem5
        '
        Me.BarToggleSwitchItem5.Caption = "BarToggleSwitchItem5"
        Me.BarToggleSwitchItem5.Id = 80
        Me.BarToggleSwitchItem5.ImageOptions.Image = CType(resources.GetObject("BarToggleSwitchItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarToggleSwitchItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarToggleSwitchItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarToggleSwitchItem5.Name = "BarToggleSwitchItem5"
        '
        'BarToggleSwitchItem17
        '
        Me.BarToggleSwitchItem17.Caption = "BarToggleSwitchItem17"
        Me.BarToggleSwitchItem17.Id = 105
        Me.BarToggleSwitchItem17.ImageOptions.Image = CType(resources.GetObject("BarToggleSwitchItem17.ImageOptions.Image"), System.Drawing.Image)
        Me.BarToggleSwitchItem17.ImageOptions.LargeImage = CType(resources.GetObject("BarToggleSwitchItem17.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarToggleSwitchItem17.Name = "BarToggleSwitchItem17"
        '
        'BarToggleSwitchItem18
        '
        Me.BarToggleSwitchItem18.Caption = "Normalized"
        Me.BarToggleSwitchItem18.Id = 106
        Me.BarToggleSwitchItem18.ImageOptions.SvgImage = CType(resources.GetObject("BarToggleSwitchItem18.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarToggleSwitchItem18.Name = "BarToggleSwitchItem18"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Caption = "Indicators"
        Me.BarSubItem5.Id = 81
        Me.BarSubItem5.ImageOptions.Image = CType(resources.GetObject("BarSubItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem10, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem13, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarToggleSwitchItem16)})
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'BarToggleSwitchItem6
        '
        Me.BarToggleSwitchItem6.Caption = "BarToggleSwitchItem6"
        Me.BarToggleSwitchItem6.Id = 82
        Me.BarToggleSwitchItem6.Name = "BarToggleSwitchItem6"
        '
        'BarToggleSwitchItem7
        '
        Me.BarToggleSwitchItem7.Caption = "BarToggleSwitchItem7"
        Me.BarToggleSwitchItem7.Id = 83
        Me.BarToggleSwitchItem7.Name = "BarToggleSwitchItem7"
        '
        'BarToggleSwitchItem8
        '
        Me.BarToggleSwitchItem8.Caption = "BarToggleSwitchItem8"
        Me.BarToggleSwitchItem8.Id = 84
        Me.BarToggleSwitchItem8.Name = "BarToggleSwitchItem8"
        '
        'BarToggleSwitchItem9
        '
        Me.BarToggleSwitchItem9.Caption = "BarToggleSwitchItem9"
        Me.BarToggleSwitchItem9.Id = 85
        Me.BarToggleSwitchItem9.Name = "BarToggleSwitchItem9"
        '
        'BarToggleSwitchItem10
        '
        Me.BarToggleSwitchItem10.Caption = "BarToggleSwitchItem10"
        Me.BarToggleSwitchItem10.Id = 86
        Me.BarToggleSwitchItem10.Name = "BarToggleSwitchItem10"
        '
        'BarToggleSwitchItem11
        '
        Me.BarToggleSwitchItem11.Caption = "BarToggleSwitchItem11"
        Me.BarToggleSwitchItem11.Id = 87
        Me.BarToggleSwitchItem11.Name = "BarToggleSwitchItem11"
        '
        'BarToggleSwitchItem12
        '
        Me.BarToggleSwitchItem12.Caption = "BarToggleSwitchItem12"
        Me.BarToggleSwitchItem12.Id = 88
        Me.BarToggleSwitchItem12.Name = "BarToggleSwitchItem12"
        '
        'BarToggleSwitchItem13
        '
        Me.BarToggleSwitchItem13.Caption = "BarToggleSwitchItem13"
        Me.BarToggleSwitchItem13.Id = 89
        Me.BarToggleSwitchItem13.Name = "BarToggleSwitchItem13"
        '
        'BarToggleSwitchItem14
        '
        Me.BarToggleSwitchItem14.Caption = "BarToggleSwitchItem14"
        Me.BarToggleSwitchItem14.Id = 90
        Me.BarToggleSwitchItem14.Name = "BarToggleSwitchItem14"
        '
        'BarToggleSwitchItem15
        '
        Me.BarToggleSwitchItem15.Caption = "BarToggleSwitchItem15"
        Me.BarToggleSwitchItem15.Id = 91
        Me.BarToggleSwitchItem15.Name = "BarToggleSwitchItem15"
        '
        'BarToggleSwitchItem16
        '
        Me.BarToggleSwitchItem16.Caption = "BarToggleSwitchItem16"
        Me.BarToggleSwitchItem16.Id = 92
        Me.BarToggleSwitchItem16.Name = "BarToggleSwitchItem16"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "Ex"
        Me.BarButtonItem22.Id = 66
        Me.BarButtonItem22.ImageOptions.Image = CType(resources.GetObject("BarButtonItem22.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem22.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem22.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "Benchmark"
        Me.BarSubItem6.Id = 107
        Me.BarSubItem6.ImageOptions.Image = My.Resources.Resources.chart4
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarCheckItem12, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarCheckItem13, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarCheckItem14, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem4, "", False, True, True, 440)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'BarCheckItem12
        '
        Me.BarCheckItem12.Caption = "BarCheckItem12"
        Me.BarCheckItem12.GroupIndex = 3
        Me.BarCheckItem12.Id = 108
        Me.BarCheckItem12.Name = "BarCheckItem12"
        '
        'BarCheckItem13
        '
        Me.BarCheckItem13.Caption = "BarCheckItem13"
        Me.BarCheckItem13.GroupIndex = 3
        Me.BarCheckItem13.Id = 109
        Me.BarCheckItem13.Name = "BarCheckItem13"
        '
        'BarCheckItem14
        '
        Me.BarCheckItem14.Caption = "BarCheckItem14"
        Me.BarCheckItem14.CloseSubMenuOnClickMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.BarCheckItem14.GroupIndex = 3
        Me.BarCheckItem14.Id = 110
        Me.BarCheckItem14.Name = "BarCheckItem14"
        '
        'BarEditItem4
        '
        Me.BarEditItem4.AutoFillWidth = True
        Me.BarEditItem4.AutoFillWidthInMenu = DevExpress.Utils.DefaultBoolean.[True]
        Me.BarEditItem4.Caption = "Benchmark"
        Me.BarEditItem4.Edit = Me.RepositoryItemPopupContainerEdit1
        Me.BarEditItem4.Id = 72
        Me.BarEditItem4.MaxWidth = 400
        Me.BarEditItem4.MinWidth = 250
        Me.BarEditItem4.Name = "BarEditItem4"
        Me.BarEditItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.GroupIndex = 1
        Me.BarCheckItem2.Id = 93
        Me.BarCheckItem2.ImageOptions.Image = CType(resources.GetObject("BarCheckItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarCheckItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarCheckItem2.Name = "BarCheckItem2"
        '
        'BarCheckItem4
        '
        Me.BarCheckItem4.GroupIndex = 1
        Me.BarCheckItem4.Id = 94
        Me.BarCheckItem4.ImageOptions.Image = CType(resources.GetObject("BarCheckItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarCheckItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarCheckItem4.Name = "BarCheckItem4"
        '
        'BarCheckItem5
        '
        Me.BarCheckItem5.GroupIndex = 1
        Me.BarCheckItem5.Id = 95
        Me.BarCheckItem5.ImageOptions.Image = CType(resources.GetObject("BarCheckItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarCheckItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarCheckItem5.Name = "BarCheckItem5"
        '
        'BarCheckItem7
        '
        Me.BarCheckItem7.Caption = "Auto"
        Me.BarCheckItem7.GroupIndex = 2
        Me.BarCheckItem7.Id = 97
        Me.BarCheckItem7.Name = "BarCheckItem7"
        '
        'BarCheckItem8
        '
        Me.BarCheckItem8.Caption = "H"
        Me.BarCheckItem8.GroupIndex = 2
        Me.BarCheckItem8.Id = 98
        Me.BarCheckItem8.Name = "BarCheckItem8"
        '
        'BarCheckItem9
        '
        Me.BarCheckItem9.Caption = "D"
        Me.BarCheckItem9.GroupIndex = 2
        Me.BarCheckItem9.Id = 99
        Me.BarCheckItem9.Name = "BarCheckItem9"
        '
        'BarCheckItem10
        '
        Me.BarCheckItem10.Caption = "W"
        Me.BarCheckItem10.GroupIndex = 2
        Me.BarCheckItem10.Id = 100
        Me.BarCheckItem10.Name = "BarCheckItem10"
        '
        'BarCheckItem11
        '
        Me.BarCheckItem11.Caption = "M"
        Me.BarCheckItem11.GroupIndex = 2
        Me.BarCheckItem11.Id = 101
        Me.BarCheckItem11.Name = "BarCheckItem11"
        '
        'BarAndDockingController1
        '
        Me.BarAndDockingController1.PropertiesBar.AllowLinkLighting = False
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1188, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 649)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1188, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 625)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1188, 24)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 625)
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(17, "T5.gif")
        Me.ImageCollection1.Images.SetKeyName(18, "T6.gif")
        Me.ImageCollection1.Images.SetKeyName(19, "x1.gif")
        Me.ImageCollection1.Images.SetKeyName(20, "del.gif")
        Me.ImageCollection1.Images.SetKeyName(21, "exit.gif")
        Me.ImageCollection1.Images.SetKeyName(22, "T7.gif")
        Me.ImageCollection1.Images.SetKeyName(23, "T8.gif")
        Me.ImageCollection1.Images.SetKeyName(24, "T9.gif")
        Me.ImageCollection1.Images.SetKeyName(25, "AB.gif")
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        Me.BarSubItem2.Caption = "Ex"
        Me.BarSubItem2.Id = 16
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "To BMP"
        Me.BarButtonItem7.Id = 17
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "To JPG"
        Me.BarButtonItem8.Id = 18
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "To TIF"
        Me.BarButtonItem9.Id = 19
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "To PNG"
        Me.BarButtonItem10.Id = 20
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarStaticItem1.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItem1.Id = 23
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.Size = New System.Drawing.Size(150, 0)
        Me.BarStaticItem1.Width = 150
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItem2.Id = 24
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.Size = New System.Drawing.Size(100, 0)
        Me.BarStaticItem2.Width = 100
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "To PDF"
        Me.BarButtonItem20.Id = 38
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarEditItem5
        '
        Me.BarEditItem5.Caption = "MA x"
        Me.BarEditItem5.Edit = Me.RepositoryItemTextEdit2
        Me.BarEditItem5.Id = 57
        Me.BarEditItem5.Name = "BarEditItem5"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "Max"
        Me.BarSubItem3.Id = 58
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BarMdiChildrenListItem1
        '
        Me.BarMdiChildrenListItem1.Caption = "Ma1"
        Me.BarMdiChildrenListItem1.Id = 59
        Me.BarMdiChildrenListItem1.Name = "BarMdiChildrenListItem1"
        '
        'BarToolbarsListItem1
        '
        Me.BarToolbarsListItem1.Caption = "Ma2"
        Me.BarToolbarsListItem1.Id = 60
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Id = 67
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarToggleSwitchItem1
        '
        Me.BarToggleSwitchItem1.Caption = "BarToggleSwitchItem1"
        Me.BarToggleSwitchItem1.Id = 68
        Me.BarToggleSwitchItem1.Name = "BarToggleSwitchItem1"
        '
        'BarCheckItem6
        '
        Me.BarCheckItem6.Caption = "Auto"
        Me.BarCheckItem6.Id = 96
        Me.BarCheckItem6.Name = "BarCheckItem6"
        '
        'BarToolbarsListItem2
        '
        Me.BarToolbarsListItem2.Caption = "BarToolbarsListItem2"
        Me.BarToolbarsListItem2.Id = 102
        Me.BarToolbarsListItem2.Name = "BarToolbarsListItem2"
        '
        'RepositoryItemTrackBar1
        '
        Me.RepositoryItemTrackBar1.Name = "RepositoryItemTrackBar1"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style1
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem()})
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Id", 5, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DepotID", "DepotID", 10, DevExpress.Utils.FormatType.Numeric, "", True, DevExpress.Utils.HorzAlignment.Far, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Item", "Item", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.RepositoryItemLookUpEdit1.DataSource = Me.QCviewBindingSource
        Me.RepositoryItemLookUpEdit1.DisplayMember = "Item"
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = "No Benchmark"
        '
        'QCviewBindingSource
        '
        Me.QCviewBindingSource.DataMember = "QCview"
        Me.QCviewBindingSource.DataSource = Me.QCDataSet
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemGridLookUpEdit1
        '
        Me.RepositoryItemGridLookUpEdit1.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemGridLookUpEdit1.DataSource = Me.QCviewBindingSource
        Me.RepositoryItemGridLookUpEdit1.DisplayMember = "Item"
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.NullText = "No Benchmark"
        Me.RepositoryItemGridLookUpEdit1.PopupView = Me.RepositoryItemGridLookUpEdit1View
        Me.RepositoryItemGridLookUpEdit1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit2})
        Me.RepositoryItemGridLookUpEdit1.ValueMember = "ID"
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDepotID1, Me.colItem1})
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'colDepotID1
        '
        Me.colDepotID1.Caption = "DepotID"
        Me.colDepotID1.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colDepotID1.FieldName = "DepotID"
        Me.colDepotID1.MinWidth = 10
        Me.colDepotID1.Name = "colDepotID1"
        Me.colDepotID1.Visible = True
        Me.colDepotID1.VisibleIndex = 0
        Me.colDepotID1.Width = 20
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DepotName", "DepotName", 72, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.RepositoryItemLookUpEdit2.DataSource = Me.DepotsBindingSource
        Me.RepositoryItemLookUpEdit2.DisplayMember = "DepotName"
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.NullText = ""
        Me.RepositoryItemLookUpEdit2.ValueMember = "DepotID"
        '
        'DepotsBindingSource
        '
        Me.DepotsBindingSource.DataMember = "Depots"
        Me.DepotsBindingSource.DataSource = Me.QCDataSet
        '
        'colItem1
        '
        Me.colItem1.Caption = "Item"
        Me.colItem1.FieldName = "Item"
        Me.colItem1.Name = "colItem1"
        Me.colItem1.Visible = True
        Me.colItem1.VisibleIndex = 1
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Caption = "Check "
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.NavBarControl1)
        Me.SplitContainerControl1.Panel1.Text = "SplitContainerControl1_Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PopupControlContainer1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.ChartControl1)
        Me.SplitContainerControl1.Panel2.Text = "SplitContainerControl1_Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1188, 625)
        Me.SplitContainerControl1.SplitterPosition = 157
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.NavBarGroup3
        Me.NavBarControl1.ContentButtonHint = Nothing
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer3)
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.NavBarGroup3})
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavBarItem1})
        Me.NavBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.NavBarControl1.Margin = New System.Windows.Forms.Padding(1)
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 157
        Me.NavBarControl1.Size = New System.Drawing.Size(157, 500)
        Me.NavBarControl1.TabIndex = 0
        Me.NavBarControl1.Text = "NavBarControl1"
        Me.NavBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.SkinExplorerBarViewInfoRegistrator()
        '
        'NavBarGroup3
        '
        Me.NavBarGroup3.Caption = "Draw"
        Me.NavBarGroup3.ControlContainer = Me.NavBarGroupControlContainer3
        Me.NavBarGroup3.Expanded = True
        Me.NavBarGroup3.GroupClientHeight = 218
        Me.NavBarGroup3.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.NavBarGroup3.Name = "NavBarGroup3"
        '
        'NavBarGroupControlContainer3
        '
        Me.NavBarGroupControlContainer3.Controls.Add(Me.TextBox1)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.LabelControl4)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton11)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton10)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton9)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton8)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton7)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton1)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton6)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton5)
        Me.NavBarGroupControlContainer3.Controls.Add(Me.SimpleButton4)
        Me.NavBarGroupControlContainer3.Name = "NavBarGroupControlContainer3"
        Me.NavBarGroupControlContainer3.Size = New System.Drawing.Size(157, 218)
        Me.NavBarGroupControlContainer3.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(7, 141)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(135, 47)
        Me.TextBox1.TabIndex = 12
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(10, 119)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Enter Text:"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.ImageOptions.ImageIndex = 25
        Me.SimpleButton11.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton11.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton11.Location = New System.Drawing.Point(32, 81)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton11.TabIndex = 9
        '
        'SimpleButton10
        '
        Me.SimpleButton10.ImageOptions.ImageIndex = 24
        Me.SimpleButton10.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton10.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton10.Location = New System.Drawing.Point(10, 81)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton10.TabIndex = 8
        '
        'SimpleButton9
        '
        Me.SimpleButton9.ImageOptions.ImageIndex = 23
        Me.SimpleButton9.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton9.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton9.Location = New System.Drawing.Point(77, 55)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton9.TabIndex = 7
        '
        'SimpleButton8
        '
        Me.SimpleButton8.ImageOptions.ImageIndex = 21
        Me.SimpleButton8.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton8.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton8.Location = New System.Drawing.Point(121, 12)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton8.TabIndex = 6
        '
        'SimpleButton7
        '
        Me.SimpleButton7.ImageOptions.ImageIndex = 22
        Me.SimpleButton7.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton7.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton7.Location = New System.Drawing.Point(54, 55)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton7.TabIndex = 5
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageOptions.ImageIndex = 19
        Me.SimpleButton1.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(32, 12)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton1.TabIndex = 4
        '
        'SimpleButton6
        '
        Me.SimpleButton6.ImageOptions.ImageIndex = 18
        Me.SimpleButton6.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton6.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton6.Location = New System.Drawing.Point(32, 55)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton6.TabIndex = 3
        '
        'SimpleButton5
        '
        Me.SimpleButton5.ImageOptions.ImageIndex = 17
        Me.SimpleButton5.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton5.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton5.Location = New System.Drawing.Point(10, 55)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton5.TabIndex = 2
        '
        'SimpleButton4
        '
        Me.SimpleButton4.ImageOptions.ImageIndex = 7
        Me.SimpleButton4.ImageOptions.ImageList = Me.ImageCollection1
        Me.SimpleButton4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton4.Location = New System.Drawing.Point(10, 12)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(20, 20)
        Me.SimpleButton4.TabIndex = 1
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "NavBarItem1"
        Me.NavBarItem1.Name = "NavBarItem1"
        '
        'PopupControlContainer1
        '
        Me.PopupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PopupControlContainer1.Controls.Add(Me.popupGridControl2)
        Me.PopupControlContainer1.Controls.Add(Me.SimpleButton2)
        Me.PopupControlContainer1.Location = New System.Drawing.Point(181, 187)
        Me.PopupControlContainer1.Manager = Me.BarManager1
        Me.PopupControlContainer1.Name = "PopupControlContainer1"
        Me.PopupControlContainer1.Size = New System.Drawing.Size(452, 167)
        Me.PopupControlContainer1.TabIndex = 3
        Me.PopupControlContainer1.Visible = False
        '
        'popupGridControl2
        '
        Me.popupGridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.popupGridControl2.Location = New System.Drawing.Point(0, 0)
        Me.popupGridControl2.MainView = Me.popupGridView2
        Me.popupGridControl2.Name = "popupGridControl2"
        Me.popupGridControl2.Size = New System.Drawing.Size(452, 144)
        Me.popupGridControl2.TabIndex = 1
        Me.popupGridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.popupGridView2})
        '
        'popupGridView2
        '
        Me.popupGridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.popupGridView2.GridControl = Me.popupGridControl2
        Me.popupGridView2.Name = "popupGridView2"
        Me.popupGridView2.OptionsBehavior.Editable = False
        Me.popupGridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.popupGridView2.OptionsSelection.EnableAppearanceHideSelection = False
        Me.popupGridView2.OptionsSelection.MultiSelect = True
        Me.popupGridView2.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.popupGridView2.OptionsView.ShowGroupPanel = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SimpleButton2.Location = New System.Drawing.Point(0, 144)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(452, 23)
        Me.SimpleButton2.TabIndex = 2
        Me.SimpleButton2.Text = "SimpleButton2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.DarkKhaki
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(61, 229)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3)
        Me.Label1.Size = New System.Drawing.Size(55, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'ChartControl1
        '
        Me.ChartControl1.AutoLayout = False
        Me.ChartControl1.BackColor = System.Drawing.Color.Beige
        Me.ChartControl1.DataSource = Me.Dataset11.CategoryType
        XyDiagram3.AxisX.GridLines.MinorVisible = True
        XyDiagram3.AxisX.GridLines.Visible = True
        XyDiagram3.AxisX.Label.EnableAntialiasing = DevExpress.Utils.DefaultBoolean.[True]
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisX.WholeRange.AutoSideMargins = False
        XyDiagram3.AxisX.WholeRange.EndSideMargin = 0R
        XyDiagram3.AxisX.WholeRange.StartSideMargin = 0R
        ConstantLine3.AxisValueSerializable = "0"
        ConstantLine3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ConstantLine3.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
        ConstantLine3.Name = ""
        ConstantLine3.ShowInLegend = False
        ConstantLine3.Visible = False
        XyDiagram3.AxisY.ConstantLines.AddRange(New DevExpress.XtraCharts.ConstantLine() {ConstantLine3})
        XyDiagram3.AxisY.GridLines.MinorVisible = True
        XyDiagram3.AxisY.Interlaced = True
        XyDiagram3.AxisY.Label.EnableAntialiasing = DevExpress.Utils.DefaultBoolean.[True]
        XyDiagram3.AxisY.Label.MaxWidth = 100
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.WholeRange.AlwaysShowZeroLevel = False
        XyDiagram3.AxisY.WholeRange.AutoSideMargins = False
        XyDiagram3.AxisY.WholeRange.EndSideMargin = 1R
        XyDiagram3.AxisY.WholeRange.SideMarginSizeUnit = DevExpress.XtraCharts.SideMarginSizeUnit.AxisRangePercentage
        XyDiagram3.AxisY.WholeRange.StartSideMargin = 1R
        XyDiagramPane3.Name = "Volume"
        XyDiagramPane3.PaneID = 0
        XyDiagramPane3.Weight = 0.25R
        XyDiagram3.Panes.AddRange(New DevExpress.XtraCharts.XYDiagramPane() {XyDiagramPane3})
        SecondaryAxisY3.Alignment = DevExpress.XtraCharts.AxisAlignment.Near
        SecondaryAxisY3.AxisID = 0
        SecondaryAxisY3.GridLines.MinorVisible = True
        SecondaryAxisY3.GridLines.Visible = True
        SecondaryAxisY3.Interlaced = True
        SecondaryAxisY3.Label.EnableAntialiasing = DevExpress.Utils.DefaultBoolean.[True]
        SecondaryAxisY3.Name = "Sekundäre AchseY 1"
        SecondaryAxisY3.VisibleInPanesSerializable = "0"
        XyDiagram3.SecondaryAxesY.AddRange(New DevExpress.XtraCharts.SecondaryAxisY() {SecondaryAxisY3})
        Me.ChartControl1.Diagram = XyDiagram3
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Left
        Me.ChartControl1.Legend.MarkerMode = DevExpress.XtraCharts.LegendMarkerMode.CheckBoxAndMarker
        Me.ChartControl1.Legend.MarkerOffset = 5
        Me.ChartControl1.Legend.Name = "Default Legend"
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.Padding.Left = 15
        Series6.ArgumentDataMember = "ChartHist.QuoteDate"
        Series6.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series6.DataSource = Me.Dataset11
        Series6.Name = "Quote"
        Series6.ValueDataMembersSerializable = "ChartHist.Quote"
        Series6.View = LineSeriesView11
        Series7.ArgumentDataMember = "ChartHist.QuoteDate"
        Series7.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series7.DataSource = Me.Dataset11
        Series7.Name = "QuoteArea"
        Series7.ShowInLegend = False
        Series7.ValueDataMembersSerializable = "ChartHist.Quote"
        Series7.View = AreaSeriesView7
        Series8.Name = "UpperBand"
        Series8.View = LineSeriesView12
        Series9.Name = "MiddleBand"
        Series9.View = LineSeriesView13
        Series10.Name = "LowerBand"
        Series10.View = LineSeriesView14
        Series11.Name = "MA_UpperBand"
        Series11.View = LineSeriesView15
        Series12.Name = "MA_MiddleBand"
        Series12.View = LineSeriesView16
        Series13.Name = "MA_LowerBand"
        Series13.View = LineSeriesView17
        Series14.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series14.Name = "Paid"
        Series14.View = LineSeriesView18
        Series15.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series15.Name = "SL"
        Series15.View = LineSeriesView19
        Series16.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series16.Name = "SB"
        Series16.View = LineSeriesView20
        Series17.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series17.Name = "IV"
        Series17.View = LineSeriesView21
        Series18.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series18.Name = "ST"
        Series18.View = LineSeriesView22
        Series19.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series19.Name = "Buy"
        Series19.View = LineSeriesView23
        Series20.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series20.Name = "Sell"
        Series20.View = LineSeriesView24
        Series21.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series21.Name = "Div"
        Series21.View = LineSeriesView25
        Series22.ArgumentDataMember = "ChartHist.QuoteDate"
        Series22.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series22.DataSource = Me.Dataset11
        Series22.Name = "Volume"
        Series22.ValueDataMembersSerializable = "ChartHist.Volume"
        SideBySideBarSeriesView3.AggregateFunction = DevExpress.XtraCharts.SeriesAggregateFunction.Maximum
        SideBySideBarSeriesView3.AxisYName = "Sekundäre AchseY 1"
        SideBySideBarSeriesView3.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(80, Byte), Integer))
        SideBySideBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Solid
        SideBySideBarSeriesView3.PaneName = "Volume"
        Series22.View = SideBySideBarSeriesView3
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series6, Series7, Series8, Series9, Series10, Series11, Series12, Series13, Series14, Series15, Series16, Series17, Series18, Series19, Series20, Series21, Series22}
        Me.ChartControl1.SeriesTemplate.View = LineSeriesView26
        Me.ChartControl1.Size = New System.Drawing.Size(1021, 625)
        Me.ChartControl1.TabIndex = 0
        '
        'QCviewTableAdapter
        '
        Me.QCviewTableAdapter.ClearBeforeFill = True
        '
        'colDepotID
        '
        Me.colDepotID.Caption = "DepotID"
        Me.colDepotID.ColumnEdit = Me.RepositoryItemLookUpEdit2
        Me.colDepotID.FieldName = "DepotID"
        Me.colDepotID.Name = "colDepotID"
        Me.colDepotID.Visible = True
        Me.colDepotID.VisibleIndex = 0
        '
        'colItem
        '
        Me.colItem.Caption = "Item"
        Me.colItem.FieldName = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.Visible = True
        Me.colItem.VisibleIndex = 1
        '
        'DepotsTableAdapter
        '
        Me.DepotsTableAdapter.ClearBeforeFill = True
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=(LocalDB)\MSSQLLocalDB;AttachDbFilename=C:\Users\user\AppData\Local\Q" &
    "C.mdf;Integrated Security=True;Connect Timeout=60;User instance=False"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ChartHist", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("QuoteDate", "QuoteDate"), New System.Data.Common.DataColumnMapping("Volume", "Volume"), New System.Data.Common.DataColumnMapping("High", "High"), New System.Data.Common.DataColumnMapping("Low", "Low"), New System.Data.Common.DataColumnMapping("Quote", "Quote"), New System.Data.Common.DataColumnMapping("Open1", "Open1")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT QuoteDate, Quote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM     Hist " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHE" &
    "RE  (ID = 1)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ORDER BY QuoteDate"
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        '
        'Chart
        '
        Me.ClientSize = New System.Drawing.Size(1188, 649)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("Chart.IconOptions.Image"), System.Drawing.Image)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Chart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chart"
        CType(Me.Dataset11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QCviewBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepotsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        Me.SplitContainerControl1.Panel2.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavBarControl1.ResumeLayout(False)
        Me.NavBarGroupControlContainer3.ResumeLayout(False)
        Me.NavBarGroupControlContainer3.PerformLayout()
        CType(Me.PopupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupControlContainer1.ResumeLayout(False)
        CType(Me.popupGridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagramPane3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SecondaryAxisY3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(AreaSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HistTableAdapter As QCDataSetTableAdapters.HistTableAdapter
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemTrackBar1 As DevExpress.XtraEditors.Repository.RepositoryItemTrackBar
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemColorEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents BarButtonItem20 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents NavBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents QCDataSet As QC3x.QCDataSet
    Friend WithEvents QCviewBindingSource As BindingSource
    Friend WithEvents QCviewTableAdapter As QCDataSetTableAdapters.QCviewTableAdapter
    Friend WithEvents RepositoryItemGridLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colDepotID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DepotsBindingSource As BindingSource
    Friend WithEvents DepotsTableAdapter As QCDataSetTableAdapters.DepotsTableAdapter
    Friend WithEvents colDepotID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarEditItem5 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarMdiChildrenListItem1 As DevExpress.XtraBars.BarMdiChildrenListItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents SqlDataAdapter1 As SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand2 As SqlClient.SqlCommand
    Friend WithEvents Dataset11 As QC3x.DataSet1
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents NavBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarGroupControlContainer3 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents NavBarGroup3 As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarToggleSwitchItem1 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupControlContainer1 As DevExpress.XtraBars.PopupControlContainer
    Private WithEvents popupGridControl2 As DevExpress.XtraGrid.GridControl

    Private WithEvents popupGridView2 As DevExpress.XtraGrid.Views.Grid.GridView

    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarToggleSwitchItem2 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem3 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem4 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem5 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarToggleSwitchItem6 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem7 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem8 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem9 As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents BarToggleSwitchItem10 As DevExpress.XtraBars.BarToggleSwitchItem
End Class
End Namespace
