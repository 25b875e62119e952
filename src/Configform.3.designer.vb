Namespace QC3x
Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Label76 As Label
    Friend WithEvents ColorEdit4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label75 As Label
    Friend WithEvents ColorEdit3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label74 As Label
    Friend WithEvents ColorEdit2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label73 As Label
    Friend WithEvents SpinEdit10 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label78 As Label
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents XtraTabPage19 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CategoryRegionGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCategoryRegion As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CategoryTypeGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCategoryType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CategoryCustomGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCategoryCustom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CategorySectorGridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCategorySector As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ResultclickCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents KeyclickCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colCatID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XtraTabPage20 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CheckEdit23 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label83 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents ColorEdit6 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents TextEdit29 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ColorEdit10 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents TextEdit33 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit27 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColorEdit9 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents TextEdit32 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit26 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColorEdit8 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents TextEdit31 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit25 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColorEdit7 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents TextEdit30 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit24 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label85 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents SpinEdit12 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit11 As DevExpress.XtraEditors.SpinEdit
End Class
End Namespace
