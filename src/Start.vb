Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Lays out the ticker labels in one row from the current offset iT, with each label placed 25
    ''' pixels after the right edge of the one before it, so each call scrolls the row one pixel to
    ''' the left. On Error Resume Next makes any failing statement, such as one on an array that is
    ''' not filled yet, skip to the next statement.
    ''' </summary>
    Private Sub Anzeige()
        On Error Resume Next                                                            'ticker
        TickerLabel(0).Left = iT
        TickerLabel(0).Top = Label2.Top + 4
        For i = 1 To TickerLabel.GetUpperBound(0)
            TickerLabel(i).Left = TickerLabel(i - 1).Left + TickerLabel(i - 1).Width + 25
            TickerLabel(i).Top = Label2.Top + 4
        Next i
        ' The row wraps once the last label is fully off the left edge. For example, a last label
        ' 200 wide wraps when its Left reaches -201. The row then restarts at the form width minus
        ' 10, and the next enabled feed is loaded into the labels.
        If TickerLabel(TickerLabel.GetUpperBound(0)).Left < -TickerLabel(TickerLabel.GetUpperBound(0)).Width Then
            iT = Me.Width - 10
            TickerLabel(0).Left = iT
            getTickerText(TickerType, True)
        Else
            iT = iT - 1
        End If
        If TickerChanged Then TickerChanged = False
    End Sub

    ''' <summary>
    ''' Fills the labels and WebBrowser1 from the cached TickerText of one feed out of five (0 to
    ''' 4). TickerType is ByRef, so advancing it here also changes the caller's variable.
    ''' </summary>
    Private Sub getTickerText(ByRef TickerType As Int16, increase_Ticker As Boolean)
        Dim i As Integer
        Dim tick_actice As Boolean = False
        Dim html As String = ""

        ' The feed search below can only stop on a feed whose Config.Ticker entry is true, so at
        ' least one of the five must be enabled.
        For i = 0 To 4
            If Config.Ticker(i) Then tick_actice = True
        Next

        If tick_actice = True And Config.RSS_Enabled Then
            Label2.Visible = Config.Ticker_on
            Bar4.Visible = Config.Ticker_on
            ' Example with feeds 0 and 2 enabled and TickerType 3: 4 is disabled, 5 wraps to 0 and
            ' counts one full cycle in TickerLoad, and 0 is enabled, so the loop stops. After
            ' Config.TickerReload cycles the feeds are downloaded again. A TickerReload of 0 or
            ' below is never matched, because the counter is already 1 when it is first compared.
            Do
                If increase_Ticker Then TickerType += 1     'LoadTicker (advance to next ticker feed)
                If TickerType > 4 Then                      'and once all have been displayed, start at the top
                    TickerType = 0
                    TickerLoad += 1
                    If TickerLoad = Config.TickerReload Then
                        Update_News()                       'time for new news
                        TickerLoad = 0
                    End If
                End If
            Loop While Not Config.Ticker(TickerType)        'as long as the current one shouldn't be displayed...

            ' The header, link and frame colours come from the current feed's colour, on a dark
            ' page background.
            html = "<html><head><style type=""text/css"">"
            html &= "a {font-family:Arial; font-size:11px;color:" + ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & ";text-decoration:none }"
            html &= "div a {font-family:Arial; font-size:13px;color:" & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & ";text-decoration:none }"
            html &= "div {font-family:Arial; font-size:9px;color:#ffffff;text-decoration:none;padding:5px; border: 1px solid " & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & "; }"
            html &= "</style></head><body bgcolor=#101010 style=""margin-top:8;""><span style=""font-family:Arial; font-size:11px;color:#A0A0A0;"">"

            ' TickerText(feed, row, field) holds the title in field 0, the link in field 1 and the
            ' info in field 2. Row 0 is the channel header, whose info is the download time, and
            ' rows 1 and up are items, whose info is the pubDate.
            For i = 0 To TickerLabel.GetUpperBound(0)                                                                                   'TickerLabel(i) enthält das LabelControl
                TickerLabel(i).Visible = Config.Ticker_on

                ' Label 0 shows "title  time > ", and item labels show "date : title", or only the
                ' title when there is no date. Each tooltip keeps the link, which Ticker_Click
                ' later reads back.
                If i = 0 Then
                    TickerLabel(i).Text = TickerText(TickerType, i, 0) & "  " & TickerText(TickerType, i, 2) & " > "
                ElseIf TickerText(TickerType, i, 2) <> "" Then
                    TickerLabel(i).Text = TickerText(TickerType, i, 2) & " : " & TickerText(TickerType, i, 0)
                Else
                    TickerLabel(i).Text = TickerText(TickerType, i, 0)
                End If
                'das link übernehmen:
                TickerLabel(i).ToolTip = TickerText(TickerType, i, 1)
                TickerLabel(i).ForeColor = Config.Ticker_Color(TickerType)

                ' In the HTML, row 0 is wrapped in a bold framed div followed by a coloured rule,
                ' and items are separated by two line breaks. Every feed value is HTML-encoded,
                ' and titles lose their "<" characters first.
                If i = 0 Then html &= "<b><div> "
                If TickerText(TickerType, i, 2) <> "" Then html &= "  <i><span style=""font-size:9px;"">" & System.Net.WebUtility.HtmlEncode(TickerText(TickerType, i, 2)) & "</span></i><br>"
                html &= "<a href=""" & System.Net.WebUtility.HtmlEncode(TickerText(TickerType, i, 1)) & """ > "
                html &= "  <b>" & System.Net.WebUtility.HtmlEncode(Replace(TickerText(TickerType, i, 0), "<", "")) & "</b></a>"
                If i = 0 Then html &= "</div></b><hr size=3 color=" & ColorTranslator.ToHtml(Config.Ticker_Color(TickerType)) & ">" Else html &= "<br><br>"
                html &= "</a>"
            Next i
        Else
            'no rss feed active or RSS disabled
            For i = 0 To TickerLabel.GetUpperBound(0)
                TickerLabel(i).Visible = False                      '---------------------------hide
            Next
            Label2.Visible = False
            Bar4.Visible = False
        End If
        ' These closing tags are appended in both branches, so with no active feed the browser
        ' receives only them.
        html &= "</span></html></body>"
        Navi = True
        WebBrowser1.DocumentText = html
        ' Lets pending window messages run so the browser can take up the new document before the
        ' caller continues.
        My.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Downloads each enabled feed and parses its RSS by plain string search into TickerText, which
    ''' getTickerText later displays. InStr positions are 1-based, and 0 means not found. A feed
    ''' skipped with Continue For keeps whatever it held before, apart from any header fields
    ''' already set.
    ''' </summary>
    Sub Update_News()
        On Error Resume Next
        Dim x, i As Integer
        Dim a1, a2, a3, a4, a5, a6, a7, a8, a9 As Integer
        For x = 0 To 4                          'walk through ticker feeds
            If Config.Ticker(x) Then            'if active, then do this (i.e. otherwise this feed is disabled)
                Dim myurl As String = Trim(Config.Ticker_url(x))
                Dim http As String = ""
                ' A non-empty return value, or an empty http text, is treated as a failed
                ' download. In that case row 0 shows the text q(331), and the titles and infos of
                ' all other rows are cleared while their links stay as they were.
                Dim RSS_result As String = Subs.DL2(myurl, http)

                If RSS_result <> "" Or http = "" Then
                    http = ""
                    TickerText(x, 0, 0) = q(331)
                    TickerText(x, 0, 2) = ""
                    For i = 1 To TickerLabel.GetUpperBound(0)           '---------------------------hide which column?
                        TickerText(x, i, 0) = ""
                        TickerText(x, i, 2) = ""
                    Next i
                Else
                    ' Entfernung aller unerwünschten Zeichen und Korrektur von Nonsense-Zeichen
                    http = Replace(http, "&szlig;", "ß")
                    ' Named and numeric character entities are replaced by plain letters, so the
                    ' labels show readable text.
                    http = Replace(http, "&Uuml;", "Ü")
                    http = Replace(http, "&Ouml;", "Ö")
                    http = Replace(http, "&Auml;", "Ä")
                    http = Replace(http, "&uuml;", "ü")
                    http = Replace(http, "&ouml;", "ö")
                    http = Replace(http, "&auml;", "ä")
                    http = Replace(http, "&quot;", "'")
                    http = Replace(http, "quot;", "'")
                    http = Replace(http, "&amp;", "&&")
                    http = Replace(http, "&#38;", "&")
                    http = Replace(http, "&#34;", "'")
                    http = Replace(http, "&#220;", "Ü")
                    http = Replace(http, "&#214;", "Ö")
                    http = Replace(http, "&#196;", "Ä")
                    http = Replace(http, "&#252;", "ü")
                    http = Replace(http, "&#246;", "ö")
                    http = Replace(http, "&#228;", "ä")
                    http = Replace(http, "&#223;", "ß")
                    ' Further two-character sequences are mapped onto the same umlauts and ß.
                    http = Replace(http, "ÃŸ", "ß")
                    http = Replace(http, "Ãœ", "Ü")
                    http = Replace(http, "Ã–", "Ö")
                    http = Replace(http, "Ã„", "Ä")
                    http = Replace(http, "Ã¶", "ö")
                    http = Replace(http, "Ã¤", "ä")
                    http = Replace(http, "Ã¼", "ü")
                    'weitere Korrekturen
                    http = Replace(http, vbCr, "")
                    ' With line breaks removed, the whole feed is one line for the searches below.
                    http = Replace(http, vbLf, "")
                    ' After these three replacements, a wrapped value such as <![CDATA[News]]>
                    ' becomes <!News>.
                    http = Replace(http, "CDATA", "")
                    http = Replace(http, "[[", "")
                    http = Replace(http, "]]", "")

                    a1 = InStr(1, http, "<channel>")
                    If a1 = 0 Then
                        a1 = InStr(1, http, "<channel xmlns=")
                        If a1 = 0 Then Continue For
                    End If
                    a2 = InStr(a1, http, "<title>")
                    If a2 = 0 Then Continue For
                    ' The title text starts right after the tag. For example, "<title>" found at
                    ' 20 gives a start of 27, and "</title>" at 35 gives Mid(http, 27, 8).
                    a2 = a2 + Len("<title>")
                    a3 = InStr(a2, http, "</title>")
                    If a3 = 0 Then Continue For
                    TickerText(x, 0, 0) = Mid(http, a2, a3 - a2)
                    TickerText(x, 0, 2) = CStr(Now)
                    ' a4 marks where the first item's content starts and a8 where it ends. Every
                    ' item field below must start before a8, so one item's search cannot borrow a
                    ' tag from the next item.
                    a4 = InStr(a3, http, "<item>")
                    If a4 = 0 Then Continue For
                    a4 = a4 + Len("<item>")
                    a8 = InStr(a4, http, "</item>")
                    a5 = InStr(a3, http, "<link>")
                    ' The channel link is taken only when a "<link>" position comes before the
                    ' first item's content.
                    If a5 < a4 Then
                        a5 = a5 + Len("<link>")
                        a6 = InStr(a5, http, "</link>")
                        If a6 > 0 Then
                            TickerText(x, 0, 1) = Mid(http, a5, a6 - a5)
                        Else
                            TickerText(x, 0, 1) = ""
                        End If
                    Else
                        TickerText(x, 0, 1) = ""
                    End If
                    Dim weiter As Boolean = False
                    ' Items fill rows 1 up to the last label. Once no further item is found,
                    ' weiter is set and all remaining rows are cleared instead of parsed.
                    For i = 1 To TickerLabel.GetUpperBound(0)       '---------------------------hide which column?
                        If weiter Then
                            TickerText(x, i, 0) = ""
                            TickerText(x, i, 1) = ""
                            TickerText(x, i, 2) = ""
                        Else
                            a2 = InStr(a4, http, "<title>")
                            ' An item without a title leaves its row unchanged and moves on to the
                            ' next item.
                            If a2 = 0 Or a2 > a8 Then
                            Else
                                a2 = a2 + Len("<title>")
                                a3 = InStr(a2, http, "</title>")
                                If a3 = 0 Then a3 = a8
                                TickerText(x, i, 0) = Mid(http, a2, a3 - a2)
                                '--------------------------------------------------- save title & key (=link)
                                a5 = InStr(a4, http, "<link>")
                                ' A missing link or pubDate jumps to Naechst, so those fields keep
                                ' their values from an earlier download.
                                If a5 = 0 Or a5 > a8 Then GoTo Naechst
                                a5 = a5 + Len("<link>")
                                a6 = InStr(a5, http, "</link>")
                                If a6 = 0 Then a6 = a8
                                TickerText(x, i, 1) = Mid(http, a5, a6 - a5)
                                '--------------------------------------------------- save title, link, and pubDate (=info)
                                a7 = InStr(a4, http, "<pubDate>")
                                If a7 = 0 Or a7 > a8 Then GoTo Naechst
                                a7 = a7 + Len("<pubDate>")
                                a9 = InStr(a7, http, "</pubDate>")
                                ' Without a closing tag, the date is cut at 31 characters.
                                If a9 = 0 Then a9 = a7 + 31
                                TickerText(x, i, 2) = Mid(http, a7, a9 - a7)
                            End If
Naechst:
                            ' The next item is searched from the end of the current one.
                            a4 = InStr(a8, http, "<item>")
                            If a4 = 0 Then weiter = True
                            a4 = a4 + Len("<item>")
                            a8 = InStr(a4, http, "</item>")
                        End If
                    Next i
                End If
            End If
        Next x
    End Sub

    ''' <summary>
    ''' Saves the window position and size only in the normal state (0), so a maximized or minimized
    ''' size does not overwrite the stored bounds. The selected portfolio tab is saved with them.
    ''' The grid and dock layouts are skipped when NoSaveLayout is set. On Error Resume Next keeps a
    ''' failing save from stopping the later steps.
    ''' </summary>
    Private Sub Start_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        Config.WindowState = CInt(Me.WindowState)
        If Config.WindowState = 0 Then
            Config.WindowLeft = Me.Left
            Config.WindowTop = Me.Top
            Config.WindowWidth = Me.Width
            Config.WindowHeight = Me.Height
        End If
        Config.Portfolio = XtraTabControl1.SelectedTabPageIndex
        save_Configfile()

        If Not NoSaveLayout Then
            GridView1.SaveLayoutToXml(file_Layout)
            DockManager1.SaveLayoutToXml(file_LayoutPanels)
        End If
        My.Application.DoEvents()
        Log("End")
    End Sub

    ''' <summary>
    ''' Fills the chart range combo with the texts q(363) up to q(363 + TimeRange), which is
    ''' TimeRange + 1 entries. Config.Chart_Range indexes the same range, so a Chart_Range of 2
    ''' selects q(365). Because the text editor is disabled, only list entries can be chosen.
    ''' </summary>
    Public Sub Init_Chart1()
        RepositoryItemComboBox3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        RepositoryItemComboBox3.Properties.Items.Clear()
        Dim i As Integer
        For i = 0 To TimeRange
            RepositoryItemComboBox3.Properties.Items.Add(q(363 + i))
        Next i
        BarEditItem4.EditValue = q(363 + Config.Chart_Range)
        BarToggleSwitchItem2.Checked = Config.Chart_Dark
    End Sub

    Private Sub Start_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+C copies the display text of the focused grid cell. The key is marked handled even
        ' when the grid is not focused.
        If e.Control = True And e.KeyCode = Keys.C Then
            If GridView1.IsFocusedView Then
                set_Clipboard(GridView1.GetFocusedDisplayText())
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached with AddHandler. It finds the
    ''' clicked label by reference and opens the link in its tooltip only when that link is an
    ''' absolute http or https address.
    ''' </summary>
    Private Sub Ticker_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        KeyClick()
        Dim clicked As DevExpress.XtraEditors.LabelControl = sender
        Dim idx As Integer = -1
        For i = LBound(TickerLabel) To UBound(TickerLabel)
            If TickerLabel(i) Is clicked Then
                idx = i
                Exit For
            End If
        Next
        If idx >= 0 Then
            Dim link As Uri = Nothing
            If Uri.TryCreate(Trim(TickerLabel(idx).ToolTip), UriKind.Absolute, link) AndAlso
               (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(link.AbsoluteUri)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs ipconfig in a hidden console and stores its whole output, read after the process has
    ''' exited, in SQL_Instances.
    ''' </summary>
    Private Sub test1()
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo("cmd.exe", "/C ipconfig")
        With p
            With .StartInfo
                .CreateNoWindow = True
                .UseShellExecute = False
                .RedirectStandardOutput = True
            End With
            .Start()
            .WaitForExit()
        End With
        SQL_Instances = p.StandardOutput.ReadToEnd()
    End Sub

    ''' <summary>
    ''' Lists the LocalDB instances, one name per output line, and turns the lines into a
    ''' semicolon-separated string. For example, "A" CRLF "B" CRLF becomes "A;B;". The output is
    ''' read before WaitForExit so a full output pipe cannot block the child process. Errors are
    ''' logged, and the process object is disposed in every case.
    ''' </summary>
    Private Sub GetLocalDBInstances()
        Dim proc As New System.Diagnostics.Process
        Try
            proc.StartInfo.UseShellExecute = False
            proc.StartInfo.RedirectStandardOutput = True
            proc.StartInfo.FileName = "cmd.exe"
            proc.StartInfo.Arguments = "/C sqllocaldb info"
            proc.StartInfo.CreateNoWindow = True
            proc.StartInfo.WindowStyle = Diagnostics.ProcessWindowStyle.Hidden
            proc.Start()
            Dim output As String = proc.StandardOutput.ReadToEnd()
            proc.WaitForExit()
            SQL_Instances = Replace(output, vbCrLf, ";")

        Catch ex As Exception
            LogExc(ex)
        Finally
            proc.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds every data and layout file name by appending it directly to QCpath, so QCpath must
    ''' end with a path separator. The ini name also depends on DB, so DB must be set before this
    ''' runs.
    ''' </summary>
    Sub Set_Path()
        'Pathes zusammen bauen
        file_Ini = QCpath + DB + ".ini"
        file_Layout = QCpath + "Layout.xml"
        path_Layouts = QCpath + "QC_Layouts\"
        file_Layout_Transgrid = QCpath + "Layout_Transgrid.xml"
        file_LayoutPanels = QCpath + "LayoutPanels.xml"
        file_LayoutPanels_Default = QCpath + "LayoutPanels_Default.xml"
        file_LayoutCustom = QCpath + "LayoutCustom.xml"
        file_DB = QCpath + file_DB_short + ".mdf"
        file_DBlog = QCpath + file_DB_short + "_log.LDF"

        Log("QCpath: " + QCpath)
        Set_Adapters()
        load_Configfile()
    End Sub
End Class
End Namespace
