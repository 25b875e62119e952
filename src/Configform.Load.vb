' Loads the configuration form. It binds the grids and lookup editors to tables of C_QCDataset,
' points each of the eight table adapters at connectionString and fills those tables, then writes
' q(n) captions and Config values into the controls on the form's tabs. Three two-column tables,
' DT1, DT2 and DT3, are built with a bracketed token in column 0 and a caption in column 1. Their
' captions become the pick lists of the export and import combo boxes before Check_Export and
' Check_Import run. A direct query reads the MinMax value of DBstatus into MinMaxDatum, and the
' method ends by filtering and focusing GridView6 and passing the focused row's CurID to Charting.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Deployment.Internal.CodeSigning
Imports DevExpress
Imports DevExpress.Charts.Native
Imports DevExpress.Utils.Internal
Imports DevExpress.XtraGrid.Printing

Namespace QC3x
Partial Public Class Configform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles MyBase.Load, so it runs each time the form loads, before it is first shown; it works
    ''' only on the form's own controls and on Config, C_QCDataset, connectionString and the Start
    ''' form.
    ''' </summary>
    Private Sub Configform_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' While this is in force, any runtime error is dropped and execution resumes at the next
        ' statement, such as a failed Fill, a missing row or a value that will not convert. Later
        ' controls still get their values, and a control whose assignment failed keeps its
        ' designer value.
        On Error Resume Next

        OptLine = 1

        ' Assigning the shared BindingContext means bindings on this form use the same currency
        ' managers as any other form using that context, so the row position in a table is shared
        ' rather than tracked per form.
        Me.BindingContext = QCDataset_BindingContext

        ' Each grid gets the whole dataset plus a DataMember naming one table, so it binds to that
        ' table; the tables are filled further down, and the bound grids pick up the rows as Fill
        ' adds them.
        CurrenciesGridControl1.DataSource = C_QCDataset
        CurrenciesGridControl1.DataMember = "Currencies"

        CategoryTypeGridControl.DataSource = C_QCDataset
        CategoryTypeGridControl.DataMember = "CategoryType"

        CategoryRegionGridControl.DataSource = C_QCDataset
        CategoryRegionGridControl.DataMember = "CategoryRegion"

        CategorySectorGridControl.DataSource = C_QCDataset
        CategorySectorGridControl.DataMember = "CategorySector"

        CategoryCustomGridControl.DataSource = C_QCDataset
        CategoryCustomGridControl.DataMember = "CategoryCustom"

        ' Grid cells edited with this lookup store the ServerID value while showing the server's
        ' Name, so Servers must be filled for names rather than IDs to appear.
        RepositoryItemLookUpEdit1.DataSource = C_QCDataset.Servers
        RepositoryItemLookUpEdit1.ValueMember = "ServerID"
        RepositoryItemLookUpEdit1.DisplayMember = "Name"

        ' The same arrangement applies to depots: cells keep DepotID and display DepotName.
        RepositoryItemLookUpEdit2.DataSource = C_QCDataset.Depots
        RepositoryItemLookUpEdit2.ValueMember = "DepotID"
        RepositoryItemLookUpEdit2.DisplayMember = "DepotName"

        ' Loop counter shared by the three combo-filling loops further down.
        Dim i As Long
        ' This separate connection serves only the single DBstatus query near the end; the command
        ' starts with empty text, which is set just before it executes.
        Dim MyConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(connectionString)
        Dim MyCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand("", MyConnection)

        ' Every adapter's connection string is set before any Fill, so all eight tables are read
        ' from the database named by connectionString and not from whatever connection the
        ' adapters were built with.
        ServersTableAdapter.Connection.ConnectionString = connectionString
        CategoryTypeTableAdapter.Connection.ConnectionString = connectionString
        CategoryRegionTableAdapter.Connection.ConnectionString = connectionString
        CategorySectorTableAdapter.Connection.ConnectionString = connectionString
        CategoryCustomTableAdapter.Connection.ConnectionString = connectionString
        CurrenciesTableAdapter.Connection.ConnectionString = connectionString
        CurHistTableAdapter.Connection.ConnectionString = connectionString
        DepotsTableAdapter.Connection.ConnectionString = connectionString

        ' Fill loads rows into the dataset tables already bound above; Servers and Depots also
        ' back the two lookup editors, and Depots is searched later to name the current depot.
        CurrenciesTableAdapter.Fill(C_QCDataset.Currencies)
        CurHistTableAdapter.Fill(C_QCDataset.CurHist)
        CategoryCustomTableAdapter.Fill(C_QCDataset.CategoryCustom)
        CategorySectorTableAdapter.Fill(C_QCDataset.CategorySector)
        CategoryRegionTableAdapter.Fill(C_QCDataset.CategoryRegion)
        CategoryTypeTableAdapter.Fill(C_QCDataset.CategoryType)
        ServersTableAdapter.Fill(C_QCDataset.Servers)
        DepotsTableAdapter.Fill(C_QCDataset.Depots)

        ' The form caption and most tab titles come from q(n). Tabs 5–8 and 14–17 instead show the
        ' configured export and import names, the same strings later shown in RadioGroup1,
        ' RadioGroup3 and TextEdit42–49.
        Me.Text = q(173)

        XtraTabPage1.Text = q(174)
        XtraTabPage2.Text = q(178)
        XtraTabPage3.Text = q(206)
        XtraTabPage4.Text = q(207)
        XtraTabPage5.Text = Config.exportname_quicken
        XtraTabPage6.Text = Config.exportname_custom1
        XtraTabPage7.Text = Config.exportname_custom2
        XtraTabPage8.Text = Config.exportname_custom3
        XtraTabPage14.Text = Config.importname_quicken
        XtraTabPage15.Text = Config.importname_custom1
        XtraTabPage16.Text = Config.importname_custom2
        XtraTabPage17.Text = Config.importname_custom3
        XtraTabPage9.Text = q(250)
        XtraTabPage18.Text = q(283)
        XtraTabPage19.Text = q(291)
        XtraTabPage20.Text = q(327)
        XtraTabPage21.Text = q(400)
        XtraTabPage22.Text = q(315)

        LabelControl1.Text = q(401)

        GroupControl19.Text = q(400)

        GroupControl20.Text = q(321)

        ' Each radio item's description is the matching configured name, item 0 for the quicken
        ' variant and items 1–3 for custom1–custom3. RadioGroup1 and RadioGroup3 are later
        ' positioned by Config.exporttype and Config.importtype against this order.
        RadioGroup1.Properties.Items.Item(0).Description = Config.exportname_quicken
        RadioGroup1.Properties.Items.Item(1).Description = Config.exportname_custom1
        RadioGroup1.Properties.Items.Item(2).Description = Config.exportname_custom2
        RadioGroup1.Properties.Items.Item(3).Description = Config.exportname_custom3
        RadioGroup3.Properties.Items.Item(0).Description = Config.importname_quicken
        RadioGroup3.Properties.Items.Item(1).Description = Config.importname_custom1
        RadioGroup3.Properties.Items.Item(2).Description = Config.importname_custom2
        RadioGroup3.Properties.Items.Item(3).Description = Config.importname_custom3

        ' Captions repeat across four sets of labels, so each q(n) here goes to four labels at a
        ' time, and q(214) goes to eight.
        LabelControl5.Text = q(424)
        Label6.Text = q(205)
        Label15.Text = q(205)
        Label20.Text = q(205)
        Label25.Text = q(205)
        Label7.Text = q(212)
        Label14.Text = q(212)
        Label19.Text = q(212)
        Label24.Text = q(212)
        Label8.Text = q(213)
        Label13.Text = q(213)
        Label18.Text = q(213)
        Label23.Text = q(213)
        Label9.Text = q(214)
        Label10.Text = q(214)
        Label11.Text = q(214)
        Label12.Text = q(214)
        Label16.Text = q(214)
        Label17.Text = q(214)
        Label21.Text = q(214)
        Label22.Text = q(214)
        Label26.Text = q(216)
        Label81.Text = q(328)
        Label82.Text = q(329)
        Label83.Text = q(330)
        Label84.Text = q(332)
        Label85.Text = q(333)
        Label89.Text = q(496)

        CheckEdit5.Text = q(215)
        CheckEdit6.Text = q(215)
        CheckEdit8.Text = q(215)
        CheckEdit9.Text = q(215)
        CheckEdit10.Text = q(249)
        CheckEdit11.Text = q(249)
        CheckEdit12.Text = q(249)
        CheckEdit13.Text = q(249)
        SimpleButton13.Text = q(8)
        SimpleButton13.ToolTip = q(360)

        KeyclickCheckEdit.Text = q(175)
        ResultclickCheckEdit.Text = q(176)
        GroupControl1.Text = q(177)

        GroupControl2.Text = q(179)
        UseProxyCheckEdit.Text = q(180)
        Label1.Text = q(181)
        Label2.Text = q(182)
        Label3.Text = q(183)
        Label4.Text = q(184)

        ' q(200) and q(559) each go to eight labels, assigned in alternating groups of four.
        Label5.Text = q(200)
        Label90.Text = q(200)
        Label91.Text = q(200)
        Label92.Text = q(200)
        Label93.Text = q(559)
        Label94.Text = q(559)
        Label95.Text = q(559)
        Label96.Text = q(559)
        Label27.Text = q(200)
        Label99.Text = q(200)
        Label101.Text = q(200)
        Label103.Text = q(200)
        Label97.Text = q(559)
        Label98.Text = q(559)
        Label100.Text = q(559)
        Label102.Text = q(559)

        CheckEdit1.Text = q(201)
        CheckEdit2.Text = q(202)
        CheckEdit3.Text = q(203)
        CheckEdit4.Text = q(204)
        GroupControl3.Text = q(199)
        GroupControl4.Text = q(205)
        GroupControl6.Text = q(252)

        ' q(252) goes to GroupControl6 and to five labels, while q(253), q(254) and q(255) each go
        ' to four labels.
        Label49.Text = q(252)
        Label51.Text = q(252)
        Label52.Text = q(252)
        Label53.Text = q(252)
        Label54.Text = q(252)
        Label50.Text = q(253)
        Label55.Text = q(253)
        Label56.Text = q(253)
        Label57.Text = q(253)
        Label58.Text = q(254)
        Label61.Text = q(254)
        Label63.Text = q(254)
        Label65.Text = q(254)
        Label59.Text = q(255)
        Label60.Text = q(255)
        Label62.Text = q(255)
        Label64.Text = q(255)

        Label67.Text = q(272)
        GroupControl7.Text = q(273)
        CheckEdit22.Text = q(274)
        Label68.Text = q(275)
        Label69.Text = q(276)
        Label70.Text = q(277)
        Label71.Text = q(278)
        Label72.Text = q(279)

        GroupControl8.Text = q(284)
        Label73.Text = q(285)
        Label74.Text = q(286)
        Label75.Text = q(287)
        Label76.Text = q(288)
        Label77.Text = q(289)
        Label78.Text = q(290)

        Label86.Text = q(354)
        Label87.Text = q(388)
        CheckEdit28.Text = q(344)
        CheckEdit29.Text = q(345)
        CheckEdit30.Text = q(427)
        CheckEdit36.Text = q(575)
        CheckEdit37.Text = q(576)
        CheckEdit38.Text = q(577)

        GroupControl12.Text = q(404)

        GroupControl14.Text = q(426)
        GroupControl15.Text = q(428)
        CheckEdit31.Text = q(429)
        LabelControl6.Text = q(430)
        LabelControl7.Text = q(431)

        LabelControl8.Text = q(438)

        ' colQuoteDate shares q(229) with the [&Date] token caption in the export and import
        ' tables below, so the column header and the token read alike.
        GridView7.ViewCaption = q(385)
        GridView8.ViewCaption = q(432)

        colQuoteDate.Caption = q(229)
        colQuote.Caption = q(385)
        colDepotID.Caption = q(3)
        colItem.Caption = q(34)

        SimpleButton5.Text = q(441)
        SimpleButton5.ToolTip = q(442)

        SimpleButton8.Text = q(207)

        ' Four numbered captions are built as q(374) plus a space and a digit; for example,
        ' LabelControl11 gets q(374) followed by " 3".
        LabelControl9.Text = q(374) & " 1"
        LabelControl10.Text = q(374) & " 2"
        LabelControl11.Text = q(374) & " 3"
        LabelControl12.Text = q(374) & " 4"

        LabelControl26.Text = q(62)
        LabelControl27.Text = q(569)
        LabelControl28.Text = q(570)
        LabelControl29.Text = q(93)
        LabelControl30.Text = q(94)
        CheckEdit35.Text = q(571)

        GroupControl17.Text = q(314)
        SimpleButton9.Text = q(335)

        LabelControl13.Text = q(277)
        LabelControl14.Text = q(278)
        LabelControl15.Text = q(480)
        CheckEdit32.Text = q(479)

        LabelControl18.Text = q(573)
        ' The "(0...10)" suffix is caption text only; nothing here limits the related value to
        ' that range.
        LabelControl16.Text = q(482) & " (0...10)"

        LabelControl17.Text = q(483)

        LabelControl31.Text = q(481)
        LabelControl32.Text = q(482)
        LabelControl33.Text = q(483)

        LabelControl34.Text = q(574)

        ' This uses the same numbering pattern with q(572), giving " 1" and " 2".
        LabelControl35.Text = q(572) & " 1"
        LabelControl36.Text = q(572) & " 2"
        LabelControl37.Text = q(483)
        LabelControl38.Text = q(580)

        LabelControl45.Text = q(679)
        LabelControl46.Text = q(688)
        CheckEdit33.Text = q(485)
        CheckEdit34.Text = q(486)
        Label88.Text = q(487)

        GroupControl18.Text = q(513)
        LabelControl22.Text = q(560)
        LabelControl23.Text = q(561)

        ' The group caption joins two q(n) strings with " / ", the same two strings shown
        ' separately on LabelControl24 and LabelControl25.
        GroupControl5.Text = q(566) & " / " & q(567)

        ' The first button of both path editors gets caption q(565).
        ButtonEdit20.Properties.Buttons.Item(0).Caption = q(565)
        ButtonEdit21.Properties.Buttons.Item(0).Caption = q(565)
        LabelControl24.Text = q(566)
        LabelControl25.Text = q(567)

        LabelControl40.Text = q(599)
        LabelControl41.Text = q(600)
        LabelControl42.Text = q(434)
        LabelControl43.Text = q(95)
        LabelControl44.Text = q(375)
        CheckEdit39.Text = q(642)

        ' ButtonEdit20 shows QCpath and ButtonEdit21 the folder the executable started from;
        ' ButtonEdit12 in the archive section shows QCpath too.
        ButtonEdit20.EditValue = QCpath
        ButtonEdit21.EditValue = Application.StartupPath

        ' --- PROXY Access ---
        proxy_Access()

        ' --- Quelle 
        GridView6.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)

        ' Header and cell text of these five GridView6 columns are centred, and their captions
        ' follow right after.
        colCurrency1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        colCurrency1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colSymbol1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        colSymbol1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colAutoUpdate1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        colAutoUpdate1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colInverse.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        colInverse.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colServerID1.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        colServerID1.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        colCurrency1.Caption = q(185)
        colAutoUpdate1.Caption = q(187)
        colInverse.Caption = q(557)
        colSymbol1.Caption = q(188)
        colServerID1.Caption = q(189)
        SimpleButton1.Text = q(10)
        SimpleButton2.Text = q(190)


        '================================================

        ' Apply the same settings to other grids (all)
        GridView2.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        ' These settings hide the grouping panel, place the new-row line at the bottom for
        ' appending records, and turn off master-detail so rows do not expand into child views.
        GridView2.OptionsView.ShowGroupPanel = False
        GridView2.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
        GridView2.OptionsDetail.EnableMasterViewMode = False
        ' Clearing UseForeColor on the header, footer and group footer stops these appearances
        ' from forcing a text colour, so the skin's colours apply.
        GridView2.Appearance.HeaderPanel.Options.UseForeColor = False
        GridView2.Appearance.FooterPanel.Options.UseForeColor = False
        GridView2.Appearance.GroupFooter.Options.UseForeColor = False

        ' GridView3, GridView4 and GridView5 receive exactly the same seven settings as GridView2.
        GridView3.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView3.OptionsView.ShowGroupPanel = False
        GridView3.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
        GridView3.OptionsDetail.EnableMasterViewMode = False
        GridView3.Appearance.HeaderPanel.Options.UseForeColor = False
        GridView3.Appearance.FooterPanel.Options.UseForeColor = False
        GridView3.Appearance.GroupFooter.Options.UseForeColor = False

        GridView4.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView4.OptionsView.ShowGroupPanel = False
        GridView4.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
        GridView4.OptionsDetail.EnableMasterViewMode = False
        GridView4.Appearance.HeaderPanel.Options.UseForeColor = False
        GridView4.Appearance.FooterPanel.Options.UseForeColor = False
        GridView4.Appearance.GroupFooter.Options.UseForeColor = False

        GridView5.Appearance.HeaderPanel.Font = New Font("Tahoma", 6.8, FontStyle.Bold)
        GridView5.OptionsView.ShowGroupPanel = False
        GridView5.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
        GridView5.OptionsDetail.EnableMasterViewMode = False
        GridView5.Appearance.HeaderPanel.Options.UseForeColor = False
        GridView5.Appearance.FooterPanel.Options.UseForeColor = False
        GridView5.Appearance.GroupFooter.Options.UseForeColor = False


        ' The category column captions reuse q(84)–q(87), which are also the captions of the
        ' [&Cat.*] tokens in DT1.
        colCategoryType.Caption = q(84)
        colCategoryRegion.Caption = q(85)
        colCategorySector.Caption = q(86)
        colCategoryCustom.Caption = q(87)
        ' Relation indexes start at 0, so 1 selects the second relation of GridView6's master rows
        ' as the default detail.
        GridView6.DefaultRelationIndex = 1

        ' This text appears in GridView7's empty new-row line.
        GridView7.NewItemRowText = q(433)

        ' Hauptkurse
        colQuoteDate.SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        ' GridView6 gets the same foreground-colour release as the other grids; colQuoteDate above
        ' is sorted descending, so the newest quote date comes first.
        GridView6.Appearance.HeaderPanel.Options.UseForeColor = False
        GridView6.Appearance.FooterPanel.Options.UseForeColor = False
        GridView6.Appearance.GroupFooter.Options.UseForeColor = False

        ' Implicit conversions such as the Tooltip-to-Integer assignment further down compile only
        ' with Option Strict off, so Config values of another type are converted here. A failed
        ' conversion is skipped, leaving the control as it was.
        KeyclickCheckEdit.Checked = Config.KeyClick
        ResultclickCheckEdit.Checked = Config.ResultClick
        UseProxyCheckEdit.Checked = Config.UseProxy
        ProxyNameTextEdit.Text = Config.ProxyName
        ProxyPortTextEdit.Text = Config.ProxyPort
        ProxyUsernameTextEdit.Text = Config.ProxyUsername
        ProxyPasswordTextEdit.Text = Config.ProxyPassword


        ' EditValue takes an Object, so Config.AutoUpdate is handed to the check editor as it is,
        ' without an explicit conversion to Boolean.
        CheckEdit22.EditValue = Config.AutoUpdate


        CheckEdit30.EditValue = Config.exportafterupdate

        CheckEdit36.EditValue = Config.allow_negative_quotes
        CheckEdit37.EditValue = Config.onstart_updateview
        CheckEdit38.EditValue = Config.onstart_updateall

        ' RadioGroup4 is selected by value rather than by position, SpinEdit9 holds
        ' autoupdatetime, and the two time editors hold autoupdatefrom and autoupdateto.
        RadioGroup4.EditValue = Config.autoupdate24
        SpinEdit9.EditValue = Config.autoupdatetime
        TimeEdit1.EditValue = Config.autoupdatefrom
        TimeEdit2.EditValue = Config.autoupdateto

        ' +++ Export Einstellungen +++
        ButtonEdit1.Text = Config.exportfile1
        ' File paths and programs for the four export variants are loaded in the order quicken,
        ' custom1, custom2, custom3; the editor numbers are not consecutive, so match each one by
        ' its Config field.
        ButtonEdit14.Text = Config.exportfile2
        ButtonEdit15.Text = Config.exportfile3
        ButtonEdit16.Text = Config.exportfile4
        ButtonEdit2.Text = Config.exportexe_quicken
        ButtonEdit3.Text = Config.exportexe_custom1
        ButtonEdit5.Text = Config.exportexe_custom2
        ButtonEdit6.Text = Config.exportexe_custom3
        ' SelectedIndex picks a radio item by position, so Config.exporttype has to be 0–3 to
        ' select one of the four items described above.
        RadioGroup1.SelectedIndex = Config.exporttype
        ' Format, header and footer per variant; for custom1–custom3 the editor numbers run
        ' downward, e.g. TextEdit6, TextEdit5 and TextEdit4 take custom1's format, header and
        ' footer.
        TextEdit1.Text = Config.exportformat_quicken
        TextEdit2.Text = Config.exportheader_quicken
        TextEdit3.Text = Config.exportfooter_quicken
        TextEdit6.Text = Config.exportformat_custom1
        TextEdit5.Text = Config.exportheader_custom1
        TextEdit4.Text = Config.exportfooter_custom1
        TextEdit9.Text = Config.exportformat_custom2
        TextEdit8.Text = Config.exportheader_custom2
        TextEdit7.Text = Config.exportfooter_custom2
        TextEdit12.Text = Config.exportformat_custom3
        TextEdit11.Text = Config.exportheader_custom3
        TextEdit10.Text = Config.exportfooter_custom3
        ' These are the same names already used as tab titles and radio descriptions above, shown
        ' here as editable text.
        TextEdit42.Text = Config.exportname_quicken
        TextEdit43.Text = Config.exportname_custom1
        TextEdit44.Text = Config.exportname_custom2
        TextEdit45.Text = Config.exportname_custom3
        TextEdit46.Text = Config.importname_quicken
        TextEdit47.Text = Config.importname_custom1
        TextEdit48.Text = Config.importname_custom2
        TextEdit49.Text = Config.importname_custom3


        CheckEdit1.Checked = Config.exportoverwrite
        CheckEdit2.Checked = Config.exportall
        ' This runs right after CheckEdit2 receives Config.exportall, so the extracted handler
        ' code works on the loaded value rather than the designer default.
        CheckEdit2_EditValueChangedExtracted()
        CheckEdit3.Checked = Config.exportintraday
        CheckEdit4.Checked = Config.exportseparate
        ' The launch-parameter editors are rotated: CheckEdit11, 12 and 13 take quicken, custom1
        ' and custom2, while CheckEdit10 takes custom3.
        CheckEdit11.Checked = Config.exportlaunchParam_quicken
        CheckEdit12.Checked = Config.exportlaunchParam_custom1
        CheckEdit13.Checked = Config.exportlaunchParam_custom2
        CheckEdit10.Checked = Config.exportlaunchParam_custom3
        ' CheckEdit5, 6, 8 and 9 take the launch flags of quicken and custom1–custom3; these are
        ' the editors captioned q(215) earlier.
        CheckEdit5.Checked = Config.exportlaunch_quicken
        CheckEdit6.Checked = Config.exportlaunch_custom1
        CheckEdit8.Checked = Config.exportlaunch_custom2
        CheckEdit9.Checked = Config.exportlaunch_custom3


        ' +++ Archiv +++
        ButtonEdit12.Text = QCpath

        ' In the archive section, RadioGroup5's four items are described by q(409)–q(412).
        GroupControl13.Text = q(407)
        LabelControl2.Text = q(408)
        LabelControl3.Text = q(413)

        RadioGroup5.Properties.Items.Item(0).Description = q(409)
        RadioGroup5.Properties.Items.Item(1).Description = q(410)
        RadioGroup5.Properties.Items.Item(2).Description = q(411)
        RadioGroup5.Properties.Items.Item(3).Description = q(412)

        ' Setting 0 first gives RadioGroup5 a defined value even if reading or applying
        ' Config.Backup_Frequency fails, because the failed second assignment is skipped and 0
        ' remains.
        RadioGroup5.EditValue = 0
        RadioGroup5.EditValue = Config.Backup_Frequency

        ButtonEdit13.Text = Config.Backup_Directory

        ' The Tooltip text of the main window's selected tab is used as a DepotID and converted to
        ' Integer. An empty or non-numeric Tooltip makes the conversion fail, so CurrentDepot
        ' stays 0.
        Dim CurrentDepot As Integer = 0
        CurrentDepot = Start.XtraTabControl1.SelectedTabPage.Tooltip
        ' q(13) is the fallback name. It remains when CurrentDepot is 0 or less, and also when
        ' FindByDepotID finds no row, because reading DepotName from Nothing raises an error that
        ' is skipped. For example, Tooltip "3" with a Depots row of ID 3 shows that row's name,
        ' while Tooltip "3" with no such row keeps q(13).
        Dim CurrentDepotname As String = q(13)

        If CurrentDepot > 0 Then
            CurrentDepotname = C_QCDataset.Depots.FindByDepotID(CurrentDepot).DepotName
        End If


        ' The caption becomes q(495) followed by the depot name in square brackets.
        LabelControl19.Text = q(495) & " [" & CurrentDepotname & "]"
        LabelControl20.Text = q(277)
        LabelControl21.Text = q(278)

        LabelControl4.Text = Config.Backup_Last


        ' +++ Chart +++
        TextEdit35.Text = BaseCurrency

        ' The chart settings mirror Config field by field: day counts and factors go into text
        ' editors as text, and colours go into colour editors by value.
        TextEdit36.Text = Config.Chart_MA5_Days
        TextEdit37.Text = Config.Chart_MA38_Days
        TextEdit38.Text = Config.Chart_MA90_Days
        TextEdit39.Text = Config.Chart_MA200_Days
        TextEdit40.Text = Config.Chart_Envelope_Factor
        TextEdit41.Text = Config.Chart_Envelope_Days
        ColorEdit17.EditValue = Config.Chart_Envelope_Color
        ' TextEdit51 takes the factor and TextEdit50 the days, the reverse of the numbering used
        ' for the envelope pair TextEdit40 and TextEdit41.
        TextEdit51.Text = Config.Chart_BB_Factor
        TextEdit50.Text = Config.Chart_BB_Days
        ColorEdit24.EditValue = Config.Chart_BB_Color
        ColorEdit25.EditValue = Config.Chart_MAchannel_Color
        ' For the moving-average channel, TextEdit53 and TextEdit52 take the two distances and
        ' TextEdit54 the day count.
        TextEdit53.EditValue = Config.Chart_MAchannel_Dist1
        TextEdit52.EditValue = Config.Chart_MAchannel_Dist2
        TextEdit54.EditValue = Config.Chart_MAchannel_Days
        TextEdit55.EditValue = Config.Chart_BMmax
        ColorEdit13.EditValue = Config.Chart_MA5_Color
        ColorEdit14.EditValue = Config.Chart_MA38_Color
        ColorEdit15.EditValue = Config.Chart_MA90_Color
        ColorEdit16.EditValue = Config.Chart_MA200_Color
        ColorEdit18.EditValue = Config.Chart_paid_Color
        ColorEdit19.EditValue = Config.Chart_sl_Color
        ColorEdit20.EditValue = Config.Chart_sb_Color
        ColorEdit21.EditValue = Config.Chart_iv_Color
        ColorEdit22.EditValue = Config.Chart_st_Color
        ColorEdit23.EditValue = Config.Chart_AreaColor
        CheckEdit35.EditValue = Config.Chart_AreaChart
        CheckEdit39.Checked = Config.Chart_Workdaysonly

        ' +++ Export +++
        DT1 = DT1

        ' Clear removes existing rows; two columns are then added, Command for the bracketed token
        ' and Text for its q(n) caption.
        DT1.Clear()
        DT1.Columns.Add("Command")
        DT1.Columns.Add("Text")

        ' Row order matters because the combo boxes below receive the captions in this same order,
        ' so combo item i corresponds to DT1 row i and its token. There are 36 rows, from [&Name]
        ' at index 0 to [&Cat.Custom] at index 35.
        DT1.Rows.Add("[&Name]", q(218))
        DT1.Rows.Add("[&Quote]", q(219))
        DT1.Rows.Add("[&Quote.Int]", q(220))
        DT1.Rows.Add("[&Quote.Frac]", q(221))
        DT1.Rows.Add("[&Currency]", q(222))
        DT1.Rows.Add("[&CurrencyRate]", q(223))
        DT1.Rows.Add("[&BR]", q(224))
        DT1.Rows.Add("[&WKN]", q(225))
        DT1.Rows.Add("[&ISIN]", q(226))
        DT1.Rows.Add("[&Ticker]", q(227))
        DT1.Rows.Add("[&Volume]", q(228))
        DT1.Rows.Add("[&Date]", q(229))
        DT1.Rows.Add("[&Date.Day]", q(230))
        DT1.Rows.Add("[&Date.Month]", q(231))
        DT1.Rows.Add("[&Date.Year]", q(232))
        DT1.Rows.Add("[&Date.YearYY]", q(419))
        DT1.Rows.Add("[&Time]", q(233))
        DT1.Rows.Add("[&Time.Hour]", q(234))
        DT1.Rows.Add("[&Time.Minute]", q(235))
        DT1.Rows.Add("[&Open]", q(236))
        DT1.Rows.Add("[&Open.Int]", q(237))
        DT1.Rows.Add("[&Open.Frac]", q(238))
        DT1.Rows.Add("[&Close]", q(239))
        DT1.Rows.Add("[&Close.Int]", q(240))
        DT1.Rows.Add("[&Close.Frac]", q(241))
        DT1.Rows.Add("[&Low]", q(242))
        DT1.Rows.Add("[&Low.Int]", q(243))
        DT1.Rows.Add("[&Low.Frac]", q(244))
        DT1.Rows.Add("[&High]", q(245))
        DT1.Rows.Add("[&High.Int]", q(246))
        DT1.Rows.Add("[&High.Frac]", q(247))
        DT1.Rows.Add("[&CountryCode]", q(558))
        DT1.Rows.Add("[&Cat.Type]", q(84))
        DT1.Rows.Add("[&Cat.Region]", q(85))
        DT1.Rows.Add("[&Cat.Sector]", q(86))
        DT1.Rows.Add("[&Cat.Custom]", q(87))

        ' DT2 is a 14-row list without price tokens (quote, open, close, low, high) but with
        ' [&Timestamp]; it feeds the other four export combos.
        DT2.Clear()
        DT2.Columns.Add("Command")
        DT2.Columns.Add("Text")

        DT2.Rows.Add("[&BR]", q(224))
        DT2.Rows.Add("[&WKN]", q(225))
        DT2.Rows.Add("[&ISIN]", q(226))
        DT2.Rows.Add("[&Ticker]", q(227))
        DT2.Rows.Add("[&Name]", q(218))
        DT2.Rows.Add("[&Date]", q(229))
        DT2.Rows.Add("[&Date.Day]", q(230))
        DT2.Rows.Add("[&Date.Month]", q(231))
        DT2.Rows.Add("[&Date.Year]", q(232))
        DT2.Rows.Add("[&Time]", q(233))
        DT2.Rows.Add("[&Time.Hour]", q(234))
        DT2.Rows.Add("[&Time.Minute]", q(235))
        DT2.Rows.Add("[&Timestamp]", q(248))
        DT2.Rows.Add("[&CountryCode]", q(558))


        ' 1. Tabelle
        ComboBoxEdit1.Properties.Items.Clear()
        ' Each list is emptied before refilling, so loading the form again does not append a
        ' second copy of the captions.
        ComboBoxEdit2.Properties.Items.Clear()
        ' 2. Tabelle
        ComboBoxEdit3.Properties.Items.Clear()
        ComboBoxEdit4.Properties.Items.Clear()
        ' 3. Tabelle
        ComboBoxEdit5.Properties.Items.Clear()
        ComboBoxEdit6.Properties.Items.Clear()
        ' 4. Tabelle
        ComboBoxEdit7.Properties.Items.Clear()
        ComboBoxEdit8.Properties.Items.Clear()


        ' HideTextEditor makes each combo a pure drop-down list, so the user can only pick one of
        ' the captions added below and cannot type other text.
        ComboBoxEdit1.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit4.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit6.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit8.Properties.TextEditStyle = TextEditStyles.HideTextEditor


        ComboBoxEdit2.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit3.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit5.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit7.Properties.TextEditStyle = TextEditStyles.HideTextEditor

        ' Erstelle eine Liste aus der Tabelle "Command"
        For i = 0 To DT1.Rows.Count - 1 'Spaltenindex von 0 an gesehen
            ' Item(1) is the Text column, so the combos list captions, not tokens; ComboBoxEdit1,
            ' 4, 6 and 8 each end up with DT1's 36 captions. With an empty table, Count − 1 is −1
            ' and the loop body never runs.
            ComboBoxEdit1.Properties.Items.Add(DT1.Rows(i).Item(1))
            ComboBoxEdit4.Properties.Items.Add(DT1.Rows(i).Item(1))
            ComboBoxEdit6.Properties.Items.Add(DT1.Rows(i).Item(1))
            ComboBoxEdit8.Properties.Items.Add(DT1.Rows(i).Item(1))
        Next i

        ' Erstelle eine Liste aus der Tabelle "Command" (2)
        For i = 0 To DT2.Rows.Count - 1 'Spaltenindex von 0 an gesehen
            ' ComboBoxEdit2, 3, 5 and 7 receive DT2's 14 captions in row order, with index 0 being
            ' q(224) for [&BR].
            ComboBoxEdit2.Properties.Items.Add(DT2.Rows(i).Item(1))
            ComboBoxEdit3.Properties.Items.Add(DT2.Rows(i).Item(1))
            ComboBoxEdit5.Properties.Items.Add(DT2.Rows(i).Item(1))
            ComboBoxEdit7.Properties.Items.Add(DT2.Rows(i).Item(1))
        Next i

        ' Check_Export runs only after both combo sets are filled and all export settings are
        ' loaded, so it sees the complete loaded state.
        Check_Export()


        ' DateEdit1 starts at the stored export start date and DateEdit7 at the current date and
        ' time.
        DateEdit1.EditValue = Config.exportFrom
        DateEdit7.EditValue = Now

        ' RadioGroup3 is set by position among the four import items described above. The
        ' header/footer spin editors are paired out of order: SpinEdit1/2 serve variant 0, then
        ' 4/3, 6/5 and 8/7 serve variants 1–3.
        RadioGroup3.SelectedIndex = Config.importtype
        TextEdit25.Text = Config.importformat0
        TextEdit26.Text = Config.importformat1
        TextEdit27.Text = Config.importformat2
        TextEdit28.Text = Config.importformat3
        SpinEdit1.Value = Config.importHeader0
        SpinEdit2.Value = Config.importFooter0
        SpinEdit4.Value = Config.importHeader1
        SpinEdit3.Value = Config.importFooter1
        SpinEdit6.Value = Config.importHeader2
        SpinEdit5.Value = Config.importFooter2
        SpinEdit8.Value = Config.importHeader3
        SpinEdit7.Value = Config.importFooter3
        ButtonEdit7.Text = Config.importfile1
        ButtonEdit17.Text = Config.importfile2
        ButtonEdit18.Text = Config.importfile3
        ButtonEdit19.Text = Config.importfile4

        ' DT3 has 29 rows with [&Variable] at index 0; unlike DT1 it has no currency, country,
        ' category or two-digit-year tokens.
        DT3.Columns.Add("Command")
        DT3.Columns.Add("Text")

        DT3.Rows.Add("[&Variable]", q(256))
        DT3.Rows.Add("[&BR]", q(224))
        DT3.Rows.Add("[&Quote]", q(219))
        DT3.Rows.Add("[&Quote.Int]", q(220))
        DT3.Rows.Add("[&Quote.Frac]", q(221))
        DT3.Rows.Add("[&WKN]", q(225))
        DT3.Rows.Add("[&ISIN]", q(226))
        DT3.Rows.Add("[&Ticker]", q(227))
        DT3.Rows.Add("[&Name]", q(218))
        DT3.Rows.Add("[&Volume]", q(228))
        DT3.Rows.Add("[&Date]", q(229))
        DT3.Rows.Add("[&Date.Day]", q(230))
        DT3.Rows.Add("[&Date.Month]", q(231))
        DT3.Rows.Add("[&Date.Year]", q(232))
        DT3.Rows.Add("[&Time]", q(233))
        DT3.Rows.Add("[&Time.Hour]", q(234))
        DT3.Rows.Add("[&Time.Minute]", q(235))
        DT3.Rows.Add("[&Open]", q(236))
        DT3.Rows.Add("[&Open.Int]", q(237))
        DT3.Rows.Add("[&Open.Frac]", q(238))
        DT3.Rows.Add("[&Close]", q(239))
        DT3.Rows.Add("[&Close.Int]", q(240))
        DT3.Rows.Add("[&Close.Frac]", q(241))
        DT3.Rows.Add("[&Low]", q(242))
        DT3.Rows.Add("[&Low.Int]", q(243))
        DT3.Rows.Add("[&Low.Frac]", q(244))
        DT3.Rows.Add("[&High]", q(245))
        DT3.Rows.Add("[&High.Int]", q(246))
        DT3.Rows.Add("[&High.Frac]", q(247))

        ' +++ importieren +++
        ' 1. Tabelle
        ComboBoxEdit17.Properties.Items.Clear()
        ' 2. Tabelle
        ComboBoxEdit18.Properties.Items.Clear()
        ' 3. Tabelle
        ComboBoxEdit19.Properties.Items.Clear()
        ' 4. Tabelle
        ComboBoxEdit20.Properties.Items.Clear()

        ' The four import combos get the same pick-only style and are then filled with DT3's
        ' captions.
        ComboBoxEdit17.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit18.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit19.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        ComboBoxEdit20.Properties.TextEditStyle = TextEditStyles.HideTextEditor

        ' Erstelle eine Liste aus der Tabelle "Command"
        For i = 0 To DT3.Rows.Count - 1 'Spaltenindex von 0 an gesehen
            ' ComboBoxEdit17–20 each receive all 29 DT3 captions, so item i maps back to DT3 row
            ' i.
            ComboBoxEdit17.Properties.Items.Add(DT3.Rows(i).Item(1))
            ComboBoxEdit18.Properties.Items.Add(DT3.Rows(i).Item(1))
            ComboBoxEdit19.Properties.Items.Add(DT3.Rows(i).Item(1))
            ComboBoxEdit20.Properties.Items.Add(DT3.Rows(i).Item(1))
        Next i

        ' Check_Import runs after the import combos and all import settings are loaded.
        Check_Import()

        ' Five background colour settings run from BGcolor_plus to BGcolor_minus, followed by the
        ' two foreground colours.
        ColorEdit1.EditValue = Config.BGcolor_plus
        ColorEdit2.EditValue = Config.BGcolor_pluslight
        ColorEdit3.EditValue = Config.BGcolor_null
        ColorEdit4.EditValue = Config.BGcolor_minuslight
        ColorEdit5.EditValue = Config.BGcolor_minus

        ColorEdit11.EditValue = Config.FGcolor_plus
        ColorEdit12.EditValue = Config.FGcolor_minus
        SpinEdit10.Value = Config.X
        CheckEdit31.EditValue = Config.FGcolor_on

        ' +++ Quotetiker +++
        CheckEdit23.EditValue = Config.Ticker(0)
        ' The five ticker slots are indexed 0–4, and each slot's flag, URL and colour go to
        ' CheckEdit23–27, TextEdit29–33 and ColorEdit6–10 in step; for example, slot 2 maps to
        ' CheckEdit25, TextEdit31 and ColorEdit8.
        CheckEdit24.EditValue = Config.Ticker(1)
        CheckEdit25.EditValue = Config.Ticker(2)
        CheckEdit26.EditValue = Config.Ticker(3)
        CheckEdit27.EditValue = Config.Ticker(4)
        TextEdit29.Text = Config.Ticker_url(0)
        TextEdit30.Text = Config.Ticker_url(1)
        TextEdit31.Text = Config.Ticker_url(2)
        TextEdit32.Text = Config.Ticker_url(3)
        TextEdit33.Text = Config.Ticker_url(4)
        ColorEdit6.EditValue = Config.Ticker_Color(0)
        ColorEdit7.EditValue = Config.Ticker_Color(1)
        ColorEdit8.EditValue = Config.Ticker_Color(2)
        ColorEdit9.EditValue = Config.Ticker_Color(3)
        ColorEdit10.EditValue = Config.Ticker_Color(4)
        SpinEdit11.EditValue = Config.TickerSpeed
        SpinEdit12.EditValue = Config.TickerReload
        CheckEdit28.EditValue = Config.AutoSize
        CheckEdit29.EditValue = Config.ShowFilter

        TextEdit34.Text = Config.Bank

        ' The 0–100 range is set before Value, so the stored right margin is applied against these
        ' bounds rather than the designer's.
        TrackBarControl1.Properties.Maximum = 100
        TrackBarControl1.Properties.Minimum = 0
        TrackBarControl1.Properties.ShowLabels = True
        TrackBarControl1.Properties.ShowValueToolTip = False
        TrackBarControl1.Value = Config.Chart_RightMargin

        ' CheckEdit32 is checked on every load, independent of any Config value.
        CheckEdit32.Checked = True

        ' RSS
        CheckEdit33.Checked = Config.RSS_Enabled

        CheckEdit34.EditValue = Config.Ticker_on
        SpinEdit13.EditValue = Config.Ticker_DisplayTime


        SpinEdit14.EditValue = Config.Quote_Decimal_Main
        SpinEdit15.EditValue = Config.Quote_Decimal_Hist

        SpinEdit16.EditValue = Config.Sparkdays
        ColorEdit26.EditValue = Config.Sparkcolor

        ' The first date range is disabled and preset to the last 30 days, since DateAdd with "d"
        ' and −30 subtracts 30 days from Now; the second range stays editable and spans the
        ' previous day to now.
        DateEdit3.Enabled = False
        DateEdit4.Enabled = False
        DateEdit3.EditValue = DateAdd("d", -30, Now)
        DateEdit4.EditValue = Now
        DateEdit5.EditValue = DateAdd("d", -1, Now)
        DateEdit6.EditValue = Now

        ' Skin names offered for the look-and-feel choice, added in this fixed order.
        ComboBoxEdit21.Properties.Items.Add("Money Twins")
        ComboBoxEdit21.Properties.Items.Add("Black")
        ComboBoxEdit21.Properties.Items.Add("Blue")
        ComboBoxEdit21.Properties.Items.Add("Caramel")
        ComboBoxEdit21.Properties.Items.Add("Coffee")
        ComboBoxEdit21.Properties.Items.Add("iMaginary")
        ComboBoxEdit21.Properties.Items.Add("Lilian")
        ComboBoxEdit21.Properties.Items.Add("Liquid Sky")
        ComboBoxEdit21.Properties.Items.Add("Glass Oceans")
        ComboBoxEdit21.Properties.Items.Add("London Liquid Sky")
        ComboBoxEdit21.Properties.Items.Add("Stardust")
        ComboBoxEdit21.Properties.Items.Add("The Asphalt World")
        ComboBoxEdit21.Properties.Items.Add("McSkin")
        ComboBoxEdit21.Properties.Items.Add("Xmas 2008 Blue")
        ComboBoxEdit21.Properties.Items.Add("Valentine")
        ComboBoxEdit21.Properties.Items.Add("Dark Side")
        ComboBoxEdit21.Properties.Items.Add("Darkroom")
        ComboBoxEdit21.Properties.Items.Add("Sharp")
        ComboBoxEdit21.Properties.Items.Add("DevExpress Style")
        ComboBoxEdit21.Properties.Items.Add("DevExpress Dark Style")
        ComboBoxEdit21.Properties.Items.Add("VS2010")
        ComboBoxEdit21.Properties.Items.Add("Seven Classic")
        ComboBoxEdit21.Properties.Items.Add("Office 2010 Blue")
        ComboBoxEdit21.Properties.Items.Add("Office 2010 Black")
        ComboBoxEdit21.Properties.Items.Add("Office 2010 Silver")
        ComboBoxEdit21.Properties.Items.Add("Office 2013")
        ComboBoxEdit21.Properties.Items.Add("Office 2013 Dark Gray")
        ComboBoxEdit21.Properties.Items.Add("Office 2013 Light Gray")
        ComboBoxEdit21.Properties.Items.Add("Visual Studio 2013 Blue")
        ComboBoxEdit21.Properties.Items.Add("Visual Studio 2013 Light")
        ComboBoxEdit21.Properties.Items.Add("Visual Studio 2013 Dark")
        ComboBoxEdit21.Properties.Items.Add("The Bezier")
        ComboBoxEdit21.Properties.Items.Add("Basic")
        ComboBoxEdit21.Properties.Items.Add("Office 2019 Colorful")
        ComboBoxEdit21.Properties.Items.Add("Office 2019 Black")
        ComboBoxEdit21.Properties.Items.Add("Office 2019 White")
        ComboBoxEdit21.Properties.Items.Add("Summer 2008")
        ComboBoxEdit21.Properties.Items.Add("Pumpkin")
        ComboBoxEdit21.Properties.Items.Add("Springtime")
        ComboBoxEdit21.Properties.Items.Add("Foggy")
        ComboBoxEdit21.Properties.Items.Add("Seven")
        ComboBoxEdit21.Properties.Items.Add("Sharp Plus")
        ComboBoxEdit21.Properties.Items.Add("Metropolis")
        ComboBoxEdit21.Properties.Items.Add("Metropolis Dark")


        ' The current choice is the name of the skin active in the main window's default
        ' look-and-feel.
        ComboBoxEdit21.EditValue = Start.DefaultLookAndFeel1.LookAndFeel.ActiveSkinName

        ' The connection is opened only for this scalar query and closed right after it.
        ' ExecuteScalar returns the first column of the first row of DBstatus. If Open or the
        ' query fails, the error is skipped and MinMaxDatum keeps its earlier value.
        MyConnection.Open()
        MyCommand.CommandText = "Select MinMax from DBstatus"
        MinMaxDatum = MyCommand.ExecuteScalar()
        MyConnection.Close()

        DateEdit2.EditValue = MinMaxDatum

        ' --- Einstellung Hauptkurse inkl. Graphen
        GridView6.Focus()
        ' The filter hides rows whose CurID is 0 or less; with the filter editor, column filter
        ' menus and filter panel all disabled, the user can neither see nor change this condition.
        colCurID.FilterInfo = New ColumnFilterInfo("[CurID] > 0")
        GridView6.OptionsFilter.AllowFilterEditor = False

        ' Focusing row 5 and then row 0 makes the final assignment a real focus change even when
        ' row 0 was already focused, so row 0 ends up newly focused.
        GridView6.FocusedRowHandle = 5
        GridView6.FocusedRowHandle = 0

        GridView6.OptionsCustomization.AllowFilter = False

        GridView6.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.Never

        ' Charting receives the CurID of the focused row, which is the first row of the filtered
        ' view sorted by quote date.
        Charting(GridView6.GetRowCellValue(GridView6.FocusedRowHandle, colCurID))

    End Sub

End Class
End Namespace
