' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Grid): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits Global.DevExpress.XtraGrid.Views.Base.ColumnView
        Public Event ShowCustomizationForm As EventHandler
    End Class

    Public Class RowCellStyleEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class InitNewRowEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class PopupMenuShowingEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Delegate Sub InitNewRowEventHandler(sender As Object, e As InitNewRowEventArgs)

End Namespace
