' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting.Preview): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraPrinting.Preview

    Public Class PrintBarManager
        Inherits Global.DevExpress.XtraBars.BarManager
    End Class

    Public Class PreviewBar
        Inherits Global.DevExpress.XtraBars.Bar
    End Class

    Public Class PrintPreviewBarItem
        Inherits Global.DevExpress.XtraBars.BarButtonItem
    End Class

    Public Class PrintPreviewBarCheckItem
        Inherits Global.DevExpress.XtraBars.BarCheckItem
    End Class

    Public Class PrintPreviewSubItem
        Inherits Global.DevExpress.XtraBars.BarSubItem
    End Class

    Public Class PrintPreviewStaticItem
        Inherits Global.DevExpress.XtraBars.BarStaticItem
    End Class

    Public Class ZoomBarEditItem
        Inherits Global.DevExpress.XtraBars.BarEditItem
    End Class

    Public Class ProgressBarEditItem
        Inherits Global.DevExpress.XtraBars.BarEditItem
    End Class

    Public Class PrintPreviewRepositoryItemComboBox
        Inherits Global.DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

End Namespace
