Namespace QC3x
Partial Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Label20 As Label
    Friend WithEvents SBTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SLTextEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
End Class
End Namespace
