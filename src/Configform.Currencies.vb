' Keeps the currency data behind the configuration form: it reads and writes the base currency row
' (CurID 0), saves edited grid tables through their table adapters, and charts the stored quote
' history of one currency. A download starts in the button handler and goes to
' Download_Update_Currency. That method fills the server URL with the symbol, fetches the text,
' and has Update_Currency parse it into a number. It can invert the number, then stores it with
' Write_Currency and reloads the chart data. Charting sets the query on SqlDataAdapter1 before
' calling Reload_Dataset11, so later reloads reuse that query. Each Update method commits pending
' edits, writes one table and calls Start.Fill_QC only when rows changed.
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.NavButtonsBase
Imports DevExpress.XtraEditors.TextEdit
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Controls
Imports System.Windows
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars.FluentDesignSystem
Imports System.Resources
Imports System.Data.OleDb

Imports DevExpress.XtraCharts
Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Writes the first three characters of TextEdit35 as the code of row CurID 0. If the open or
    ''' the update throws, the exception is logged and iRecords stays 0, so Start.Fill_Tables is
    ''' skipped. Example: "EUR - Euro" stores "EUR".
    ''' </summary>
    Private Sub set_BaseCurrency()
        Dim iRecords As Integer

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)
        Try
            cn.Open()
            cmd.CommandText = "UPDATE Currencies SET Currency=@Currency WHERE CurID=0"
            ' Mid with start 1 and length 3 returns at most three characters; a shorter text is
            ' stored whole.
            cmd.Parameters.AddWithValue("@Currency", Mid(TextEdit35.Text, 1, 3))
            iRecords = cmd.ExecuteNonQuery()
        Catch ex As Exception
            Subs.LogExc(ex)
        Finally
            cn.Close()
        End Try
        ' A missing CurID 0 row makes the UPDATE affect zero rows, so the tables are not reloaded.
        If iRecords > 0 Then
            Start.Fill_Tables()
        End If

    End Sub


    ''' <summary>
    ''' Returns the code stored in row CurID 0. Any exception, including CStr on a NULL column, is
    ''' logged and the empty string set above is returned.
    ''' </summary>
    Public Function get_BaseCurrency() As String

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)
        Dim value As String = ""
        Try
            cn.Open()
            cmd.CommandText = "SELECT Currency FROM Currencies WHERE CurID=0"
            value = CStr(cmd.ExecuteScalar())
        Catch ex As Exception
            Subs.LogExc(ex)
        Finally
            cn.Close()
        End Try
        Return value
    End Function


    ''' <summary>
    ''' Draws the quote history of one currency into ChartControl1. It reads the newest quote for
    ''' the title and the oldest quote date. The span in days between them sets the axis grid and
    ''' label format. It then points SqlDataAdapter1 at the chosen time window and reloads
    ''' DataSet11, which feeds the series. Ids below 1 return at once, so the base row 0 is never
    ''' charted.
    ''' </summary>
    Private Sub Charting(ByVal curid As Integer)

        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("", cn)
        Dim S1 As New Series
        Dim S2 As New Series
        Dim S3 As New Series
        Dim start_date As Date
        Dim end_date As Date
        ' With 10 set here, the Select below takes the twenty-year window.
        Dim DiagramTime As Integer = 10


        If curid < 1 Then Exit Sub
        ' Each case counts back from Now by its interval. Case 0 takes a stored range from Config,
        ' and case 1 starts at midnight today and ends at the current time.
        Select Case DiagramTime
            Case 0
                start_date = Config.Chart_Start
                end_date = Config.Chart_End
            Case 1 'heute
                start_date = Now.Date
                end_date = Now
            Case 2 'letzte 7 Tage
                start_date = DateAdd(DateInterval.Day, -7, Now)
                end_date = Now
            Case 3 'letzter Monat
                start_date = DateAdd(DateInterval.Month, -1, Now)
                end_date = Now
            Case 4 'letztes Quartal
                start_date = DateAdd(DateInterval.Month, -3, Now)
                end_date = Now
            Case 5 'halbes Jahr
                start_date = DateAdd(DateInterval.Month, -6, Now)
                end_date = Now
            Case 6 'letztes Jahr
                start_date = DateAdd(DateInterval.Year, -1, Now)
                end_date = Now
            Case 7 'letze 3 Jahre
                start_date = DateAdd(DateInterval.Year, -3, Now)
                end_date = Now
            Case 8 'letztze 5 Jahre
                start_date = DateAdd(DateInterval.Year, -5, Now)
                end_date = Now
            Case 9 'letztze 10 Jahre
                start_date = DateAdd(DateInterval.Year, -10, Now)
                end_date = Now
            Case 10 'letze 20 Jahre
                start_date = DateAdd(DateInterval.Year, -20, Now)
                end_date = Now
            Case Else
                start_date = DateAdd(DateInterval.Year, -20, Now)
                end_date = Now
        End Select
        ' Axis defaults; the span checks further down overwrite GridAlignment, MinorCount and
        ' TextPattern.
        Dim d As XYDiagram = ChartControl1.Diagram
        d.AxisX.DateTimeScaleOptions.MeasureUnit = DateTimeMeasureUnit.Minute
        d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Year
        d.AxisX.MinorCount = 1
        'Format datetime axis' labels
        d.AxisX.Label.TextPattern = "{A:MMM yy}"

        Try
            ' Returns the row or rows at this currency's latest QuoteDate; only the first row is
            ' read, for the title.
            cmd.CommandText = "SELECT Quote, QuoteDate FROM CurHist WHERE (CurID =" + CStr(curid) + " ) AND QuoteDate=(Select Max(QuoteDate) FROM CurHist WHERE (CurID = " + CStr(curid) + " )) Order by QuoteDate Desc"
            Dim myReader As SqlDataReader = Nothing
            Dim quote As Double
            Dim quotedate As Date
            Dim firstdate As Date
            Dim diffdays As Integer

            Try
                cn.Open()
                myReader = cmd.ExecuteReader()
                ' With no rows, Read returns False and Item throws. The bare Exception catch
                ' swallows it, so quote stays 0 and quotedate keeps the default Date value.
                myReader.Read()
                quote = myReader.Item(0)
                quotedate = myReader.Item(1)
            Catch ex As SqlException
                Subs.LogExc(ex)
            Catch ex As Exception
            Finally
                If myReader IsNot Nothing Then myReader.Close()
                cn.Close()
            End Try
            ' Same query at the earliest QuoteDate; only its date is kept, as firstdate, which
            ' defaults the same way on failure.
            cmd.CommandText = "SELECT Quote, QuoteDate FROM CurHist WHERE (CurID =" + CStr(curid) + " ) AND QuoteDate=(Select Min(QuoteDate) FROM CurHist WHERE (CurID = " + CStr(curid) + " )) Order by QuoteDate Desc"

            Try
                cn.Open()
                myReader = cmd.ExecuteReader()
                myReader.Read()
                firstdate = myReader.Item(1)
            Catch ex As Exception
            Finally
                If myReader IsNot Nothing Then myReader.Close()
                cn.Close()
            End Try

            ChartControl1.Titles.Clear()
            Dim Title As New ChartTitle
            ChartControl1.Titles.Add(Title)
            Title.Font = New Font("Tahoma", 7, FontStyle.Regular)
            Title.Alignment = False
            Try
                ' FindByCurID returns Nothing for an unknown id, so .Currency throws and the empty
                ' catch leaves the title without text. On success the text reads "code: quote
                ' (dd.MM.yy)".
                Title.Text = C_QCDataset.Currencies.FindByCurID(curid).Currency + ": " + CStr(quote) + " (" & Format(quotedate, "dd.MM.yy") & ")"
            Catch ex As Exception
            End Try


            ChartControl1.CrosshairEnabled = DefaultBoolean.True
            ChartControl1.CrosshairOptions.ShowArgumentLine = True
            ChartControl1.CrosshairOptions.ShowValueLabels = True
            ChartControl1.CrosshairOptions.ShowValueLine = True
            ChartControl1.CrosshairOptions.ValueLineColor = Color.Gray
            ChartControl1.CrosshairOptions.ArgumentLineColor = Color.Gray
            ChartControl1.CrosshairOptions.CrosshairLabelMode = CrosshairLabelMode.ShowForNearestSeries

            d.AxisX.GridLines.LineStyle.Thickness = 1
            d.AxisX.GridLines.MinorLineStyle.Thickness = 1
            ' The checks below run in rising order, and each one that passes overwrites the
            ' settings before it, so the largest passed threshold wins. Example: 100 days passes
            ' 1, 7, 20 and 90, ending with monthly grid lines, MinorCount 3 and dd.MM.yy labels. A
            ' span of 0 or 1 day keeps the hourly HH:mm labels.
            diffdays = DateDiff(DateInterval.Day, firstdate, quotedate)
            d.AxisY.MinorCount = 3
            d.AxisX.MinorCount = 1
            d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Hour
            d.AxisX.Label.TextPattern = "{A:HH:mm}"
            d.AxisX.MinorCount = 3
            If diffdays > 1 Then
                d.AxisX.MinorCount = 4
                d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Day
                d.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
            End If

            If diffdays > 7 Then
                d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Day
                d.AxisX.MinorCount = 1
                d.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
            End If

            If diffdays > 20 Then
                d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Week
                d.AxisX.MinorCount = 6
                d.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
            End If
            If diffdays > 90 Then
                d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Month
                d.AxisX.MinorCount = 3
                d.AxisX.Label.TextPattern = "{A:dd.MM.yy}"
            End If
            If diffdays > 730 Then
                d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Year
                d.AxisX.MinorCount = 11
                d.AxisX.Label.TextPattern = "{A:yyyy}"
            End If
            If diffdays > 1500 Then
                d.AxisX.DateTimeScaleOptions.GridAlignment = DateTimeGridAlignment.Year
                d.AxisX.MinorCount = 3
                d.AxisX.Label.TextPattern = "{A:yyyy}"
            End If

            ' Takes the chart's first series, which must already exist. Its view becomes a 2-point
            ' line without markers, and the crosshair shows the date and the value to four
            ' decimals.
            Dim myseries As Series = ChartControl1.Series(0)
            Dim view As New LineSeriesView()
            view.MarkerVisibility = DefaultBoolean.False
            view.LineStyle.Thickness = 2
            CType(view.LineMarkerOptions, SimpleMarker).Size = 6
            myseries.View = view
            myseries.CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n4}"


            SqlDataAdapter1.SelectCommand.Connection.ConnectionString = connectionString
            ' Takes quotes strictly after start_date and up to end_date inclusive, with dates
            ' written as yyyyMMdd HH:mm:ss. Ascending order lets the line run left to right.
            SqlDataAdapter1.SelectCommand.CommandText = "SELECT  QuoteDate,Quote FROM CurHist WHERE CurID=" + CStr(curid) + " AND QuoteDate>'" + Format(start_date, "yyyyMMdd HH:mm:ss") + "' AND QuoteDate<='" + Format(end_date, "yyyyMMdd HH:mm:ss") + "' ORDER BY QuoteDate"
            Reload_Dataset11()
            Start.set_chart2_colors(ChartControl1)
            ChartControl1.RefreshData()


        Catch ex As Exception
            Subs.LogExc(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Clears DataSet11.CurHist and refills it with whatever query SqlDataAdapter1 holds at the
    ''' moment. Errors are discarded, so a failed Fill leaves the table empty after the Clear.
    ''' Download_Update_Currency calls this too, reusing the query Charting set last.
    ''' </summary>
    Private Sub Reload_Dataset11()
        Try
            DataSet11.CurHist.Clear()
            SqlDataAdapter1.Fill(DataSet11.CurHist)
            ChartControl1.RefreshData()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Validate and EndEdit push the editor value and the current row into C_QCDataset.Currencies
    ''' before the adapter writes its added, changed and deleted rows. On failure the table is
    ''' refilled from the database, which drops unsaved edits. iResult then stays 0, so Fill_QC is
    ''' skipped.
    ''' </summary>
    Public Sub UpdateCurrencies()
        Dim iResult As Integer
        Try


            Me.Validate()
            Me.CurrenciesBindingSource.EndEdit()
            iResult = Me.CurrenciesTableAdapter.Update(C_QCDataset.Currencies)
        Catch ex As Exception
            Subs.LogExc(ex)
            Me.CurrenciesTableAdapter.Fill(C_QCDataset.Currencies)

        End Try
        If iResult > 0 Then
            Start.Fill_QC()
        End If

    End Sub

    ''' <summary>
    ''' Saves CurHist the same way and logs how many rows were written. A duplicate key error does
    ''' not refill the table, so the rejected rows stay in the dataset.
    ''' </summary>
    Public Sub UpdateCurHist()
        Dim iResult As Integer
        Try


            Me.Validate()
            Me.CurHistBindingSource.EndEdit()
            iResult = Me.CurHistTableAdapter.Update(C_QCDataset.CurHist)
            If iResult > 0 Then
                Subs.Log(iResult.ToString + " " + q(130) + ": " + q(206))
            End If
        Catch ex As SqlClient.SqlException
            ' SQL Server error 2601 is a duplicate key in a unique index, here a second quote for
            ' the same key. Only that number gets a message. Other SQL errors are logged and the
            ' table is reloaded.
            If ex.Number = 2601 Then ' violation of unique constraint
                Subs.LogErr(q(435))
            Else
                Subs.LogExc(ex)
                Me.CurHistTableAdapter.Fill(C_QCDataset.CurHist)
            End If
        Catch ex As Exception
            Subs.LogExc(ex)
            Me.CurHistTableAdapter.Fill(C_QCDataset.CurHist)

        End Try
        If iResult > 0 Then
            Start.Fill_QC()
        End If

    End Sub


    ''' <summary>
    ''' Returns the number of CategoryType rows written, or 0 when the save throws; Start.Fill_QC
    ''' runs only after a change.
    ''' </summary>
    Private Function UpdateCategoryType() As Integer
        Dim iResult As Integer = 0
        Try


            Me.Validate()
            Me.CategoryTypeBindingSource.EndEdit()
            iResult = Me.CategoryTypeTableAdapter.Update(C_QCDataset.CategoryType)
            If iResult > 0 Then
                Subs.Log(iResult.ToString + " " + q(130) + ": " + q(84))
            End If
        Catch ex As Exception
            Subs.LogExc(ex)
        End Try
        If iResult > 0 Then
            Start.Fill_QC()
        End If
        Return iResult
    End Function

    ''' <summary>
    ''' Same steps for CategoryRegion; returns the rows written, 0 on error.
    ''' </summary>
    Private Function UpdateCategoryRegion() As Integer
        Dim iResult As Integer = 0
        Try


            Me.Validate()
            Me.CategoryRegionBindingSource.EndEdit()
            iResult = Me.CategoryRegionTableAdapter.Update(C_QCDataset.CategoryRegion)
            If iResult > 0 Then
                Subs.Log(iResult.ToString + " " + q(130) + ": " + q(85))
            End If
        Catch ex As Exception
            Subs.LogExc(ex)
        End Try
        If iResult > 0 Then
            Start.Fill_QC()
        End If
        Return iResult
    End Function

    ''' <summary>
    ''' Same steps for CategorySector; returns the rows written, 0 on error.
    ''' </summary>
    Private Function UpdateCategorySector() As Integer
        Dim iResult As Integer = 0
        Try


            Me.Validate()
            Me.CategorySectorBindingSource.EndEdit()
            iResult = Me.CategorySectorTableAdapter.Update(C_QCDataset.CategorySector)
            If iResult > 0 Then
                Subs.Log(iResult.ToString + " " + q(130) + ": " + q(86))
            End If
        Catch ex As Exception
            Subs.LogExc(ex)
        End Try
        If iResult > 0 Then
            Start.Fill_QC()
        End If
        Return iResult
    End Function

    ''' <summary>
    ''' Same steps for CategoryCustom; returns the rows written, 0 on error.
    ''' </summary>
    Private Function UpdateCategoryCustom() As Integer
        Dim iResult As Integer = 0
        Try


            Me.Validate()
            Me.CategoryCustomBindingSource.EndEdit()
            iResult = Me.CategoryCustomTableAdapter.Update(C_QCDataset.CategoryCustom)
            If iResult > 0 Then
                Subs.Log(iResult.ToString + " " + q(130) + ": " + q(87))
            End If
        Catch ex As Exception
            Subs.LogExc(ex)
        End Try
        If iResult > 0 Then
            Start.Fill_QC()
        End If
        Return iResult
    End Function

    Private Sub KeyclickCheckEdit_Click(sender As Object, e As EventArgs) Handles KeyclickCheckEdit.Click
        KeyClick()

    End Sub
    Private Sub KeyclickCheckEdit_Validated(sender As Object, e As EventArgs) Handles KeyclickCheckEdit.Validated

    End Sub
    Private Sub ResultclickCheckEdit_Click(sender As Object, e As EventArgs) Handles ResultclickCheckEdit.Click
        KeyClick()

    End Sub
    Private Sub ResultclickCheckEdit_Validated(sender As Object, e As EventArgs) Handles ResultclickCheckEdit.Validated

    End Sub

    Private Sub XtraTabControl1_Click(sender As Object, e As EventArgs) Handles XtraTabControl1.Click
        KeyClick()
    End Sub

    ''' <summary>
    ''' Keeps the four proxy fields enabled exactly while the proxy box is checked.
    ''' </summary>
    Private Sub UseProxyCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles UseProxyCheckEdit.CheckedChanged
        proxy_Access()


    End Sub

    Private Sub UseProxyCheckEdit_Click(sender As Object, e As EventArgs) Handles UseProxyCheckEdit.Click
        KeyClick()


    End Sub

    Private Sub UseProxyCheckEdit_Validated(sender As Object, e As EventArgs) Handles UseProxyCheckEdit.Validated


    End Sub

    Private Sub ProxyNameTextEdit_Validated(sender As Object, e As EventArgs) Handles ProxyNameTextEdit.Validated

    End Sub

    Private Sub ProxyPortTextEdit_InvalidValue(sender As Object, e As DevExpress.XtraEditors.Controls.InvalidValueExceptionEventArgs) Handles ProxyPortTextEdit.InvalidValue
        ' Replaces the editor's default message for a port value it rejects.
        e.ErrorText = q(198)
    End Sub

    Private Sub ProxyPortTextEdit_Validated(sender As Object, e As EventArgs) Handles ProxyPortTextEdit.Validated

    End Sub

    Private Sub ProxyUsernameTextEdit_Validated(sender As Object, e As EventArgs) Handles ProxyUsernameTextEdit.Validated

    End Sub

    Private Sub ProxyPasswordTextEdit_Validated(sender As Object, e As EventArgs) Handles ProxyPasswordTextEdit.Validated

    End Sub
    ''' <summary>
    ''' Sets Enabled on the name, port, user name and password editors from one checkbox.
    ''' </summary>
    Private Sub proxy_Access()
        If UseProxyCheckEdit.Checked = True Then
            ProxyNameTextEdit.Enabled = True
            ProxyPortTextEdit.Enabled = True
            ProxyUsernameTextEdit.Enabled = True
            ProxyPasswordTextEdit.Enabled = True
        Else
            ProxyNameTextEdit.Enabled = False
            ProxyPortTextEdit.Enabled = False
            ProxyUsernameTextEdit.Enabled = False
            ProxyPasswordTextEdit.Enabled = False
        End If
    End Sub

    Private Sub GridView1_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs)

    End Sub

    Private Sub GridView1_InitNewRow(sender As Object, e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)

    End Sub

    ''' <summary>
    ''' Saves Currencies after every row the grid commits, so each edited row is written at once.
    ''' </summary>
    Private Sub GridView1_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs)
        UpdateCurrencies()
    End Sub


    ''' <summary>
    ''' Returns "" on success or the error text, which is also logged at ErrExit. CurQuote is ByRef
    ''' and receives the parsed quote, inverted when Invers is set. All three placeholders,
    ''' [&amp;wkn], [&amp;isin] and [&amp;ticker], take the same trimmed symbol.
    ''' </summary>
    Public Function Download_Update_Currency(ByVal curID As Integer, ByVal ServerID As Long, ByVal Symbol As String, ByRef CurQuote As Double, ByVal Serverrow As QCDataSet.ServersRow, ByVal Invers As Boolean) As String

        Dim myError As String = ""
        Dim strText As String = ""
        Try
            Dim strURL As String = Trim(Serverrow.URL)
            If strURL = "" Then
                myError = q(158)
                GoTo ErrExit
            End If

            strURL = Replace(strURL, "[&wkn]", Trim(Symbol))
            strURL = Replace(strURL, "[&isin]", Trim(Symbol))
            strURL = Replace(strURL, "[&ticker]", Trim(Symbol))

            Dim strError As String = DL2(strURL, strText)

            If (strError <> "") Then
                myError = q(162) + ": " + strError
                GoTo ErrExit
            End If
            ' A response that starts with "N/A" counts as no quote.
            If Mid(strText, 1, 3) = "N/A" Then
                myError = q(191)
                GoTo ErrExit
            End If
            ' Servers flagged conv have their text run through HtmlConvert before parsing.
            If Serverrow.conv Then HtmlConvert(strText)

            ' A null Serverrow throws at Serverrow.URL above; the catch turns that into the
            ' returned error text.
            strError = Update_Currency(ServerID, strText, Symbol, CurQuote, Serverrow)
            If (strError <> "") Then
                myError = q(163) + ": " + strError
                GoTo ErrExit
            End If

        Catch ex As Exception
            myError = ex.Message
            GoTo ErrExit
        End Try

        Dim result As String = ""
        ' Stores the reciprocal rounded to five decimals, so 1.25 becomes 0.8. Update_Currency has
        ' already rejected 0, so the quote is nonzero here.
        If Invers Then
            Try
                CurQuote = Math.Round(1 / CurQuote, 5)
            Catch ex As Exception
                myError = ex.Message
                GoTo ErrExit
            End Try

        End If
        Subs.Log(q(42) + " " + CStr(curID) + ": " + CStr(Now) + " - " + CStr(CurQuote))
        ' The quote is stored with the current time. The reload then reruns the chart query set
        ' last, so a visible chart picks up the new point when the same currency is shown.
        Write_Currency(curID, Now, CurQuote)
        Reload_Dataset11()
        Return result

