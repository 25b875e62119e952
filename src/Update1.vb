Namespace QC3x
''' <summary>
''' Program update dialog: compares the running version with the first line of version.txt on
''' the update servers (the file Get_DLversion fetches) and offers the vendor's page when that
''' version is newer.
''' </summary>
Public Class Update1
    Private Sub Update1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s As String = ""
        Dim v As Version = Nothing
        SimpleButton2.Text = q(595)
        LabelControl1.Text = "Installed version: " & My.Application.Info.Version.ToString
        DL2("https://updates-primary.example/version.txt", s)
        If s = "" Then DL2("https://updates-mirror.example/version.txt", s)
        ' DL2 wraps the page in double quotes.
        s = Trim(Replace(Split(Replace(s, Chr(34), "") & vbLf, vbLf)(0), vbCr, ""))
        LabelControl2.Text = "Available version: " & s
        SimpleButton1.Visible = Version.TryParse(s, v) AndAlso v > My.Application.Info.Version
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Process.Start("https://www.quotes-vendor.example/")
        Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Close()
    End Sub
End Class
End Namespace
