' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits Global.System.Windows.Forms.Control
        Public Event Load As EventHandler
    End Class

End Namespace
