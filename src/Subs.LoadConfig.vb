Imports System.Globalization
Imports System.IO

Namespace QC3x
Partial Module Subs

    ''' <summary>
    ''' Reads file_Ini as written by save_Configfile into Config, after setting the defaults for a
    ''' missing file or key. The keys are the Configtype field names (case does not matter) except
    ''' xth (X) and the ticker(i), ticker_url(i), ticker_color(i) arrays; the section headers and
    ''' the [Stats] keys carry nothing. Colours are signed ARGB, Doubles and Dates are in the
    ''' culture Set_Language used when they were written, times of day are TimeSpan text.
    ''' </summary>
    Public Sub load_Configfile()
        ' Rebuilds Config from the ini file in three stages. First it reads every key=value line
        ' into a case-insensitive dictionary. Then it resets Config to fixed defaults and
        ' overwrites each Configtype field whose name appears as a key, converting by field type
        ' through reflection. A value that fails to convert is logged and the default stays. The
        ' language index is read first because it picks the culture used to parse dates. A missing
        ' file leaves only defaults.
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim f As Integer = FreeFile()
        Dim l As String
        Try
            If File.Exists(file_Ini) Then
                FileOpen(f, file_Ini, OpenMode.Input)
                Do Until EOF(f)
                    l = LineInput(f)
                    ' Only lines with = after the first character count. The value is everything
                    ' after the first =, so "a=b=c" gives key "a" with value "b=c". A repeated key
                    ' keeps its last value.
                    If InStr(l, "=") > 1 Then d(Left(l, InStr(l, "=") - 1)) = Mid(l, InStr(l, "=") + 1)
                Loop
            End If
        Catch ex As Exception
            LogExc(ex)
        Finally
            ' Closes the file even when reading throws, and keys parsed before the failure are
            ' still applied.
            FileClose(f)
        End Try

        ' The defaults are set after reading, so a key absent from the file keeps the value given
        ' here or by Init.
        Config = New Configtype
        Config.Init()
        Reset_Tickers()
        Config.exportname_quicken = "<>" : Config.exportname_custom1 = "<>" : Config.exportname_custom2 = "<>" : Config.exportname_custom3 = "<>"
        Config.importname_quicken = "<>" : Config.importname_custom1 = "<>" : Config.importname_custom2 = "<>" : Config.importname_custom3 = "<>"
        Config.exportFrom = Today.AddMonths(-1) : Config.exportTo = Today
        Config.autoupdatetime = 15 : Config.autoupdate24 = True : Config.autoupdateto = New Date(1, 1, 1, 23, 59, 59)
        Config.timeout = 60 : Config.Vola_days = 250
        Config.Skin = "DevExpress Style" : Config.Sparkdays = 30 : Config.Sparkcolor = Color.SteelBlue : Config.X = 2
        Config.BGcolor_plus = Color.LightGreen : Config.BGcolor_pluslight = Color.Honeydew : Config.BGcolor_null = Color.White
        Config.BGcolor_minuslight = Color.MistyRose : Config.BGcolor_minus = Color.LightCoral
        Config.FGcolor_plus = Color.Green : Config.FGcolor_minus = Color.Red
        Config.Ticker_DisplayTime = 5
        Config.WindowLeft = 50 : Config.WindowTop = 50 : Config.WindowWidth = 1200 : Config.WindowHeight = 800
        Config.Chart_MA5_Days = 5 : Config.Chart_MA38_Days = 38 : Config.Chart_MA90_Days = 90 : Config.Chart_MA200_Days = 200
        Config.Chart_MA5_Color = Color.Orange : Config.Chart_MA38_Color = Color.RoyalBlue : Config.Chart_MA90_Color = Color.SeaGreen : Config.Chart_MA200_Color = Color.Firebrick
        Config.Chart_Range = 6 : Config.Chart_Range2 = 4 : Config.Chart_Start = Today.AddYears(-1) : Config.Chart_End = Today
        Config.Diagram_value = True : Config.Chart_Linear = True : Config.Chart_RightMargin = 10 : Config.Chart_BMmax = 5
        Config.Chart_BB_Days = 20 : Config.Chart_BB_Factor = 2 : Config.Chart_BB_Color = Color.Gray
        Config.Chart_Envelope_Days = 20 : Config.Chart_Envelope_Factor = 2 : Config.Chart_Envelope_Color = Color.MediumPurple
        Config.Chart_MAchannel_Days = 20 : Config.Chart_MAchannel_Dist1 = 2 : Config.Chart_MAchannel_Dist2 = 4 : Config.Chart_MAchannel_Color = Color.Teal
        Config.Chart_sl_Color = Color.Red : Config.Chart_sb_Color = Color.Green : Config.Chart_iv_Color = Color.Blue : Config.Chart_st_Color = Color.DarkOrange
        Config.Chart_paid_Color = Color.DimGray : Config.Chart_AreaColor = Color.LightSteelBlue
        Config.Chart_Width = 900 : Config.Chart_Height = 600 : Config.Chart_Left = 100 : Config.Chart_Top = 100
        Config.Quote_Decimal_Main = 2 : Config.Quote_Decimal_Hist = 2

        Dim v As String = Nothing
        Dim ci As CultureInfo = CultureInfo.CurrentCulture
        ' A non-numeric value makes TryParse store 0, which selects the first language.
        If d.TryGetValue("language", v) Then Integer.TryParse(v, Config.Language)
        Try
            ' Makes the same Deutsch-or-en-UK choice as Set_Language from the language file
            ' header. If that file is missing or the index is beyond the header, ci stays the
            ' current culture.
            ci = CultureInfo.CreateSpecificCulture(If(Split(File.ReadLines(file_Lng).First(), "#")(Config.Language) = "Deutsch", "de-DE", "en-UK"))
        Catch
        End Try
        ' Every SetValue below writes into this one box, which is copied back to Config after the
        ' loop.
        Dim o As ValueType = Config   ' not Object: VB would copy the boxed structure on each call
        For Each fi As Reflection.FieldInfo In GetType(Configtype).GetFields()
            Dim t As Type = fi.FieldType
            ' The field X is stored under the key xth. String fields with no key are set to ""
            ' instead of staying Nothing.
            If Not d.TryGetValue(If(fi.Name = "X", "xth", fi.Name), v) Then
                If t Is GetType(String) AndAlso fi.GetValue(o) Is Nothing Then fi.SetValue(o, "")
                Continue For
            End If
            Try
                If t Is GetType(String) Then
                    fi.SetValue(o, v)
                ElseIf t Is GetType(Boolean) Then
                    fi.SetValue(o, CBool(v))
                ElseIf t Is GetType(Color) Then
                    fi.SetValue(o, Color.FromArgb(CInt(v)))
                ElseIf t Is GetType(Double) Then
                    ' Commas become dots before Val, which always reads a dot as the decimal
                    ' point. So "2,5" and "2.5" both give 2.5 in any culture.
                    fi.SetValue(o, Val(Replace(v, ",", ".")))
                ElseIf t Is GetType(Date) Then
                    Dim dt As Date
                    ' The language culture is tried first, then the current one.
                    ' NoCurrentDateDefault gives time-only text the date 1/1/0001 instead of
                    ' today. If both parses fail, the default stays and nothing is logged.
                    If Date.TryParse(v, ci, DateTimeStyles.NoCurrentDateDefault, dt) OrElse Date.TryParse(v, CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, dt) Then fi.SetValue(o, dt)
                Else
                    ' Other numeric types pass through CLng, so a value too large for the field,
                    ' such as 70000 for a Short, throws and is logged.
                    fi.SetValue(o, Convert.ChangeType(CLng(v), t))
                End If
            Catch ex As Exception
                Log(file_Ini & ": " & fi.Name & "=" & v)
            End Try
        Next
        Config = CType(o, Configtype)
        ' The bound is inclusive. One bad value skips the remaining keys of that index, because
        ' all three share one Try.
        For i As Integer = 0 To TickerMax
            Try
                If d.TryGetValue("ticker(" & i & ")", v) Then Config.Ticker(i) = CBool(v)
                If d.TryGetValue("ticker_url(" & i & ")", v) Then Config.Ticker_url(i) = v
                If d.TryGetValue("ticker_color(" & i & ")", v) Then Config.Ticker_Color(i) = Color.FromArgb(CInt(v))
            Catch ex As Exception
                Log(file_Ini & ": ticker " & i)
            End Try
        Next
        ' Clamped after all keys are read, so a stored zero or negative time becomes 1.
        If Config.Ticker_DisplayTime < 1 Then Config.Ticker_DisplayTime = 1
    End Sub

End Module
End Namespace
