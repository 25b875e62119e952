' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Global.System.Windows.Forms.Form
    End Class

    Public Class LabelControl
        Inherits Global.System.Windows.Forms.Label
    End Class

    Public Class BaseEdit
        Inherits Global.System.Windows.Forms.Control
        ' Contract used by grid cells and bar items: the value the editor shows and edits.
        Public Overridable Property EditValue As Object
        Public Event EditValueChanged As EventHandler
        Public Event InvalidValue As Global.DevExpress.XtraEditors.Controls.InvalidValueExceptionEventHandler
        Public Event CustomDisplayText As Global.DevExpress.XtraEditors.Controls.CustomDisplayTextEventHandler
    End Class

    Public Class TextEdit
        Inherits BaseEdit
    End Class

    Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick As Global.DevExpress.XtraEditors.Controls.ButtonPressedEventHandler
    End Class

    Public Class PopupBaseEdit
        Inherits ButtonEdit
    End Class

    Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Public Event SelectedIndexChanged As EventHandler
    End Class

    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit
    End Class

    Public Class LookUpEdit
        Inherits PopupBaseEdit
    End Class

    Public Class DateEdit
        Inherits PopupBaseEdit
    End Class

    Public Class TimeEdit
        Inherits ButtonEdit
    End Class

    Public Class SpinEdit
        Inherits ButtonEdit
    End Class

    Public Class ColorEdit
        Inherits PopupBaseEdit
    End Class

    Public Class MemoEdit
        Inherits TextEdit
    End Class

    Public Class MemoExEdit
        Inherits PopupBaseEdit
    End Class

    Public Class PopupContainerEdit
        Inherits PopupBaseEdit
    End Class

    Public Class CheckEdit
        Inherits BaseEdit
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler
    End Class

    Public Class RadioGroup
        Inherits BaseEdit
        Public Event SelectedIndexChanged As EventHandler
    End Class

    Public Class ProgressBarControl
        Inherits BaseEdit
    End Class

    Public Class TrackBarControl
        Inherits BaseEdit
    End Class

    Public Class SimpleButton
        Inherits Global.System.Windows.Forms.Button
    End Class

    Public Class CheckButton
        Inherits SimpleButton
    End Class

    Public Class PanelControl
        Inherits Global.System.Windows.Forms.Panel
    End Class

    Public Class GroupControl
        Inherits PanelControl
    End Class

    Public Class PopupContainerControl
        Inherits PanelControl
    End Class

    Public Class SplitContainerControl
        Inherits Global.System.Windows.Forms.Control
    End Class

    Public Class XtraSaveFileDialog
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class XtraOpenFileDialog
        Inherits Global.System.ComponentModel.Component
    End Class

    Public Class XtraFolderBrowserDialog
        Inherits Global.System.ComponentModel.Component
    End Class

End Namespace
