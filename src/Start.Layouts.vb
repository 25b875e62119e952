' Builds the grid-layout menus and handles the chart and depot-colour commands of the main form.
' Layout XML files in path_Layouts fill two submenus, where BarSubItem10 loads a layout and
' BarSubItem11 deletes one. Each item's caption is the key that rebuilds its file path, and every
' save or delete rebuilds both menus. Chart switches write into Config, persist it with
' save_Configfile and redraw through Drawchartnow, which fills IndexBenchmarkList before
' DrawChartNow1. Most chart handlers check Loaded so that setting controls during start-up does
' not save or redraw. The colour commands update the Depots row whose DepotID is held in the
' selected tab's Tooltip.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds both layout submenus from the folder contents, so it runs after any save or delete
    ''' to keep the menus in step with the files on disk.
    ''' </summary>
    Public Sub LayoutList()
        'Layout List in the bar
        Dim counter As Short = 0
        Dim i As Short = 0
        Dim idx As Short
        Dim first As Boolean = True

        ' The first four links of BarSubItem10 are fixed entries and are kept. The loop always
        ' disposes at index ind, so it only walks the list because each disposal removes that link
        ' and the next one moves down. With Count 7, it runs for i = 4 to 6, giving three
        ' disposals at index 4.
        Dim ind As Short = 4
        For i = ind To (BarSubItem10.ItemLinks.Count - 1)
            BarSubItem10.ItemLinks.Item(ind).Dispose() 'clean up the item list
        Next i
        ' BarSubItem11 holds only dynamic entries, so every link is cleared, always at index 0 for
        ' the same reason.
        For i = 0 To (BarSubItem11.ItemLinks.Count - 1)
            BarSubItem11.ItemLinks.Item(0).Dispose() 'clean up the item list
        Next i

        ' Lets the new items reuse the submenu icons that are stored in this form's resources.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start)) 'ressourcenfile

        ' Only files directly in path_Layouts are listed, and GetFiles returns each one as a full
        ' path.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(path_Layouts, FileIO.SearchOption.SearchTopLevelOnly, "*.xml") 'put all .xml files in the list
            counter = counter + 1
            ' The caption is the full path minus the path_Layouts prefix and the four-character
            ' ".xml". For example, with a 5-character prefix and a 12-character path, Mid(path, 6,
            ' 3) gives the 3-character name.
            idx = Len(foundFile)
            Dim CustomItemLink As BarButtonItem = New BarButtonItem(BarManager1, Mid(foundFile, Len(path_Layouts) + 1, idx - Len(path_Layouts) - 4))
            ' Two separate items are needed because each submenu gets its own item with a
            ' different click handler.
            Dim CustomItemLink2 As BarButtonItem = New BarButtonItem(BarManager1, Mid(foundFile, Len(path_Layouts) + 1, idx - Len(path_Layouts) - 4))
            CustomItemLink.ImageOptions.Image = CType(resources.GetObject("BarSubItem11.ImageOptions.Image"), System.Drawing.Image)
            CustomItemLink.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem11.ImageOptions.LargeImage"), System.Drawing.Image)
            CustomItemLink2.ImageOptions.Image = CType(resources.GetObject("BarSubItem10.ImageOptions.Image"), System.Drawing.Image)
            CustomItemLink2.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem10.ImageOptions.LargeImage"), System.Drawing.Image)
            BarSubItem11.AddItem(CustomItemLink)
            BarSubItem10.AddItem(CustomItemLink2)
            ' Only the first dynamic load entry begins a group, which separates the file list from
            ' the four fixed entries.
            If first Then
                CustomItemLink2.Links.Item(0).BeginGroup = True
                first = False
            End If
            ' The handlers receive no file path, so they rebuild it as path_Layouts & Caption &
            ' ".xml". The caption must therefore stay exactly the file name.
            AddHandler CustomItemLink.ItemClick, New ItemClickEventHandler(AddressOf HandleDynamicItemClick_Delete)
            AddHandler CustomItemLink2.ItemClick, New ItemClickEventHandler(AddressOf HandleDynamicItemClick_Load)
        Next
    End Sub

    ''' <summary>
    ''' Turns the clicked menu caption back into the layout file path and loads it.
    ''' </summary>
    Public Sub HandleDynamicItemClick_Load(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        Load_Layout(path_Layouts & e.Item.Caption & ".xml")
    End Sub

    ''' <summary>
    ''' Restores the grid layout first and then reapplies the Config-driven settings, so Config wins
    ''' over whatever the XML carries. Any exception, such as a missing or malformed file, is
    ''' logged, and the remaining steps are skipped.
    ''' </summary>
    Public Sub Load_Layout(ByVal filename As String)
        Try
            GridView1.RestoreLayoutFromXml(filename)
            FilterTab()
            Log(q(18) & " " & filename)
            set_Showhidden()
            ' Column widths from the XML are replaced by best-fit widths when AutoSize is on.
            If Config.AutoSize Then
                GridView1.BestFitColumns()
            End If

            If Config.ShowFilter Then
                GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
            Else
                GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
            End If

            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the current grid layout, overwriting any existing file. It does not refresh the
    ''' menus, so callers must run LayoutList themselves.
    ''' </summary>
    Public Sub Save_Layout(ByVal filename)
        Try
            GridView1.SaveLayoutToXml(filename)
            Log(q(17) & " " & filename)
            ResultClick()
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for OK/Cancel confirmation, deletes the file derived from the caption, and then
    ''' rebuilds both submenus so the deleted entry disappears. Failures are logged by message only.
    ''' </summary>
    Public Sub HandleDynamicItemClick_Delete(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        Try
            Dim result As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show(q(604) & " " & e.Item.Caption & ". " & q(402), q(402), MessageBoxButtons.OKCancel)
            If (result = DialogResult.OK) Then
                System.IO.File.Delete(path_Layouts & e.Item.Caption & ".xml")
                LayoutList()
                Log(path_Layouts & e.Item.Caption & ".xml " & q(468))
                ResultClick()
            End If
        Catch ex As Exception
            LogErr(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a layout from any location picked in the dialog. The existence check keeps a typed-in,
    ''' non-existing name from reaching Load_Layout.
    ''' </summary>
    Private Sub BarButtonItem62_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem62.ItemClick
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.InitialDirectory = path_Layouts
        OpenFileDialog1.Filter = "QC Layout Dateien (*.xml)|*.xml"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            If System.IO.File.Exists(OpenFileDialog1.FileName) Then
                Load_Layout(OpenFileDialog1.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves to the chosen file and rebuilds the menus. A file saved outside path_Layouts is
    ''' written but never listed, because only that folder is scanned.
    ''' </summary>
    Private Sub BarButtonItem61_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem61.ItemClick
        Try
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.InitialDirectory = path_Layouts
            SaveFileDialog1.Filter = "QC Layout Dateien (*.xml)|*.xml"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                Save_Layout(SaveFileDialog1.FileName)
                LayoutList()
            End If
        Catch ex As Exception
            LogErr(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the Transactions form modally.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Transactions.ShowDialog()
    End Sub

    Private Sub XtraTabControl1_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl1.ParentChanged

    End Sub

    ''' <summary>
    ''' Shows the operand-type icons in the grid's filter editor.
    ''' </summary>
    Private Sub GridView1_FilterEditorCreated(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FilterControlEventArgs) Handles GridView1.FilterEditorCreated
        e.FilterControl.ShowOperandTypeIcon = True
    End Sub

    ''' <summary>
    ''' Chart drawings are deleted first, then IndexBenchmarkList is built according to
    ''' Config.Chart_BenchmarkType. Type 0 uses no benchmarks. Type 1 uses the IDs of visible grid
    ''' rows other than the focused one. Type 2 uses the list supplied by Chart.Load_BMList for the
    ''' focused ID. Any other value leaves the list as it was.
    ''' </summary>
    Public Sub Drawchartnow()
        Try
            Chart.DeleteDrawings(ChartControl2, True)
            Select Case Config.Chart_BenchmarkType
                Case 0
                    IndexBenchmarkList.Clear()
                Case 1
                    Dim icounter As Integer = 0
                    ' The focused row's ID is excluded, so the instrument being charted is never
                    ' its own benchmark.
                    Dim sym As Short = GridView1.GetFocusedRowCellValue("ID")
                    IndexBenchmarkList.Clear()
                    ' Rows are taken in their visible grid order, so sorting and filtering decide
                    ' which rows become benchmarks.
                    For i As Integer = 0 To (Visible_Rows() - 1)
                        Dim pos As Long = GridView1.GetRowCellValue(i, colID)
                        If pos <> sym Then
                            IndexBenchmarkList.Add(pos)
                            icounter += 1
                        End If
                        ' icounter counts only the rows that were added. With Chart_BMmax = 5, the
                        ' fifth addition makes icounter 5 > 4, which logs the limit and stops the
                        ' loop.
                        If icounter > (Config.Chart_BMmax - 1) Then
                            Log(Config.Chart_BMmax & " " & q(679))
                            Exit For
                        End If
                    Next
                Case 2
                    ' This case replaces the list reference with a new list instead of clearing
                    ' the old one.
                    Dim bmlist = New List(Of Int16)
                    Chart.Load_BMList(GridView1.GetFocusedRowCellValue("ID"), bmlist)
                    IndexBenchmarkList = bmlist
            End Select
        Catch ex As Exception
            LogExc(ex)
        End Try
        ' The call sits outside the Try, so the chart is still redrawn when building the benchmark
        ' list fails.
        DrawChartNow1()
    End Sub

    Private Sub StandaloneBarDockControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandaloneBarDockControl1.Click

    End Sub

    'Chart background
    Private Sub BarToggleSwitchItem2_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem2.CheckedChanged
        ' This handler has no Loaded check, so it saves the config and recolours the chart even
        ' during start-up. It only recolours and does not redraw the data.
        If sender.Checked = True Then
            Config.Chart_Dark = True
        Else
            Config.Chart_Dark = False
        End If
        save_Configfile()
        set_chart_colors(ChartControl2)
    End Sub

    Private Sub BarToggleSwitchItem1_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem1.CheckedChanged
        ' The stored flag is the inverse of the switch, so a checked switch means not linear. The
        ' value is always copied, but it is only saved, and the chart only rebuilt and redrawn,
        ' once the form is loaded.
        Config.Chart_Linear = (Not sender.checked)
        If Loaded Then
            save_Configfile()
            Init_Chart1()
            Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Only the legend visibility changes, so no redraw is needed.
    ''' </summary>
    Private Sub BarToggleSwitchItem4_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem4.CheckedChanged
        If Loaded Then
            Config.Chart_Legend = sender.Checked
            save_Configfile()
            If Config.Chart_Legend Then
                ChartControl2.Legend.Visibility = DevExpress.Utils.DefaultBoolean.True
            Else
                ChartControl2.Legend.Visibility = DevExpress.Utils.DefaultBoolean.False
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all eleven indicator switches. It copies every switch whose state differs
    ''' from its Config flag, so one click saves and redraws once, and only when something actually
    ''' changed.
    ''' </summary>
    Private Sub BarToggleSwitchItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem3.ItemClick, BarToggleSwitchItem5.ItemClick, BarToggleSwitchItem6.ItemClick,
                                                                                                                    BarToggleSwitchItem7.ItemClick, BarToggleSwitchItem8.ItemClick, BarToggleSwitchItem9.ItemClick,
                                                                                                                    BarToggleSwitchItem10.ItemClick, BarToggleSwitchItem11.ItemClick, BarToggleSwitchItem12.ItemClick,
                                                                                                                    BarToggleSwitchItem13.ItemClick, BarToggleSwitchItem14.ItemClick
        Dim changed As Boolean = False
        With Config
            If .Chart_MA5 <> BarToggleSwitchItem3.Checked Then
                .Chart_MA5 = BarToggleSwitchItem3.Checked
                changed = True
            End If

            If .Chart_MA38 <> BarToggleSwitchItem5.Checked Then
                .Chart_MA38 = BarToggleSwitchItem5.Checked
                changed = True
            End If

            If .Chart_MA90 <> BarToggleSwitchItem6.Checked Then
                .Chart_MA90 = BarToggleSwitchItem6.Checked
                changed = True
            End If

            If .Chart_MA200 <> BarToggleSwitchItem7.Checked Then
                .Chart_MA200 = BarToggleSwitchItem7.Checked
                changed = True
            End If

            If .Chart_Envelope <> BarToggleSwitchItem8.Checked Then
                .Chart_Envelope = BarToggleSwitchItem8.Checked
                changed = True
            End If

            If .Chart_BB <> BarToggleSwitchItem9.Checked Then
                .Chart_BB = BarToggleSwitchItem9.Checked
                changed = True
            End If

            If .Chart_MAchannel <> BarToggleSwitchItem10.Checked Then
                .Chart_MAchannel = BarToggleSwitchItem10.Checked
                changed = True
            End If

            If .Chart_Trans <> BarToggleSwitchItem11.Checked Then
                .Chart_Trans = BarToggleSwitchItem11.Checked
                changed = True
            End If

            If .Chart_Volume <> BarToggleSwitchItem12.Checked Then
                .Chart_Volume = BarToggleSwitchItem12.Checked
                changed = True
            End If

            If .Chart_slsb <> BarToggleSwitchItem13.Checked Then
                .Chart_slsb = BarToggleSwitchItem13.Checked
                changed = True
            End If

            If .Chart_ivst <> BarToggleSwitchItem14.Checked Then
                .Chart_ivst = BarToggleSwitchItem14.Checked
                changed = True
            End If

        End With
        If changed Then
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Only the visibility of the series named "QuoteArea" is switched, so that name must match the
    ''' series created for the chart.
    ''' </summary>
    Private Sub BarToggleSwitchItem15_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem15.CheckedChanged
        If Loaded Then
            Config.Chart_AreaChart = sender.Checked
            save_Configfile()
            If Config.Chart_AreaChart Then
                ChartControl2.Series.Item("QuoteArea").Visible = True
            Else
                ChartControl2.Series.Item("QuoteArea").Visible = False
            End If
        End If
    End Sub

    Private Sub BarCheckItem2_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem2.CheckedChanged
        ' The flag is saved even before the form is loaded; the redraw waits for Loaded.
        Config.Chart_Benchmark = sender.checked
        save_Configfile()
        If Loaded Then Drawchartnow()
    End Sub

    ''' <summary>
    ''' Runs KeyClick on press, separately from the state-change handling.
    ''' </summary>
    Private Sub BarCheckItem2_ItemPress(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem2.ItemPress
        KeyClick()
    End Sub

    ''' <summary>
    ''' Gives every chart switch the same KeyClick on press.
    ''' </summary>
    Private Sub BarToggleSwitchItem9_ItemPress(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem9.ItemPress, BarToggleSwitchItem8.ItemPress, BarToggleSwitchItem7.ItemPress, BarToggleSwitchItem6.ItemPress, BarToggleSwitchItem5.ItemPress, BarToggleSwitchItem3.ItemPress, BarToggleSwitchItem14.ItemPress, BarToggleSwitchItem15.ItemPress, BarToggleSwitchItem13.ItemPress, BarToggleSwitchItem12.ItemPress, BarToggleSwitchItem11.ItemPress, BarToggleSwitchItem10.ItemPress
        KeyClick()
    End Sub

    Private Sub BarEditItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarEditItem4.ItemClick

    End Sub

    ''' <summary>
    ''' On Error Resume Next makes any failing statement be skipped and execution continue, so a bad
    ''' value or a failed Charting call does not stop the handler. A start date is accepted only if
    ''' it is before Chart_End; otherwise the editor is set back to the stored start. Accepting a
    ''' date sets Chart_Range to 0, puts the q(363) text in BarEditItem4, and charts with range
    ''' index 0.
    ''' </summary>
    Private Sub RepositoryItemDateEdit4_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RepositoryItemDateEdit4.EditValueChanged
        On Error Resume Next
        KeyClick()
        If sender.editvalue < Config.Chart_End Then
            BarEditItem4.EditValue = q(363)
            BarEditItem3.EditValue = sender.editvalue
            Config.Chart_Start = sender.editvalue
            Config.Chart_Range = 0
            save_Configfile()
            Chart.Charting(True, DataSet11, QCDataSet, ChartControl2, GridView1.GetFocusedRowCellValue("ID"), 0, False)
        Else
            sender.editvalue = Config.Chart_Start
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the start-date handler. An end date is accepted only if it is after
    ''' Chart_Start; otherwise the editor reverts to Chart_End.
    ''' </summary>
    Private Sub RepositoryItemDateEdit5_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RepositoryItemDateEdit5.EditValueChanged
        On Error Resume Next
        KeyClick()
        If sender.editvalue > Config.Chart_Start Then
            BarEditItem4.EditValue = q(363)
            BarEditItem7.EditValue = sender.editvalue
            Config.Chart_End = sender.editvalue
            Config.Chart_Range = 0
            save_Configfile()
            Chart.Charting(True, DataSet11, QCDataSet, ChartControl2, GridView1.GetFocusedRowCellValue("ID"), 0, False)
        Else
            sender.editvalue = Config.Chart_End
        End If
    End Sub

    ''' <summary>
    ''' Finds the position of the chosen text among items 0 to TimeRange, where the last match wins
    ''' and idx stays 0 if nothing matches. That position is stored as Chart_Range and passed to
    ''' Charting.
    ''' </summary>
    Private Sub RepositoryItemComboBox3_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RepositoryItemComboBox3.EditValueChanged
        On Error Resume Next
        KeyClick()
        Dim idx As Integer
        For i = 0 To TimeRange
            If sender.editvalue = RepositoryItemComboBox3.Items.Item(i) Then
                idx = i
            End If
        Next
        Config.Chart_Range = idx
        save_Configfile()
        Chart.Charting(True, DataSet11, QCDataSet, ChartControl2, GridView1.GetFocusedRowCellValue("ID"), idx, False)
    End Sub

    Private Sub BarCheckItem3_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem3.CheckedChanged
        ' Only the item that becomes checked acts, so the unchecking of the other items in the
        ' group is ignored. Chart type 0 also checks BarCheckItem6, and if that changes its state,
        ' its own handler sets timeframe 1, saves and redraws as well.
        If BarCheckItem3.Checked And Loaded Then
            KeyClick()
            Config.Chart_Type = 0
            BarCheckItem6.Checked = True
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem4_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem4.CheckedChanged
        ' Chart type 1 forces timeframe 0 by checking BarCheckItem10, whose handler runs if its
        ' state changes.
        If BarCheckItem4.Checked And Loaded Then
            KeyClick()
            Config.Chart_Type = 1
            BarCheckItem10.Checked = True
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem5_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem5.CheckedChanged
        ' Chart type 2 also forces timeframe 0 through BarCheckItem10.
        If BarCheckItem5.Checked And Loaded Then
            KeyClick()
            Config.Chart_Type = 2
            BarCheckItem10.Checked = True
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem6_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem6.CheckedChanged
        ' Timeframe mapping is BarCheckItem6 = 1, 7 = 2, 8 = 3, 9 = 4 and 10 = 0.
        If BarCheckItem6.Checked And Loaded Then
            KeyClick()
            Config.Chart_Timeframe = 1
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem7_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem7.CheckedChanged
        If BarCheckItem7.Checked And Loaded Then
            KeyClick()
            Config.Chart_Timeframe = 2
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem8_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem8.CheckedChanged
        If BarCheckItem8.Checked And Loaded Then
            KeyClick()
            Config.Chart_Timeframe = 3
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem9_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem9.CheckedChanged
        If BarCheckItem9.Checked And Loaded Then
            KeyClick()
            Config.Chart_Timeframe = 4
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem10_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem10.CheckedChanged
        If BarCheckItem10.Checked And Loaded Then
            KeyClick()
            Config.Chart_Timeframe = 0
            save_Configfile()
            Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' The selected tab's Tooltip holds the depot ID. For an ID above 0, the colour submenu is
    ''' enabled and shows the current colour icon at 50 + Color, so Color 3 gives image 53. A
    ''' non-numeric Tooltip or a missing depot throws, the exception is swallowed, and the submenu
    ''' keeps its previous state.
    ''' </summary>
    Private Sub PopupMenu2_BeforePopup(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenu2.BeforePopup
        Try
            If CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer) > 0 Then
                BarSubItem15.Enabled = True
                BarSubItem15.ImageIndex = 50 + QCDataSet.Depots.FindByDepotID(XtraTabControl1.SelectedTabPage.Tooltip).Color
            Else
                BarSubItem15.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The ten colour buttons map to colours 0 to 9: BarButtonItem3, 5 and 6 give 0 to 2, and
    ''' BarButtonItem66 to 72 give 3 to 9.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Set_Color(0)
    End Sub


    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Set_Color(1)
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Set_Color(2)
    End Sub

    Private Sub BarButtonItem66_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem66.ItemClick
        Set_Color(3)
    End Sub

    Private Sub BarButtonItem67_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem67.ItemClick
        Set_Color(4)
    End Sub

    Private Sub BarButtonItem68_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem68.ItemClick
        Set_Color(5)
    End Sub

    Private Sub BarButtonItem69_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem69.ItemClick
        Set_Color(6)
    End Sub

    Private Sub BarButtonItem70_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem70.ItemClick
        Set_Color(7)
    End Sub

    Private Sub BarButtonItem71_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem71.ItemClick
        Set_Color(8)
    End Sub

    Private Sub BarButtonItem72_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem72.ItemClick
        Set_Color(9)
    End Sub

    ''' <summary>
    ''' Writes the colour only for values 0 to 9 and a selected tab whose depot ID is above 0. It
    ''' uses a parameterised UPDATE, and the Finally block closes the connection on success or
    ''' failure.
    ''' </summary>
    Private Sub Set_Color(ByVal col As Short)
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        Dim SQLconnection1 As SqlConnection = New SqlConnection(connectionString)
        Dim command As SqlCommand = New SqlCommand("", SQLconnection1)
        ' This check sits outside the Try, so a Tooltip that cannot convert to Integer raises out
        ' of the method.
        If col >= 0 And col < 10 And CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer) > 0 Then
            Try
                command.CommandText = "UPDATE Depots SET Color=@Color WHERE DepotID=@DepotID"
                command.Parameters.AddWithValue("@Color", CStr(col))
                command.Parameters.AddWithValue("@DepotID", CStr(CInt(XtraTabControl1.SelectedTabPage.Tooltip)))
                SQLconnection1.Open()
                Dim affectedrows As Integer = command.ExecuteNonQuery
                Log(q(3) & " Color changed to " & col)
                LogSQL(affectedrows, command.CommandText)
                ' The tab index is saved before refilling the Depots table and restored
                ' afterwards, so the same tab stays selected. The tab icon then uses the same 50 +
                ' colour offset as the submenu.
                Dim idx = (XtraTabControl1.SelectedTabPageIndex)
                Me.DepotsTableAdapter.Fill(Me.QCDataSet.Depots)
                XtraTabControl1.SelectedTabPageIndex = idx
                XtraTabControl1.SelectedTabPage.ImageOptions.ImageIndex = 50 + col
                ResultClick()
            Catch ex As Exception
                LogExc(ex)
            Finally
                SQLconnection1.Close()
            End Try
        End If
    End Sub


    Private Sub BarToggleSwitchItem16_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem16.CheckedChanged
        ' Workdays-only charting is saved and redrawn only after loading.
        If Loaded Then
            KeyClick()
            Config.Chart_Workdaysonly = sender.Checked
            save_Configfile()
            Drawchartnow()
        End If
    End Sub


    ''' <summary>
    ''' Applies the same enable and icon logic as PopupMenu2_BeforePopup when BarSubItem3 opens, so
    ''' the colour submenu is correct from either menu.
    ''' </summary>
    Private Sub BarSubItem3_Popup(sender As Object, e As EventArgs) Handles BarSubItem3.Popup
        Try
            If CType(XtraTabControl1.SelectedTabPage.Tooltip, Integer) > 0 Then
                BarSubItem15.Enabled = True
                BarSubItem15.ImageIndex = 50 + QCDataSet.Depots.FindByDepotID(XtraTabControl1.SelectedTabPage.Tooltip).Color
            Else
                BarSubItem15.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
