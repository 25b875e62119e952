' Holds the program's shared global state and record definitions: enums for message categories and
' transaction kinds, database and file paths, chart palettes, in-memory tables, ticker buffers,
' the Config settings structure, and fixed-layout record structures with matching column-index
' constants. Module members are shared by every form, so a value one form sets is visible
' everywhere, as with Merge1 and Merge2 filled by MergePortfolios. Field initializers run in
' textual order, and several declarations below depend on that order.
Imports System.Data.SqlClient

Namespace QC3x
Module Module1
    ''' <summary>
    ''' Message categories are numbered from 1, so an Integer left at 0 matches no member. Each
    ''' value is set explicitly, so inserting a new member does not renumber the others.
    ''' </summary>
    Enum enumMSG
        Action = 1
        ActionLog = 2
        ActionStatus = 3
        DBchange = 4
        Err = 5
    End Enum
    ''' <summary>
    ''' Transaction kinds run from Buy = 1 to ReInvDiv = 4. The Byte Type field of TransType can
    ''' hold any of them, but 0 is no named kind.
    ''' </summary>
    Enum enumTrans
        Buy = 1
        Sell = 2
        Div = 3
        ReInvDiv = 4
    End Enum
    Public Const ConnectionErrorMessage As String = "To run this sample, you must have SQL installed.  For instructions on installing SQL, view the documentation file."
    Public TimeRange As Integer = 10
    Public TimeRange2 As Integer = 9 'offset displayed time
    Public DBversion As Long = 52
    Public DrawingChart As Boolean = False
    Public ChartInitialized As Boolean = False
    ''' <summary>
    ''' Each palette starts empty under its name, so entries have to be added before a chart uses
    ''' it.
    ''' </summary>
    Public palette_light As New DevExpress.XtraCharts.Palette("Light Palette")
    Public palette_dark As New DevExpress.XtraCharts.Palette("Dark Palette")
    Public ServN As Integer = 0
    Public DB As String = "QC"
    ''' <summary>
    ''' Copied from DB once at initialization, which works only because DB is declared above.
    ''' Assigning DB later changes neither this field nor the two paths below.
    ''' </summary>
    Public file_DB_short As String = DB
    ''' <summary>
    ''' With DB = "QC", the data file resolves to the user's local application data folder plus
    ''' \QC.mdf, and the log file below to the same folder plus \QC_log.LDF.
    ''' </summary>
    Public file_DB As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\" + file_DB_short + ".mdf"
    Public file_DBlog As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\" + file_DB_short + "_log.LDF"
    Public DT1 As New DataTable
    Public DT3 As New DataTable
    Public DT2 As New DataTable
    ''' <summary>
    ''' TypeDS1 is declared before the three tables so it already exists when their initializers
    ''' call Tables.Add, which creates, names and returns each new table. Names must stay unique
    ''' within the set, so adding one of these names again throws.
    ''' </summary>
    Public TypeDS1 As New DataSet
    Public TypeTable1 As DataTable = TypeDS1.Tables.Add("StockExchangeTable")
    Public TypeTable2 As DataTable = TypeDS1.Tables.Add("HistSourceTable")
    Public ColTable1 As DataTable = TypeDS1.Tables.Add("ColorTable")
    Public typeRow1 As DataRow
    Public ColRow1 As DataRow
    Public ChartIndex As Integer = 0
    Public Stopp As Boolean = False
    ''' <summary>
    ''' This is a 1 by 1 array, because VB array bounds are inclusive upper bounds. Code that needs
    ''' more cells must ReDim it.
    ''' </summary>
    Public Result(0, 0) As String
    Public file_Log As String
    Public file_Tmp As String
    Public file_Lng As String
    Public file_Ini As String
    Public file_Loc As String
    Public file_Layout As String
    Public path_Layouts As String
    Public file_Layout_Transgrid As String
    Public file_LayoutPanels As String
    Public file_LayoutPanels_Default As String
    Public file_LayoutCustom As String
    Public file_Layout1 As String
    Public file_Layout2 As String
    Public file_instance As String
    Public file_Export As String
    ''' <summary>
    ''' Has one slot, index 0, which holds Nothing until a worker is assigned.
    ''' </summary>
    Public BGW(0) As System.ComponentModel.BackgroundWorker
    Public ServerId As Integer = 1
    Public Multiimport As Boolean = False
    Public Multiask As Boolean = False
    Public MultiText As String = ""
    Public Prog As New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Public Prog2 As New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    ''' <summary>
    ''' Text table indexed by number, as in q(581) for the merge dialog caption. It is Nothing until
    ''' assigned, so any form that reads it earlier fails.
    ''' </summary>
    Public q() As String
    Public askforLanguage As Integer
    Public Action As String
    Public Export1Quote As Boolean
    ''' <summary>
    ''' Both are Long, since one As clause covers the whole list. MergePortfolios puts the selected
    ''' tab's depot ID in Merge1 and the chosen partner ID in Merge2. It leaves Merge2 at 0 on
    ''' cancel or on an unreadable entry.
    ''' </summary>
    Public Merge1, Merge2 As Long
    Public Index As Long
    Public Counter As Long
    Public TickerChanged As Boolean = False
    ''' <summary>
    ''' Bounds are inclusive, so this holds 5 by 10 by 3 strings. The first bound equals TickerMax
    ''' and the second matches the ten labels in TickerLabel.
    ''' </summary>
    Public TickerText(4, 9, 2) As String
    Public TickerLoad As Integer
    Public TickerType As Integer
    ''' <summary>
    ''' Used as an upper bound, so Init gives each ticker array 5 elements, indexes 0 to 4.
    ''' </summary>
    Public Const TickerMax As Integer = 4
    Public Const TickerBasis As Integer = 8
    Public TickerLabel(9) As DevExpress.XtraEditors.LabelControl
    Public DockNewsPanel As Boolean = False
    Public DockValuePanel As Boolean = False
    Public DownLoading As Boolean = False
    Public Loaded As Boolean = False
    Public Instance As String
    Public SQLversion As Integer = 0
    Public NoSaveConfig As Boolean = False
    Public NoSaveLayout As Boolean = False
    Public DLversion As Date
    Public SQL_Instances As String = ""
    Public IndexBenchmarkList As New List(Of Int16)
    Public QCpath As String
    Public connectionString As String
    ''' <summary>
    ''' This is a value type, so assigning Config to another variable copies the scalar fields but
    ''' not the arrays, which both copies then share. Colors default to Color.Empty, strings to
    ''' Nothing and dates to the minimum Date until set.
    ''' </summary>
    Structure Configtype
        Public QCDB_location As String
        Public exportfile1, exportfile2, exportfile3, exportfile4 As String
        Public exporttype As Integer
        Public exportoverwrite As Integer
        Public AutoUpdate As Boolean
        Public autoupdatetime As Long
        Public autoupdatealllists As Boolean
        Public autoupdate24 As Boolean
        Public autoupdatefrom As Date
        Public autoupdateto As Date
        Public exportafterupdate As Boolean
        Public onstart_updateview As Boolean
        Public onstart_updateall As Boolean
        Public allow_negative_quotes As Boolean
        Public timeout As Integer
        Public exportall As Boolean
        Public exportseparate As Integer
        Public exportintraday As Integer
        Public exportFrom, exportTo As Date
        Public Intraday As Boolean
        Public exportformat_quicken, exportformat_custom1, exportformat_custom2, exportformat_custom3 As String
        Public exportname_quicken, exportname_custom1, exportname_custom2, exportname_custom3 As String
        Public stoploss As Boolean
        Public exportheader_quicken, exportheader_custom1, exportheader_custom2, exportheader_custom3 As String
        Public exportfooter_quicken, exportfooter_custom1, exportfooter_custom2, exportfooter_custom3 As String
        Public exportexe_quicken, exportexe_custom1, exportexe_custom2, exportexe_custom3 As String
        Public exportlaunch_quicken, exportlaunch_custom1, exportlaunch_custom2, exportlaunch_custom3 As Byte
        Public exportlaunchParam_quicken, exportlaunchParam_custom1, exportlaunchParam_custom2, exportlaunchParam_custom3 As Byte

        Public importfile1, importfile2, importfile3, importfile4 As String
        Public importtype As Integer
        Public importformat0, importformat1, importformat2, importformat3 As String
        Public importname_quicken, importname_custom1, importname_custom2, importname_custom3 As String
        Public importHeader0, importHeader1, importHeader2, importHeader3 As Byte
        Public importFooter0, importFooter1, importFooter2, importFooter3 As Byte

        Public Vola_days As Integer
        Public smtp_host As String
        Public smtp_authentication As Integer
        Public smtp_pophost As String
        Public smtp_username As String
        Public smtp_password As String
        Public smtp_from As String
        Public smtp_to As String
        Public smtp_slsb, smtp_list As Integer
        Public smtp_scheduled_list, smtp_scheduled_0, smtp_scheduled_1, smtp_scheduled_2, smtp_scheduled_3 As Integer
        Public smtp_time, smtp_time0, smtp_time1, smtp_time2, smtp_time3 As Date
        Public smtp_html As Integer

        ''' <summary>
        ''' These three arrays stay Nothing until Init is called, and indexing them earlier throws.
        ''' </summary>
        Public Ticker() As Boolean
        Public Ticker_url() As String
        Public Ticker_Color() As Color
        Public Language As Integer
        Public ShowHidden As Boolean
        Public Spectax As Boolean
        Public KeyClick As Boolean
        Public ResultClick As Boolean
        Public ShowFilter As Boolean
        Public AutoSize As Boolean
        Public Instance As String
        Public Skin As String
        Public Sparkdays As Integer
        Public Sparkcolor As Color
        Public UseProxy As Boolean
        Public ProxyName As String
        Public ProxyPort As Integer
        Public ProxyUsername As String
        Public ProxyPassword As String
        Public BGcolor_plus, BGcolor_pluslight, BGcolor_minus, BGcolor_minuslight, BGcolor_null As Color
        Public FGcolor_plus, FGcolor_minus As Color
        Public FGcolor_on As Boolean
        Public X As Integer
        Public LastServerUpdate As String
        Public ServerUpdate As Boolean
        Public TickerSpeed, TickerReload As Integer
        Public WindowState, WindowHeight, WindowWidth, WindowLeft, WindowTop As Integer
        Public Portfolio As Integer
        Public Chart_Volume, Chart_MA5, Chart_MA38, Chart_MA90, Chart_MA200 As Boolean
        Public Chart_MA5_Days, Chart_MA38_Days, Chart_MA90_Days, Chart_MA200_Days As Integer
        Public Chart_MA5_Color, Chart_MA38_Color, Chart_MA90_Color, Chart_MA200_Color As Color
        Public Chart_Trans As Boolean
        Public Chart_Start, Chart_End As Date
        Public Chart_Range As Integer
        Public Chart_Range2 As Integer
        Public Diagram As Integer
        Public Diagram_value, Diagram_invest, Diagram_profit As Boolean
        Public Chart_Momentum As Boolean
        Public Chart_RightMargin As Integer
        Public Chart_Dark As Boolean
        Public Chart2_Dark As Boolean
        Public Chart_Legend As Boolean
        Public Chart_Benchmark As Boolean
        Public Chart_BenchmarkType As Int16
        Public Chart_Type As Integer
        Public Chart_Workdaysonly As Boolean
        Public Chart_Timeframe As Integer
        Public Chart_Normalized As Boolean
        Public Chart_BB As Boolean
        Public Chart_BB_Factor As Double
        Public Chart_BB_Days As Integer
        Public Chart_BB_Color As Color
        Public Chart_Envelope As Boolean
        Public Chart_Envelope_Factor As Double
        Public Chart_Envelope_Days As Integer
        Public Chart_Envelope_Color As Color
        Public Chart_MAchannel As Boolean
        Public Chart_MAchannel_Dist1 As Double
        Public Chart_MAchannel_Dist2 As Double
        Public Chart_MAchannel_Days As Integer
        Public Chart_MAchannel_Color As Color
        Public Chart_slsb As Boolean
        Public Chart_ivst As Boolean
        Public Chart_sl_Color, Chart_sb_Color, Chart_iv_Color, Chart_st_Color, Chart_paid_Color As Color
        Public Chart_Aroon As Boolean
        Public Chart_Width, Chart_Height, Chart_Left, Chart_Top As Integer
        Public Bank As String
        Public Chart_AreaChart As Boolean
        Public Chart_AreaColor As Color
        Public Chart_Linear As Boolean
        Public Chart_BMmax As Int16
        Public Quote_Decimal_Main As Integer
        Public Quote_Decimal_Hist As Integer
        Public Backup_Directory As String
        Public Backup_Frequency As Integer
        Public Backup_Last As Date
        Public RSS_Enabled As Boolean
        Public Ticker_on As Boolean
        Public Ticker_DisplayTime As Integer
        ''' <summary>
        ''' Uses ReDim without Preserve, so calling Init again replaces all three arrays with fresh
        ''' ones of TickerMax + 1 elements. Any flags, URLs and colors already stored are lost.
        ''' </summary>
        Public Sub Init()
            ReDim Ticker(TickerMax)
            ReDim Ticker_url(TickerMax)
            ReDim Ticker_Color(TickerMax)
        End Sub
    End Structure
    ''' <summary>
    ''' The module-wide settings instance. Its fields hold type defaults until something assigns
    ''' them, and its ticker arrays stay Nothing until Config.Init runs.
    ''' </summary>
    Public Config As Configtype
