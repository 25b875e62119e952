' Stand-in for the DevExpress WinForms suite (DevExpress.XtraCharts): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraCharts

    Public Class ChartControl
        Inherits Global.System.Windows.Forms.Control
        Public Event CustomDrawSeriesPoint As CustomDrawSeriesPointEventHandler
        Public Event QueryCursor As QueryCursorEventHandler
    End Class

    Public Class Series
        Inherits Global.System.Object
    End Class

    Public Class Palette
        Inherits Global.System.Object
    End Class

    Public Class TextAnnotation
        Inherits Global.System.Object
    End Class

    Public Class ConstantLine
        Inherits Global.System.Object
    End Class

    Public Class QueryCursorEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class CustomDrawSeriesPointEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class CustomDrawCrosshairEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Class LegendItemCheckedEventArgs
        Inherits Global.System.EventArgs
    End Class

    Public Delegate Sub CustomDrawSeriesPointEventHandler(sender As Object, e As CustomDrawSeriesPointEventArgs)

    Public Delegate Sub QueryCursorEventHandler(sender As Object, e As QueryCursorEventArgs)

End Namespace
