' Lets the user sketch on the chart and export it as PNG: horizontal and vertical constant lines,
' free two-point lines, a pair of parallel lines, circle markers and text labels. The drawmode
' field, set by the tool buttons through setZeiger, chooses what a press creates. MouseDown builds
' the object with a dashed style, MouseMove passes cursor positions through Object_Move, and
' MouseUp gives the object its final solid style. The fields dragging, line, cSeries, cSeriesA,
' cSeriesB, Parallel, dx and dy carry state between these handlers, so they expect press, move and
' release in that order. A negative drawmode switches to an info mode that only shows hover
' labels.
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes the whole chart to a fixed PNG name in the user's Documents folder, replacing any
    ''' earlier export, then opens the file with the program the shell has registered for PNG. Any
    ''' exception from exporting or opening is passed to LogExc instead of reaching the caller.
    ''' </summary>
    Private Sub BarButtonItem22_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        ' Lets pending window messages run before the export starts.
        My.Application.DoEvents()
        KeyClick()
        Try
            Dim Path As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\QC_Chart.png"
            ChartControl1.ExportToImage(Path, Imaging.ImageFormat.Png)
            ResultClick()
            Process.Start(Path)
        Catch ex As Exception
            LogExc(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the object for the current drawmode at the pressed point and starts a drag. Setting
    ''' dragging and mouse capture means moves keep arriving even outside the control. Each press
    ''' adds a new object, and the field points only at the newest one, so earlier drawings stay on
    ''' the chart. The closing call to Object_Move places the object at the press position at once.
    ''' </summary>
    Private Sub ChartControl1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChartControl1.MouseDown
        Dim XY As XYDiagram = CType(ChartControl1.Diagram, XYDiagram)
        ' Converts the pixel position into an axis value and a date argument, the only two values
        ' the modes below use.
        Dim Point As DiagramCoordinates = XY.PointToDiagram(e.Location)

        ' Mode 1 draws a horizontal line on the Y axis, whose value follows the cursor's numeric
        ' value while dragging.
        If drawmode = 1 Then
            Dim x = New ConstantLine()
            XY.AxisY.ConstantLines.Add(x)
            line = x
            line.Visible = True
            line.Color = Color.Crimson
            line.LineStyle.Thickness = 2
            line.ShowInLegend = False
            line.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
            line.Name = q(547)
            line.LegendText = line.Name
            dragging = True
            ChartControl1.Capture = True
        End If

        ' Mode 2 draws a vertical line on the X axis that follows the cursor's date.
        If drawmode = 2 Then
            Dim y = New ConstantLine()
            XY.AxisX.ConstantLines.Add(y)
            line = y
            line.Visible = True
            line.Color = Color.Crimson
            line.LineStyle.Thickness = 2
            line.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
            line.ShowInLegend = False
            line.Name = q(548)
            line.LegendText = line.Name
            dragging = True
            ChartControl1.Capture = True
        End If

        ' Mode 3 draws a free line as a series of two points, both starting at the press point.
        ' Object_Move moves only the second point, so the first stays anchored where the press
        ' happened.
        If drawmode = 3 Then
            cSeries = New Series()
            cSeries.Name = "Series19"
            cSeries.LegendText = cSeries.Name
            cSeries.Points.Clear()
            Dim point1 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
            cSeries.Points.Add(point1)
            Dim point2 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
            cSeries.Points.Add(point2)

            Dim view3 As New LineSeriesView
            view3.LineStyle.Thickness = 2
            view3.Color = Color.Crimson
            view3.LineMarkerOptions.Size = 5
            view3.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            view3.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
            cSeries.View = view3
            cSeries.ShowInLegend = False

            cSeries.ToolTipPointPattern = "{A:dd.MM.yy} : {V:n2} "
            cSeries.CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n2} "
            ChartControl1.Series.Add(cSeries)
            dragging = True
            ChartControl1.Capture = True
        End If

        ' Mode 4 with Parallel 1 draws the first line of a parallel pair. It is built like mode 3
        ' but adds a label anchored to the moving end point. The label is kept in annotationB so
        ' that the MouseUp finishing the second line can hide it.
        If drawmode = 4 And Parallel = 1 Then
            cSeriesA = New Series()
            ChartControl1.Series.Add(cSeriesA)
            cSeriesA.Name = "Series19"
            cSeriesA.LegendText = cSeriesA.Name
            cSeriesA.Points.Clear()
            Dim point1 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
            cSeriesA.Points.Add(point1)
            Dim point2 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
            cSeriesA.Points.Add(point2)

            Dim ta As New TextAnnotation("Annotation 1", "test")
            ta.AnchorPoint = New SeriesPointAnchorPoint(point2)
            ta.ShapePosition = New RelativePosition
            ta.ShapeKind = DevExpress.XtraCharts.ShapeKind.Rectangle
            ta.ConnectorStyle = AnnotationConnectorStyle.Line
            ta.BackColor = Color.Transparent
            ta.TextColor = Color.Crimson
            Dim p3 As RelativePosition = TryCast(ta.ShapePosition, RelativePosition)
            p3.ConnectorLength = 20
            p3.Angle = 90
            ta.EnableAntialiasing = DevExpress.Utils.DefaultBoolean.True
            ta.RuntimeMoving = False
            ta.Text = cSeriesA.Name
            ta.Border.Visibility = DevExpress.Utils.DefaultBoolean.True
            ChartControl1.AnnotationRepository.Add(ta)
            annotationB = ta

            Dim view As New LineSeriesView
            view.LineStyle.Thickness = 2
            view.Color = Color.Crimson
            view.LineMarkerOptions.Size = 5
            view.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            view.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
            cSeriesA.View = view
            cSeriesA.ShowInLegend = False

            cSeriesA.ToolTipPointPattern = "{A:dd.MM.yy} : {V:n2} "
            cSeriesA.CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n2} "

            dragging = True
            ChartControl1.Capture = True
        End If

        ' Second press of a parallel pair: cSeriesB already exists from the previous release, so
        ' only the drag state is restored.
        If drawmode = 4 And Parallel = 2 Then
            dragging = True
            ChartControl1.Capture = True
        End If

        ' Mode 5 draws a single-point series whose 25-pixel circle marker, with a transparent fill
        ' and a crimson border, forms the circle. The point follows the cursor until release.
        If drawmode = 5 Then
            cSeries = New Series()
            ChartControl1.Series.Add(cSeries)
            cSeries.Name = "Series19"
            cSeries.LegendText = cSeries.Name
            cSeries.Points.Clear()
            Dim point1 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
            cSeries.Points.Add(point1)

            Dim view As New LineSeriesView
            view.Color = Color.Crimson
            view.LineMarkerOptions.Size = 25
            view.MarkerVisibility = False
            view.LineMarkerOptions.BorderVisible = True
            view.LineMarkerOptions.Kind = MarkerKind.Circle
            view.LineMarkerOptions.Color = Color.Transparent
            view.LineMarkerOptions.BorderColor = Color.Crimson
            view.LineStyle.Thickness = 5
            view.LineMarkerOptions.FillStyle.FillMode = FillMode.Empty
            cSeries.View = view
            cSeries.ShowInLegend = False

            cSeries.ToolTipPointPattern = "{A:dd.MM.yy} : {V:n2} "
            cSeries.CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n2} "

            dragging = True
            ChartControl1.Capture = True
        End If

        ' Mode 6 draws a single point with a text label and turns off the crosshair for this
        ' series. The label shows the text from TextBox1, which setZeiger makes visible only in
        ' this mode, and falls back to the series name when the box is empty.
        If drawmode = 6 Then
            cSeries = New Series()
            ChartControl1.Series.Add(cSeries)
            cSeries.Name = "Series19"
            cSeries.LegendText = cSeries.Name
            cSeries.Points.Clear()
            Dim point1 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
            cSeries.Points.Add(point1)

            Dim view As New LineSeriesView
            view.Color = Color.Crimson
            view.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
            view.LineMarkerOptions.Size = 30
            cSeries.View = view
            cSeries.ShowInLegend = False

            cSeries.CrosshairEnabled = DevExpress.Utils.DefaultBoolean.False

            Dim ta As New TextAnnotation("Annotation 1", "test")
            ta.AnchorPoint = New SeriesPointAnchorPoint(point1)
            ta.ShapePosition = New RelativePosition
            ta.ShapeKind = DevExpress.XtraCharts.ShapeKind.Rectangle
            ta.ConnectorStyle = AnnotationConnectorStyle.Line
            ta.BackColor = Color.Transparent
            ta.TextColor = Color.Crimson
            Dim p3 As RelativePosition = TryCast(ta.ShapePosition, RelativePosition)
            p3.ConnectorLength = 10
            p3.Angle = 90
            ta.EnableAntialiasing = DevExpress.Utils.DefaultBoolean.True
            ta.RuntimeMoving = False
            If TextBox1.Text = "" Then
                ta.Text = cSeries.Name
            Else
                ta.Text = TextBox1.Text
            End If
            ta.Border.Visibility = DevExpress.Utils.DefaultBoolean.True
            ChartControl1.AnnotationRepository.Add(ta)

            dragging = True
            ChartControl1.Capture = True
        End If
        Object_Move(sender, e)
    End Sub

    Private Sub ChartControl1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ChartControl1.MouseHover

    End Sub

    Private Sub ChartControl1_QueryCursor(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.QueryCursorEventArgs) Handles ChartControl1.QueryCursor

    End Sub

    ''' <summary>
    ''' Moves the object being drawn to the cursor position in e. On Error Resume Next skips failing
    ''' statements, so a mode whose field is still Nothing does not raise an exception here.
    ''' </summary>
    Private Sub Object_Move(ByVal sender As Object, ByVal e As MouseEventArgs)
        On Error Resume Next
        Dim XY As XYDiagram = CType(ChartControl1.Diagram, XYDiagram)
        If XY Is Nothing Then Exit Sub
        Dim Point As DiagramCoordinates = XY.PointToDiagram(e.Location)
        If IsNothing(Point) Then Exit Sub
        ' When Chart_Workdaysonly is set, positions on a Saturday (Weekday 7) or Sunday (Weekday
        ' 1) are ignored and the object keeps its last weekday position. For example, dragging a
        ' vertical line across a weekend makes it jump from Friday to Monday.
        If Config.Chart_Workdaysonly Then If Weekday(Point.DateTimeArgument) = 7 Or Weekday(Point.DateTimeArgument) = 1 Then Exit Sub

        ' A move with the left button up ends the drag and releases capture. Parallel 2 is
        ' excluded because the second parallel line follows the cursor with no button held,
        ' between the release that creates it and the next press.
        If Parallel <> 2 Then
            If dragging Then
                If (e.Button And MouseButtons.Left) = 0 Then
                    dragging = False
                    ChartControl1.Capture = False
                End If
            End If
        End If

        If dragging Then

            If drawmode = 1 Then
                line.AxisValue = Point.NumericalValue
                ' The name carries the current value in n2 format, so the hover label in info mode
                ' reads the level of the line.
                line.Name = q(547) & " " & Format(Point.NumericalValue, "n2")
            End If

            If drawmode = 2 Then
                line.AxisValue = Point.DateTimeArgument
                line.Name = q(548) & " " & Format(Point.DateTimeArgument, "d")
            End If

            ' Only point 1 moves, and point 0 keeps the press position. RefreshData makes the
            ' chart redraw with the changed point values.
            If drawmode = 3 Then
                cSeries.Points(1).DateTimeArgument = Point.DateTimeArgument
                cSeries.Points(1).Values(0) = Point.NumericalValue
                ChartControl1.RefreshData()
            End If

            If drawmode = 4 And Parallel = 1 Then
                cSeriesA.Points(1).DateTimeArgument = Point.DateTimeArgument
                cSeriesA.Points(1).Values(0) = Point.NumericalValue
                ChartControl1.RefreshData()
            End If

            ' The second parallel line is rebuilt from the cursor. Its end point sits at the
            ' cursor, and its start point lies back by the offset dx, dy measured on the first
            ' line. Example: a first line from day 1 at 100 to day 5 at 120 gives dx of 4 days and
            ' dy of 20. A cursor at day 10 and 90 then places the second line from day 6 at 70 to
            ' day 10 at 90.
            If drawmode = 4 And Parallel = 2 Then
                cSeriesB.Points(0).DateTimeArgument = Point.DateTimeArgument - dx
                cSeriesB.Points(0).Values(0) = Point.NumericalValue - dy
                cSeriesB.Points(1).DateTimeArgument = Point.DateTimeArgument
                cSeriesB.Points(1).Values(0) = Point.NumericalValue
                ChartControl1.RefreshData()
            End If

            ' Single-point objects move their only point with the cursor.
            If drawmode = 5 Or drawmode = 6 Then
                cSeries.Points(0).DateTimeArgument = Point.DateTimeArgument
                cSeries.Points(0).Values(0) = Point.NumericalValue
                ChartControl1.RefreshData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' In info mode the label follows the cursor and names what is under it. In any drawing mode
    ''' the move is passed to Object_Move. Mode 0 does nothing here.
    ''' </summary>
    Private Sub chartControl1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChartControl1.MouseMove
        Dim XY As XYDiagram = CType(ChartControl1.Diagram, XYDiagram)
        If drawmode < 0 Then ' Info
            Dim hi As DevExpress.XtraCharts.ChartHitInfo = ChartControl1.CalcHitInfo(e.X, e.Y)
            ' p is the pixel position of the largest X value, the right end of the axis, which the
            ' label should not cross.
            Dim p As ControlCoordinates = CType(XY.DiagramToPoint(XY.AxisX.WholeRange.MaxValue, 0), ControlCoordinates)
            ' The label sits 5 pixels right of the cursor unless it would pass that edge, and
            ' otherwise 5 pixels left. Example: with the edge at 800 and a label 100 wide, a
            ' cursor at 650 puts the label at 655, while a cursor at 750 puts it at 645.
            If e.X < p.Point.X - Label1.Width Then
                Label1.Left = e.X + 5
            Else
                Label1.Left = e.X - 5 - Label1.Width
            End If
            Label1.Top = e.Y - 30
            If Not hi Is Nothing And hi.InDiagram Then
                Dim s As String = ""
                ' Later checks overwrite earlier ones, so a constant line's name wins over an
                ' indicator's name, which wins over a series legend text.
                If (hi.InSeries) Then s = hi.Series.LegendText
                If (hi.InIndicator) Then s = hi.Indicator.Name
                If (hi.InConstantLine) Then s = hi.ConstantLine.Name
                If s <> "" Then
                    Label1.Text = s
                    Label1.Visible = True
                Else
                    Label1.Text = ""
                    Label1.Visible = False
                End If
            Else
                Label1.Text = ""
                Label1.Visible = False
            End If
        End If
        If drawmode > 0 Then ' Setten
            Object_Move(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Finishes the current press according to Parallel. With 0 it fixes the object's final style
    ''' and ends the drag. With 1 it finishes the first parallel line and starts the second. With 2
    ''' it finishes the second line and returns to 1 for the next pair.
    ''' </summary>
    Private Sub ChartControl1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ChartControl1.MouseUp
        On Error Resume Next

        Dim XY As XYDiagram = CType(ChartControl1.Diagram, XYDiagram)
        Dim Point As DiagramCoordinates = XY.PointToDiagram(e.Location)

        If dragging Then

            ' The dashed preview style of the latest constant line becomes solid once the drag
            ' ends.
            If IsNothing(line) Then
            Else
                line.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
            End If

            ' Base final style for series objects: a solid 2-pixel crimson line without markers,
            ' adjusted below for modes 5 and 6.
            Dim view As New LineSeriesView
            view.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Solid
            view.LineStyle.Thickness = 2
            view.Color = Color.Crimson
            view.LineMarkerOptions.Size = 5
            view.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False

            Select Case Parallel
                Case 0
                    ' Mode 5 sets the circle marker options again, because the new view replaces
                    ' the one that carried them.
                    If drawmode = 5 Then
                        view.MarkerVisibility = False
                        view.LineMarkerOptions.Size = 25
                        view.LineMarkerOptions.Kind = MarkerKind.Circle
                        view.LineMarkerOptions.Color = Color.Transparent
                        view.LineMarkerOptions.BorderColor = Color.Crimson
                    End If

                    If drawmode = 6 Then
                        view.MarkerVisibility = False
                        view.LineMarkerOptions.Size = 20
                        view.LineMarkerOptions.Color = Color.Transparent
                        view.LineMarkerOptions.BorderVisible = False
                    End If

                    ' Modes 1 and 2 draw constant lines and own no series, so the view of an
                    ' earlier series is left alone there. The drag and capture are still released.
                    If drawmode <> 1 And drawmode <> 2 Then cSeries.View = view
                    dragging = False
                    ChartControl1.Capture = False
                Case 1
                    cSeriesA.View = view
                    Parallel = 2

                    ' The offset between the first line's end points is kept so the second line
                    ' gets the same direction and length. dx is a time span and dy a value
                    ' difference.
                    dx = cSeriesA.Points(1).DateTimeArgument - cSeriesA.Points(0).DateTimeArgument
                    dy = cSeriesA.Points(1).Values(0) - cSeriesA.Points(0).Values(0)

                    ' The second line starts as two points at the release position and gets a
                    ' label kept in annotationA. Dragging and capture stay on, so the line follows
                    ' the cursor until the next press and release.
                    cSeriesB = New Series()

                    ChartControl1.Series.Add(cSeriesB)
                    cSeriesB.Name = "Series19"
                    cSeriesB.LegendText = cSeriesB.Name
                    cSeriesB.Points.Clear()
                    Dim point1 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
                    cSeriesB.Points.Add(point1)
                    Dim point2 = New SeriesPoint(Point.DateTimeArgument, New Double() {Point.NumericalValue})
                    cSeriesB.Points.Add(point2)

                    Dim ta As New TextAnnotation("Annotation 1", "test")
                    ta.AnchorPoint = New SeriesPointAnchorPoint(point2)
                    ta.ShapePosition = New RelativePosition
                    ta.ShapeKind = DevExpress.XtraCharts.ShapeKind.Rectangle
                    ta.ConnectorStyle = AnnotationConnectorStyle.Line
                    ta.BackColor = Color.Transparent
                    ta.TextColor = Color.Crimson
                    Dim p3 As RelativePosition = TryCast(ta.ShapePosition, RelativePosition)
                    p3.ConnectorLength = 20
                    p3.Angle = 90
                    ta.EnableAntialiasing = DevExpress.Utils.DefaultBoolean.True
                    ta.RuntimeMoving = False
                    ta.Text = cSeriesB.Name
                    ta.Border.Visibility = DevExpress.Utils.DefaultBoolean.True
                    ChartControl1.AnnotationRepository.Add(ta)
                    annotationA = ta

                    Dim view2 As New LineSeriesView
                    view2.LineStyle.Thickness = 2
                    view2.Color = Color.Crimson
                    view2.LineMarkerOptions.Size = 5
                    view2.MarkerVisibility = DevExpress.Utils.DefaultBoolean.False
                    view2.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
                    cSeriesB.View = view2
                    cSeriesB.ShowInLegend = False

                    cSeriesB.ToolTipPointPattern = "{A:dd.MM.yy} : {V:n2} "
                    cSeriesB.CrosshairLabelPattern = "{A:dd.MM.yy} : {V:n2} "

                    dragging = True
                    ChartControl1.Capture = True
                ' The finished pair loses both labels, and Parallel returns to 1, so the next
                ' press in mode 4 starts a new pair.
                Case 2
                    cSeriesB.View = view
                    Parallel = 1
                    annotationA.Visible = False
                    annotationB.Visible = False
                    dragging = False
                    ChartControl1.Capture = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Mode 0 ends drawing: a press creates nothing.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        KeyClick()
        drawmode = 0
        setZeiger()
    End Sub


    ''' <summary>
    ''' Selects mode 1, horizontal lines, and counts up customSeriesCount.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        KeyClick()
        On Error Resume Next
        drawmode = 1
        customSeriesCount += 1
        setZeiger()
    End Sub

    ''' <summary>
    ''' Selects mode 2, vertical lines.
    ''' </summary>
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        KeyClick()
        On Error Resume Next
        drawmode = 2
        setZeiger()
    End Sub

    ''' <summary>
    ''' Selects info mode (-1), where moves show hover labels and presses draw nothing.
    ''' </summary>
    Private Sub SimpleButton1_Click_1(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        drawmode = -1
        Label1.Visible = False
        setZeiger()
    End Sub

    ''' <summary>
    ''' Applies the current drawmode to the chart. It turns the crosshair off, sets the background
    ''' from the dark setting, hides the text entry and loads a cursor from resources for the
    ''' drawing tools. Parallel is reset to 0 here, so after a tool change MouseUp treats the next
    ''' release as a plain object.
    ''' </summary>
    Private Sub setZeiger()
        Dim co As New CursorConverter
        Dim p As Object = New Object()
        ChartControl1.CrosshairEnabled = DevExpress.Utils.DefaultBoolean.False
        If Config.Chart_Dark Then
            ChartControl1.BackColor = Color.Navy
        Else
            ChartControl1.BackColor = Color.LightSteelBlue
        End If

        Label1.Visible = False
        Parallel = 0
        TextBox1.Visible = False
        LabelControl4.Visible = False
        ' Info mode gets the help cursor and a different background, which sets it apart from the
        ' drawing tools. Modes 1 to 6 turn their resource into a cursor with CursorConverter.
        Select Case drawmode
            Case -1
                CURS = Cursors.Help
                If Config.Chart_Dark Then
                    ChartControl1.BackColor = Color.DimGray
                Else
                    ChartControl1.BackColor = Color.DarkKhaki
                End If
            Case 0
                CURS = Cursors.Arrow
                ChartControl1.CrosshairEnabled = False
                ChartControl1.Cursor = Cursors.Default
            Case 1
                p = My.Resources.HLine
                CURS = co.ConvertFrom(p)
            Case 2
                p = My.Resources.VLine
                CURS = co.ConvertFrom(p)
            Case 3
                p = My.Resources.Line
                CURS = co.ConvertFrom(p)
            Case 4
                p = My.Resources.PLine
                CURS = co.ConvertFrom(p)
            Case 5
                p = My.Resources.Circle
                CURS = co.ConvertFrom(p)
            Case 6
                p = My.Resources._5
                CURS = co.ConvertFrom(p)
                TextBox1.Visible = True
                LabelControl4.Visible = True
        End Select
        ' CURS is applied last, so in mode 0 the arrow replaces the default cursor set above.
        ChartControl1.Cursor = CURS
    End Sub

    ''' <summary>
    ''' Selects mode 3, free two-point lines.
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        KeyClick()
        On Error Resume Next
        drawmode = 3
        setZeiger()
    End Sub

End Class
End Namespace
