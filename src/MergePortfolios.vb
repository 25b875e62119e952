' Dialog for choosing a second depot to merge with the one on the selected tab of Start. Loading
' reads that tab's Tooltip as the source depot ID into Merge1 and lists every other depot with a
' non-null name as "ID: name". The confirm button parses the chosen ID into Merge2 and closes only
' when it is positive. Cancel sets Merge2 to 0, which means no choice.
Imports System.Data.SqlClient
Namespace QC3x
Public Class MergePortfolios
    Private Sub MergePortfolios_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = q(581)
        SimpleButton1.Text = q(11)
        SimpleButton2.Text = q(582)
        Merge2 = 0
        Merge1 = CInt(Start.XtraTabControl1.SelectedTabPage.Tooltip)
        ComboBoxEdit1.Properties.Items.Clear()
        LabelControl1.Text = q(3) + ": " + Start.XtraTabControl1.SelectedTabPage.Text
        LabelControl2.Text = q(583)
        Dim cn As New SqlClient.SqlConnection(connectionString)
        Dim cm As SqlCommand = New SqlCommand("", cn)
        Try
            cn.Open()
            Try
                cm.CommandText = "SELECT DepotID, DepotName from Depots"
                Dim rd As SqlDataReader = cm.ExecuteReader()
                While rd.Read
                    If Not rd.IsDBNull(1) Then
                        If rd.GetValue(0) <> Merge1 Then
                            ComboBoxEdit1.Properties.Items.Add(rd.GetValue(0) & ": " & rd.GetValue(1))
                        End If
                    End If
                End While
            Catch ex As Exception
                LogExc(ex)
            End Try
            My.Application.DoEvents()
            cn.Close()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Merge2 = 0
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Merge2 = 0
        Try
            Dim Str As String = ComboBoxEdit1.Text
            ' For "12: Growth", InStr gives 3 and Mid keeps "12". With no colon the length becomes
            ' -1, so Mid throws and the Catch logs the error.
            Str = Mid(Str, 1, InStr(Str, ":") - 1)
            Merge2 = CInt(Str)
        Catch ex As Exception
            LogErr(q(584))
        End Try
        If Merge2 > 0 Then Me.Close()
    End Sub

End Class
End Namespace
