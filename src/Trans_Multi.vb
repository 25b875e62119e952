Namespace QC3x
''' <summary>
''' Asks whether a transaction already stored should be imported again. Multiimport tells the
''' caller to insert it; unchecking the box sets Multiask False, so the answer holds for the rest
''' of the import.
''' </summary>
Public Class Trans_Multi
    Private Sub Trans_Multi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SimpleButton1.Text = q(616)
        Label1.Text = MultiText
        CheckEdit1.Checked = Multiask
        Multiimport = False
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click, SimpleButton2.Click
        Multiimport = sender Is SimpleButton1
        Multiask = CheckEdit1.Checked
        Close()
    End Sub
End Class
End Namespace
