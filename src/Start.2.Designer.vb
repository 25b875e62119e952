Namespace QC3x
Partial Class Start
    Inherits DevExpress.XtraEditors.XtraForm

End Class
End Namespace
