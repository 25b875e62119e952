' Runs a quote test for one item against every configured server and shows each server's parsed
' values in a grid so the user can pick one. The Shown handler starts one BackgroundWorker per
' server with a URL built from the item's identifiers, then polls the shared Result array until no
' entry is still pending or the user aborts. Each finished response goes through Update_item1,
' which reads the quote plus optional volume, open, close, low and high fields using that server's
' search strings. Successful servers become rows in Res, and the chosen row's Id is written to
' ServN when the form closes.
Namespace QC3x
Public Class ServerTest
    ''' <summary>
    ''' Replaced by SetData; if SetData is not called first, the empty dataset gives zero servers,
    ''' so max becomes -1 and both loops in the Shown handler do nothing.
    ''' </summary>
    Dim I_QCDataset As QCDataSet = New QCDataSet()
    Dim Page As Integer
    Dim QCDataset_BindingContext As BindingContext
    ''' <summary>
    ''' Grid source built in the Load handler; one row is added per server whose parse returned
    ''' "ok".
    ''' </summary>
    Public Res As DataTable = New DataTable()
    ''' <summary>
    ''' Must be called before the form is shown, because the Shown handler reads servers and items
    ''' from I_QCDataset.
    ''' </summary>
    Public Sub SetData(ByVal bmb As BindingContext, ByVal data As DataSet, ByVal P As Integer)
        QCDataset_BindingContext = bmb
        I_QCDataset = data
        Page = P
    End Sub
    ''' <summary>
    ''' Set by SimpleButton2; the polling loop checks it after each pass, so it stops waiting
    ''' without cancelling workers already running.
    ''' </summary>
    Public Abort As Boolean
    Private Sub ServerTest_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = q(589)
        SimpleButton1.Text = q(595)
        SimpleButton3.Text = q(596)
        SimpleButton1.Visible = False
        SimpleButton3.Visible = False
        SimpleButton2.Text = q(11)
        Label1.Text = ""
        Label2.Text = ""
        Server.Caption = q(590)
        Kurs.Caption = q(591)
        Status.Caption = q(592)
        Open1.Caption = q(50)
        Close1.Caption = q(51)
        Low.Caption = q(52)
        High.Caption = q(53)
        Volume.Caption = q(49)
        ' Reset so that closing without a selection leaves ServN at 0.
        ServN = 0

        Abort = False
        ' Column names here must match the FieldName values below and the keys used when rows are
        ' built in the Shown handler.
        With Res
            .Columns.Add("Id", System.Type.GetType("System.Int32"))
            .Columns.Add("Server", System.Type.GetType("System.String"))
            .Columns.Add("Kurs", System.Type.GetType("System.Double"))
            .Columns.Add("Open", System.Type.GetType("System.Double"))
            .Columns.Add("High", System.Type.GetType("System.Double"))
            .Columns.Add("Low", System.Type.GetType("System.Double"))
            .Columns.Add("Close", System.Type.GetType("System.Double"))
            .Columns.Add("Volume", System.Type.GetType("System.Int64"))
            .Columns.Add("Status", System.Type.GetType("System.String"))
        End With
        GridControl1.DataSource = Res
        Id.FieldName = "Id"
        Server.FieldName = "Server"
        Kurs.FieldName = "Kurs"
        Open1.FieldName = "Open"
        High.FieldName = "High"
        Low.FieldName = "Low"
        Close1.FieldName = "Close"
        Volume.FieldName = "Volume"
        Status.FieldName = "Status"
        ' Id stays in the data but is hidden; the selection handlers still read it from the
        ' focused row.
        Id.Visible = False
        Application.DoEvents()
        Subs.ResultClick()
    End Sub
    Private Sub ServerTest_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim i As Integer
        Dim max As Integer
        Dim ServerID As Long
        Dim url As String
        Dim Server As QCDataSet.ServersRow
        Dim Item As QCDataSet.ItemsRow
        Dim Status As String
        Dim StrText As String = ""
        Dim Quote1 As Double
        Dim OpenQuote1 As Double
        Dim CloseQuote1 As Double
        Dim HighQuote1 As Double
        Dim LowQuote1 As Double
        Dim VolumeQuote1 As Long
        Label1.Text = q(593)
        ' Any runtime error skips to the next statement, so a failed lookup or download step
        ' leaves earlier values in place instead of stopping the test.
        On Error Resume Next
        ' Progress runs 0..max, and PerformStep is called once per server as its result is
        ' handled.
        max = I_QCDataset.Servers.Count - 1
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Properties.Maximum = max
        ProgressBarControl1.Properties.Minimum = 0

        Dim startIdx As Integer = -1
        ' Result row i belongs to server i; column 0 holds the raw response or a marker ("QC" =
        ' pending, "Done" = handled), column 1 holds status text.
        ReDim Result(max + 1, 2)
        ReDim BGW(max + 1)

        Item = I_QCDataset.Items.FindByID(Index)
        Me.Text = q(589) & " (" & Item.Item & ")"

        For i = 0 To max
            startIdx = startIdx + 1
            Result(startIdx, 0) = "QC"
            Result(startIdx, 1) = ""
            ' startIdx always equals i, so server position, Result row and worker slot stay
            ' aligned.
            Server = I_QCDataset.Servers.FindByServerID(I_QCDataset.Servers(startIdx).ServerID)
            Log(Server.Name)
            Label2.Text = "Server: " & I_QCDataset.Servers(startIdx).Name
            url = Trim(Server.URL)
            ' A server without a URL gets an empty response and a q(158) status at once, so the
            ' polling loop handles it without a worker.
            If url = "" Then
                Result(startIdx, 0) = ""
                Result(startIdx, 1) = q(158)
            Else 'web address available
                'replace &WKN etc
                url = Replace(url, "[&wkn]", Trim(Item.WKN))
                url = Replace(url, "[&isin]", Trim(Item.ISIN))
                url = Replace(url, "[&ticker]", Trim(Item.TICKER))

                ' Each worker gets the URL and its own index through DLparams, so its completion
                ' can be stored in the matching Result row.
                BGW(startIdx) = New System.ComponentModel.BackgroundWorker
                AddHandler BGW(startIdx).DoWork, AddressOf Start.BGW_DoWork
                AddHandler BGW(startIdx).RunWorkerCompleted, AddressOf Start.BGW_Completed
                Dim arg As DLparams = New DLparams(url, startIdx)
                BGW(startIdx).RunWorkerAsync(arg)
            End If
        Next

