Namespace QC3x
Partial Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CategoryRegionIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CategoryTypeIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents CategoryCustomIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CategorySectorIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CommentsMemoEdit As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Public WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents LookUpEdit1 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents SimpleButton16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents QCDataSet As QCDataSet
    Friend WithEvents CategoryCustomBindingSource As BindingSource
    Friend WithEvents CategoryCustomTableAdapter As QCDataSetTableAdapters.CategoryCustomTableAdapter
    Friend WithEvents CategoryRegionBindingSource As BindingSource
    Friend WithEvents CategoryRegionTableAdapter As QCDataSetTableAdapters.CategoryRegionTableAdapter
    Friend WithEvents CategorySectorBindingSource As BindingSource
    Friend WithEvents CategorySectorTableAdapter As QCDataSetTableAdapters.CategorySectorTableAdapter
    Friend WithEvents CategoryTypeBindingSource As BindingSource
    Friend WithEvents CategoryTypeTableAdapter As QCDataSetTableAdapters.CategoryTypeTableAdapter
    Friend WithEvents SimpleButton17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents DocsBindingSource As BindingSource
    Friend WithEvents DocsTableAdapter As QCDataSetTableAdapters.DocsTableAdapter
    Friend WithEvents DocsGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colDocID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDocDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileName As DevExpress.XtraGrid.Columns.GridColumn
End Class
End Namespace