''' <summary>
''' Sequential layout with Pack 2 keeps fields in declaration order and aligns none beyond 2 bytes
''' when the structure is marshaled. Reordering or retyping a field therefore changes the binary
''' layout.
''' </summary>
<System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, Pack:=2)>
    Structure HistType
        Public value As Single
        Public Value_date As Date
        Public volume As Single
        Public Open As Single
        Public Close As Single
        Public High As Single
        Public Low As Single
    End Structure
    ''' <summary>
    ''' Ordinal positions for history records. Low comes before High here, while HistType declares
    ''' High first, so fields must be mapped through these constants rather than by structure order.
    ''' </summary>
    Public Const H_HistID As Integer = 0
    Public Const H_ID As Integer = 1
    Public Const H_QuoteDate As Integer = 2
    Public Const H_Quote As Integer = 3
    Public Const H_Volume As Integer = 4
    Public Const H_Open1 As Integer = 5
    Public Const H_Close1 As Integer = 6
    Public Const H_Low As Integer = 7
    Public Const H_High As Integer = 8
    ''' <summary>
    ''' Uses the same packed layout as HistType. Each string carries both MarshalAs ByValTStr and
    ''' VBFixedString with equal lengths, so it has a fixed width in marshaled memory and in VB
    ''' record file I/O, where shorter values are padded and longer ones cut.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, Pack:=2)>
    Structure Stocktype
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=40), VBFixedString(40)> Public Item As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=12), VBFixedString(12)> Public WKN As String
        Public Server As Integer
        Public value As Single
        Public Updated_Date As Date
        Public Updated_Time As Date
        Public sl As Single
        Public quote_date As Date 'quote_date
        Public quote_time As Date
        Public sb As Single 'sb
        Public category_type As Byte
        Public category_region As Byte
        Public hide As Byte
        Public skip As Byte
        Public ExcludeFromExport As Byte
        Public Symbol_Is As Byte
        Public hist_format_marker As Int16
        Public sb_timex As Date
        ''' <summary>
        ''' This is the widest fixed field at 113 characters. Changing any of these lengths shifts
        ''' every later field in the record.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=113), VBFixedString(113)> Public comment As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=12), VBFixedString(12)> Public Ticker As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=3), VBFixedString(3)> Public Currency As String
        Public stockExchange As Byte
        ''' <summary>
        ''' These three single bytes keep their place in the fixed layout between stockExchange and
        ''' ISIN. Removing them would move ISIN.
        ''' </summary>
        Public dummy1 As Byte
        Public dummy2 As Byte
        Public dummy3 As Byte
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=12), VBFixedString(12)> Public ISIN As String
    End Structure
    ''' <summary>
    ''' Packed transaction record. Type takes an enumTrans value, and total is stored as its own
    ''' field rather than derived here from shares, price and fee.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, Pack:=2)>
    Structure TransType
        Public Date1 As Date
        Public Type As Byte
        Public shares As Single
        Public price As Single
        Public fee As Single
        Public total As Single
    End Structure
    ''' <summary>
    ''' Pairs an item ID and name with a benchmark ID and name. Unlike the Stocktype strings, Item
    ''' and Benchmark carry no fixed-length attributes.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, Pack:=2)>
    Structure BMS
        Public ItemID As Integer
        Public Item As String
        Public BenchmarkID As Integer
        Public Benchmark As String
    End Structure
    ''' <summary>
    ''' Ordinal positions for configuration data, with C_ConfigID first at 0.
    ''' </summary>
    Public Const C_ConfigID As Integer = 0
    Public Const C_Language As Integer = 1
    Public Const C_KeyClick As Integer = 2
    Public Const C_ResultClick As Integer = 3
    Public Const C_UseProxy As Integer = 4
    Public Const C_ProxyName As Integer = 5
    Public Const C_ProxyUsername As Integer = 6
    Public Const C_ProxyPassword As Integer = 7
    Public Const C_ProxyPort As Integer = 8
    ''' <summary>
    ''' These three constants have no As clause, so their Integer literals give them type Integer,
    ''' matching the constants above.
    ''' </summary>
    Public Const C_ExportFile = 9
    Public Const C_ExportAll = 10
    Public Const C_ExportType = 11
    Public Const MarkerNotDefined As Integer = -432014052
End Module
End Namespace
