Namespace QC3x
''' <summary>
''' Start-up and language-switch progress window. The callers show it, move Prog and set Status
''' and Version, then close or dispose it.
''' </summary>
Public Class SplashScreen1
    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Version.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString
    End Sub
End Class
End Namespace
