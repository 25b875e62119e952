' Declares fields for one part of a partial DevExpress form class: a component container, a page
' value, a binding context and two Short counters.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    Private Page As Integer
    Private QCDataset_BindingContext As BindingContext
    Dim cnt1 As Short
    Dim cnt2 As Short

End Class
End Namespace