ErrExit:
        Subs.LogErr(myError)
        result = myError
        Return result
    End Function

    ''' <summary>
    ''' Turns the server text into a number that Val can read. The thousands separator is removed
    ''' before the decimal separator becomes ".". Example: "1.234,56" with Thousand "." and Decimal
    ''' "," becomes "1234,56" and then "1234.56". In the other order the comma would become a dot
    ''' and then be stripped.
    ''' </summary>
    Private Function Update_Currency(ByVal ServerID As Long, ByVal strText As String, ByVal Symbol As String, ByRef Quote As Double, ByVal ServerRow As QCDataSet.ServersRow) As String
        Dim myerror As String = ""
        Dim _1000 As String = ServerRow.Thousand
        strText = Replace(strText, _1000, "")

        Dim _comma As String = ServerRow._Decimal
        strText = Replace(strText, _comma, ".")

        Dim st1 As String = ServerRow.String1
        Dim st2 As String = ServerRow.String2
        Dim st3 As String = ServerRow.String3
        Dim st4 As String = ServerRow.String4
        Dim Html As Integer = ServerRow.Html
        Dim Number As Integer = ServerRow.Number
        Dim parseError As String = ""
        Dim offset As Long
        Dim length As Long

        ' Parse gets the four search strings plus the Html and Number settings. It returns offset
        ' and length through ByRef, and Mid below uses them as a 1-based start and a length.
        If Not Start.Parse(strText, st1, st2, st3, st4, Html, Number, parseError, offset, length, Trim(Symbol), Trim(Symbol), Trim(Symbol), _1000, _comma) Then
            myerror = q(163) + " (" + q(185) + "): " + parseError
            GoTo ErrExit
        End If
        Dim sub_str As String = Mid(strText, offset, length)
        ' Val reads leading numeric characters and stops at the first other one, so "1234.56 EUR"
        ' gives 1234.56. Text starting with a letter gives 0, which is rejected as a parse error,
        ' and so is a real quote of zero.
        Quote = Val(sub_str)
        If Quote = 0 Then
            myerror = q(163) + " (" + q(185) + "): " + sub_str
            GoTo ErrExit
        End If
        myerror = ""

