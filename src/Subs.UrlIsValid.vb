' Reports whether a URL answers an HTTP request: any response counts as valid, while any
' exception, including error statuses thrown by GetResponse, gives False.
Imports System.IO
Imports System.Net
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository

Namespace QC3x
Partial Module Subs


    Public Function UrlIsValid(url As String) As Boolean
        If url.ToLower().StartsWith("www.") Then url = "http://" + url

        Dim res As HttpWebResponse = Nothing

        Try

            res = CType(CType(WebRequest.Create(url), HttpWebRequest).GetResponse(), HttpWebResponse)
            Return True
        Catch
            Return False
        Finally
            ' Closing the response frees its connection.
            If res IsNot Nothing Then res.Close()
        End Try
    End Function

End Module
End Namespace
