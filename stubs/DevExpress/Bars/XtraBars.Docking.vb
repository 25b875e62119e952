' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars.Docking): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraBars.Docking

    Public Class DockManager
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class DockPanel
        Inherits Global.System.Windows.Forms.Panel
    End Class

    Public Class ControlContainer
        Inherits Global.System.Windows.Forms.Panel
    End Class

End Namespace
