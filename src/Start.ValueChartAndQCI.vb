Imports System.Data.SqlClient
Imports DevExpress.XtraCharts

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Renumbers Depots.Pos 1..n in the present order and reloads QCDataSet.Depots.
    ''' </summary>
    Sub Reset_DepotPos()
        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("SELECT DepotID FROM Depots ORDER BY Pos, DepotID", cn)
        Dim ids As New List(Of Integer)
        Try
            cn.Open()
            Using rd As SqlDataReader = cmd.ExecuteReader()
                While rd.Read()
                    ids.Add(rd.GetInt32(0))
                End While
            End Using
            cmd.CommandText = "UPDATE Depots SET Pos=@Pos WHERE DepotID=@DepotID"
            For i As Integer = 0 To ids.Count - 1
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Pos", i + 1)
                cmd.Parameters.AddWithValue("@DepotID", ids(i))
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            LogExc(ex)
        Finally
            cn.Close()
        End Try
        DepotsTableAdapter.Fill(QCDataSet.Depots)
    End Sub

    ''' <summary>
    ''' Timer6 is a one-shot of 600 ms whose tick draws the value chart, so several calls in a row
    ''' draw it once.
    ''' </summary>
    Sub DrawValueChart()
        Timer6.Enabled = False
        Timer6.Enabled = True
    End Sub

    ''' <summary>
    ''' Date of the first transaction of portfolio ID (0 = all portfolios); now when there is none.
    ''' </summary>
    Function firstTransaction(ID As Long) As Date
        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("SELECT MIN(TransDate) FROM Trans INNER JOIN Items ON Items.ID = Trans.ID WHERE (@DepotID = 0 OR Items.DepotID = @DepotID)", cn)
        firstTransaction = Now
        cmd.Parameters.AddWithValue("@DepotID", ID)
        Try
            cn.Open()
            Dim o As Object = cmd.ExecuteScalar()
            If o IsNot Nothing AndAlso Not IsDBNull(o) Then firstTransaction = CDate(o)
        Catch ex As Exception
            LogExc(ex)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fills the value chart of portfolio ID (0 = all) for the last Days days with the same
    ''' figures as the grid, at each point in time t: value = sum of the shares held at t (all
    ''' transaction types) x last quote up to t x last rate of the item's currency up to t (1 when
    ''' none); invest = sum of (Shares x Price + Fee + Tax) x CurrencyRate of buys and sells up to t;
    ''' profit = value - invest + dividends (type 3, Price x CurrencyRate) up to t.
    ''' </summary>
    Sub valcalc(Days As Short, ID As Long, s1 As Series, s2 As Series, s3 As Series, value As Boolean, invest As Boolean, profit As Boolean, showHidden As Boolean)
        Dim cn As New SqlConnection(connectionString)
        Dim cmd As New SqlCommand("SELECT Trans.ID, COALESCE(Items.CurID,0), TransDate, Type, COALESCE(Shares,0), COALESCE(Price,0), CurrencyRate, Fee, Tax FROM Trans INNER JOIN Items ON Items.ID = Trans.ID " &
                                  "WHERE (@DepotID = 0 OR Items.DepotID = @DepotID) AND (@Hidden = 1 OR Items.Hide = 0) ORDER BY TransDate", cn)
        Dim tr As New List(Of Object())
        Dim hist As New Dictionary(Of Integer, List(Of KeyValuePair(Of Date, Double)))
        Dim cur As New Dictionary(Of Integer, List(Of KeyValuePair(Of Date, Double)))
        Dim LoadList = Sub(sql As String, key As Integer, dict As Dictionary(Of Integer, List(Of KeyValuePair(Of Date, Double))))
                       If dict.ContainsKey(key) Then Return
                       dict(key) = New List(Of KeyValuePair(Of Date, Double))
                       Dim c As New SqlCommand(sql, cn)
                       c.Parameters.AddWithValue("@ID", key)
                       Using rd As SqlDataReader = c.ExecuteReader()
                           While rd.Read()
                               dict(key).Add(New KeyValuePair(Of Date, Double)(rd.GetDateTime(0), rd.GetDouble(1)))
                           End While
                       End Using
                   End Sub
        cmd.Parameters.AddWithValue("@DepotID", ID)
        cmd.Parameters.AddWithValue("@Hidden", If(showHidden, 1, 0))
        Try
            cn.Open()
            Using rd As SqlDataReader = cmd.ExecuteReader()
                While rd.Read()
                    Dim a(8) As Object
                    rd.GetValues(a)
                    tr.Add(a)
                End While
            End Using
            For Each a As Object() In tr
                LoadList("SELECT QuoteDate, Quote FROM Hist WHERE ID=@ID ORDER BY QuoteDate", a(0), hist)
                LoadList("SELECT QuoteDate, Quote FROM CurHist WHERE CurID=@ID ORDER BY QuoteDate", a(1), cur)
            Next
        Catch ex As Exception
            LogExc(ex)
            Return
        Finally
            cn.Close()
        End Try
        ' Last value of a date-ordered list up to t.
        Dim Last = Function(l As List(Of KeyValuePair(Of Date, Double)), t As Date, def As Double) As Double
                       For Each p As KeyValuePair(Of Date, Double) In l
                           If p.Key > t Then Exit For
                           def = p.Value
                       Next
                       Return def
                   End Function
        Dim qty As New Dictionary(Of Integer, Double)
        Dim curid As New Dictionary(Of Integer, Integer)
        Dim inv, div, vl As Double
        Dim j As Integer = 0
        Dim t1 As Date = Now
        Dim t0 As Date = t1.AddDays(-Days)
        Dim n As Integer = Math.Max(24, Math.Min(CInt(Days), 200))
        For k As Integer = 0 To n
            Dim t As Date = t0.AddTicks((t1 - t0).Ticks * k \ n)
            While j < tr.Count AndAlso tr(j)(2) <= t
                Dim a As Object() = tr(j)
                qty(a(0)) = If(qty.ContainsKey(a(0)), qty(a(0)), 0) + a(4)
                curid(a(0)) = a(1)
                If a(3) = 1 Or a(3) = 2 Then inv += (a(4) * a(5) + a(7) + a(8)) * a(6)
                If a(3) = 3 Then div += a(5) * a(6)
                j += 1
            End While
            vl = 0
            For Each it As Integer In qty.Keys
                vl += qty(it) * Last(hist(it), t, 0) * Last(cur(curid(it)), t, 1)
            Next
            If value Then s1.Points.Add(New SeriesPoint(t, New Double() {vl}))
            If invest Then s2.Points.Add(New SeriesPoint(t, New Double() {inv}))
            If profit Then s3.Points.Add(New SeriesPoint(t, New Double() {vl - inv + div}))
        Next
    End Sub

    ''' <summary>
    ''' Writes the visible items (not ExcludeFromExport) in the export format of Config.exporttype
    ''' (0 Quicken, 1-3 custom, files exportfile1-4): header, one line per quote, footer. With
    ''' exportall the quotes from exportFrom to exportTo (only the last of each day unless
    ''' exportintraday), else the current quote; exportseparate gives one file per item
    ''' (name_WKN.ext), exportoverwrite replaces instead of appending. Then the program is
    ''' launched if set, with the file as parameter if set.
    ''' </summary>
    Public Sub ExportQuotePortfolio()
        Dim fmt, hdr, ftr, fil, exe As String, s As String = ""
        Dim launch, param As Byte
        Select Case Config.exporttype
            Case 1
                fmt = Config.exportformat_custom1 : hdr = Config.exportheader_custom1 : ftr = Config.exportfooter_custom1 : fil = Config.exportfile2
                exe = Config.exportexe_custom1 : launch = Config.exportlaunch_custom1 : param = Config.exportlaunchParam_custom1
            Case 2
                fmt = Config.exportformat_custom2 : hdr = Config.exportheader_custom2 : ftr = Config.exportfooter_custom2 : fil = Config.exportfile3
                exe = Config.exportexe_custom2 : launch = Config.exportlaunch_custom2 : param = Config.exportlaunchParam_custom2
            Case 3
                fmt = Config.exportformat_custom3 : hdr = Config.exportheader_custom3 : ftr = Config.exportfooter_custom3 : fil = Config.exportfile4
                exe = Config.exportexe_custom3 : launch = Config.exportlaunch_custom3 : param = Config.exportlaunchParam_custom3
            Case Else
                fmt = Config.exportformat_quicken : hdr = Config.exportheader_quicken : ftr = Config.exportfooter_quicken : fil = Config.exportfile1
                exe = Config.exportexe_quicken : launch = Config.exportlaunch_quicken : param = Config.exportlaunchParam_quicken
        End Select
        fil = Trim(fil)
        Log(q(207) & ": " & fil)
        If fil = "" Then Exit Sub
        Dim rows As New List(Of QCDataSet.QCviewRow)
        For iz As Integer = 0 To GridView1.RowCount - 1
            Dim h As Integer = GridView1.GetVisibleRowHandle(iz)
            If Not GridView1.IsGroupRow(h) Then
                Dim r As QCDataSet.QCviewRow = QCDataSet.QCview.FindById(GridView1.GetRowCellValue(h, colID))
                If r IsNot Nothing AndAlso Not r.ExcludeFromExport AndAlso (Config.exportall OrElse r.QuoteDate > Date.MinValue) Then rows.Add(r)
            End If
        Next
        Dim N = Function(o As Object) As Double
                    Return If(IsDBNull(o), 0, CDbl(o))
                End Function
        Dim f As Integer = 0
        Dim cn As New SqlConnection(connectionString)
        Try
            cn.Open()
            For k As Integer = 0 To rows.Count - 1
                Dim r As QCDataSet.QCviewRow = rows(k)
                If f = 0 Then
                    f = FreeFile()
                    FileOpen(f, If(Config.exportseparate <> 0, IO.Path.Combine(IO.Path.GetDirectoryName(fil), IO.Path.GetFileNameWithoutExtension(fil) & "_" & If(Trim(r.WKN) <> "", Trim(r.WKN), CStr(r.Id)) & IO.Path.GetExtension(fil)), fil),
                             If(Config.exportoverwrite <> 0, OpenMode.Output, OpenMode.Append))
                    HeaderFooter(hdr, s, f, r)
                    If Trim(s) <> "" Then PrintLine(f, Trim(s))
                End If
                If Config.exportall Then
                    Dim cmd As New SqlCommand("SELECT QuoteDate, Quote, Volume, Open1, Close1, Low, High FROM Hist WHERE ID=@ID AND QuoteDate>=@From AND QuoteDate<@To ORDER BY QuoteDate", cn)
                    Dim l As New List(Of Object())
                    cmd.Parameters.AddWithValue("@ID", r.Id)
                    cmd.Parameters.AddWithValue("@From", Config.exportFrom.Date)
                    cmd.Parameters.AddWithValue("@To", Config.exportTo.Date.AddDays(1))
                    Using rd As SqlDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            Dim a(6) As Object
                            rd.GetValues(a)
                            l.Add(a)
                        End While
                    End Using
                    For i As Integer = 0 To l.Count - 1
                        If Config.exportintraday <> 0 OrElse i = l.Count - 1 OrElse CDate(l(i + 1)(0)).Date <> CDate(l(i)(0)).Date Then
                            PrintLine(f, Export_Line(fmt, r, l(i)(0), l(i)(1), N(l(i)(2)), N(l(i)(3)), N(l(i)(4)), N(l(i)(5)), N(l(i)(6))))
                        End If
                    Next
                Else
                    PrintLine(f, Export_Line(fmt, r, r.QuoteDate, r.Quote, r.Volume, r.Open1, r.Close1, r.Low, r.High))
                End If
                If Config.exportseparate <> 0 Or k = rows.Count - 1 Then
                    HeaderFooter(ftr, s, f, r)
                    If Trim(s) <> "" Then PrintLine(f, Trim(s))
                    FileClose(f)
                    f = 0
                End If
            Next
            Log(q(348) & " " & q(316) & " " & fil)
            If launch <> 0 And Trim(exe) <> "" Then Process.Start(Trim(exe), If(param <> 0, """" & fil & """", ""))
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        Finally
            If f <> 0 Then FileClose(f)
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the export tokens of fmt (as listed by Configform.Check_Export) for one quote of r.
    ''' </summary>
    Private Function Export_Line(fmt As String, r As QCDataSet.QCviewRow, d As Date, qt As Double, vol As Long, o As Double, c As Double, lo As Double, hi As Double) As String
        Dim Fr = Function(x As Double) Mid(Format(x - Int(x), "0.0000"), 3)
        Dim Safe = Function(g As Func(Of String)) As String
                       Try
                           Return g()
                       Catch
                           Return ""
                       End Try
                   End Function
        Dim t() As String = {"[&BR]", vbNewLine, "[&Name]", Trim(r.Item), "[&WKN]", Trim(r.WKN), "[&ISIN]", Trim(r.ISIN), "[&CountryCode]", Mid(Trim(r.ISIN), 1, 2), "[&Ticker]", Trim(r.TICKER),
            "[&Currency]", Safe(Function() QCDataSet.Currencies.FindByCurID(r.CurID).Currency), "[&CurrencyRate]", Trim(r.CurRate),
            "[&Cat.Type]", Safe(Function() QCDataSet.CategoryType.FindByCatID(r.CategoryTypeID).CategoryType),
            "[&Cat.Region]", Safe(Function() QCDataSet.CategoryRegion.FindByCatID(r.CategoryRegionID).CategoryRegion),
            "[&Cat.Sector]", Safe(Function() QCDataSet.CategorySector.FindByCatID(r.CategorySectorID).CategorySector),
            "[&Cat.Custom]", Safe(Function() QCDataSet.CategoryCustom.FindByCatID(r.CategoryCustomID).CategoryCustom),
            "[&Quote]", CStr(qt), "[&Volume]", CStr(vol), "[&Quote.Int]", Format(Int(qt), "0"), "[&Quote.Frac]", Fr(qt),
            "[&Open]", Format(o, "0.0000"), "[&Open.Int]", Format(Int(o), "0"), "[&Open.Frac]", Fr(o),
            "[&Close]", Format(c, "0.0000"), "[&Close.Int]", Format(Int(c), "0"), "[&Close.Frac]", Fr(c),
            "[&High]", Format(hi, "0.0000"), "[&High.Int]", Format(Int(hi), "0"), "[&High.Frac]", Fr(hi),
            "[&Low]", Format(lo, "0.0000"), "[&Low.Int]", Format(Int(lo), "0"), "[&Low.Frac]", Fr(lo),
            "[&Date]", Format(d, "d"), "[&Date.Day]", Format(d.Day, "00"), "[&Date.Month]", Format(d.Month, "00"), "[&Date.Year]", CStr(d.Year),
            "[&Date.YearYY]", Mid(CStr(d.Year), 3, 2), "[&Time]", Format(d, "t"), "[&Time.Hour]", CStr(d.Hour), "[&Time.Minute]", CStr(d.Minute)}
        For i As Integer = 0 To t.Length - 1 Step 2
            fmt = Replace(fmt, t(i), t(i + 1))
        Next
        Return fmt
    End Function

    ''' <summary>
    ''' Imports a settings file (QC.ini, or a copy such as the QC.ini_* backups the settings reset
    ''' makes) in place of file_Ini. As with the reset, the program then ends without saving its
    ''' settings, and the next start loads the imported ones.
    ''' </summary>
    Public Sub Import_QCI()
        KeyClick()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = QCpath
        OpenFileDialog1.Filter = "QC Ini (*.ini*)|*.ini*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            If DevExpress.XtraEditors.XtraMessageBox.Show(OpenFileDialog1.FileName & " ---> " & file_Ini, q(8), MessageBoxButtons.OKCancel) = DialogResult.OK Then
                NoSaveConfig = True
                IO.File.Copy(OpenFileDialog1.FileName, file_Ini, True)
                Log(OpenFileDialog1.FileName & " ---> " & file_Ini)
                ResultClick()
                Application.Exit()
            End If
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

End Class
End Namespace
