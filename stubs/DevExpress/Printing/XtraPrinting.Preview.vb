' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting.Preview): only what QC's code uses, over WinForms.
' Preview bar items run their Command on the PrintControl of their PrintBarManager.
Namespace DevExpress.XtraPrinting.Preview

    Public Class PrintBarManager
        Inherits Global.DevExpress.XtraBars.BarManager
        Private _pc As Control.PrintControl
        Public Sub New()
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
            MyBase.New(container)
        End Sub

        Public Property PrintControl As Control.PrintControl
            Get
                Return _pc
            End Get
            Set(value As Control.PrintControl)
                _pc = value
                If value IsNot Nothing Then AddHandler value.ViewChanged, AddressOf ShowState
            End Set
        End Property

        Friend Sub Run(cmd As PrintingSystemCommand)
            _pc?.Execute(cmd)
        End Sub

        ' Page and zoom texts of the static and zoom items follow the preview.
        Private Sub ShowState(sender As Object, e As EventArgs)
            For Each s In Items.OfType(Of PrintPreviewStaticItem)
                ' For the second of five pages this shows "2 / 5", whereas the DevExpress item
                ' words the same state as page 2 of 5.
                If s.Type = "PageOfPages" Then s.Caption = If(_pc.PageCount > 0, $"{_pc.Page + 1} / {_pc.PageCount}", "")
                If s.Type = "ZoomFactor" Then s.Caption = Format(_pc.Zoom, "0%")
            Next
            For Each z In Items.OfType(Of ZoomBarEditItem)
                z.EditValue = Format(_pc.Zoom, "0%")
            Next
        End Sub
    End Class

    Public Class PreviewBar
        Inherits Global.DevExpress.XtraBars.Bar
    End Class

    Public Class PrintPreviewBarItem
        Inherits Global.DevExpress.XtraBars.BarButtonItem
        Public Property Command As PrintingSystemCommand
        Friend Overrides Sub OnClick(link As Global.DevExpress.XtraBars.BarItemLink)
            MyBase.OnClick(link)
            TryCast(Manager, PrintBarManager)?.Run(Command)
        End Sub
    End Class

    Public Class PrintPreviewBarCheckItem
        Inherits Global.DevExpress.XtraBars.BarCheckItem
        Public Property Command As PrintingSystemCommand
        Friend Overrides Sub OnClick(link As Global.DevExpress.XtraBars.BarItemLink)
            MyBase.OnClick(link)
            TryCast(Manager, PrintBarManager)?.Run(Command)
        End Sub
    End Class

    Public Class PrintPreviewSubItem
        Inherits Global.DevExpress.XtraBars.BarSubItem
        Public Property Command As PrintingSystemCommand
    End Class

    Public Class PrintPreviewStaticItem
        Inherits Global.DevExpress.XtraBars.BarStaticItem
        Public Property Type As String = ""
    End Class

    ' Typing or choosing "150%" zooms the preview.
    Public Class ZoomBarEditItem
        Inherits Global.DevExpress.XtraBars.BarEditItem
        Public Sub New()
            AddHandler EditValueChanged, Sub(s, e)
                                             Dim z As Double
                                             Dim m = TryCast(Manager, PrintBarManager)
                                             If m?.PrintControl IsNot Nothing AndAlso Double.TryParse(CStr(EditValue).Replace("%", ""), z) AndAlso z > 0 AndAlso Math.Abs(z / 100 - m.PrintControl.Zoom) > 0.005 Then m.PrintControl.Zoom = z / 100
                                         End Sub
        End Sub
    End Class

    ''' <summary>
    ''' Nothing here draws or reports progress, while the DevExpress item shows the progress of
    ''' document creation.
    ''' </summary>
    Public Class ProgressBarEditItem
        Inherits Global.DevExpress.XtraBars.BarEditItem
    End Class

    Public Class PrintPreviewRepositoryItemComboBox
        Inherits Global.DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

End Namespace
