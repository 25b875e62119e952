' Stand-in for the DevExpress WinForms suite (DevExpress.LookAndFeel): only what QC's code uses, over WinForms.
Namespace DevExpress.LookAndFeel

    Public Class DefaultLookAndFeel
        Inherits Global.System.ComponentModel.Component
    End Class

End Namespace
