' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Controls): a type of the editors' namespace that only the grid options use.
Namespace DevExpress.XtraEditors.Controls

    Public Enum FilterButtonShowMode
        [Default] = 0
        Button = 1
        SmartTag = 2
    End Enum

End Namespace
