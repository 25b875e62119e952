' Stand-in for the DevExpress WinForms suite (DevExpress.XtraTab): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraTab

    Public Class XtraTabControl
        Inherits Global.System.Windows.Forms.TabControl
        Public Event SelectedPageChanged As TabPageChangedEventHandler
    End Class

    Public Class XtraTabPage
        Inherits Global.System.Windows.Forms.TabPage
    End Class

    Public Class TabPageChangedEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

End Namespace
