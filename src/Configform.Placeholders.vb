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

    Private Sub TextEdit1_TextChanged(sender As Object, e As EventArgs) Handles TextEdit1.TextChanged, TextEdit6.TextChanged, TextEdit9.TextChanged, TextEdit12.TextChanged
        Check_Export()
    End Sub

    ' OptLine remembers whether a header (2) or a footer (3) box was edited last.
    Private Sub TextEdit2_GotFocus(sender As Object, e As EventArgs) Handles TextEdit2.GotFocus, TextEdit3.GotFocus, TextEdit4.GotFocus, TextEdit5.GotFocus, TextEdit7.GotFocus, TextEdit8.GotFocus, TextEdit10.GotFocus, TextEdit11.GotFocus
        OptLine = If(sender Is TextEdit3 Or sender Is TextEdit4 Or sender Is TextEdit7 Or sender Is TextEdit10, 3, 2)
    End Sub

    Private Sub TextEdit7_LostFocus(sender As Object, e As EventArgs) Handles TextEdit7.LostFocus, TextEdit8.LostFocus, TextEdit9.LostFocus, TextEdit10.LostFocus, TextEdit11.LostFocus, TextEdit12.LostFocus
        OptPos1 = sender.SelectionStart
    End Sub

    ' Inserts the chosen placeholder (column Command of DT1/DT2/DT3) into its format, header or footer
    ' box at the caret position the box had when it lost focus (OptPos1).
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged, ComboBoxEdit2.SelectedIndexChanged, ComboBoxEdit3.SelectedIndexChanged, ComboBoxEdit4.SelectedIndexChanged, ComboBoxEdit5.SelectedIndexChanged, ComboBoxEdit6.SelectedIndexChanged, ComboBoxEdit7.SelectedIndexChanged, ComboBoxEdit8.SelectedIndexChanged, ComboBoxEdit17.SelectedIndexChanged, ComboBoxEdit18.SelectedIndexChanged, ComboBoxEdit19.SelectedIndexChanged, ComboBoxEdit20.SelectedIndexChanged
        Dim combo As DevExpress.XtraEditors.ComboBoxEdit = sender
        If combo.SelectedIndex < 0 Then Exit Sub
        Dim k As Integer = Array.IndexOf(New Object() {ComboBoxEdit1, ComboBoxEdit4, ComboBoxEdit6, ComboBoxEdit8, ComboBoxEdit17, ComboBoxEdit18, ComboBoxEdit19, ComboBoxEdit20, ComboBoxEdit2, ComboBoxEdit3, ComboBoxEdit5, ComboBoxEdit7}, combo)
        Dim boxes() As DevExpress.XtraEditors.TextEdit = {TextEdit1, TextEdit6, TextEdit9, TextEdit12, TextEdit25, TextEdit26, TextEdit27, TextEdit28, TextEdit2, TextEdit5, TextEdit8, TextEdit11}
        Dim footers() As DevExpress.XtraEditors.TextEdit = {TextEdit3, TextEdit4, TextEdit7, TextEdit10}
        Dim box As DevExpress.XtraEditors.TextEdit = If(k >= 8 And OptLine = 3, footers(k Mod 4), boxes(k))
        Dim dt As DataTable = If(k < 4, DT1, If(k < 8, DT3, DT2))
        Dim token As String = dt.Rows(combo.SelectedIndex).Item(0)
        OptPos1 = Math.Min(OptPos1, Len(box.Text))
        box.Text = box.Text.Insert(OptPos1, token)
        OptPos1 += Len(token)
        combo.SelectedIndex = -1
    End Sub
End Class
End Namespace
