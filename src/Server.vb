Namespace QC3x
''' <summary>
''' Edits the quote-server definitions (Servers table) in a grid: all of them when ServerId is
''' -1, else only that one. OK saves, any other way out drops the edits.
''' </summary>
Public Class Server
    Dim I_QCDataset As QCDataSet

    ''' <summary>
    ''' Edits the caller's dataset instead of Start's.
    ''' </summary>
    Public Sub SetData(ByVal bmb As BindingContext, ByVal data As DataSet)
        I_QCDataset = data
    End Sub

    Private Sub Server_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If I_QCDataset Is Nothing Then I_QCDataset = Start.QCDataSet
        Text = q(270)
        SimpleButton1.Text = q(10)
        SimpleButton2.Text = q(11)
        ServersTableAdapter.Connection.ConnectionString = connectionString
        ServersTableAdapter.Fill(I_QCDataset.Servers)
        ServersBindingSource.DataSource = New DataView(I_QCDataset.Servers, IIf(ServerId = -1, "", "ServerID=" & ServerId), "", DataViewRowState.CurrentRows)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        KeyClick()
        Try
            Me.Validate()
            ServersBindingSource.EndEdit()
            LogSQL(ServersTableAdapter.Update(I_QCDataset.Servers), "UpdateServers")
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
        Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Close()
    End Sub

    Private Sub Server_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        I_QCDataset.Servers.RejectChanges()
    End Sub
End Class
End Namespace
