Namespace QC3x
Partial Class Item : Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TICKERTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ISINTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WKNTextBox As System.Windows.Forms.TextBox
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Dim I_QCDataset As New QCDataSet
    Dim yTable As New DataTable
    Friend WithEvents HistBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HistTableAdapter As QC3x.QCDataSetTableAdapters.HistTableAdapter
    Friend WithEvents colQuoteDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuote As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVolume As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOpen1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClose1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLow As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHigh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TransBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TransTableAdapter As QC3x.QCDataSetTableAdapters.TransTableAdapter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ServerIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label10 As Label
    Friend WithEvents DepotIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents ExcludeFromExportCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SkipCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents HideCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CurIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
End Class
End Namespace
