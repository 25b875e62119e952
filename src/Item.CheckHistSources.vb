Namespace QC3x
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click
        Subs.KeyClick()
        Try

            'Export to QC_Export.htm in MyDocuments
            Dim ApplicationFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Dim FileLocation As String = ApplicationFolder & "\" & "QC_Export.htm"
            GridView3.ExportToHtml(FileLocation)
            Subs.Log(q(313) & " " & q(316) & " " & FileLocation)

            ' ResultClick is reached only if both the export and the opening succeed. Any failure
            ' goes to LogExc instead.
            Process.Start(FileLocation)
            Subs.ResultClick()

        Catch ex As Exception
            Subs.LogExc(ex)
        End Try
    End Sub

    Private Sub GridView3_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView3.ValidateRow
        ' Runs as a row is saved, so the share sign matches the transaction type before the row is
        ' stored. Types not listed pass through unchanged.
        Select Case GridView3.GetRowCellValue(e.RowHandle, colType)
            Case enumTrans.Sell
                ' A sale entered as 10 shares is stored as -10. Values already negative or zero
                ' are kept as entered.
                If GridView3.GetRowCellValue(e.RowHandle, colShares) > 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colShares, -GridView3.GetRowCellValue(e.RowHandle, colShares))
                End If
            Case enumTrans.Buy
                If GridView3.GetRowCellValue(e.RowHandle, colShares) < 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colShares, -GridView3.GetRowCellValue(e.RowHandle, colShares))
                End If
            ' Dividends carry no shares and no fee, so both are forced to zero.
            Case enumTrans.Div
                If GridView3.GetRowCellValue(e.RowHandle, colShares) <> 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colShares, 0)
                End If
                If GridView3.GetRowCellValue(e.RowHandle, colFee) <> 0 Then
                    GridView3.SetRowCellValue(e.RowHandle, colFee, 0)
                End If
            ' Reinvested dividends keep their shares and fee as entered.
            Case enumTrans.ReInvDiv
        End Select
    End Sub


    Private Sub XtraTabControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles XtraTabControl1.Click

    End Sub


    ' Tries each history source of Hist_Quotes (1 Yahoo, 2 Ariva, 3 stock-world) for the last week,
    ' with the symbol and URL Hist_Quotes builds, and logs for each whether quotes came back.
    ' Nothing is stored.
    Private Sub Check_Hist_Sources(ByVal rowi As QCDataSet.QCviewRow)
        Dim S3 As String = "", Symb As String, ok As Boolean, R1 As Integer
        Dim Dat1 As Date = Today.AddDays(-7)
        Dim UnixZero As New Date(1970, 1, 1)
        Dim Report = Sub(n As Integer, name As String, good As Boolean)
                         If good Then Log(q(490) & " " & n & " " & name & ": ok") Else LogErr(q(490) & " " & n & " " & name & ": " & q(340))
                     End Sub
        Log(q(492) & " " & rowi.Item)
        ' Yahoo: the ticker, else the ISIN; quotes are CSV rows that start with a date.
        Symb = rowi.TICKER
        If Symb = "" Then Symb = rowi.ISIN
        DL2("https://query1.finance.yahoo.com/v7/finance/download/" & Symb & "?period1=" & CLng(Dat1.Subtract(UnixZero).TotalSeconds) & "&period2=" & CLng(Today.Subtract(UnixZero).TotalSeconds) & "&interval=1d&events=history", S3)
        Report(1, "Yahoo", S3 Like "*####-##-##,*")
        ' Ariva and stock-world: the WKN, else the ISIN, else the ticker.
        Symb = rowi.WKN
        If Symb = "" Then Symb = rowi.ISIN
        If Symb = "" Then Symb = rowi.TICKER
        ' Ariva: this month's page at the item's exchange (its boerse_id as Hist_Quotes picks it).
        Dim Exch = Split("6,1,5,4,0,17,85,58,170,130,39,12,34,48,131,207,162,16,21,41,83,83", ",")
        DL2("https://www.ariva.de/quote/historic.m?a=" & Symb & "&go=1&boerse_id=" & If(rowi.StockExchange >= 0 And rowi.StockExchange <= UBound(Exch), Exch(rowi.StockExchange), "6") & "&month=" & Format(DateSerial(Year(Today), Month(Today) + 1, 0), "yyyy-MM-dd") & "&currency=" & Start.QCDataSet.Currencies.FindByCurID(rowi.CurID).Currency & "&clean_split=1&clean_bezug=1", S3)
        Report(2, "Ariva", InStr(S3, "Historische Kurse (") > 1 And InStr(S3, "arrow0") > 1)
        ' stock-world: the profile page names the id of the history pages.
        DL2("http://www.stock-world.de/detail/profile.m?a=" & Symb, S3)
        R1 = InStr(S3, "secu=")
        ok = False
        If InStr(S3, "Profil anzeigen") > 1 And R1 > 1 Then
            DL2("http://www.stock-world.de/detail/" & Mid(S3, R1 + 5, InStr(R1 + 5, S3, """") - R1 - 5) & "-Historisch.html?page=0", S3)
            ok = InStr(S3, ">Schluss<") > 1
        End If
        Report(3, "stock-world", ok)
    End Sub

End Class
End Namespace
