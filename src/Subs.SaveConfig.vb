' Writes every setting held in Config to the text file named by file_Ini, replacing whatever the
' file held before. Unless NoSaveConfig is set, it takes a free VB file number, opens the file for
' output, and writes a title line. It then writes bracketed section headers, each followed by its
' key=value lines, and closes the file. Strings are trimmed, colours become signed ARGB integers,
' times become hh:mm:ss, and all other values go through VB's own string conversion. Nothing is
' returned; the only result is the file on disk.
Imports QC3x.Subs
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts
Imports System.Net.WebRequestMethods
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.Sparkline
Imports QC3x.Module1
Imports QC3x.Forms
Imports AppForms = QC3x.Forms

Namespace QC3x
Partial Module Subs


    ''' <summary>
    ''' The lines come out in a fixed order under section headers: Stats, Export, Import, Download,
    ''' Email, Ticker, Window, Chart and Backup. Some keys follow a blank line without a header of
    ''' their own. Vola_days falls under [Download], language through lastserverupdate fall under
    ''' [Email], and quote_decimal_main and bank fall under [Chart]. A reader that groups keys by
    ''' section sees them there.
    ''' </summary>
    Public Sub save_Configfile()

        ' When NoSaveConfig is True the sub returns before the file is opened, so an existing ini
        ' file stays exactly as it was on disk.
        If NoSaveConfig Then Exit Sub

        Dim f As String
        ' FreeFile yields an Integer number not held by another open VB file. It is kept here in a
        ' String and converted back implicitly on each file call. The next statement opens that
        ' number with OpenMode.Output, which creates the file or truncates an existing one.
        ' Everything written below therefore replaces the old contents rather than merging with
        ' them.
        f = FreeFile()

        'Neues anlegen
        FileOpen(f, file_Ini, OpenMode.Output)


        ' The first line is a plain title with no key or section. PrintLine ends every call with a
        ' line break, so PrintLine(f, "") produces the blank lines that separate sections.
        PrintLine(f, "QuoteCompiler Ini File")
        PrintLine(f, "")
        PrintLine(f, "[Stats]") 'Vers. darzustellen
        ' The revision key gets the running assembly's product version. The date key gets the
        ' current local date and time as VB converts it with the current culture, so its text
        ' layout depends on the machine's regional settings.
        PrintLine(f, "revision=" & Application.ProductVersion)
        PrintLine(f, "source=" & "QuoteCompiler")
        PrintLine(f, "date=" & Now())
        PrintLine(f, "")
        ' The stored path is trimmed of leading and trailing spaces. VB's Trim returns an empty
        ' string for Nothing, so an unset location is written as "qcdb_location=" with nothing
        ' after the sign.
        PrintLine(f, "qcdb_location=" & Trim(Config.QCDB_location))
        PrintLine(f, "")
        PrintLine(f, "[Export]")
        PrintLine(f, "exportfile1=" & Trim(Config.exportfile1))
        PrintLine(f, "exportfile2=" & Trim(Config.exportfile2))
        PrintLine(f, "exportfile3=" & Trim(Config.exportfile3))
        PrintLine(f, "exportfile4=" & Trim(Config.exportfile4))
        ' Flags and numbers are concatenated without Trim. A Boolean becomes "True" or "False",
        ' and numeric values are converted using the current culture. For example, 2.5 becomes
        ' "2,5" under a German culture and "2.5" under an English one.
        PrintLine(f, "exportall=" & Config.exportall)
        PrintLine(f, "exporttype=" & Config.exporttype)
        PrintLine(f, "exportoverwrite=" & Config.exportoverwrite)
        PrintLine(f, "exportintraday=" & Config.exportintraday)
        PrintLine(f, "exportseparate=" & Config.exportseparate)
        PrintLine(f, "exportafterupdate=" & Config.exportafterupdate)
        PrintLine(f, "exportfrom=" & Config.exportFrom)
        PrintLine(f, "exportto=" & Config.exportTo)

        ' The export settings repeat one pattern across four variants: quicken, custom1, custom2
        ' and custom3. For each variant the code writes the format, name, header, footer, exe,
        ' launch flag and launch parameter. Adding a variant means adding one line to each of
        ' these groups.
        PrintLine(f, "exportformat_quicken=" & Trim(Config.exportformat_quicken))
        PrintLine(f, "exportformat_custom1=" & Trim(Config.exportformat_custom1))
        PrintLine(f, "exportformat_custom2=" & Trim(Config.exportformat_custom2))
        PrintLine(f, "exportformat_custom3=" & Trim(Config.exportformat_custom3))

        PrintLine(f, "exportname_quicken=" & Trim(Config.exportname_quicken))
        PrintLine(f, "exportname_custom1=" & Trim(Config.exportname_custom1))
        PrintLine(f, "exportname_custom2=" & Trim(Config.exportname_custom2))
        PrintLine(f, "exportname_custom3=" & Trim(Config.exportname_custom3))

        PrintLine(f, "exportheader_quicken=" & Trim(Config.exportheader_quicken))
        PrintLine(f, "exportheader_custom1=" & Trim(Config.exportheader_custom1))
        PrintLine(f, "exportheader_custom2=" & Trim(Config.exportheader_custom2))
        PrintLine(f, "exportheader_custom3=" & Trim(Config.exportheader_custom3))

        PrintLine(f, "exportfooter_quicken=" & Trim(Config.exportfooter_quicken))
        PrintLine(f, "exportfooter_custom1=" & Trim(Config.exportfooter_custom1))
        PrintLine(f, "exportfooter_custom2=" & Trim(Config.exportfooter_custom2))
        PrintLine(f, "exportfooter_custom3=" & Trim(Config.exportfooter_custom3))

        PrintLine(f, "exportexe_quicken=" & Trim(Config.exportexe_quicken))
        PrintLine(f, "exportexe_custom1=" & Trim(Config.exportexe_custom1))
        PrintLine(f, "exportexe_custom2=" & Trim(Config.exportexe_custom2))
        PrintLine(f, "exportexe_custom3=" & Trim(Config.exportexe_custom3))
        PrintLine(f, "exportlaunch_quicken=" & Config.exportlaunch_quicken)
        PrintLine(f, "exportlaunch_custom1=" & Config.exportlaunch_custom1)
        PrintLine(f, "exportlaunch_custom2=" & Config.exportlaunch_custom2)
        PrintLine(f, "exportlaunch_custom3=" & Config.exportlaunch_custom3)
        ' Unlike the exe paths above, the launch parameters are written untrimmed, so any leading
        ' or trailing spaces they hold are kept in the file.
        PrintLine(f, "exportlaunchParam_quicken=" & Config.exportlaunchParam_quicken)
        PrintLine(f, "exportlaunchParam_custom1=" & Config.exportlaunchParam_custom1)
        PrintLine(f, "exportlaunchParam_custom2=" & Config.exportlaunchParam_custom2)
        PrintLine(f, "exportlaunchParam_custom3=" & Config.exportlaunchParam_custom3)

        PrintLine(f, "")
        PrintLine(f, "[Import]")
        ' The import file paths and format strings are trimmed. The type, header and footer values
        ' that follow are written as they stand.
        PrintLine(f, "importfile1=" & Trim(Config.importfile1))
        PrintLine(f, "importfile2=" & Trim(Config.importfile2))
        PrintLine(f, "importfile3=" & Trim(Config.importfile3))
        PrintLine(f, "importfile4=" & Trim(Config.importfile4))
        PrintLine(f, "importtype=" & Config.importtype)
        PrintLine(f, "importformat0=" & Trim(Config.importformat0))
        PrintLine(f, "importformat1=" & Trim(Config.importformat1))
        PrintLine(f, "importformat2=" & Trim(Config.importformat2))
        PrintLine(f, "importformat3=" & Trim(Config.importformat3))
        ' Import names use the quicken/custom suffixes, while formats, headers and footers use the
        ' numeric suffixes 0 to 3.
        PrintLine(f, "importname_quicken=" & Trim(Config.importname_quicken))
        PrintLine(f, "importname_custom1=" & Trim(Config.importname_custom1))
        PrintLine(f, "importname_custom2=" & Trim(Config.importname_custom2))
        PrintLine(f, "importname_custom3=" & Trim(Config.importname_custom3))
        PrintLine(f, "importheader0=" & Config.importHeader0)
        PrintLine(f, "importheader1=" & Config.importHeader1)
        PrintLine(f, "importheader2=" & Config.importHeader2)
        PrintLine(f, "importheader3=" & Config.importHeader3)
        PrintLine(f, "importfooter0=" & Config.importFooter0)
        PrintLine(f, "importfooter1=" & Config.importFooter1)
        PrintLine(f, "importfooter2=" & Config.importFooter2)
        PrintLine(f, "importfooter3=" & Config.importFooter3)

        PrintLine(f, "")
        PrintLine(f, "[Download]")
        ' These are the automatic download settings: the on/off flag, the interval, the all-lists
        ' flag and the 24-hour flag.
        PrintLine(f, "autoupdate=" & Config.AutoUpdate)
        PrintLine(f, "autoupdatetime=" & Config.autoupdatetime)
        PrintLine(f, "autoupdatealllists=" & Config.autoupdatealllists)
        PrintLine(f, "autoupdate24=" & Config.autoupdate24)
        ' Only the time-of-day part of these DateTime values is kept. TimeSpan's default ToString
        ' gives hh:mm:ss, so 08:30 is written as "08:30:00". A value with fractional seconds gains
        ' a ".fffffff" tail.
        PrintLine(f, "autoupdatefrom=" & Config.autoupdatefrom.TimeOfDay.ToString)
        PrintLine(f, "autoupdateto=" & Config.autoupdateto.TimeOfDay.ToString)

        PrintLine(f, "onstart_updateview=" & Config.onstart_updateview)
        PrintLine(f, "onstart_updateall=" & Config.onstart_updateall)
        PrintLine(f, "useproxy=" & Config.UseProxy)
        ' The proxy host, user name and password are trimmed and written as plain key=value text,
        ' the same as every other string in this file.
        PrintLine(f, "proxyname=" & Trim(Config.ProxyName))
        PrintLine(f, "proxyport=" & Config.ProxyPort)
        PrintLine(f, "proxyusername=" & Trim(Config.ProxyUsername))
        PrintLine(f, "proxypassword=" & Trim(Config.ProxyPassword))
        PrintLine(f, "timeout=" & Config.timeout)
        PrintLine(f, "intraday=" & Config.Intraday)
        PrintLine(f, "stoploss=" & Config.stoploss)
        PrintLine(f, "allow_negative_quotes=" & Config.allow_negative_quotes)

        PrintLine(f, "")
        ' The volatility day count is preceded only by a blank line and no header, so it stays
        ' within the [Download] section.
        PrintLine(f, "Vola_days=" & Config.Vola_days)

        PrintLine(f, "")
        PrintLine(f, "[Email]")
        ' The SMTP host, POP host, user name, password and sender/recipient addresses are trimmed.
        ' The flags and list selectors after them are written unchanged.
        PrintLine(f, "smtp_host=" & Trim(Config.smtp_host))
        PrintLine(f, "smtp_authentication=" & Config.smtp_authentication)
        PrintLine(f, "smtp_pophost=" & Trim(Config.smtp_pophost))
        PrintLine(f, "smtp_username=" & Trim(Config.smtp_username))
        PrintLine(f, "smtp_password=" & Trim(Config.smtp_password))
        PrintLine(f, "smtp_from=" & Trim(Config.smtp_from))
        PrintLine(f, "smtp_to=" & Trim(Config.smtp_to))
        PrintLine(f, "smtp_slsb=" & Config.smtp_slsb)
        PrintLine(f, "smtp_list=" & Config.smtp_list)

        ' The scheduled list selector and the four numbered schedule values pair with the send
        ' times smtp_time0 to smtp_time3 below.
        PrintLine(f, "smtp_scheduled_list=" & Config.smtp_scheduled_list)
        PrintLine(f, "smtp_scheduled_0=" & Config.smtp_scheduled_0)
        PrintLine(f, "smtp_scheduled_1=" & Config.smtp_scheduled_1)
        PrintLine(f, "smtp_scheduled_2=" & Config.smtp_scheduled_2)
        PrintLine(f, "smtp_scheduled_3=" & Config.smtp_scheduled_3)

        ' Each part of the time is padded to two digits with Format "00". A send time of 7:05:09
        ' is therefore written as "07:05:09" instead of "7:5:9", giving a fixed hh:mm:ss layout.
        PrintLine(f, "smtp_time=" & Format(Hour(Config.smtp_time), "00") & ":" &
            Format(Minute(Config.smtp_time), "00") & ":" & Format(Second(Config.smtp_time), "00"))

        PrintLine(f, "smtp_time0=" & Format(Hour(Config.smtp_time0), "00") & ":" &
            Format(Minute(Config.smtp_time0), "00") & ":" & Format(Second(Config.smtp_time0), "00"))

        PrintLine(f, "smtp_time1=" & Format(Hour(Config.smtp_time1), "00") & ":" &
                Format(Minute(Config.smtp_time1), "00") & ":" & Format(Second(Config.smtp_time1), "00"))

        PrintLine(f, "smtp_time2=" & Format(Hour(Config.smtp_time2), "00") & ":" &
                Format(Minute(Config.smtp_time2), "00") & ":" & Format(Second(Config.smtp_time2), "00"))

        PrintLine(f, "smtp_time3=" & Format(Hour(Config.smtp_time3), "00") & ":" &
                Format(Minute(Config.smtp_time3), "00") & ":" & Format(Second(Config.smtp_time3), "00"))

        ' The HTML mail flag closes the mail keys. The display and general settings that follow
        ' have no header and stay in the [Email] section.
        PrintLine(f, "smtp_html=" & Config.smtp_html)

        PrintLine(f, "language=" & Config.Language)
        PrintLine(f, "ShowHidden=" & Config.ShowHidden)
        PrintLine(f, "SpecTax=" & Config.Spectax)
        PrintLine(f, "keyclick=" & Config.KeyClick)
        PrintLine(f, "resultclick=" & Config.ResultClick)
        PrintLine(f, "showfilter=" & Config.ShowFilter)
        PrintLine(f, "autosize=" & Config.AutoSize)
        PrintLine(f, "skin=" & Config.Skin)
        PrintLine(f, "sparkdays=" & Config.Sparkdays)
        ' ToArgb packs alpha, red, green and blue into one signed 32-bit integer. Opaque colours
        ' therefore come out negative; pure opaque red is written as -65536.
        PrintLine(f, "sparkcolor=" & Config.Sparkcolor.ToArgb)
        PrintLine(f, "bgcolor_plus=" & Config.BGcolor_plus.ToArgb)
        PrintLine(f, "bgcolor_pluslight=" & Config.BGcolor_pluslight.ToArgb)
        PrintLine(f, "bgcolor_null=" & Config.BGcolor_null.ToArgb)
        PrintLine(f, "bgcolor_minuslight=" & Config.BGcolor_minuslight.ToArgb)
        PrintLine(f, "bgcolor_minus=" & Config.BGcolor_minus.ToArgb)
        PrintLine(f, "fgcolor_plus=" & Config.FGcolor_plus.ToArgb)
        PrintLine(f, "fgcolor_minus=" & Config.FGcolor_minus.ToArgb)
        ' This setting is written with plain string conversion, not ToArgb like the colours around
        ' it.
        PrintLine(f, "fgcolor_on=" & Config.FGcolor_on)
        PrintLine(f, "xth=" & Config.X)
        PrintLine(f, "serverupdate=" & Config.ServerUpdate)
        ' The server update flag and its last timestamp use VB's default conversion, so any date
        ' part follows the current culture.
        PrintLine(f, "lastserverupdate=" & Config.LastServerUpdate)

        PrintLine(f, "")
        PrintLine(f, "[Ticker]")
        PrintLine(f, "rss_enabled=" & Config.RSS_Enabled)
        PrintLine(f, "ticker_on=" & Config.Ticker_on)
        PrintLine(f, "ticker_displaytime=" & Config.Ticker_DisplayTime)
        ' Five ticker slots, indices 0 to 4, are written one after another, each as a name, URL
        ' and colour. Config.Ticker, Ticker_url and Ticker_Color must each hold at least five
        ' elements, or the write stops with an index exception.
        PrintLine(f, "ticker(0)=" & Trim(Config.Ticker(0)))
        PrintLine(f, "ticker_url(0)=" & Trim(Config.Ticker_url(0)))
        PrintLine(f, "ticker_color(0)=" & Config.Ticker_Color(0).ToArgb)
        PrintLine(f, "ticker(1)=" & Trim(Config.Ticker(1)))
        PrintLine(f, "ticker_url(1)=" & Trim(Config.Ticker_url(1)))
        PrintLine(f, "ticker_color(1)=" & Config.Ticker_Color(1).ToArgb)
        PrintLine(f, "ticker(2)=" & Trim(Config.Ticker(2)))
        PrintLine(f, "ticker_url(2)=" & Trim(Config.Ticker_url(2)))
        PrintLine(f, "ticker_color(2)=" & Config.Ticker_Color(2).ToArgb)
        PrintLine(f, "ticker(3)=" & Trim(Config.Ticker(3)))
        PrintLine(f, "ticker_url(3)=" & Trim(Config.Ticker_url(3)))
        PrintLine(f, "ticker_color(3)=" & Config.Ticker_Color(3).ToArgb)
        PrintLine(f, "ticker(4)=" & Trim(Config.Ticker(4)))
        PrintLine(f, "ticker_url(4)=" & Trim(Config.Ticker_url(4)))
        PrintLine(f, "ticker_color(4)=" & Config.Ticker_Color(4).ToArgb)
        ' Speed and reload interval apply to all ticker slots and are written once after them.
        PrintLine(f, "tickerspeed=" & Config.TickerSpeed)
        PrintLine(f, "tickerreload=" & Config.TickerReload)

        PrintLine(f, "")
        PrintLine(f, "[Window]")
        ' The main window's state, position and size are saved with the selected portfolio, each
        ' through plain string conversion.
        PrintLine(f, "windowstate=" & Config.WindowState)
        PrintLine(f, "windowleft=" & Config.WindowLeft)
        PrintLine(f, "windowtop=" & Config.WindowTop)
        PrintLine(f, "windowwidth=" & Config.WindowWidth)
        PrintLine(f, "windowheight=" & Config.WindowHeight)
        PrintLine(f, "portfolio=" & Config.Portfolio)

        PrintLine(f, "")
        PrintLine(f, "[Chart]")
        ' The chart section starts with the on/off flags for the volume and the four moving
        ' averages. Their period lengths in days come next, written as separate keys.
        PrintLine(f, "chart_volume=" & Config.Chart_Volume)
        PrintLine(f, "chart_ma5=" & Config.Chart_MA5)
        PrintLine(f, "chart_ma38=" & Config.Chart_MA38)
        PrintLine(f, "chart_ma90=" & Config.Chart_MA90)
        PrintLine(f, "chart_ma200=" & Config.Chart_MA200)
        PrintLine(f, "chart_ma5_days=" & Config.Chart_MA5_Days)
        PrintLine(f, "chart_ma38_days=" & Config.Chart_MA38_Days)
        PrintLine(f, "chart_ma90_days=" & Config.Chart_MA90_Days)
        PrintLine(f, "chart_ma200_days=" & Config.Chart_MA200_Days)
        ' The second chart range and the three diagram flags follow the first range without any
        ' separator.
        PrintLine(f, "chart_range=" & Config.Chart_Range)

        PrintLine(f, "chart_range2=" & Config.Chart_Range2)

        PrintLine(f, "diagram_value=" & Config.Diagram_value)
        PrintLine(f, "diagram_invest=" & Config.Diagram_invest)
        PrintLine(f, "diagram_profit=" & Config.Diagram_profit)

        ' Chart start and end, indicator switches, and the Bollinger factor and day count are
        ' written with culture-dependent conversion. A fractional factor gets the local decimal
        ' separator.
        PrintLine(f, "chart_start=" & Config.Chart_Start)
        PrintLine(f, "chart_end=" & Config.Chart_End)
        PrintLine(f, "chart_momentum=" & Config.Chart_Momentum)
        PrintLine(f, "chart_trans=" & Config.Chart_Trans)
        PrintLine(f, "chart_bb=" & Config.Chart_BB)
        PrintLine(f, "chart_bb_factor=" & Config.Chart_BB_Factor)
        PrintLine(f, "chart_bb_days=" & Config.Chart_BB_Days)
        PrintLine(f, "chart_slsb=" & Config.Chart_slsb)
        PrintLine(f, "chart_ivst=" & Config.Chart_ivst)

        PrintLine(f, "chart_aroon=" & Config.Chart_Aroon)

        PrintLine(f, "chart_areachart=" & Config.Chart_AreaChart)
        ' The chart window's size and position are saved here, apart from the main window geometry
        ' in [Window].
        PrintLine(f, "chart_width=" & Config.Chart_Width)
        PrintLine(f, "chart_height=" & Config.Chart_Height)
        PrintLine(f, "chart_left=" & Config.Chart_Left)
        PrintLine(f, "chart_top=" & Config.Chart_Top)
        PrintLine(f, "chart_linear=" & Config.Chart_Linear)

        ' All chart line and area colours are written as signed ARGB integers, the same way as the
        ' grid colours earlier.
        PrintLine(f, "chart_ma5_color=" & Config.Chart_MA5_Color.ToArgb)
        PrintLine(f, "chart_ma38_color=" & Config.Chart_MA38_Color.ToArgb)
        PrintLine(f, "chart_ma90_color=" & Config.Chart_MA90_Color.ToArgb)
        PrintLine(f, "chart_ma200_color=" & Config.Chart_MA200_Color.ToArgb)
        PrintLine(f, "chart_bb_color=" & Config.Chart_BB_Color.ToArgb)
        PrintLine(f, "chart_sl_color=" & Config.Chart_sl_Color.ToArgb)
        PrintLine(f, "chart_sb_color=" & Config.Chart_sb_Color.ToArgb)
        PrintLine(f, "chart_iv_color=" & Config.Chart_iv_Color.ToArgb)
        PrintLine(f, "chart_st_color=" & Config.Chart_st_Color.ToArgb)
        PrintLine(f, "chart_paid_color=" & Config.Chart_paid_Color.ToArgb)
        PrintLine(f, "chart_areacolor=" & Config.Chart_AreaColor.ToArgb)

        ' The envelope settings and the two moving-average channel distances, with their day
        ' counts and colours, follow the same flag, values and colour pattern.
        PrintLine(f, "chart_envelope=" & Config.Chart_Envelope)
        PrintLine(f, "chart_envelope_factor=" & Config.Chart_Envelope_Factor)
        PrintLine(f, "chart_envelope_days=" & Config.Chart_Envelope_Days)
        PrintLine(f, "chart_envelope_color=" & Config.Chart_Envelope_Color.ToArgb)
        PrintLine(f, "chart_MAchannel=" & Config.Chart_MAchannel)
        PrintLine(f, "chart_MAchannel_dist1=" & Config.Chart_MAchannel_Dist1)
        PrintLine(f, "chart_MAchannel_dist2=" & Config.Chart_MAchannel_Dist2)
        PrintLine(f, "chart_MAchannel_days=" & Config.Chart_MAchannel_Days)
        PrintLine(f, "chart_MAchannel_color=" & Config.Chart_MAchannel_Color.ToArgb)
        PrintLine(f, "chart_RightMargin=" & Config.Chart_RightMargin)
        PrintLine(f, "chart_dark=" & Config.Chart_Dark)
        PrintLine(f, "chart2_dark=" & Config.Chart2_Dark)
        PrintLine(f, "chart_legend=" & Config.Chart_Legend)

        ' The benchmark type, chart type, workday filter, timeframe, normalisation flag and
        ' benchmark maximum are grouped after the display toggles.
        PrintLine(f, "chart_benchmarktype=" & Config.Chart_BenchmarkType)

        PrintLine(f, "chart_type=" & Config.Chart_Type)
        PrintLine(f, "chart_workdaysonly=" & Config.Chart_Workdaysonly)
        PrintLine(f, "chart_timeframe=" & Config.Chart_Timeframe)
        PrintLine(f, "chart_normalized=" & Config.Chart_Normalized)
        PrintLine(f, "chart_BMmax=" & Config.Chart_BMmax)


        ' The decimal places for the main and history quote views and the bank setting come after
        ' the chart keys with no header, so they belong to [Chart].
        PrintLine(f, "quote_decimal_main=" & Config.Quote_Decimal_Main)
        PrintLine(f, "quote_decimal_hist=" & Config.Quote_Decimal_Hist)
        PrintLine(f, "bank=" & Config.Bank)

        PrintLine(f, "")
        PrintLine(f, "[Backup]")
        ' The backup directory is written untrimmed, unlike most other paths. The frequency and
        ' last backup value use plain string conversion.
        PrintLine(f, "backup_directory=" & Config.Backup_Directory)
        PrintLine(f, "backup_frequency=" & Config.Backup_Frequency)
        PrintLine(f, "backup_last=" & Config.Backup_Last)


        ' Closing the file flushes the buffered lines to disk and frees the file number. Until
        ' this call runs, the new contents are not guaranteed to be fully on disk.
        FileClose(f)
    End Sub

End Module
End Namespace
