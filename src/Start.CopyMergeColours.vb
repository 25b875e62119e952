' Copies a portfolio (a Depots row) into a new one together with its items and each item's Hist,
' Trans and Docs rows, and moves all items of one portfolio into another. It also handles several
' toolbar buttons and check boxes, colours charts for a dark or light scheme, and sets number
' formats on grid columns. The copy handler reads the source item IDs on one connection while
' CopyItem opens its own connection for each item, so the open reader and the inserts do not share
' a connection. The settings handlers write a Config flag, save the config file and then redraw
' the affected chart. The progress bar, Config and the Merge1/Merge2 values are shared with code
' elsewhere on the form.
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports QC3x.Module1
Imports QC3x.Subs

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Copies the portfolio on the selected tab: it creates a new Depots row, copies every item
    ''' into it, then reloads the data and selects the new tab. The source ID is taken from the tab
    ''' page's Tooltip, and CInt there runs before the Try, so a non-numeric Tooltip raises an
    ''' exception before any connection is opened.
    ''' </summary>
    Private Sub BarButtonItem56_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem56.ItemClick
        KeyClick()
        Application.DoEvents()
        WaitOn()
        Dim DataCnMain As New SqlConnection(connectionString)
        Dim DataCom As New SqlCommand("", DataCnMain)
        Dim sDepotName As String
        Dim destName As String
        Dim lNewDepotID As Long
        Dim intPos As Long

        Prog.Minimum = 0
        Dim Pos As Long
        Dim srcID As Long = CInt(XtraTabControl1.SelectedTabPage.Tooltip)  'should be the source PageID
        Try
            DataCnMain.Open()
            DataCom.CommandText = "Select Depotname FROM Depots WHERE DepotID=" & srcID
            sDepotName = DataCom.ExecuteScalar
            ' The new name is the source name, trimmed, followed by an underscore and q(554); the
            ' colour is copied unchanged from the source.
            destName = Trim(sDepotName) & "_" & q(554)
            DataCom.CommandText = "Select Color FROM Depots WHERE DepotID=" & srcID
            Dim intColor As Short = DataCom.ExecuteScalar
            ' The new row is placed after all existing ones: with 4 depots, intPos is 4, so the
            ' insert writes Pos 5.
            DataCom.CommandText = "Select Count(DepotID) FROM Depots"
            intPos = DataCom.ExecuteScalar
            ' The parameter stays on the command for both the INSERT and the MAX lookup, and is
            ' cleared only after both have run, so later commands carry no stray parameter.
            DataCom.Parameters.AddWithValue("@DestName", destName)
            DataCom.CommandText = "INSERT Depots (DepotName, Pos, Color) VALUES (@DestName, " & intPos + 1 & ", " & intColor & ")"
            Pos = DataCom.ExecuteNonQuery
            ' MAX(DepotID) picks the newest row when an earlier copy left a depot with the same
            ' name.
            DataCom.CommandText = "Select MAX(DepotID) FROM Depots where DepotName=@DestName"
            lNewDepotID = DataCom.ExecuteScalar
            DataCom.Parameters.Clear()
            Log(q(3) & " " & destName & " " & q(27))

            DataCom.CommandText = "Select count(ID) FROM Items WHERE DepotID=" & srcID

            ' The progress maximum is the source's item count, and BarEditItem1 advances by one
            ' for each copied item.
            Prog.Maximum = DataCom.ExecuteScalar

            DataCom.CommandText = "Select ID FROM Items WHERE DepotID=" & srcID
            ' The reader keeps DataCnMain busy until RS.Close, which is why CopyItem works on a
            ' connection of its own.
            Dim RS As SqlDataReader = DataCom.ExecuteReader
            BarEditItem1.EditValue = 0

            While RS.Read
                CopyItem(RS.GetValue(0), lNewDepotID)
                BarEditItem1.EditValue += 1
                My.Application.DoEvents()
            End While
            RS.Close()
            Log(q(3) & " " & sDepotName & " " & q(353) & " (" & destName & ").")

        Catch ex As Exception
            LogExc(ex)
        Finally
            DataCnMain.Close()
        End Try
        ' These steps run after Finally, so the data is reloaded even if the copy failed part way.
        ' If that failure came before the count, intPos is still 0 and tab index 1 is selected.
        Me.ItemsTableAdapter.Fill(Me.QCDataSet.Items)
        Fill_Tables()
        XtraTabControl1.SelectedTabPageIndex = intPos + 1
        WaitOff()
        BarEditItem1.EditValue = 0
        ResultClick()
    End Sub

    ''' <summary>
    ''' Inserts a copy of item id0 into depot depotid1 under the placeholder name 'QC_Tmp', finds
    ''' the new ID by that name, then restores the real name. It then copies the Hist, Trans and
    ''' Docs rows under the new ID. Each of those three copies has its own Try, so a failure in one
    ''' is logged and the others still run.
    ''' </summary>
    Private Sub CopyItem(id0 As Integer, depotid1 As Integer)
        Dim DataCnMain As New SqlConnection(connectionString)
        Dim DataCom As New SqlCommand("", DataCnMain)
        Try
            DataCnMain.Open()
            DataCom.CommandText = "INSERT INTO Items (Item, WKN, ISIN, TICKER,CurID,SL,SB,IV, ST, Comments,Hide,ExcludeFromExport,Skip,StockExchange,ServerID,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID,DepotID,Link,Link2) Select 'QC_Tmp', WKN, ISIN, TICKER,CurID,SL,SB,IV,ST,Comments,Hide,ExcludeFromExport,Skip,StockExchange,ServerID,CategoryTypeID,CategoryRegionID,CategorySectorID,CategoryCustomID," & depotid1 & ", Link,Link2 from Items Where ID=" & id0
            DataCom.ExecuteNonQuery()
            'und die richtige quotename setzen:
            DataCom.CommandText = "Select ID FROM Items WHERE ITEM='QC_Tmp'"
            ' ExecuteScalar returns the first matching ID. This relies on only one 'QC_Tmp' row
            ' existing, which holds as long as the rename below succeeds straight after each
            ' insert.
            Dim Quotename As Integer = DataCom.ExecuteScalar
            ' The subquery reads the name from the source row, so the copy ends up with exactly
            ' the original Item text.
            DataCom.CommandText = "Update Items Set Item=(Select Item from Items Where ID=" & id0 & ") Where ID=" & Quotename
            DataCom.ExecuteNonQuery()
            'hist:
            Try
                ' Each copied row takes the new item ID in place of the source ID, and every other
                ' column is copied as is. The same pattern is used for Trans and Docs below.
                DataCom.CommandText = "INSERT INTO Hist (ID, QuoteDate, Quote, High, Low, Open1, Close1, Volume) SELECT " & Quotename & ", QuoteDate, Quote, High, Low, Open1, Close1, Volume FROM Hist Where ID=" & id0
                Dim nCopy As Long = DataCom.ExecuteNonQuery
            Catch ex As Exception
                LogExc(ex)
            End Try
            'trans:
            Try
                DataCom.CommandText = "INSERT INTO Trans (ID, TransDate, Type,Shares,Price,Fee) SELECT " & Quotename & ", TransDate, Type,Shares,Price,Fee FROM Trans Where ID=" & id0
                Dim nCopy As Long = DataCom.ExecuteNonQuery
            Catch ex As Exception
                LogExc(ex)
            End Try
            'docs:
            Try
                DataCom.CommandText = "INSERT INTO Docs (ID, DocDate, Name,FileName,FileType, Doc) SELECT " & Quotename & ", DocDate, Name,FileName,FileType,Doc FROM Docs Where ID=" & id0
                Dim nCopy As Long = DataCom.ExecuteNonQuery
            Catch ex As Exception
                LogExc(ex)
            End Try
        Catch ex As SqlException
            LogExc(ex)
        Catch ex As Exception
            LogExc(ex)
        Finally
            DataCnMain.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The Loaded guard ignores changes made while the form is still setting up its controls. Each
    ''' of the three handlers stores its own flag, saves the config and redraws ValueChart using all
    ''' three current flags.
    ''' </summary>
    Private Sub CheckValue_CheckedChanged(sender As Object, e As EventArgs) Handles CheckValue.CheckedChanged
        If Not Loaded Then Exit Sub
        KeyClick()
        Config.Diagram_value = CheckValue.Checked
        save_Configfile()
        ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
    End Sub

    Private Sub CheckInvest_CheckedChanged(sender As Object, e As EventArgs) Handles CheckInvest.CheckedChanged
        If Not Loaded Then Exit Sub
        KeyClick()
        Config.Diagram_invest = CheckInvest.Checked
        save_Configfile()
        ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
    End Sub

    Private Sub CheckProfit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckProfit.CheckedChanged
        If Not Loaded Then Exit Sub
        KeyClick()
        Config.Diagram_profit = CheckProfit.Checked
        save_Configfile()
        ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
    End Sub

    ''' <summary>
    ''' MergePortfolios sets Merge1 (source) and Merge2 (target). A Merge2 of 0 is treated as
    ''' cancelled and nothing is changed. Otherwise all source items are moved by rewriting their
    ''' DepotId, and the tables are rebuilt and refilled.
    ''' </summary>
    Private Sub BarButtonItem57_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem57.ItemClick
        KeyClick()
        Bar1.Reset()
        Application.DoEvents()
        Dim DataCnMain As New SqlConnection(connectionString)
        Dim DataCom As New SqlCommand("", DataCnMain)

        MergePortfolios.ShowDialog()
        If Merge2 = 0 Then Exit Sub
        WaitOn()

        Try
            DataCnMain.Open()
            DataCom.CommandText = "Update Items Set DepotId=" & Merge2 & " WHERE DepotId=" & Merge1
            ' ExecuteNonQuery returns the number of moved items. The count is logged only when it
            ' is positive, so merging an empty portfolio writes no log line.
            Dim erg As Object = DataCom.ExecuteNonQuery
            Configform.Rebuild_Database()
            Fill_Tables()
            ' The target depot's Pos is used directly as the tab index. Merge2 is reset only when
            ' no exception occurs, so after a failure it keeps its value.
            XtraTabControl1.SelectedTabPageIndex = Me.QCDataSet.Depots.FindByDepotID(Merge2).Pos
            If erg > 0 Then Log(erg & " " & q(585))
            Merge2 = 0
        Catch ex As Exception
            LogExc(ex)
        Finally
            DataCnMain.Close()
        End Try
        WaitOff()
        ResultClick()
    End Sub

    Private Sub GridView1_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' Shows PopupMenu1 at the mouse position whenever the grid would open its context menu.
        PopupMenu1.ShowPopup(MousePosition)
    End Sub

    ''' <summary>
    ''' Stores the dark flag for the second chart, saves it and recolours ChartControl1 at once.
    ''' </summary>
    Private Sub CheckEdit3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit3.CheckedChanged
        KeyClick()
        If CheckEdit3.Checked Then
            Config.Chart2_Dark = True
        Else
            Config.Chart2_Dark = False
        End If
        save_Configfile()
        set_chart2_colors(ChartControl1)
    End Sub

    ''' <summary>
    ''' Picks text and background colours from Config.Chart_Dark and applies them to titles, legend,
    ''' axes, gridlines, panes and crosshair labels. In dark mode the chart uses "Light Palette" and
    ''' in light mode "Dark Palette". Because of On Error Resume Next, a failing step such as a
    ''' missing pane is skipped and the remaining steps still run. Only the first secondary axis is
    ''' coloured, and only when one exists.
    ''' </summary>
    Public Sub set_chart_colors(Charty As ChartControl) 'configure the colors of all components
        On Error Resume Next

        Dim tColor As Color
        Dim bColor As Color

        Dim dia As XYDiagram = DirectCast(Charty.Diagram, XYDiagram)
        If Config.Chart_Type = 0 Then Dim LineView As LineSeriesView = DirectCast(Charty.Series(0).View, LineSeriesView)
        If Config.Chart_Type = 1 Then Dim LineView As CandleStickSeriesView = DirectCast(Charty.Series(0).View, CandleStickSeriesView)
        If Config.Chart_Type = 2 Then Dim LineView As StockSeriesView = DirectCast(Charty.Series(0).View, StockSeriesView)


        If Config.Chart_Dark Then
            tColor = Color.White
            bColor = Color.Black
            Charty.PaletteName = "Light Palette"
            dia.AxisX.GridLines.MinorColor = ColorTranslator.FromHtml("#444455")
            dia.AxisX.GridLines.Color = ColorTranslator.FromHtml("#555566")
            dia.AxisY.InterlacedColor = ColorTranslator.FromHtml("#333333")
            If dia.SecondaryAxesY.Count > 0 Then
                dia.SecondaryAxesY(0).InterlacedColor = ColorTranslator.FromHtml("#333333")
            End If
        Else
            bColor = Color.White
            tColor = Color.FromArgb(64, 64, 64)
            Charty.PaletteName = "Dark Palette"
            dia.AxisX.GridLines.MinorColor = ColorTranslator.FromHtml("#e0e0e8")
            dia.AxisX.GridLines.Color = ColorTranslator.FromHtml("#b0b0b8")
            dia.AxisY.InterlacedColor = ColorTranslator.FromHtml("#f1f1f8")
            If dia.SecondaryAxesY.Count > 0 Then
                dia.SecondaryAxesY(0).InterlacedColor = ColorTranslator.FromHtml("#f1f1f8")
            End If
        End If

        Charty.BackColor = bColor
        If Charty.Titles.Count > 0 Then
            Charty.Titles(0).TextColor = tColor
        End If
        If Charty.Titles.Count > 1 Then
            Charty.Titles(1).TextColor = tColor
        End If
        Charty.Legend.BackColor = bColor
        Charty.Legend.TextColor = tColor

        dia.AxisX.Color = tColor
        dia.AxisY.Color = tColor
        If dia.SecondaryAxesX.Count > 0 Then
            dia.SecondaryAxesX(0).Color = tColor
        End If
        If dia.SecondaryAxesY.Count > 0 Then
            dia.SecondaryAxesY(0).Color = tColor
        End If
        dia.AxisX.Label.TextColor = tColor
        dia.AxisY.Label.TextColor = tColor
        If dia.SecondaryAxesX.Count > 0 Then
            dia.SecondaryAxesX(0).Label.TextColor = tColor
        End If
        If dia.SecondaryAxesY.Count > 0 Then
            dia.SecondaryAxesY(0).Label.TextColor = tColor
        End If

        ' The Y gridlines copy the X gridline colours chosen in the branch above, so this must
        ' come after the branch for both axes to match.
        dia.AxisY.GridLines.MinorColor = dia.AxisX.GridLines.MinorColor
        dia.AxisY.GridLines.Color = dia.AxisX.GridLines.Color
        If dia.SecondaryAxesY.Count > 0 Then
            dia.SecondaryAxesY(0).GridLines.MinorColor = dia.AxisX.GridLines.MinorColor
            dia.SecondaryAxesY(0).GridLines.Color = dia.AxisX.GridLines.Color
        End If

        ' The cast to XYDiagram2D gives access to the panes. The pane named "Volume" is coloured
        ' only when Config.Chart_Volume is set.
        DirectCast(dia, XYDiagram2D).DefaultPane.BackColor = bColor
        If Config.Chart_Volume Then
            DirectCast(dia, XYDiagram2D).Panes.GetPaneByName("Volume").BackColor = bColor
        End If
        Charty.CrosshairOptions.CrosshairLabelBackColor = bColor
        Charty.CrosshairOptions.CrosshairLabelTextOptions.TextColor = tColor
    End Sub

    ''' <summary>
    ''' Sets the display formats of the price columns. With nr 0, the price columns get
    ''' FormatType.None and an empty pattern, while Paid, Min, Max and the 52-week columns get
    ''' custom patterns with optional decimals. With nr greater than 0, s becomes "0." followed by
    ''' nr zeros and two spaces; for example, nr 2 gives "0.00  ". A negative nr skips the loop,
    ''' which leaves "0.  ".
    ''' </summary>
    Public Sub Quote_Decimal_Main(nr As Short)
        Dim s As String = ""
        If nr = 0 Then
            colQuote.DisplayFormat.FormatType = FormatType.None
            colOpen1.DisplayFormat.FormatType = FormatType.None
            colClose1.DisplayFormat.FormatType = FormatType.None
            colHigh.DisplayFormat.FormatType = FormatType.None
            colLow.DisplayFormat.FormatType = FormatType.None
            colSL.DisplayFormat.FormatType = FormatType.None
            colSB.DisplayFormat.FormatType = FormatType.None
            colID.DisplayFormat.FormatType = FormatType.None
            colIV.DisplayFormat.FormatType = FormatType.None
            colST.DisplayFormat.FormatType = FormatType.None
            colLast.DisplayFormat.FormatType = FormatType.None
            colLastx.DisplayFormat.FormatType = FormatType.None
            colPaid.DisplayFormat.FormatType = FormatType.Custom
            colMin.DisplayFormat.FormatType = FormatType.Custom
            colMax.DisplayFormat.FormatType = FormatType.Custom
            colW52High.DisplayFormat.FormatType = FormatType.Custom
            colW52Low.DisplayFormat.FormatType = FormatType.Custom

            colPlusminus.DisplayFormat.FormatType = FormatType.Custom
            colPaid.DisplayFormat.FormatString = "0.###"
            colMin.DisplayFormat.FormatString = "0.####"
            colMax.DisplayFormat.FormatString = "0.####"
            colW52High.DisplayFormat.FormatString = "0.####"
            colW52Low.DisplayFormat.FormatString = "0.####"
            colPlusminus.DisplayFormat.FormatString = "0.####"
        Else
            s = "0."
            For i As Short = 0 To nr - 1
                s &= "0"
            Next
            s &= "  " 'zwei zusaetzliche Stellen fuer den Fall, dass etwas nur als Wochenkurs gegeben wird
            'bei ex-div-Daten auch kleinere Wert zulassen, als in Config. festgelegt:
            colQuote.DisplayFormat.FormatType = FormatType.Numeric
            colOpen1.DisplayFormat.FormatType = FormatType.Numeric
            colClose1.DisplayFormat.FormatType = FormatType.Numeric
            colHigh.DisplayFormat.FormatType = FormatType.Numeric
            colLow.DisplayFormat.FormatType = FormatType.Numeric

            colMin.DisplayFormat.FormatType = FormatType.Numeric
            colMax.DisplayFormat.FormatType = FormatType.Numeric
            colW52High.DisplayFormat.FormatType = FormatType.Numeric
            colW52Low.DisplayFormat.FormatType = FormatType.Numeric

            colSL.DisplayFormat.FormatType = FormatType.Numeric
            colSB.DisplayFormat.FormatType = FormatType.Numeric
            colID.DisplayFormat.FormatType = FormatType.Numeric
            colIV.DisplayFormat.FormatType = FormatType.Numeric
            colST.DisplayFormat.FormatType = FormatType.Numeric
            colLast.DisplayFormat.FormatType = FormatType.Numeric
            colLastx.DisplayFormat.FormatType = FormatType.Numeric
            colPlusminus.DisplayFormat.FormatType = FormatType.Numeric
            colPaid.DisplayFormat.FormatType = FormatType.Numeric
            colPaid.DisplayFormat.FormatString = s
            colMin.DisplayFormat.FormatString = s
            colMax.DisplayFormat.FormatString = s
            colW52High.DisplayFormat.FormatString = s
            colW52Low.DisplayFormat.FormatString = s
        End If
        ' These lines run in both branches. For nr 0, s is still "", so these columns get an empty
        ' pattern.
        colQuote.DisplayFormat.FormatString = s
        colOpen1.DisplayFormat.FormatString = s
        colLow.DisplayFormat.FormatString = s
        colClose1.DisplayFormat.FormatString = s
        colHigh.DisplayFormat.FormatString = s
        colSL.DisplayFormat.FormatString = s
        colSB.DisplayFormat.FormatString = s
        colIV.DisplayFormat.FormatString = s
        colST.DisplayFormat.FormatString = s
        colLast.DisplayFormat.FormatString = s
        colLastx.DisplayFormat.FormatString = s
        ' Whatever the branch set before, Plusminus always ends up Custom with up to six optional
        ' decimals.
        colPlusminus.DisplayFormat.FormatType = FormatType.Custom
        colPlusminus.DisplayFormat.FormatString = "0.######"
    End Sub

    ''' <summary>
    ''' Uses the same dark/light scheme as set_chart_colors, reading Config.Chart2_Dark instead. It
    ''' sets no palette, secondary axes or volume pane, and it hides crosshair group headers.
    ''' Titles(0) is used without a count check, so On Error Resume Next skips that step when the
    ''' chart has no title.
    ''' </summary>
    Public Sub set_chart2_colors(Charty As ChartControl) 'configure the colors of all components
        On Error Resume Next

        Dim tColor As Color
        Dim bColor As Color

        Dim dia As XYDiagram = DirectCast(Charty.Diagram, XYDiagram)

        If Config.Chart2_Dark Then
            tColor = Color.White
            bColor = Color.Black
            dia.AxisX.GridLines.MinorColor = ColorTranslator.FromHtml("#444455")
            dia.AxisX.GridLines.Color = ColorTranslator.FromHtml("#555566")
            dia.AxisY.InterlacedColor = ColorTranslator.FromHtml("#333333")
        Else
            bColor = Color.White
            tColor = Color.FromArgb(64, 64, 64)
            dia.AxisX.GridLines.MinorColor = ColorTranslator.FromHtml("#e0e0e8")
            dia.AxisX.GridLines.Color = ColorTranslator.FromHtml("#b0b0b8")
            dia.AxisY.InterlacedColor = ColorTranslator.FromHtml("#f1f1f8")
        End If

        Charty.BackColor = bColor
        Charty.Titles(0).TextColor = tColor
        Charty.Legend.BackColor = bColor
        Charty.Legend.TextColor = tColor

        Charty.CrosshairOptions.CrosshairLabelBackColor = bColor
        Charty.CrosshairOptions.CrosshairLabelTextOptions.TextColor = tColor
        dia.AxisX.Color = tColor
        dia.AxisY.Color = tColor
        dia.AxisX.Label.TextColor = tColor
        dia.AxisY.Label.TextColor = tColor

        dia.AxisY.GridLines.MinorColor = dia.AxisX.GridLines.MinorColor
        dia.AxisY.GridLines.Color = dia.AxisX.GridLines.Color
        Charty.CrosshairOptions.ShowGroupHeaders = False
        DirectCast(dia, XYDiagram2D).DefaultPane.BackColor = bColor
    End Sub

    ''' <summary>
    ''' Treats percent as a position between black (0) and white (1), with 0.5 leaving the colour
    ''' unchanged; alpha is kept. For R=100: at 0.75, (255-100)*0.5+100 = 177.5, which CInt rounds
    ''' to 178; at 0.25, 100*0.5 = 50. A percent outside 0..1 gives channel values outside 0..255,
    ''' and FromArgb then throws.
    ''' </summary>
    Private Function Change_Color(ByVal Col As Color, percent As Double) As Color
        'From black to white.
        If percent = 0.5 Then Return Col
        If percent > 0.5 Then Return System.Drawing.Color.FromArgb(Col.A, CInt((255 - Col.R) * ((percent - 0.5) * 2) + Col.R), CInt((255 - Col.G) * ((percent - 0.5) * 2) + Col.G), CInt((255 - Col.B) * ((percent - 0.5) * 2) + Col.B))
        Return System.Drawing.Color.FromArgb(Col.A, CInt(Col.R * percent * 2), CInt(Col.G * percent * 2), CInt(Col.B * percent * 2))
    End Function

    Private Sub BarButtonItem59_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem59.ItemClick
        KeyClick()
        Try
            ' Opens the PDF in the program folder with the shell's default handler. If the file is
            ' missing or no viewer is registered, the error is logged.
            System.Diagnostics.Process.Start(Application.StartupPath & "\" & "QuoteCompilerManual_deu.pdf")
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    Private Sub BarButtonItem60_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem60.ItemClick
        ' Opens a fixed web address with the shell's default handler. This handler has no Try, so
        ' any exception from Process.Start propagates.
        System.Diagnostics.Process.Start("https://www.quote-vendor.example/cms/index.php?id=75")
    End Sub
End Class
End Namespace
