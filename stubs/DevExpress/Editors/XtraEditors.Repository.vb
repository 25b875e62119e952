' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Repository): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Global.System.ComponentModel.Component
        ' Contract used by grid cells and bar items: a new editor control configured by this item.
        Public Overridable Function CreateEditor() As Global.DevExpress.XtraEditors.BaseEdit
            Return New Global.DevExpress.XtraEditors.TextEdit
        End Function
        Public Event EditValueChanged As EventHandler
        Public Event Validating As Global.System.ComponentModel.CancelEventHandler
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public Event ButtonClick As Global.DevExpress.XtraEditors.Controls.ButtonPressedEventHandler
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
    End Class

    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase
    End Class

    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemLookUpEditBase
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemDateTimeOffsetEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemPopupBase
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItemCheckEdit
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemSparklineEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
    End Class

End Namespace
