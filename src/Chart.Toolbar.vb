' Handles the chart window's ribbon toolbar and sets up its popup grid. Most toggles follow one
' path: read the control's state, write the matching Config field, mirror the state onto the twin
' control on the Start form, persist with save_Configfile, then redraw through Redraw_Chart and,
' for data-affecting options, Start.Drawchartnow. The chart-type and timeframe check items only
' act when their item becomes checked and ChartInitialized is true, a flag Chart_Closed clears.
' InitGrid binds the popup grid to QCview, orders its columns and sets their captions from the q
' text table. Draw_BM_View fills IndexBenchmarkList from Start's grid rows before redrawing.
Imports DevExpress.XtraCharts
Imports System.Math
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode
Imports DevExpress.XtraGrid.Columns

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Assumes every field name used below exists as a column once the view is bound, since each
    ''' Columns("...") lookup is used directly.
    ''' </summary>
    Private Sub InitGrid()

        ' Binding first lets the view build its columns from QCview, which the visibility loop and
        ' the positioning below then work on.
        popupGridControl2.DataSource = QCDataSet.QCview


        Dim ii As Int16
        For ii = 0 To popupGridView2.Columns.Count - 1
            ' Only columns whose field name matches one of these four exact strings stay visible,
            ' and every other column is hidden.
            If popupGridView2.Columns(ii).FieldName = "Item" Or popupGridView2.Columns(ii).FieldName = "DepotID" Or popupGridView2.Columns(ii).FieldName = "Id" Or popupGridView2.Columns(ii).FieldName = "Hidden" Then
                popupGridView2.Columns(ii).Visible = True
            Else
                popupGridView2.Columns(ii).Visible = False
            End If
        Next


        ' Cells in the DepotID column keep the stored DepotID but show the matching DepotName from
        ' the Depots table.
        Dim lk As New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit

        lk.DataSource = Me.QCDataSet.Depots
        lk.ValueMember = "DepotID"
        lk.DisplayMember = "DepotName"

        ' The editor is registered with this grid control before it is assigned as a column
        ' editor.
        popupGridControl2.RepositoryItems.Add(lk)

        popupGridView2.Columns("DepotID").ColumnEdit = lk

        ' Columns the user groups by are removed from the data area and appear only as group rows.
        popupGridView2.OptionsView.ShowGroupedColumns = False

        ' Share and Trend are added by field name so they can take positions 46 and 65 below.
        Dim colShare As New GridColumn
        Dim colTrend As New GridColumn
        colShare.FieldName = "Share"
        colTrend.FieldName = "Trend"
        popupGridView2.Columns.Add(colShare)
        popupGridView2.Columns.Add(colTrend)



        ' AbsoluteIndex sets each column's place in the Columns collection, and the caption loop
        ' maps that place to a text entry, so reordering here changes captions. For example,
        ' DepotID at 0 gets q(32) and Share at 46 gets q(78).
        popupGridView2.Columns("DepotID").AbsoluteIndex = 0
        popupGridView2.Columns("ID").AbsoluteIndex = 1
        popupGridView2.Columns("Item").AbsoluteIndex = 2
        popupGridView2.Columns("WKN").AbsoluteIndex = 3
        popupGridView2.Columns("ISIN").AbsoluteIndex = 4
        popupGridView2.Columns("TICKER").AbsoluteIndex = 5
        popupGridView2.Columns("Quote").AbsoluteIndex = 6
        popupGridView2.Columns("QuoteDate").AbsoluteIndex = 7
        popupGridView2.Columns("Last").AbsoluteIndex = 8
        popupGridView2.Columns("Lastx").AbsoluteIndex = 9
        popupGridView2.Columns("CurID").AbsoluteIndex = 10
        popupGridView2.Columns("CurRate").AbsoluteIndex = 11
        popupGridView2.Columns("Intraday").AbsoluteIndex = 12
        popupGridView2.Columns("IntradayPro").AbsoluteIndex = 13
        popupGridView2.Columns("Plusminus").AbsoluteIndex = 14
        popupGridView2.Columns("PlusminusPro").AbsoluteIndex = 15
        popupGridView2.Columns("Updated").AbsoluteIndex = 16
        popupGridView2.Columns("Volume").AbsoluteIndex = 17
        popupGridView2.Columns("Open1").AbsoluteIndex = 18
        popupGridView2.Columns("Close1").AbsoluteIndex = 19
        popupGridView2.Columns("Low").AbsoluteIndex = 20
        popupGridView2.Columns("High").AbsoluteIndex = 21
        popupGridView2.Columns("W52Low").AbsoluteIndex = 22
        popupGridView2.Columns("W52High").AbsoluteIndex = 23
        popupGridView2.Columns("Min").AbsoluteIndex = 24
        popupGridView2.Columns("Max").AbsoluteIndex = 25
        popupGridView2.Columns("Volatility").AbsoluteIndex = 26
        popupGridView2.Columns("SL").AbsoluteIndex = 27
        popupGridView2.Columns("SB").AbsoluteIndex = 28
        popupGridView2.Columns("Quantity").AbsoluteIndex = 29
        popupGridView2.Columns("Paid").AbsoluteIndex = 30
        popupGridView2.Columns("Invest").AbsoluteIndex = 31
        popupGridView2.Columns("InvestX").AbsoluteIndex = 32
        popupGridView2.Columns("Value").AbsoluteIndex = 33
        popupGridView2.Columns("ValueX").AbsoluteIndex = 34
        popupGridView2.Columns("Dividends").AbsoluteIndex = 35
        popupGridView2.Columns("DividendsX").AbsoluteIndex = 36
        popupGridView2.Columns("Fees").AbsoluteIndex = 37
        popupGridView2.Columns("FeesX").AbsoluteIndex = 38
        popupGridView2.Columns("Taxes").AbsoluteIndex = 39
        popupGridView2.Columns("TaxesX").AbsoluteIndex = 40
        popupGridView2.Columns("ChangeId").AbsoluteIndex = 41
        popupGridView2.Columns("Change").AbsoluteIndex = 42
        popupGridView2.Columns("Gain").AbsoluteIndex = 43
        popupGridView2.Columns("GainPro").AbsoluteIndex = 44
        popupGridView2.Columns("APR").AbsoluteIndex = 45
        popupGridView2.Columns("Share").AbsoluteIndex = 46
        popupGridView2.Columns("ServerID").AbsoluteIndex = 47
        popupGridView2.Columns("Comments").AbsoluteIndex = 48
        popupGridView2.Columns("Status").AbsoluteIndex = 49
        popupGridView2.Columns("Hide").AbsoluteIndex = 50
        popupGridView2.Columns("ExcludeFromExport").AbsoluteIndex = 51
        popupGridView2.Columns("Skip").AbsoluteIndex = 52
        popupGridView2.Columns("StockExchange").AbsoluteIndex = 53
        popupGridView2.Columns("CategoryTypeID").AbsoluteIndex = 54
        popupGridView2.Columns("CategoryRegionID").AbsoluteIndex = 55
        popupGridView2.Columns("CategorySectorID").AbsoluteIndex = 56
        popupGridView2.Columns("CategoryCustomID").AbsoluteIndex = 57
        popupGridView2.Columns("Link").AbsoluteIndex = 58
        popupGridView2.Columns("Link2").AbsoluteIndex = 59
        popupGridView2.Columns("Docs1").AbsoluteIndex = 60
        popupGridView2.Columns("Taxes").AbsoluteIndex = 61
        popupGridView2.Columns("TaxesX").AbsoluteIndex = 62
        popupGridView2.Columns("IV").AbsoluteIndex = 63
        popupGridView2.Columns("ST").AbsoluteIndex = 64
        popupGridView2.Columns("Trend").AbsoluteIndex = 65
        popupGridView2.Columns("Div").AbsoluteIndex = 66
        popupGridView2.Columns("DivYield").AbsoluteIndex = 67

        ' Caption i comes from q(32 + i). With 68 positions up to DivYield at 67, the highest
        ' entry read is at least q(99).
        For ii = 0 To popupGridView2.Columns.Count - 1
            popupGridView2.Columns(ii).Caption = q(32 + ii)
            popupGridView2.Columns(ii).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Next

        ' VisibleIndex sets the displayed order, which is separate from the AbsoluteIndex order
        ' above. DepotID's caption is then replaced with q(3), overriding the one from the loop.
        popupGridView2.Columns("DepotID").VisibleIndex = 1
        popupGridView2.Columns("DepotID").Caption = q(3)
        popupGridView2.Columns("Item").VisibleIndex = 2

        ' ID is positioned and then hidden, which takes it out of the displayed order again.
        popupGridView2.Columns("ID").VisibleIndex = 4
        popupGridView2.Columns("ID").Visible = False

        ' Hide was hidden by the first loop because its name is not in that list, so it is
        ' explicitly shown here at position 3.
        popupGridView2.Columns("Hide").VisibleIndex = 3
        popupGridView2.Columns("Hide").Visible = True


        ' These editors belong to the Start form, so the category and server ID columns show the
        ' same display text as Start's own grid.
        popupGridView2.Columns("CategoryTypeID").ColumnEdit = Start.CategoryTypeLookUpEdit
        popupGridView2.Columns("CategoryRegionID").ColumnEdit = Start.CategoryRegionLookUpEdit
        popupGridView2.Columns("CategorySectorID").ColumnEdit = Start.CategorySectorLookUpEdit
        popupGridView2.Columns("CategoryCustomID").ColumnEdit = Start.CategoryCustomLookUpEdit
        popupGridView2.Columns("ServerID").ColumnEdit = Start.ServersLookUpEdit

        popupGridView2.OptionsView.ShowGroupPanel = True

    End Sub

    ''' <summary>
    ''' The stored flag is the inverse of the switch: checked gives Chart_Linear = False. Start's
    ''' BarToggleSwitchItem1 takes the same checked state. sender is used late-bound, so its Checked
    ''' property is resolved at run time.
    ''' </summary>
    Private Sub BarToggleSwitchItem3_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem3.CheckedChanged
        Config.Chart_Linear = Not sender.checked
        Start.BarToggleSwitchItem1.Checked = sender.checked
        save_Configfile()
        Redraw_Chart()
    End Sub

    ''' <summary>
    ''' Only colours change, so both this chart and Start.ChartControl2 are recoloured without a
    ''' redraw.
    ''' </summary>
    Private Sub BarToggleSwitchItem2_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem2.CheckedChanged

        If sender.Checked = True Then
            Config.Chart_Dark = True
        Else
            Config.Chart_Dark = False
        End If
        save_Configfile()
        Start.set_chart_colors(ChartControl1)
        Start.set_chart_colors(Start.ChartControl2)
    End Sub

    ''' <summary>
    ''' Changes that arrive before Loaded is set are ignored, so nothing is saved or mirrored then.
    ''' Legend visibility is applied directly, without redrawing the chart.
    ''' </summary>
    Private Sub BarToggleSwitchItem4_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem4.CheckedChanged
        If Not Loaded Then Exit Sub
        Config.Chart_Legend = sender.Checked
        Start.BarToggleSwitchItem4.Checked = sender.checked
        save_Configfile()
        If Config.Chart_Legend = True Then
            ChartControl1.Legend.Visibility = DevExpress.Utils.DefaultBoolean.True
        Else
            ChartControl1.Legend.Visibility = DevExpress.Utils.DefaultBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' The area look is switched by showing or hiding the existing "QuoteArea" series, without
    ''' redrawing.
    ''' </summary>
    Private Sub BarToggleSwitchItem5_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem5.CheckedChanged
        Config.Chart_AreaChart = sender.Checked
        Start.BarToggleSwitchItem15.Checked = sender.checked
        save_Configfile()
        If Config.Chart_AreaChart = True Then
            ChartControl1.Series("QuoteArea").Visible = True
        Else
            ChartControl1.Series("QuoteArea").Visible = False
        End If
    End Sub


    ''' <summary>
    ''' One handler serves all eleven indicator switches. It compares every switch with Config
    ''' rather than looking at the sender, so any switch whose state differs is copied. The Start
    ''' counterparts are not numbered alike: 6 maps to 3, 7 to 5, then 8 to 6 through 16 to 14.
    ''' </summary>
    Private Sub BarToggleSwitchItem6_Itemclick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem6.ItemClick, BarToggleSwitchItem7.ItemClick, BarToggleSwitchItem8.ItemClick, BarToggleSwitchItem9.ItemClick, BarToggleSwitchItem10.ItemClick, BarToggleSwitchItem11.ItemClick, BarToggleSwitchItem12.ItemClick, BarToggleSwitchItem13.ItemClick, BarToggleSwitchItem14.ItemClick, BarToggleSwitchItem15.ItemClick, BarToggleSwitchItem16.ItemClick

        ' up records whether any setting changed, so a click that changes nothing causes no save
        ' or redraw.
        Dim up As Boolean = False

        If Config.Chart_MA5 <> BarToggleSwitchItem6.Checked Then
            Config.Chart_MA5 = BarToggleSwitchItem6.Checked
            Start.BarToggleSwitchItem3.Checked = BarToggleSwitchItem6.Checked
            up = True
        End If
        If Config.Chart_MA38 <> BarToggleSwitchItem7.Checked Then
            Config.Chart_MA38 = BarToggleSwitchItem7.Checked
            Start.BarToggleSwitchItem5.Checked = BarToggleSwitchItem7.Checked
            up = True
        End If
        If Config.Chart_MA90 <> BarToggleSwitchItem8.Checked Then
            Config.Chart_MA90 = BarToggleSwitchItem8.Checked
            Start.BarToggleSwitchItem6.Checked = BarToggleSwitchItem8.Checked
            up = True
        End If
        If Config.Chart_MA200 <> BarToggleSwitchItem9.Checked Then
            Config.Chart_MA200 = BarToggleSwitchItem9.Checked
            Start.BarToggleSwitchItem7.Checked = BarToggleSwitchItem9.Checked
            up = True
        End If
        If Config.Chart_Envelope <> BarToggleSwitchItem10.Checked Then
            Config.Chart_Envelope = BarToggleSwitchItem10.Checked
            Start.BarToggleSwitchItem8.Checked = BarToggleSwitchItem10.Checked
            up = True
        End If
        If Config.Chart_BB <> BarToggleSwitchItem11.Checked Then
            Config.Chart_BB = BarToggleSwitchItem11.Checked
            Start.BarToggleSwitchItem9.Checked = BarToggleSwitchItem11.Checked
            up = True
        End If
        If Config.Chart_MAchannel <> BarToggleSwitchItem12.Checked Then
            Config.Chart_MAchannel = BarToggleSwitchItem12.Checked
            Start.BarToggleSwitchItem10.Checked = BarToggleSwitchItem12.Checked
            up = True
        End If
        If Config.Chart_Trans <> BarToggleSwitchItem13.Checked Then
            Config.Chart_Trans = BarToggleSwitchItem13.Checked
            Start.BarToggleSwitchItem11.Checked = BarToggleSwitchItem13.Checked
            up = True
        End If
        If Config.Chart_Volume <> BarToggleSwitchItem14.Checked Then
            Config.Chart_Volume = BarToggleSwitchItem14.Checked
            Start.BarToggleSwitchItem12.Checked = BarToggleSwitchItem14.Checked
            up = True
        End If
        If Config.Chart_slsb <> BarToggleSwitchItem15.Checked Then
            Config.Chart_slsb = BarToggleSwitchItem15.Checked
            Start.BarToggleSwitchItem13.Checked = BarToggleSwitchItem15.Checked
            up = True
        End If
        If Config.Chart_ivst <> BarToggleSwitchItem16.Checked Then
            Config.Chart_ivst = BarToggleSwitchItem16.Checked
            Start.BarToggleSwitchItem14.Checked = BarToggleSwitchItem16.Checked
            up = True
        End If

        ' Example: turning on item 8 sets Config.Chart_MA90 True and checks Start item 6. up
        ' becomes True, so the config is saved once and both charts are redrawn.
        If up = True Then
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the flag makes the check-item and switch handlers that test ChartInitialized ignore
    ''' state changes from then on.
    ''' </summary>
    Private Sub Chart_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ChartInitialized = False
    End Sub

    ''' <summary>
    ''' Every toggle switch plays the click sound on press. This is kept apart from the
    ''' CheckedChanged and ItemClick handlers that change settings.
    ''' </summary>
    Private Sub BarToggleSwitchItem9_ItemPress(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem2.ItemPress, BarToggleSwitchItem3.ItemPress, BarToggleSwitchItem4.ItemPress, BarToggleSwitchItem5.ItemPress, BarToggleSwitchItem6.ItemPress, BarToggleSwitchItem7.ItemPress, BarToggleSwitchItem8.ItemPress, BarToggleSwitchItem9.ItemPress, BarToggleSwitchItem10.ItemPress, BarToggleSwitchItem11.ItemPress, BarToggleSwitchItem12.ItemPress, BarToggleSwitchItem13.ItemPress, BarToggleSwitchItem14.ItemPress, BarToggleSwitchItem15.ItemPress, BarToggleSwitchItem16.ItemPress
        KeyClick()
    End Sub

    ''' <summary>
    ''' Both edit items share this handler, and each call copies both values to Start's items 3 and
    ''' 7, whichever one changed.
    ''' </summary>
    Private Sub BarEditItem1_EditValueChanged(sender As Object, e As EventArgs) Handles BarEditItem1.EditValueChanged, BarEditItem2.EditValueChanged
        Start.BarEditItem3.EditValue = BarEditItem1.EditValue
        Start.BarEditItem7.EditValue = BarEditItem2.EditValue
    End Sub

    ''' <summary>
    ''' Only the transition to checked acts, so the item that becomes unchecked in the same group
    ''' causes no second redraw. Chart_Type 0 also checks timeframe item 8; if that item was not
    ''' already checked, its own handler runs and sets Chart_Timeframe to 1.
    ''' </summary>
    Private Sub BarCheckItem2_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem2.CheckedChanged
        If BarCheckItem2.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Type = 0
            BarCheckItem8.Checked = True
            Start.BarCheckItem6.Checked = True
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Chart_Type 1 forces timeframe item 7 (Chart_Timeframe 0 through its handler) and checks
    ''' Start's BarCheckItem10.
    ''' </summary>
    Private Sub BarCheckItem4_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem4.CheckedChanged
        If BarCheckItem4.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Type = 1
            BarCheckItem7.Checked = True
            Start.BarCheckItem10.Checked = True
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Chart_Type 2 selects the same timeframe item and Start mirror as type 1; only the stored
    ''' type differs.
    ''' </summary>
    Private Sub BarCheckItem5_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem5.CheckedChanged
        If BarCheckItem5.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Type = 2
            BarCheckItem7.Checked = True
            Start.BarCheckItem10.Checked = True
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem3_ItemPress(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        KeyClick()
    End Sub

    ''' <summary>
    ''' Timeframe codes by item: 7 gives 0, 8 gives 1, 9 gives 2, 10 gives 3 and 11 gives 4. Each
    ''' handler acts only when its item becomes checked after initialization.
    ''' </summary>
    Private Sub BarCheckItem8_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem8.CheckedChanged
        If BarCheckItem8.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Timeframe = 1
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem9_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem9.CheckedChanged
        If BarCheckItem9.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Timeframe = 2
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem10_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem10.CheckedChanged
        If BarCheckItem10.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Timeframe = 3
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem11_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem11.CheckedChanged
        If BarCheckItem11.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Timeframe = 4
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the value onto Start's BarToggleSwitchItem16 and redraws both charts, but plays no
    ''' click here.
    ''' </summary>
    Private Sub BarToggleSwitchItem17_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem17.CheckedChanged
        If ChartInitialized Then
            Config.Chart_Workdaysonly = sender.Checked
            Start.BarToggleSwitchItem16.Checked = sender.checked
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other switches, this value is not mirrored onto a Start control.
    ''' </summary>
    Private Sub BarToggleSwitchItem18_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem18.CheckedChanged
        If ChartInitialized Then
            KeyClick()
            Config.Chart_Normalized = sender.Checked
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    Private Sub BarCheckItem7_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem7.CheckedChanged
        If BarCheckItem7.Checked = True And ChartInitialized Then
            KeyClick()
            Config.Chart_Timeframe = 0
            save_Configfile()
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the benchmark set: drawings, IndexBenchmarkList, the BarEditItem4 value and the
    ''' popup selection are all cleared. Row IDs are then taken from Start.GridView1 for row handles
    ''' 0 to Visible_Rows() - 1, in that order.
    ''' </summary>
    Private Sub Draw_BM_View()
        Try
            DeleteDrawings(ChartControl1, False)
            IndexBenchmarkList.Clear()
            BarEditItem4.EditValue = Nothing
            popupGridView2.ClearSelection()
            Dim bmcount As Integer = 0

            Dim i As Integer

            For i = 0 To Start.Visible_Rows() - 1
                Dim fid As Int64 = Start.GridView1.GetRowCellValue(i, Start.colID)

                ' The current Index is skipped, so it is never its own benchmark. Example: with
                ' Chart_BMmax 3, row IDs 5, 7, 9, 11 and Index 7, the list becomes 5, 9, 11.
                If fid <> Index AndAlso bmcount < Config.Chart_BMmax Then
                    IndexBenchmarkList.Add(fid)
                    bmcount += 1
                End If
                ' Once the count reaches Chart_BMmax, the limit is logged with text q(679) and the
                ' scan stops. This also happens when the rows fill the list exactly. With
                ' Chart_BMmax 0, the limit is logged on the first row and the list stays empty.
                If bmcount > Config.Chart_BMmax - 1 Then
                    Log(Config.Chart_BMmax & " " & q(679))
                    Exit For
                End If
            Next

        Catch ex As Exception
            ' An exception is only logged, so the redraw below still runs with whatever IDs were
            ' collected before it.
            LogExc(ex)
        End Try

        ' Before initialization, or after the window closes, the list is rebuilt but neither chart
        ' is redrawn.
        If ChartInitialized Then
            Redraw_Chart()
            Start.Drawchartnow()
        End If
    End Sub

End Class
End Namespace
