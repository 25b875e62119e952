' Stand-in for the DevExpress WinForms suite (DevExpress.Utils): only what QC's code uses, over WinForms.
Namespace DevExpress.Utils

    Public Class ImageCollection
        Inherits Global.System.ComponentModel.Component
    End Class

End Namespace
