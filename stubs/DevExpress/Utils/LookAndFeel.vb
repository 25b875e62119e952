' Stand-in for the DevExpress WinForms suite (DevExpress.LookAndFeel): only what QC's code uses, over WinForms.
' Skins are names only: the controls keep their WinForms look.
Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String = "DevExpress Style"
        Public ReadOnly Property ActiveSkinName As String
            Get
                Return SkinName
            End Get
        End Property
    End Class

    Public Class DefaultLookAndFeel
        Inherits Global.System.ComponentModel.Component
        Public Sub New()
        End Sub
        Public Sub New(container As Global.System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

End Namespace
