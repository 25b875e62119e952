Namespace QC3x
''' <summary>
''' The page a dialog is opened from (third argument of ServerTest.SetData).
''' </summary>
Public Enum PgName
    Item_Details
End Enum
End Namespace
