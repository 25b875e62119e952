Namespace QC3x
''' <summary>
''' Stock split for the item in Index (dialog) or any item (Splitting, used by the QIF import).
''' </summary>
Public Class SplitForm
    Private Sub SplitForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelControl3.Text = q(627)
        SimpleButton1.Text = q(10)
        SimpleButton2.Text = q(11)
        DateEdit1.EditValue = Today
        TextEdit1.Text = "1"
        TextEdit2.Text = "1"
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        KeyClick()
        Try
            Splitting(Index, DateEdit1.EditValue, CDbl(TextEdit2.Text) / CDbl(TextEdit1.Text))
        Catch ex As Exception
            LogExc(ex)
        End Try
        Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Ratio is shares after per share before. Quotes before SplitDate are divided by it; earlier
    ''' transactions get their shares multiplied and prices divided, except dividends (Type 3), which
    ''' carry no shares and hold their amount in Price.
    ''' </summary>
    Public Sub Splitting(ID As Integer, SplitDate As Date, Ratio As Double)
        Dim cn As New SqlClient.SqlConnection(connectionString)
        Dim cmd As New SqlClient.SqlCommand("UPDATE Hist SET Quote=Quote/@Ratio, Open1=Open1/@Ratio, Close1=Close1/@Ratio, Low=Low/@Ratio, High=High/@Ratio WHERE ID=@ID AND QuoteDate<@Date " &
            "UPDATE Trans SET Shares=Shares*@Ratio, Price=Price/@Ratio WHERE ID=@ID AND TransDate<@Date AND Type<>3", cn)
        cmd.Parameters.AddWithValue("@Ratio", Ratio)
        cmd.Parameters.AddWithValue("@ID", ID)
        cmd.Parameters.AddWithValue("@Date", SplitDate)
        Try
            cn.Open()
            LogSQL(cmd.ExecuteNonQuery(), cmd.CommandText)
        Catch ex As Exception
            LogExc(ex)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
End Namespace
