' Part of a DevExpress form: the constructor builds its controls through InitializeComponent, and
' disposal frees the designer's component container.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Views.Grid

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim C_QCDataset As New QCDataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, because finalization passes
        ' False and must not touch managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
