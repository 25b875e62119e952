' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.DXErrorProvider): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors.DXErrorProvider

    Public Class DXErrorProvider
        Inherits Global.System.Windows.Forms.ErrorProvider
        Public Sub New()
        End Sub
        Public Sub New(container As Global.System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub
        Public Sub ClearErrors()
            Clear()
        End Sub
    End Class

End Namespace
