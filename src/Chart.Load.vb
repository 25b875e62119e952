' Sets up the chart form when it loads. It points the table adapters at the connection string,
' fills the lookup tables and captions the bar items and buttons from q. It then restores toggles,
' chart type, timeframe, window geometry and benchmark selection from Config. The item to chart
' comes from ChartIndex or from the focused row of Start.GridView1, and its history is loaded into
' C_QCDataset.Hist. ChartInitialized stays False through this setup and becomes True only just
' before Charting draws the chart, after the time range index and benchmark list are already
' fixed.
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub Chart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection strings must be set before the Fill calls below, because those adapters
        ' query through these connections.
        HistTableAdapter.Connection.ConnectionString = connectionString
        QCviewTableAdapter.Connection.ConnectionString = connectionString
        DepotsTableAdapter.Connection.ConnectionString = connectionString


        ' Both flags are cleared at the start of the load; ChartInitialized is set back to True
        ' only at the end, right before Charting.
        Change_Allowed = False
        ChartInitialized = False

        Me.QCviewTableAdapter.Fill(Me.QCDataSet.QCview)
        Me.DepotsTableAdapter.Fill(Me.QCDataSet.Depots)

        BarEditItem1.Caption = q(337)
        BarEditItem2.Caption = q(338)

        BarEditItem4.Caption = q(421) + "(" + q(639) + ")"
        RepositoryItemGridLookUpEdit1.NullText = q(422)

        RepositoryItemGridLookUpEdit1View.Columns(0).Caption = q(32)
        RepositoryItemGridLookUpEdit1View.Columns(1).Caption = q(34)

        BarButtonItem22.Caption = q(394)

        SimpleButton4.ToolTip = q(549)
        SimpleButton8.ToolTip = q(395)
        SimpleButton1.ToolTip = q(550)
        SimpleButton5.ToolTip = q(551)
        SimpleButton6.ToolTip = q(552)
        SimpleButton7.ToolTip = q(391)
        SimpleButton9.ToolTip = q(555)
        SimpleButton11.ToolTip = q(393)

        NavBarGroup3.Caption = q(396)

        BarToggleSwitchItem3.Caption = q(493)
        BarToggleSwitchItem17.Caption = q(642)
        BarToggleSwitchItem18.Caption = q(667)

        BarEditItem3.Caption = q(376)
        LabelControl4.Text = q(392) + ":"
        ' The text box and its label start hidden; nothing in this method shows them again.
        TextBox1.Visible = False
        LabelControl4.Visible = False


        ' Moving-average captions append the configured day count directly with no separator,
        ' while the envelope, band and channel captions below insert a space.
        BarToggleSwitchItem6.Caption = q(378) & Config.Chart_MA5_Days
        BarToggleSwitchItem7.Caption = q(378) & Config.Chart_MA38_Days
        BarToggleSwitchItem8.Caption = q(378) & Config.Chart_MA90_Days
        BarToggleSwitchItem9.Caption = q(378) & Config.Chart_MA200_Days
        BarToggleSwitchItem10.Caption = q(573) & " " & Config.Chart_Envelope_Days
        BarToggleSwitchItem11.Caption = q(386) & " " & Config.Chart_BB_Days
        BarToggleSwitchItem12.Caption = q(574) & " " & Config.Chart_MAchannel_Days

        BarToggleSwitchItem13.Caption = q(313)
        BarToggleSwitchItem14.Caption = q(49)

        BarToggleSwitchItem15.Caption = q(59) + " " + q(60)
        BarToggleSwitchItem16.Caption = q(671)

        BarToggleSwitchItem6.Checked = Config.Chart_MA5
        BarToggleSwitchItem7.Checked = Config.Chart_MA38
        BarToggleSwitchItem8.Checked = Config.Chart_MA90
        BarToggleSwitchItem9.Checked = Config.Chart_MA200
        BarToggleSwitchItem10.Checked = Config.Chart_Envelope
        BarToggleSwitchItem11.Checked = Config.Chart_BB
        BarToggleSwitchItem12.Checked = Config.Chart_MAchannel

        BarToggleSwitchItem13.Checked = Config.Chart_Trans
        BarToggleSwitchItem14.Checked = Config.Chart_Volume

        BarToggleSwitchItem15.Checked = Config.Chart_slsb
        BarToggleSwitchItem16.Checked = Config.Chart_ivst
        BarToggleSwitchItem17.Checked = Config.Chart_Workdaysonly
        BarToggleSwitchItem18.Checked = Config.Chart_Normalized

        BarToggleSwitchItem2.Caption = q(586)
        BarToggleSwitchItem3.Caption = q(493)
        BarToggleSwitchItem4.Caption = q(641)
        BarToggleSwitchItem5.Caption = q(571)

        BarSubItem1.Caption = q(376)
        BarSubItem4.Caption = q(663)
        BarSubItem5.Caption = q(377)


        BarCheckItem7.Caption = q(643)
        BarCheckItem7.Hint = q(644) + " " + q(643)
        BarCheckItem8.Hint = q(644) + " " + q(645)
        BarCheckItem9.Hint = q(644) + " " + q(646)
        BarCheckItem10.Hint = q(644) + " " + q(647)
        BarCheckItem11.Hint = q(644) + " " + q(648)

        BarCheckItem2.Hint = q(649)
        BarCheckItem4.Hint = q(650)
        BarCheckItem5.Hint = q(651)


        CURS = Cursors.Arrow

        ' A positive ChartIndex takes precedence; otherwise the item is the ID in the focused row
        ' of Start.GridView1.
        If ChartIndex > 0 Then
            Index = ChartIndex
        Else
            Index = CInt(Start.GridView1.GetFocusedRowCellValue("ID"))
        End If
        Me.Text = " " + q(362) + " : " + C_QCDataset.QCview.FindById(Index).Item

        HistTableAdapter.FillBy(C_QCDataset.Hist, Index)


        ' Moves Start's binding source to the same ID so both forms point at the charted item,
        ' then shares QCDataset_BindingContext with this form.
        Start.ItemsBindingSource.Position = Start.ItemsBindingSource.Find("ID", Index)
        Me.BindingContext = QCDataset_BindingContext

        ' Records how many series the chart has before any are added at runtime; customSeriesCount
        ' is reset to 0 further down.
        FixSeries = ChartControl1.Series.Count

        ' The loop is inclusive, so the combo gets TimeRange + 1 entries, q(363) through q(363 +
        ' TimeRange). For example, TimeRange = 5 yields q(363) to q(368).
        For i As Integer = 0 To TimeRange
            RepositoryItemComboBox1.Items.Add(q(363 + i))
        Next

        RepositoryItemComboBox2.Items.Add("Benchmark")

        BarEditItem1.EditValue = Config.Chart_Start
        BarEditItem2.EditValue = Config.Chart_End

        RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

        ' Config.Chart_Range is an offset into that same run of q entries. With Chart_Range = 2
        ' the edit shows q(365), and the loop below sets selIndex to 2. If nothing matches,
        ' selIndex keeps its default of 0.
        BarEditItem3.EditValue = q(363 + Config.Chart_Range)
        Dim selIndex As Integer

        For ff As Integer = 0 To TimeRange
            If BarEditItem3.EditValue = RepositoryItemComboBox1.Items(ff) Then selIndex = ff
        Next

        RepositoryItemCheckedComboBoxEdit1.AllowMultiSelect = True
        RepositoryItemCheckedComboBoxEdit1.SelectAllItemVisible = False
        RepositoryItemCheckedComboBoxEdit1.DataSource = QCviewBindingSource
        RepositoryItemCheckedComboBoxEdit1.DisplayMember = "Item"
        RepositoryItemCheckedComboBoxEdit1.NullText = "No Benchmark"
        RepositoryItemCheckedComboBoxEdit1.ValueMember = "ID"

        customSeriesCount = 0
        ElementCount = 0

        Me.Width = Config.Chart_Width
        Me.Height = Config.Chart_Height
        Me.Left = Config.Chart_Left
        Me.Top = Config.Chart_Top

        Start.Define_Palettes(ChartControl1)

        ChartControl1.CrosshairEnabled = DefaultBoolean.False

        ChartControl1.RuntimeHitTesting = True
        ChartControl1.ToolTipEnabled = DefaultBoolean.True


        'Define Axis and Constant Lines
        With CType(ChartControl1.Diagram, XYDiagram)
            ' Both axes' constant lines are cleared first, so the dashed red zero line added below
            ' is the only one on the Y axis. ShowBehind draws it under the series.
            CType(.AxisX, Axis2D).ConstantLines.Clear()
            CType(.AxisY, Axis2D).ConstantLines.Clear()

            Dim ConstLine As ConstantLine = New ConstantLine
            ConstLine.AxisValue = 0
            ConstLine.Color = Color.Red
            ConstLine.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.DashDotDot
            ConstLine.LineStyle.Thickness = 2
            ConstLine.ShowInLegend = False
            ConstLine.ShowBehind = True

            CType(.AxisY, Axis2D).ConstantLines.Add(ConstLine)

        End With

        BarSubItem6.Caption = q(640)
        BarCheckItem12.Caption = q(680)
        BarCheckItem13.Caption = q(681)
        BarCheckItem14.Caption = q(682)
        BarSubItem6.Caption = q(640)


        BarToggleSwitchItem2.Checked = Config.Chart_Dark
        ' This switch is inverted: it is checked when Config.Chart_Linear is False.
        BarToggleSwitchItem3.Checked = Not Config.Chart_Linear
        BarToggleSwitchItem4.Checked = Config.Chart_Legend
        BarToggleSwitchItem5.Checked = Config.Chart_AreaChart
        ' Chart_Type 0, 1 and 2 check items 2, 4 and 5. Any other value falls back to item 2, the
        ' same as 0.
        Select Case Config.Chart_Type
            Case 0
                BarCheckItem2.Checked = True
            Case 1
                BarCheckItem4.Checked = True
            Case 2
                BarCheckItem5.Checked = True
            Case Else
                BarCheckItem2.Checked = True
        End Select

        ' Timeframe 1 to 4 checks items 8 to 11. Any other value, including 0, checks item 7,
        ' whose caption is q(643).
        Select Case Config.Chart_Timeframe
            Case 1
                BarCheckItem8.Checked = True
            Case 2
                BarCheckItem9.Checked = True
            Case 3
                BarCheckItem10.Checked = True
            Case 4
                BarCheckItem11.Checked = True
            Case Else
                BarCheckItem7.Checked = True
        End Select

        Dim selectedTypesList As New List(Of Short)
        ' Load_BMList fills the list for this Index, and SetSelection marks those rows in
        ' popupGridView2. The selection is then read back from the grid.
        Load_BMList(Index, selectedTypesList)
        SetSelection(selectedTypesList, popupGridView2)

        Dim selectedRows As Integer() = popupGridView2.GetSelectedRows()

        Dim selectedIDs As New List(Of String)()

        For Each rowHandle As Integer In selectedRows
            ' Only data rows are taken, so group rows are skipped. Each entry is "ID:Item".
            If popupGridView2.IsDataRow(rowHandle) Then
                selectedIDs.Add(popupGridView2.GetRowCellValue(rowHandle, "ID").ToString + ":" & popupGridView2.GetRowCellValue(rowHandle, "Item"))
            End If
        Next

        ' Entries are joined with " | ". For example, IDs 5 and 7 with items Gold and Oil give
        ' "5:Gold | 7:Oil". With no selection the string is empty.
        Dim commaSeparatedIDs As String = String.Join(" | ", selectedIDs)
        BarEditItem4.EditValue = commaSeparatedIDs
        ' The same string shown in BarEditItem4 is passed to BM_List_Changed, so the benchmark
        ' state matches the edit before Charting runs.
        BM_List_Changed(commaSeparatedIDs)

        ' Benchmark type 0, 1 and 2 check items 12, 13 and 14. Any other value falls back to item
        ' 12.
        Select Case Config.Chart_BenchmarkType
            Case 0
                BarCheckItem12.Checked = True
            Case 1
                BarCheckItem13.Checked = True
            Case 2
                BarCheckItem14.Checked = True
            Case Else
                BarCheckItem12.Checked = True
        End Select


        ChartInitialized = True
        ' Runs last, once every toggle, the range index selIndex and the benchmark list are set,
        ' so the first drawing reflects the restored configuration.
        Charting(False, Dataset11, C_QCDataset, ChartControl1, Index, selIndex, True)

        Label1.Visible = False

        ' Factor3 is reset to 1.0 only after the initial Charting call has finished.
        Factor3 = 1.0
    End Sub


End Class
End Namespace
