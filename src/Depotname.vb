Namespace QC3x
''' <summary>
''' Asks for a portfolio name. Action is "New" or "Change" on entry and holds the entered name
''' after OK, or "" when the dialog is left any other way.
''' </summary>
Public Class Depotname
    Private Sub Depotname_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Action = "Change" Then
            Text = q(5)
            TextEdit1.Text = Start.XtraTabControl1.SelectedTabPage.Text
        Else
            Text = q(4)
            TextEdit1.Text = ""
        End If
        LabelControl1.Text = q(3)
        SimpleButton1.Text = q(10)
        SimpleButton2.Text = q(11)
        Action = ""
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Action = Trim(TextEdit1.Text)
        Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Close()
    End Sub
End Class
End Namespace
