' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting.Control): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraPrinting.Control

    Public Class PrintControl
        Inherits Global.System.Windows.Forms.Control
    End Class

End Namespace
