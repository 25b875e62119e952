Namespace QC3x
Partial Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ColorEdit22 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit21 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit20 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit19 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit18 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit17 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit16 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit15 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit14 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ColorEdit13 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents CheckEdit35 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColorEdit23 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents TextEdit54 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColorEdit25 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit52 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit53 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColorEdit24 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit50 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit51 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit36 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit38 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit37 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TrackBarControl1 As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl20 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEdit15 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit14 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SimpleButton14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraFolderBrowserDialog1 As DevExpress.XtraEditors.XtraFolderBrowserDialog
    Friend WithEvents SpinEdit16 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ColorEdit26 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit39 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TextEdit55 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