ErrExit:
        Return myerror
    End Function
    ''' <summary>
    ''' Downloads a quote for each grid row with AutoUpdate checked, using that row's server, symbol
    ''' and inverse flag. A failure in one row is logged and the loop goes on. CurHist is then
    ''' refilled from the database so the grid shows the new quotes.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim i As Integer
        Dim serverRow As QCDataSet.ServersRow
        Dim j As Double
        Dim st1 As Long
        For i = 0 To GridView6.DataRowCount - 1
            If GridView6.GetRowCellValue(i, colAutoUpdate1) Then
                Try
                    st1 = GridView6.GetRowCellValue(i, colServerID1)

                    ' FindByServerID returns Nothing for an unknown id; Download_Update_Currency
                    ' then reports the failure through its own catch.
                    serverRow = C_QCDataset.Servers.FindByServerID(st1)
                    Me.Download_Update_Currency(CInt(GridView6.GetRowCellValue(i, colCurID)), st1, CStr(GridView6.GetRowCellValue(i, colSymbol1)), j, serverRow, CBool(GridView6.GetRowCellValue(i, colInverse)))
                Catch ex As Exception
                    Subs.LogExc(ex)
                End Try
            End If
        Next
        Me.CurHistTableAdapter.Fill(C_QCDataset.CurHist)
        ResultClick()
    End Sub
End Class

End Namespace
