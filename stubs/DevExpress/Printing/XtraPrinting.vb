' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraPrinting

    Public Class PrintingSystem
        Inherits Global.System.ComponentModel.Component
    End Class

End Namespace
