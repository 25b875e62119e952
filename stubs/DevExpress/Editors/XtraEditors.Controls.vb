' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Controls): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors.Controls

    Public Class ButtonPressedEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class InvalidValueExceptionEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class CustomDrawButtonEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class CustomDisplayTextEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class BaseContainerValidateEditorEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class QueryResultValueEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits Global.System.Collections.CollectionBase
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Delegate Sub InvalidValueExceptionEventHandler(sender As Object, e As InvalidValueExceptionEventArgs)

    Public Delegate Sub CustomDisplayTextEventHandler(sender As Object, e As CustomDisplayTextEventArgs)

    Public Delegate Sub BaseContainerValidateEditorEventHandler(sender As Object, e As BaseContainerValidateEditorEventArgs)

End Namespace
