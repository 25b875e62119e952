Imports DevExpress.XtraBars

Namespace QC3x
Partial Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents CurrenciesBindingSource As System.Windows.Forms.BindingSource
    Public WithEvents CurrenciesTableAdapter As QC3x.QCDataSetTableAdapters.CurrenciesTableAdapter
End Class
End Namespace
