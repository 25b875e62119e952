' Handles the chart's benchmark mode items, where each handler stores its mode (0, 1 or 2) in
' Config.Chart_BenchmarkType, saves the config, and mirrors the checked state onto the same-named
' item of the Start form. Mode 0 clears drawings and IndexBenchmarkList and redraws once the chart
' is initialized. Mode 1 hands off to Draw_BM_View. Mode 2 enables the BarEditItem4 picker,
' restores the stored selection into popupGridView2, and passes the resulting text to
' BM_List_Changed.
Imports System.Math
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer.Native
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports QC3x.Module1
Imports QC3x.Basic_Functions
Imports QC3x.Chart_Drawings
Imports QC3x.Subs
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic
Imports System
Imports DevExpress.Sparkline.Core
Imports QC3x.Basic_TA_and_Scanning_Functions

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Underlying Index and Benchmark"


    Private Sub BarCheckItem12_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem12.CheckedChanged
        ' Work happens only when the item becomes checked; unchecking runs nothing here.
        If BarCheckItem12.Checked = True Then
            BarEditItem4.Enabled = False

            Config.Chart_BenchmarkType = 0
            save_Configfile()
            My.Application.DoEvents()

            ' Drawings and IndexBenchmarkList are emptied before the redraw below, so the redraw
            ' starts without the earlier benchmark list.
            DeleteDrawings(ChartControl1, False)
            IndexBenchmarkList.Clear()
            Config.Chart_BenchmarkType = 0
            save_Configfile()
            My.Application.DoEvents()
            My.Forms.Start.BarCheckItem12.Checked = True

            BarEditItem4.Enabled = False

            ' Before the chart is initialized, only the config and list are reset and no drawing
            ' is attempted.
            If ChartInitialized = True Then
                Redraw_Chart()
                My.Forms.Start.Drawchartnow()
            End If
        End If
    End Sub

    Private Sub BarCheckItem13_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem13.CheckedChanged
        If BarCheckItem13.Checked = True Then
            BarEditItem4.Enabled = False

            Config.Chart_BenchmarkType = 1
            save_Configfile()
            My.Application.DoEvents()

            Draw_BM_View()
            My.Forms.Start.BarCheckItem13.Checked = True
        End If
    End Sub

    Private Sub BarCheckItem14_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarCheckItem14.CheckedChanged
        If BarCheckItem14.Checked = True Then
            ' The picker is enabled only in mode 2; the mode 0 and mode 1 handlers disable it.
            BarEditItem4.Enabled = True
            My.Application.DoEvents()
            Config.Chart_BenchmarkType = 2
            save_Configfile()
            My.Application.DoEvents()

            Dim IndexBMListLoad_user As New List(Of Short)
            ' Load_BMList fills a list of Short values for Index, and SetSelection marks the
            ' matching rows of popupGridView2 so the next step can read them back.
            Load_BMList(Index, IndexBMListLoad_user)
            SetSelection(IndexBMListLoad_user, popupGridView2)

            Dim selectedRows As Integer() = popupGridView2.GetSelectedRows()
            Dim selectedItems As New List(Of String)
            ' Only data rows are taken, each as "ID:Item"; rows with ID 3 Item "A" and ID 7 Item
            ' "B" join into "3:A | 7:B", and no selected rows give an empty string.
            For Each rowHandle As Integer In selectedRows
                If popupGridView2.IsDataRow(rowHandle) Then
                    selectedItems.Add(popupGridView2.GetRowCellValue(rowHandle, "ID").ToString + ":" & popupGridView2.GetRowCellValue(rowHandle, "Item"))
                End If
            Next
            Dim selectedItems_String As String = String.Join(" | ", selectedItems)


            ' The same string is shown in the picker and given to BM_List_Changed, so both see one
            ' selection.
            BarEditItem4.EditValue = selectedItems_String
            BM_List_Changed(selectedItems_String)

            My.Forms.Start.BarCheckItem14.Checked = True
        End If
    End Sub

    Private Sub popupGridView2_ShowCustomizationForm(sender As Object, e As EventArgs) Handles popupGridView2.ShowCustomizationForm
        If Not IsNothing(popupGridView2) Then
            ' Setting TopMost puts the grid's customization form above other windows when it
            ' opens.
            DirectCast(popupGridView2.CustomizationForm, Form).TopMost = True
        End If
    End Sub

    Private Sub BarToggleSwitchItem14_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarToggleSwitchItem14.CheckedChanged

    End Sub

    Private Sub popupGridView2_LostFocus(sender As Object, e As EventArgs) Handles popupGridView2.LostFocus

    End Sub
#End Region


    Private Sub ChartControl1_CustomDrawSeriesPoint(sender As Object, e As CustomDrawSeriesPointEventArgs) Handles ChartControl1.CustomDrawSeriesPoint

    End Sub
End Class
End Namespace
