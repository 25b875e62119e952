Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ' A property of this name would clash with get_BaseCurrency (its getter's own name).
    Public Function BaseCurrency() As String
        Return get_BaseCurrency()
    End Function

    ' Browse for the import files 1-4; the new path re-runs Check_Import through EditValueChanged.
    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick, ButtonEdit17.ButtonClick, ButtonEdit18.ButtonClick, ButtonEdit19.ButtonClick
        OpenFileDialog1.FileName = sender.Text
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then sender.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub TextEdit1_TextChanged(sender As Object, e As EventArgs) Handles TextEdit1.TextChanged, TextEdit6.TextChanged
        Check_Export()
    End Sub

    ' OptLine remembers whether the header (2) or the footer (3) box was edited last.
    Private Sub TextEdit2_GotFocus(sender As Object, e As EventArgs) Handles TextEdit2.GotFocus, TextEdit3.GotFocus
        OptLine = If(sender Is TextEdit3, 3, 2)
    End Sub

    ' Inserts the chosen placeholder (column Command of DT1/DT2/DT3) into its format box at the caret
    ' position the box had when it lost focus (OptPos1).
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged, ComboBoxEdit2.SelectedIndexChanged, ComboBoxEdit17.SelectedIndexChanged, ComboBoxEdit18.SelectedIndexChanged, ComboBoxEdit19.SelectedIndexChanged, ComboBoxEdit20.SelectedIndexChanged
        Dim combo As DevExpress.XtraEditors.ComboBoxEdit = sender
        If combo.SelectedIndex < 0 Then Exit Sub
        Dim box As DevExpress.XtraEditors.TextEdit = TextEdit1, dt As DataTable = DT3
        If combo Is ComboBoxEdit1 Then dt = DT1
        If combo Is ComboBoxEdit2 Then box = If(OptLine = 3, TextEdit3, TextEdit2) : dt = DT2
        If combo Is ComboBoxEdit17 Then box = TextEdit25
        If combo Is ComboBoxEdit18 Then box = TextEdit26
        If combo Is ComboBoxEdit19 Then box = TextEdit27
        If combo Is ComboBoxEdit20 Then box = TextEdit28
        Dim token As String = dt.Rows(combo.SelectedIndex).Item(0)
        OptPos1 = Math.Min(OptPos1, Len(box.Text))
        box.Text = box.Text.Insert(OptPos1, token)
        OptPos1 += Len(token)
        combo.SelectedIndex = -1
    End Sub
End Class
End Namespace
