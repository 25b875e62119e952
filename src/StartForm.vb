' Handles chart settings toggled from the main form's menu bar and downloads text over HTTP. Each
' toggle handler writes one chart option into the shared Config object. It then persists the
' option with save_Configfile and redraws through Drawchartnow. DLclass fetches the page at Urli,
' using proxy settings from Config, and reports completion through IsReady.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Globalization.CultureInfo
Imports System.Data.OleDb
Imports System.Management
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Win
Imports DevExpress.Utils
Imports System.Text
Imports System.Data.SqlClient

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BarToggleSwitchItem17_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem17.CheckedChanged
        ' Changes made before Loaded is set are neither saved nor redrawn.
        If Loaded Then
            KeyClick()
            Config.Chart_Normalized = sender.Checked
            save_Configfile()
            Drawchartnow()
        End If

    End Sub

    Private Sub GridView1_ColumnFilterChanged(sender As Object, e As EventArgs) Handles GridView1.ColumnFilterChanged

    End Sub
    Private Sub BarCheckItem14_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem14.CheckedChanged
        ' Only the item becoming checked acts, so unchecking leaves Chart_BenchmarkType alone.
        ' Unlike the normalize toggle, the value is saved even before Loaded; only the redraw
        ' waits.
        If BarCheckItem14.Checked Then


            KeyClick()
            Config.Chart_BenchmarkType = 2
            save_Configfile()
            If Loaded Then
                Drawchartnow()
            End If
            ResultClick()

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as BarCheckItem14, selecting benchmark type 0.
    ''' </summary>
    Private Sub BarCheckItem12_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem12.CheckedChanged
        If BarCheckItem12.Checked Then


            KeyClick()
            Config.Chart_BenchmarkType = 0
            save_Configfile()
            If Loaded Then
                Drawchartnow()
            End If
            ResultClick()

        End If
    End Sub

    ''' <summary>
    ''' Same pattern, selecting benchmark type 1.
    ''' </summary>
    Private Sub BarCheckItem13_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem13.CheckedChanged
        If BarCheckItem13.Checked Then

            KeyClick()
            Config.Chart_BenchmarkType = 1
            save_Configfile()
            If Loaded Then
                Drawchartnow()
            End If
            ResultClick()

        End If
    End Sub



End Class

Public Class DLparams
    Public URL As String
    Public LFD As Long

    Public Sub New(Url As String, Lfd As Long)
        Me.URL = Url
        Me.LFD = Lfd
    End Sub

End Class

''' <summary>
''' Callers set Urli, call DL, then poll IsReady. On success strTexT1 holds the body and TMP1 is
''' empty; on failure TMP1 holds the exception message.
''' </summary>
Public Class DLclass
    Public Urli As String
    Public strTexT1 As String
    Public TMP1 As String
    Public IsReady As Boolean
    Public Sub DL()

        ' IsReady is cleared here and set again in Finally, so it turns True after both success
        ' and failure.
        IsReady = False
        TMP1 = ""
        Try
            Dim Request1 As WebRequest = WebRequest.Create(Urli)
            ' The callback is process-wide and accepts a certificate only when there are no SSL
            ' policy errors. It is cleared once the body has been read.
            ServicePointManager.ServerCertificateValidationCallback = Function(se As Object, cert As X509Certificate, chain As X509Chain, sslerror As SslPolicyErrors) sslerror = SslPolicyErrors.None
            If Config.UseProxy And Trim(Config.ProxyName) <> "" And Config.ProxyPort > 0 Then
                Dim webproxy As New WebProxy(Trim(Config.ProxyName), Config.ProxyPort)
                webproxy.Credentials = New NetworkCredential(Trim(Config.ProxyUsername), Trim(Config.ProxyPassword))
                Request1.Proxy = webproxy
            End If
            Dim Response1 As WebResponse
            Dim Reader As StreamReader
            strTexT1 = ""
            DirectCast(Request1, HttpWebRequest).UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; SV1; .NET CLR 1.1.4322; .NET CLR 2.0.50727)"
            Response1 = Request1.GetResponse()
            Try
                ' ASCII decoding turns each non-ASCII byte into a question mark.
                Reader = New StreamReader(Response1.GetResponseStream, System.Text.Encoding.ASCII)
                ' The body is wrapped in literal quote characters, so a body of abc becomes "abc",
                ' and an empty body becomes two quotes.
                strTexT1 = """" & Reader.ReadToEnd() & """"
            Finally
                If Reader IsNot Nothing Then Reader.Close()
                Response1.Close()
            End Try
            ServicePointManager.ServerCertificateValidationCallback = Nothing
            TMP1 = ""
        Catch ex As Exception
            LogExc(ex)

            TMP1 = ex.Message
        Finally
            IsReady = True
        End Try

    End Sub

End Class


End Namespace
