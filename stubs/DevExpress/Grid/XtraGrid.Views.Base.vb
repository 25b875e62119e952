' Stand-in for the DevExpress WinForms suite (DevExpress.XtraGrid.Views.Base): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits Global.System.ComponentModel.Component
        Public Event DoubleClick As EventHandler
        Public Event LostFocus As EventHandler
        Public Event ValidatingEditor As Global.DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventHandler
        Public Event ShowingEditor As Global.System.ComponentModel.CancelEventHandler
    End Class

    Public Class ColumnView
        Inherits BaseView
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event InitNewRow As Global.DevExpress.XtraGrid.Views.Grid.InitNewRowEventHandler
        Public Event RowUpdated As RowObjectEventHandler
        Public Event ValidateRow As ValidateRowEventHandler
        Public Event CustomDrawEmptyForeground As CustomDrawEventHandler
    End Class

    Public Class RowObjectEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class CustomDrawEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class FilterControlEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Delegate Sub RowObjectEventHandler(sender As Object, e As RowObjectEventArgs)

    Public Delegate Sub ValidateRowEventHandler(sender As Object, e As ValidateRowEventArgs)

    Public Delegate Sub CustomDrawEventHandler(sender As Object, e As CustomDrawEventArgs)

End Namespace
