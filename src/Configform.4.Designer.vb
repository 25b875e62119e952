Namespace QC3x
Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEdit29 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit28 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl11 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextEdit34 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl13 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ButtonEdit13 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents RadioGroup5 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents QCDataSet As QC3x.QCDataSet
    Friend WithEvents CategoryCustomBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryCustomTableAdapter As QC3x.QCDataSetTableAdapters.CategoryCustomTableAdapter
    Friend WithEvents CategoryRegionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryRegionTableAdapter As QC3x.QCDataSetTableAdapters.CategoryRegionTableAdapter
    Friend WithEvents CategorySectorBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategorySectorTableAdapter As QC3x.QCDataSetTableAdapters.CategorySectorTableAdapter
    Friend WithEvents CategoryTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryTypeTableAdapter As QC3x.QCDataSetTableAdapters.CategoryTypeTableAdapter
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEdit30 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl15 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CheckEdit31 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColorEdit12 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit11 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CurrenciesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CurrenciesTableAdapter As QC3x.QCDataSetTableAdapters.CurrenciesTableAdapter
    Friend WithEvents CurrenciesGridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCurrency1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutoUpdate1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSymbol1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServerID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colQuoteDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuote As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CurHistBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CurHistTableAdapter As QC3x.QCDataSetTableAdapters.CurHistTableAdapter
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDepotID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ServersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ServersTableAdapter As QC3x.QCDataSetTableAdapters.ServersTableAdapter
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents DepotsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DepotsTableAdapter As QC3x.QCDataSetTableAdapters.DepotsTableAdapter
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCurID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit35 As DevExpress.XtraEditors.TextEdit
End Class
End Namespace