' Polling pass: repeated through GoTo until no row still reads "QC" or Abort is set.
Calc:
        Dim flag As Boolean
        flag = True
        ' DoEvents keeps the form responsive during polling and lets the abort button's click be
        ' handled.
        For i = 0 To max
            Application.DoEvents()
            ServerID = 0
            Status = ""
            Server = I_QCDataset.Servers.FindByServerID(I_QCDataset.Servers(i).ServerID)
            ServerID = Server.ServerID
            ' Any row still pending clears flag, which forces another pass.
            If Result(i, 0) = "QC" Then
                flag = False
            Else
                ' Rows already marked "Done" are skipped, so each server is processed and counted
                ' once.
                If Result(i, 0) <> "Done" Then
                    ProgressBarControl1.PerformStep()
                    ProgressBarControl1.Update()
                    Application.DoEvents()
                    ' Empty status means a response arrived. A non-empty status is an earlier
                    ' error; q(326) is kept unchanged and any other is prefixed with q(162).
                    If Result(i, 1) = "" Then
                        ' A response beginning with "N/A" is reported as q(191) without parsing.
                        If Mid(Result(i, 0), 1, 3) = "N/A" Then
                            Result(i, 1) = q(191)
                        Else
                            StrText = Result(i, 0)
                            If Server.conv Then
                                HtmlConvert(StrText)
                            End If
                            Status = Update_item1(I_QCDataset.Servers(i).ServerID, StrText, Item, Quote1, OpenQuote1, HighQuote1, LowQuote1, CloseQuote1, VolumeQuote1)
                            Result(i, 1) = Status
                        End If
                    ElseIf Result(i, 1) = q(326) Then

                    Else
                        Result(i, 1) = q(162) + ":  " + Result(i, 1)
                    End If

                    Result(i, 0) = "Done"
                    ' Status was reset at the start of the iteration, so only a response parsed in
                    ' this pass with result "ok" adds a grid row.
                    If Status = "ok" Then
                        Dim newRow As DataRow = Res.NewRow()
                        newRow("Id") = Server.ServerID
                        newRow("Server") = Server.Name
                        newRow("Kurs") = Quote1
                        ' Update_item1 sets a negative sentinel for fields it did not read, so
                        ' these checks leave such columns as DBNull.
                        If OpenQuote1 >= 0 Then
                            newRow("Open") = OpenQuote1
                        End If
                        If HighQuote1 >= 0 Then
                            newRow("High") = HighQuote1
                        End If
                        If LowQuote1 >= 0 Then
                            newRow("Low") = LowQuote1
                        End If
                        If CloseQuote1 >= 0 Then
                            newRow("Close") = CloseQuote1
                        End If
                        If VolumeQuote1 >= 0 Then
                            newRow("Volume") = VolumeQuote1
                        End If
                        newRow("Status") = Status
                        Res.Rows.Add(newRow)
                    End If
                    Log(Server.Name & ": " & Quote1 & " (" & Status & ")")
                End If
            End If
        Next
        Application.DoEvents()
        ' Leaves the loop when every row is handled or the user aborted.
        If flag = False And Abort = False Then
            GoTo Calc
        End If

        If Abort = True Then Label1.Text = q(11) : Label2.Text = ""
        If Abort = False Then Label1.Text = q(594)
        Label2.Text = ""
        SimpleButton1.Visible = True
        SimpleButton3.Visible = True
        ' Sorts results by the Kurs column in ascending order so quotes from different servers can
        ' be compared.
        GridView1.Columns.ColumnByName("Kurs").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        GridView1.BestFitColumns()
    End Sub
    ''' <summary>
    ''' Parses one server's response in this order: quote (required), then volume, open, close, low
    ''' and high. Each optional field is skipped when its String1 is empty, and the first failed
    ''' parse stops the rest and returns an error text instead of "ok".
    ''' </summary>
    Private Function Update_item1(ByVal ServerID As Long, ByVal strText As String, ByRef ItemsRow As QCDataSet.ItemsRow, ByRef Quote1 As Double, ByRef O1 As Double, ByRef H1 As Double, ByRef L1 As Double, ByRef C1 As Double, ByRef V1 As Long) As String
        Dim ret As String
        Dim String1 As String
        Dim String2 As String
        Dim String3 As String
        Dim String4 As String
        Dim Thou As String
        Dim Decim As String
        Dim WKN As String
        Dim ISIN As String
        Dim TICKER As String
        Dim num As Integer
        Dim html As Integer
        Dim ServerRow As QCDataSet.ServersRow = I_QCDataset.Servers.FindByServerID(ServerID)
        Dim startPos As Long
        Dim length As Long
        Dim message As String
        On Error Resume Next
        ret = "ok"
        'リクエスト データに対する応答をデコードし、取得文字列を切出す
        '商品-------------
        WKN = ItemsRow.WKN
        ISIN = ItemsRow.ISIN
        TICKER = ItemsRow.TICKER
        '1000位区切り文字と小数点文字置換-------------------
        Thou = ServerRow.Thousand
        ' Thousands separators are removed before the decimal character becomes "."; with Thou "."
        ' and Decim ",", "1.234,56" becomes "1234,56" and then "1234.56". In the reverse order the
        ' new decimal point would be removed too.
        strText = Replace(strText, Thou, "")
        Decim = ServerRow._Decimal
        strText = Replace(strText, Decim, ".")
        '文字列検索-------------
        String1 = ServerRow.String1
        String2 = ServerRow.String2
        String3 = ServerRow.String3
        String4 = ServerRow.String4
        html = ServerRow.Html
        num = ServerRow.Number
        message = ""
        ' Parse gives a 1-based start and length for the value; on failure the message from it is
        ' added to the returned error.
        If Start.Parse(strText, String1, String2, String3, String4, html, num, message, startPos, length, WKN, ISIN, TICKER, Thou, Decim) = False Then
            ret = q(163) & " (" & q(38) & "): " & message
            GoTo end_
        End If
        ' Val reads the leading number of the cut substring, so "1234.56 EUR" gives 1234.56.
        Quote1 = Val(Mid(strText, startPos, length))


        '出来高--------------------------
        V1 = -432014052
        String1 = ServerRow.Vol_String1
        If String1 = "" Then GoTo next0
        String2 = ServerRow.Vol_String2
        String3 = ServerRow.Vol_String3
        String4 = ServerRow.Vol_String4
        html = ServerRow.Vol_Html
        num = ServerRow.Vol_Number
        message = ""
        If Start.Parse(strText, String1, String2, String3, String4, html, num, message, startPos, length, WKN, ISIN, TICKER, Thou, Decim) = False Then
            ' A volume of "N/A" at the reported position is not an error; volume keeps its
            ' sentinel and parsing continues with open.
            If Mid(strText, startPos, 3) = "N/A" Then GoTo next0
            ret = q(163) & " (" & q(49) & "): " & message
            GoTo end_
        End If
        V1 = Val(Mid(strText, startPos, length))

next0:
        '始値--------------------------
        O1 = -432014052
        String1 = ServerRow.Open_String1
        If String1 = "" Then GoTo next1
        String2 = ServerRow.Open_String2
        String3 = ServerRow.Open_String3
        String4 = ServerRow.Open_String4
        html = ServerRow.Open_Html
        num = ServerRow.Open_Number
        message = ""
        If Start.Parse(strText, String1, String2, String3, String4, html, num, message, startPos, length, WKN, ISIN, TICKER, Thou, Decim) = False Then
            ret = q(163) & " (" & q(50) & "): " & message
            GoTo end_
        End If
        O1 = Val(Mid(strText, startPos, length))

next1:
        '終値--------------------------
        C1 = -432014052
        String1 = ServerRow.Close_String1
        If String1 = "" Then GoTo next2
        String1 = ServerRow.Close_String1
        String2 = ServerRow.Close_String2
        String3 = ServerRow.Close_String3
        String4 = ServerRow.Close_String4
        html = ServerRow.Close_Html
        num = ServerRow.Close_Number
        message = ""
        If Start.Parse(strText, String1, String2, String3, String4, html, num, message, startPos, length, WKN, ISIN, TICKER, Thou, Decim) = False Then
            ret = q(163) & " (" & q(51) & "): " & message
            GoTo end_
        End If
        C1 = Val(Mid(strText, startPos, length))

next2:
        '安値--------------------
        L1 = -432014052
        String1 = ServerRow.Low_String1
        If String1 = "" Then GoTo next3
        String1 = ServerRow.Low_String1
        String2 = ServerRow.Low_String2
        String3 = ServerRow.Low_String3
        String4 = ServerRow.Low_String4
        html = ServerRow.Low_Html
        num = ServerRow.Low_Number
        message = ""
        If Start.Parse(strText, String1, String2, String3, String4, html, num, message, startPos, length, WKN, ISIN, TICKER, Thou, Decim) = False Then
            ret = q(163) & " (" & q(52) & "): " & message
            GoTo end_
        End If
        L1 = Val(Mid(strText, startPos, length))

next3:
        '高値--------------------
        H1 = -432014052
        String1 = ServerRow.High_String1
        If String1 = "" Then GoTo end_
        String1 = ServerRow.High_String1
        String2 = ServerRow.High_String2
        String3 = ServerRow.High_String3
        String4 = ServerRow.High_String4
        html = ServerRow.High_Html
        num = ServerRow.High_Number
        message = ""
        If Start.Parse(strText, String1, String2, String3, String4, html, num, message, startPos, length, WKN, ISIN, TICKER, Thou, Decim) = False Then
            ret = q(163) & " (" & q(53) & "): " & message
            GoTo end_
        End If
        H1 = Val(Mid(strText, startPos, length))
end_:
        Return ret
    End Function
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Abort = True
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim selectedId As Integer
        ' The Id display text of the focused row becomes ServN; with no focused row or unparsable
        ' text ServN stays 0.
        If Integer.TryParse(GridView1.GetFocusedRowCellDisplayText("Id"), selectedId) Then ServN = selectedId
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        Dim selectedId As Integer
        If Integer.TryParse(GridView1.GetFocusedRowCellDisplayText("Id"), selectedId) Then ServN = selectedId
        Me.Close()
    End Sub
End Class
End Namespace
