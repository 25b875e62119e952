' Offers a language choice read from the first line of file_Lng, where the entries are separated
' by "#" and trimmed. On close, the selected index is stored in askforLanguage.
Namespace QC3x
Public Class Language
    Private Sub Language_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        askforLanguage = ComboBoxEdit1.SelectedIndex
    End Sub

    Private Sub Language_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim U As String
        ' U holds the free file number that is returned by FreeFile.
        U = FreeFile()
        FileOpen(U, file_Lng, OpenMode.Input)
        Dim aline As String
        aline = LineInput(U)
        Dim sl() As String
        sl = Split(aline, "#")
        Dim ub As Integer
        ub = UBound(sl)
        Dim p As Integer
        With ComboBoxEdit1.Properties
            For p = 0 To ub
                .Items.Add(Trim(sl(p)))
            Next
            ' Index 1 is preselected. Under On Error Resume Next, a read or selection error is
            ' passed over.
            ComboBoxEdit1.SelectedIndex = 1
            .TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        End With
        FileClose(U)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Close()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
    End Sub

End Class
End Namespace
