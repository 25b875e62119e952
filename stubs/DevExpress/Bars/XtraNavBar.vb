' Stand-in for the DevExpress WinForms suite (DevExpress.XtraNavBar): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraNavBar

    Public Class NavBarControl
        Inherits Global.System.Windows.Forms.Control
    End Class

    Public Class NavBarItem
        Inherits Global.System.ComponentModel.Component
        Public Event LinkClicked As NavBarLinkEventHandler
    End Class

    Public Class NavBarGroup
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class NavBarGroupControlContainer
        Inherits Global.System.Windows.Forms.Panel
    End Class

    Public Class NavBarLinkEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

End Namespace
