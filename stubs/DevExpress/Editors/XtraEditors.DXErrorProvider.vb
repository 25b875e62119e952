' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.DXErrorProvider): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors.DXErrorProvider

    Public Class DXErrorProvider
        Inherits Global.System.ComponentModel.Component
    End Class

End Namespace
