Imports System.Data.SqlClient

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The data folder defaults to LocalApplicationData. file_instance holds the folder in use, so
    ''' a folder written there (an existing one) is used instead.
    ''' </summary>
    Sub Get_FilePath()
        QCpath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\"
        Try
            If IO.File.Exists(file_instance) Then
                Dim p As String = Trim(IO.File.ReadAllLines(file_instance)(0))
                If p <> "" AndAlso IO.Directory.Exists(p) Then QCpath = p
            End If
            If Not QCpath.EndsWith("\") And Not QCpath.EndsWith("/") Then QCpath &= "\"
            IO.File.WriteAllText(file_instance, QCpath)
        Catch ex As Exception
            LogExc(ex)
        End Try
        Set_Path()
    End Sub

    Sub MeText()
        Text = Application.ProductName & " " & Application.ProductVersion & " - " & QCpath
    End Sub

    ''' <summary>
    ''' Downloads the quotes of every visible data row except those marked Skip. The second button
    ''' of the status-bar editor stops the run.
    ''' </summary>
    Sub Update_View()
        Dim iz, nn As Long
        Dim h As Integer
        WaitOn()
        DownLoading = True
        Stopp = False
        RepositoryItemButtonEdit1.Buttons.Item(1).Enabled = True
        RepositoryItemButtonEdit1.Buttons.Item(1).Visible = True
        For iz = 0 To GridView1.RowCount - 1
            If Not GridView1.IsGroupRow(GridView1.GetVisibleRowHandle(iz)) Then nn += 1
        Next
        Prog.Minimum = 0
        Prog.Maximum = nn
        BarEditItem1.EditValue = 0
        For iz = 0 To GridView1.RowCount - 1
            If Stopp Then Log(q(11)) : Exit For
            h = GridView1.GetVisibleRowHandle(iz)
            If Not GridView1.IsGroupRow(h) Then
                If Not CBool(GridView1.GetRowCellValue(h, colSkip)) Then Download_Update_Item(h)
                BarEditItem1.EditValue += 1
                My.Application.DoEvents()
            End If
        Next iz
        Log(q(157) & " " & q(348) & " (" & nn & ")")
        RepositoryItemButtonEdit1.Buttons.Item(1).Enabled = False
        RepositoryItemButtonEdit1.Buttons.Item(1).Visible = False
        Stopp = False
        DownLoading = False
        BarEditItem1.EditValue = 0
        WaitOff()
        If Config.exportafterupdate Then ExportQuotePortfolio()
    End Sub

    ''' <summary>
    ''' Parses a downloaded page with the server's definitions and writes the quote to Hist.
    ''' Prices are read from the text with the thousands separator removed and the decimal mark
    ''' turned into "."; date and time parts from the page as it came, as plain digit runs. A part
    ''' without a definition is left unset (prices) or taken from now (date and time).
    ''' </summary>
    Function Update_item(ServerID As Long, strText As String, rowi As QCDataSet.QCviewRow) As String
        Dim S As QCDataSet.ServersRow = QCDataSet.Servers.FindByServerID(ServerID)
        Dim pre() As String = {"", "Vol_", "Open_", "Close_", "Low_", "High_", "dd_", "dm_", "dy_", "th_", "tm_"}
        Dim cap() As Integer = {38, 49, 50, 51, 52, 53, 39, 39, 39, 39, 39}
        Dim v(10) As Double
        Dim t, message As String
        Dim startPos, length As Long
        Dim raw As String = strText
        strText = Replace(Replace(strText, S.Thousand, ""), S._Decimal, ".")
        For i As Integer = 0 To 10
            v(i) = MarkerNotDefined
            If i > 0 AndAlso S(pre(i) & "String1") = "" Then Continue For
            t = If(i < 6, strText, raw)
            message = ""
            startPos = 1
            If Not Parse(t, S(pre(i) & "String1"), S(pre(i) & "String2"), S(pre(i) & "String3"), S(pre(i) & "String4"), S(pre(i) & "Html"), S(pre(i) & "Number"),
                         message, startPos, length, rowi.WKN, rowi.ISIN, rowi.TICKER, If(i < 6, S.Thousand, ""), If(i < 6, S._Decimal, "")) Then
                If i > 0 AndAlso Mid(t, startPos, 3) = "N/A" Then Continue For
                Return q(163) & " (" & q(cap(i)) & "): " & message
            End If
            v(i) = Val(Mid(t, startPos, length))
        Next
        If v(0) <= 0 And Not Config.allow_negative_quotes Then Return q(163) & " (" & q(38) & "): " & v(0)
        Dim d As Date = Now
        Dim P = Function(x As Double, n As Integer) As Integer
                    Return If(x = MarkerNotDefined, n, CInt(Math.Abs(x)))
                End Function
        Try
            Dim y As Integer = P(v(8), d.Year)
            If y < 100 Then y += 2000
            If v(9) <> MarkerNotDefined Or v(10) <> MarkerNotDefined Then d = d.Date
            d = New Date(y, P(v(7), d.Month), P(v(6), d.Day), P(v(9), d.Hour), P(v(10), d.Minute), d.Second)
        Catch ex As Exception
            Return q(163) & " (" & q(39) & "): " & ex.Message
        End Try
        t = Write_Hist(rowi, v(0), d, v(1), v(2), v(3), v(4), v(5))
        If t = q(380) Then Return "ok"
        If t <> "ok" Then LogErr(rowi.Item & ": " & t)
        Return t
    End Function

    ''' <summary>
    ''' Finds S1 to S4 in turn (empty ones are skipped; [&amp;wkn], [&amp;isin] and [&amp;ticker]
    ''' stand for the item's codes), then passes html closing "&gt;" and number numbers, and returns
    ''' the next number: startPos (1-based, for Mid) and length. On failure startPos is where the
    ''' search stopped and message names what was not found.
    ''' </summary>
    Public Function Parse(text As String, S1 As String, S2 As String, S3 As String, S4 As String, html As Integer, number As Integer, ByRef message As String, ByRef startPos As Long, ByRef length As Long, WKN As String, ISIN As String, TICKER As String, thousand As String, [decimal] As String) As Boolean
        Dim p As Long = 1, n As Long, fail As Boolean, s As String
        For Each s0 As String In {S1, S2, S3, S4}
            If s0 <> "" Then
                s = Replace(Replace(Replace(s0, "[&wkn]", Trim(WKN)), "[&isin]", Trim(ISIN)), "[&ticker]", Trim(TICKER))
                n = InStr(CInt(p), text, s)
                If n = 0 Then startPos = p : message = "'" & s & "'" : Return False
                p = n + Len(s)
            End If
        Next
        For i As Integer = 1 To html
            n = InStr(CInt(p), text, ">")
            If n = 0 Then startPos = p : message = "'>' " & i : Return False
            p = n + 1
        Next
        startPos = p
        For i As Integer = 0 To Math.Max(number, 0)
            n = p
            ' nextnumber reads one character past npos, so it needs at least two characters left.
            If n < Len(text) Then nextnumber(text, n, length, fail, thousand, [decimal]) Else fail = True
            If fail Then message = "# " & i + 1 : Return False
            p = n + length
        Next
        startPos = n
        Return True
    End Function

    ''' <summary>
    ''' Stores one quote of rowi, prices times the item's QuoteFactor. The four prices come in the
    ''' Hist column order open, close, low, high; MarkerNotDefined stores NULL. An existing quote at
    ''' the same time (unique index, error 2601) is updated and q(380) returned; otherwise "ok" or
    ''' the error text.
    ''' </summary>
    Public Function Write_Hist(rowi As QCDataSet.QCviewRow, Quote As Double, QuoteDate As Date, Volume As Long, Open1 As Double, Close1 As Double, Low As Double, High As Double) As String
        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("INSERT Hist (ID,QuoteDate,Quote,Volume,Open1,Close1,Low,High) VALUES (@ID,@QuoteDate,@Quote,@Volume,@Open1,@Close1,@Low,@High)", cn)
        Dim f As Double = rowi.QuoteFactor
        Dim V = Function(x As Double) As Object
                    Return If(x = MarkerNotDefined, DBNull.Value, CObj(x * f))
                End Function
        cmd.Parameters.AddWithValue("@ID", rowi.Id)
        cmd.Parameters.AddWithValue("@QuoteDate", QuoteDate)
        cmd.Parameters.AddWithValue("@Quote", Quote * f)
        cmd.Parameters.Add("@Volume", SqlDbType.BigInt).Value = If(Volume = MarkerNotDefined, DBNull.Value, CObj(Volume))
        cmd.Parameters.Add("@Open1", SqlDbType.Float).Value = V(Open1)
        cmd.Parameters.Add("@Close1", SqlDbType.Float).Value = V(Close1)
        cmd.Parameters.Add("@Low", SqlDbType.Float).Value = V(Low)
        cmd.Parameters.Add("@High", SqlDbType.Float).Value = V(High)
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            Write_Hist = "ok"
        Catch ex As SqlException When ex.Number = 2601
            Try
                cmd.CommandText = "UPDATE Hist SET Quote=@Quote,Volume=@Volume,Open1=@Open1,Close1=@Close1,Low=@Low,High=@High WHERE ID=@ID AND QuoteDate=@QuoteDate"
                cmd.ExecuteNonQuery()
                Write_Hist = q(380)
            Catch ex2 As Exception
                Write_Hist = ex2.Message
            End Try
        Catch ex As Exception
            Write_Hist = ex.Message
        Finally
            cn.Close()
        End Try
    End Function

End Class
End Namespace
