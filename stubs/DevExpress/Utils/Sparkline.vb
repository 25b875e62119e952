' Stand-in for the DevExpress WinForms suite (DevExpress.Sparkline): the views of a sparkline editor.
Namespace DevExpress.Sparkline

    Public MustInherit Class SparklineViewBase
        Public Property Color As Color = Color.SteelBlue
        Public Property HighlightStartPoint As Boolean
        Public Property HighlightEndPoint As Boolean
        Public Property HighlightMinPoint As Boolean
        Public Property HighlightMaxPoint As Boolean
        Public Property StartPointColor As Color
        Public Property EndPointColor As Color
        Public Property MinPointColor As Color
        Public Property MaxPointColor As Color
    End Class

    Public Class LineSparklineView
        Inherits SparklineViewBase
    End Class

    Public Class AreaSparklineView
        Inherits LineSparklineView
        Public Property AreaOpacity As Byte = 135
    End Class

End Namespace
