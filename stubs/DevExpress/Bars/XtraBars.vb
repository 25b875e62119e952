' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraBars

    Public Class BarManager
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class Bar
        Inherits Global.System.Object
    End Class

    Public Class BarItem
        Inherits Global.System.ComponentModel.Component
        Public Event ItemClick As ItemClickEventHandler
        Public Event ItemPress As ItemClickEventHandler
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarCheckItem
        Inherits BarItem
        Public Event CheckedChanged As ItemClickEventHandler
    End Class

    Public Class BarToggleSwitchItem
        Inherits BarItem
        Public Event CheckedChanged As ItemClickEventHandler
    End Class

    Public Class BarSubItem
        Inherits BarItem
    End Class

    Public Class BarStaticItem
        Inherits BarItem
    End Class

    Public Class BarEditItem
        Inherits BarItem
        Public Event EditValueChanged As EventHandler
    End Class

    Public Class BarToolbarsListItem
        Inherits BarItem
    End Class

    Public Class BarMdiChildrenListItem
        Inherits BarItem
    End Class

    Public Class BarListItem
        Inherits BarItem
    End Class

    Public Class BarLinkContainerItem
        Inherits BarItem
    End Class

    Public Class BarDockControl
        Inherits Global.System.Windows.Forms.Control
    End Class

    Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    Public Class BarAndDockingController
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class PopupMenu
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class PopupControlContainer
        Inherits Global.System.Windows.Forms.Panel
    End Class

    Public Class ItemClickEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

End Namespace
