' Event handlers for a report form: they export the line chart to a semicolon-separated CSV file
' in the user's Documents folder, save the chart-series checkbox choices and redraw, and switch
' tab pages from navigation bar links. The shared ShowHiddenButton is moved into the panel of the
' page being shown, and its checked state is passed to every redraw call (Rep, valueChart,
' piechart). The checkbox and button handlers do nothing while Loaded1 is false. PieChartNr
' records which pie chart was last chosen so the button can redraw the same one.
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraNavBar

Namespace QC3x
Partial Class report
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes a header of q(229) plus each series name, then one row per point index of series 0.
    ''' Each row takes the point at that index from every series, so a series with fewer points than
    ''' series 0 throws; the outer Catch logs it. Example: 3 series with 2 points each give a header
    ''' and 2 rows of date;v1;v2;v3.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        KeyClick()
        Try
            Dim xx As Integer
            Dim elm As String = ComboBoxEdit1.EditValue
            Dim Series1 As New Series
            Dim Point As SeriesPoint = New SeriesPoint()
            Dim Datei As String
            Dim one As Short
            ' Chr(92) is a backslash; the name includes the selected element and a space before
            ' ".csv", and OpenMode.Output overwrites an existing file.
            Datei = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & Chr(92) & "QC_Export " & elm & " .csv"
            one = FreeFile()
            FileOpen(one, Datei, OpenMode.Output)
            ' The Finally closes the file even if writing fails; the exception still reaches the
            ' outer Catch, so logging, opening and ResultClick are skipped.
            Try
            Dim abb As String = q(229)
            Dim bcc As String = ""
            Dim AnzahlChart As Integer = ChartControl1.Series.Count
            For xx = 1 To AnzahlChart
                abb = abb & ";" & ChartControl1.Series(xx - 1).Name
            Next
            PrintLine(one, abb)

            ' Walks from the last index down to 0, so rows come out in reverse point order; with
            ' no series, Series(0) throws before any row is written.
            For xx = ChartControl1.Series(0).Points.Count - 1 To 0 Step -1
                bcc = ChartControl1.Series(0).Points(xx).DateTimeArgument
                For yy = 1 To AnzahlChart
                    Point = ChartControl1.Series(yy - 1).Points(xx)
                    ' "F" is fixed-point with the current culture's default decimals and decimal
                    ' separator.
                    bcc = bcc & ";" & Format(Point.Values(0), "F")
                Next
                PrintLine(one, bcc)
            Next
            Finally
                FileClose(one)
            End Try
            Log(q(564) & " " & q(316) & " " & Datei)
            ' Opens the file with whatever application is associated with .csv.
            Process.Start(Datei)
            ResultClick()

        Catch ex As Exception

            LogExc(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each checkbox handler stores its flag in Config, saves the config at once, then redraws with
    ''' all three current flags.
    ''' </summary>
    Private Sub CheckValue_CheckedChanged(sender As Object, e As EventArgs) Handles CheckValue.CheckedChanged
        If Loaded1 Then
            KeyClick()
            Config.Diagram_value = CheckValue.Checked
            save_Configfile()
            valueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit, ShowHiddenButton.Checked)
        End If
    End Sub

    Private Sub CheckInvest_CheckedChanged(sender As Object, e As EventArgs) Handles CheckInvest.CheckedChanged
        If Loaded1 Then
            KeyClick()
            Config.Diagram_invest = CheckInvest.Checked
            save_Configfile()
            valueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit, ShowHiddenButton.Checked)
        End If
    End Sub

    Private Sub CheckProfit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckProfit.CheckedChanged
        If Loaded1 Then
            KeyClick()
            Config.Diagram_profit = CheckProfit.Checked
            save_Configfile()
            valueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit, ShowHiddenButton.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Redraws only the page now shown: 2 the report, 1 the value chart, 3 the pie chart last
    ''' chosen; page 0 has nothing to redraw.
    ''' </summary>
    Private Sub ShowHiddenButton_Click(sender As Object, e As EventArgs) Handles ShowHiddenButton.Click
        If Loaded1 Then
            KeyClick()
            Select Case XtraTabControl1.SelectedTabPageIndex
                Case 2
                    Rep()
                Case 1
                    valueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit, ShowHiddenButton.Checked)
                Case 3
                    piechart(PieChartNr, ShowHiddenButton.Checked)
            End Select
        End If
    End Sub

    Private Sub NavBarItem5_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem5.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 2
        PreviewBar1.Visible = True
        ' A control has one parent, so adding the shared button here takes it out of the panel
        ' that held it before.
        PanelControl3.Controls.Add(ShowHiddenButton)
        Rep()
    End Sub

    Private Sub NavBarItem1_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem1.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 0
        PreviewBar1.Visible = False
    End Sub
    Private Sub NavBarItem2_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 1
        PreviewBar1.Visible = False
        ' Changed is raised only when Diagram held another value, so reselecting this page does
        ' not mark a change.
        If Config.Diagram <> 0 Then Changed = True
        Config.Diagram = 0
        save_Configfile()
        PanelControl2.Controls.Add(ShowHiddenButton)
        valueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit, ShowHiddenButton.Checked)
    End Sub
    ''' <summary>
    ''' Handlers 6 to 9 all show page 3 and differ only in the PieChartNr they set, 1 to 4.
    ''' </summary>
    Private Sub NavBarItem6_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem6.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PanelControl4.Controls.Add(ShowHiddenButton)
        PieChartNr = 1
        piechart(PieChartNr, ShowHiddenButton.Checked)
    End Sub
    Private Sub NavBarItem7_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem7.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PanelControl4.Controls.Add(ShowHiddenButton)
        PieChartNr = 2
        piechart(PieChartNr, ShowHiddenButton.Checked)
    End Sub
    Private Sub NavBarItem8_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem8.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PanelControl4.Controls.Add(ShowHiddenButton)
        PieChartNr = 3
        piechart(PieChartNr, ShowHiddenButton.Checked)
    End Sub
    Private Sub NavBarItem9_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles NavBarItem9.LinkClicked
        KeyClick()
        XtraTabControl1.SelectedTabPageIndex = 3
        PreviewBar1.Visible = False
        PanelControl4.Controls.Add(ShowHiddenButton)
        PieChartNr = 4
        piechart(PieChartNr, ShowHiddenButton.Checked)
    End Sub


End Class
End Namespace
