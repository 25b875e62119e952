' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Columns): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Inherits Global.System.ComponentModel.Component
    End Class

End Namespace
