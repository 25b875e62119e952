' Stand-in for the DevExpress WinForms suite (DevExpress.XtraCharts.ChartControl): keeps the chart model and paints it with GDI+.
Namespace DevExpress.XtraCharts

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Charts As New List(Of ChartControl)
        ' Model changes repaint every live chart (the program changes elements without telling the chart).
        Friend Shared Sub Touch()
            For Each c In Charts.ToArray : c.Invalidate() : Next
        End Sub

        ''' <summary>
        ''' CustomDrawSeriesPoint, QueryCursor and CustomDrawCrosshair are declared but never raised
        ''' in this stub. Handlers meant to recolour points, change the mouse cursor or edit
        ''' crosshair text therefore have no effect, whereas DevExpress raises these events while
        ''' drawing and while the mouse moves over the chart. Of the four events, only
        ''' LegendItemChecked is raised here.
        ''' </summary>
        Public Event CustomDrawSeriesPoint As CustomDrawSeriesPointEventHandler
        Public Event QueryCursor As QueryCursorEventHandler
        Public Event CustomDrawCrosshair As CustomDrawCrosshairEventHandler
        Public Event LegendItemChecked As LegendItemCheckedEventHandler

        Private _diagram As Diagram
        Public ReadOnly Property Series As New ChartCollection(Of Series)
        Public ReadOnly Property SeriesTemplate As New Series
        Public ReadOnly Property Titles As New ChartCollection(Of ChartTitle)
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property CrosshairOptions As New CrosshairOptions
        Public ReadOnly Property PaletteRepository As New PaletteRepository
        Public ReadOnly Property AnnotationRepository As New ChartCollection(Of TextAnnotation)
        Public Shadows ReadOnly Property Padding As New ChartPadding
        Public Property PaletteName As String = ""
        Public Property DataSource As Object
        Public Property AutoLayout As Boolean
        Public Property RuntimeHitTesting As Boolean
        ''' <summary>
        ''' ToolTipEnabled is stored but nothing in this stub reads it, so no tooltips ever appear.
        ''' DevExpress shows tooltips for series and points when they are enabled.
        ''' </summary>
        Public Property ToolTipEnabled As DefaultBoolean
        Public Property CrosshairEnabled As DefaultBoolean

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            Diagram = New XYDiagram
            Charts.Add(Me)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            Charts.Remove(Me)
            MyBase.Dispose(disposing)
        End Sub

        Public Property Diagram As Diagram
            Get
                Return _diagram
            End Get
            Set(value As Diagram)
                _diagram = value
                If value IsNot Nothing Then value.Owner = Me
                Invalidate()
            End Set
        End Property

        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray
            End Get
            Set(value As Series())
                Series.Clear() : Series.AddRange(value)
            End Set
        End Property

        ''' <summary>
        ''' BeginInit has an empty body here, so each change made between BeginInit and EndInit can
        ''' repaint at once, and EndInit only rebinds the series to DataSource. DevExpress instead
        ''' holds chart updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RefreshData()
        End Sub

        ' Bound series reload their points from the data source.
        Public Sub RefreshData()
            For Each s In Series : s.Bind(DataSource) : Next
            Invalidate()
        End Sub

        Public Sub ExportToImage(path As String, format As ImageFormat)
            Using b As New Bitmap(If(Width > 0, Width, 800), If(Height > 0, Height, 500))
                Using g = Graphics.FromImage(b)
                    Render(g, b.Size, False)
                End Using
                Using f = IO.File.Create(path) ' through a .NET stream, so Mono's path mapping (MONO_IOMAP) applies
                    b.Save(f, format)
                End Using
            End Using
        End Sub

#Region "Layout of the last paint"
        Private Class Pane
            Public P As XYDiagramPane, R As Rectangle, Lo, Hi As Double, IsLog As Boolean, Axis As Axis2D
            Function Y(v As Double) As Single
                Dim t = If(IsLog, Math.Log10(Math.Max(v, 1.0E-300)), v)
                Return CSng(Math.Max(-100000.0, Math.Min(100000.0, R.Bottom - (t - Lo) / (Hi - Lo) * R.Height)))
            End Function
            Function V(y As Single) As Double
                Dim t = Lo + (R.Bottom - y) / R.Height * (Hi - Lo)
                Return If(IsLog, 10 ^ t, t)
            End Function
        End Class

        ' One plotted point: X is the argument as a number (OLE date for dates), V the values, P the (last) source point.
        Private Class RP
            Public X As Double, V As Double(), P As SeriesPoint
            ReadOnly Property Last As Double
                Get
                    Return V(V.Length - 1)
                End Get
            End Property
        End Class

        Private Class Hit
            Public El As Object, Pts As PointF(), IsLine As Boolean
        End Class

        Private Class Drawn
            Public S As Series, L As List(Of RP), P As Pane
        End Class

        Private ReadOnly panes As New List(Of Pane), hits As New List(Of Hit), drawnSeries As New List(Of Drawn)
        Private ReadOnly legendHits As New List(Of KeyValuePair(Of Object, RectangleF))
        Private plot As Rectangle, x0, x1, wx0, wx1 As Double, isDate As Boolean, workdays As Boolean
        Private mouse As New Point(-1, -1)
        Private Shared ReadOnly DefaultColors As Color() = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.DarkOrange, Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.Sienna}

        Private Function XP(x As Double) As Single
            If Double.IsNaN(x) Then x = x1
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, plot.Left + (Wd(x) - Wd(x0)) / (Wd(x1) - Wd(x0)) * plot.Width)))
        End Function

        ' On a workdays-only date axis Saturdays and Sundays take no room: X counts the weekdays since
        ' Monday 1 January 1900 (OLE date 2), and a time in a weekend counts as the Monday after it.
        Private Function Wd(x As Double) As Double
            If Not workdays Then Return x
            Dim wk = Math.Floor((x - 2) / 7)
            Return wk * 5 + Math.Min(x - 2 - wk * 7, 5)
        End Function

        Private Function UnWd(w As Double) As Double
            If Not workdays Then Return w
            Dim wk = Math.Floor(w / 5)
            Return 2 + wk * 7 + w - wk * 5
        End Function

        Private Sub EnsureLayout()
            If panes.Count > 0 Then Return
            Using b As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1)), g = Graphics.FromImage(b)
                Render(g, b.Size, False)
            End Using
        End Sub

        Friend Function PointToDiagram(p As Point) As DiagramCoordinates
            EnsureLayout()
            If panes.Count = 0 Then Return New DiagramCoordinates
            Dim a = UnWd(Wd(x0) + (p.X - plot.Left) / plot.Width * (Wd(x1) - Wd(x0)))
            Return New DiagramCoordinates With {.DateTimeArgument = Date.FromOADate(a), .NumericalValue = panes(0).V(p.Y)}
        End Function

        Friend Function DiagramToPoint(argument As Object, value As Double) As ControlCoordinates
            EnsureLayout()
            If panes.Count = 0 Then Return New ControlCoordinates
            Return New ControlCoordinates With {.Point = New Point(CInt(XP(ToNum(argument))), CInt(panes(0).Y(value)))}
        End Function

        ''' <summary>
        ''' Hit testing in this stub uses only what the last Render recorded, and it finds only
        ''' series, moving-average lines and constant lines. A line counts when the mouse is within
        ''' 4 pixels of one of its segments, and a point series counts within 6 pixels of a point;
        ''' the first match of each kind wins. DevExpress's CalcHitInfo also reports the series
        ''' point, legend, axis and title under the mouse.
        ''' </summary>
        Public Function CalcHitInfo(x As Integer, y As Integer) As ChartHitInfo
            Dim h As New ChartHitInfo With {.InDiagram = panes.Any(Function(q) q.R.Contains(x, y))}
            Dim m As New PointF(x, y)
            For Each t In hits
                Dim near As Boolean
                If t.IsLine AndAlso t.Pts.Length > 1 Then
                    For i = 1 To t.Pts.Length - 1
                        If SegDist(m, t.Pts(i - 1), t.Pts(i)) <= 4 Then near = True : Exit For
                    Next
                Else
                    near = t.Pts.Any(Function(q) SegDist(m, q, q) <= 6)
                End If
                If Not near Then Continue For
                If TypeOf t.El Is Series AndAlso h.Series Is Nothing Then h.InSeries = True : h.Series = t.El
                If TypeOf t.El Is Indicator AndAlso h.Indicator Is Nothing Then h.InIndicator = True : h.Indicator = t.El
                If TypeOf t.El Is ConstantLine AndAlso h.ConstantLine Is Nothing Then h.InConstantLine = True : h.ConstantLine = t.El
            Next
            Return h
        End Function

        Private Shared Function SegDist(p As PointF, a As PointF, b As PointF) As Double
            Dim dx = b.X - a.X, dy = b.Y - a.Y, l2 = dx * dx + dy * dy
            Dim t = If(l2 = 0, 0, Math.Max(0, Math.Min(1, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / l2)))
            Return Math.Sqrt((p.X - a.X - t * dx) ^ 2 + (p.Y - a.Y - t * dy) ^ 2)
        End Function
#End Region

#Region "Mouse: legend check boxes, crosshair, scrolling"
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If Legend.MarkerMode < LegendMarkerMode.CheckBox OrElse e.Button <> MouseButtons.Left Then Return
            For Each kv In legendHits
                If Not kv.Value.Contains(e.Location) Then Continue For
                Dim el = kv.Key, state As Boolean
                If TypeOf el Is Series Then state = Not CType(el, Series).CheckedInLegend : CType(el, Series).CheckedInLegend = state
                If TypeOf el Is Indicator Then state = Not CType(el, Indicator).CheckedInLegend : CType(el, Indicator).CheckedInLegend = state
                If TypeOf el Is Series OrElse TypeOf el Is Indicator Then RaiseEvent LegendItemChecked(Me, New LegendItemCheckedEventArgs(el, state))
                Invalidate()
                Return
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            mouse = e.Location
            If CrosshairEnabled <> DefaultBoolean.False Then Invalidate()
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            mouse = New Point(-1, -1)
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        ' The wheel moves the visible part of the X axis inside its whole range.
        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim xy = TryCast(Diagram, XYDiagram2D)
            If xy Is Nothing OrElse Not xy.EnableAxisXScrolling OrElse x1 <= x0 Then Return
            Dim d = Math.Sign(-e.Delta) * (x1 - x0) / 10
            d = Math.Max(wx0 - x0, Math.Min(wx1 - x1, d))
            Dim a = x0 + d, b = x1 + d
            xy.AxisX.VisualRange.SetMinMaxValues(If(isDate, CObj(Date.FromOADate(a)), a), If(isDate, CObj(Date.FromOADate(b)), b))
        End Sub
#End Region

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Render(e.Graphics, ClientSize, True)
        End Sub

#Region "Helpers"
        Friend Shared Function ToNum(o As Object) As Double
            If TypeOf o Is Date Then Return CDate(o).ToOADate()
            If TypeOf o Is IConvertible AndAlso Not TypeOf o Is String Then Return Convert.ToDouble(o)
            Dim d As Double, t As Date
            If Double.TryParse(CStr(o), d) Then Return d
            If Date.TryParse(CStr(o), t) Then Return t.ToOADate()
            Return Double.NaN
        End Function

        ' Fills a pattern such as "{A:dd.MM.yy} : {V:n2}" from named values.
        Friend Shared Function Fmt(pattern As String, vals As Dictionary(Of String, Object)) As String
            Return Regex.Replace(pattern, "\{(\w+)(?::([^}]*))?\}",
                Function(m)
                    Dim v As Object = Nothing
                    If Not vals.TryGetValue(m.Groups(1).Value.ToUpper, v) Then Return ""
                    If m.Groups(2).Success AndAlso TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(m.Groups(2).Value, Nothing)
                    Return CStr(v)
                End Function)
        End Function

        Private Function PointVals(r As RP) As Dictionary(Of String, Object)
            ' Only the A, V and HINT keys are filled here, plus LV, HV, OV and CV for points with
            ' at least four values. Any other placeholder, such as {S}, which DevExpress fills
            ' with the series name, comes out as an empty string through Fmt.
            Dim d As New Dictionary(Of String, Object) From {{"A", If(isDate, CObj(Date.FromOADate(r.X)), r.X)}, {"V", r.Last}, {"HINT", r.P?.ToolTipHint}}
            If r.V.Length >= 4 Then d("LV") = r.V(0) : d("HV") = r.V(1) : d("OV") = r.V(2) : d("CV") = r.V(3)
            Return d
        End Function

        Friend Shared Function Floor(d As Date, u As DateTimeMeasureUnit) As Date
            Select Case u
                Case DateTimeMeasureUnit.Year : Return New Date(d.Year, 1, 1)
                Case DateTimeMeasureUnit.Quarter : Return New Date(d.Year, (d.Month - 1) \ 3 * 3 + 1, 1)
                Case DateTimeMeasureUnit.Month : Return New Date(d.Year, d.Month, 1)
                Case DateTimeMeasureUnit.Week : Return d.Date.AddDays(-((d.DayOfWeek + 6) Mod 7))
                Case DateTimeMeasureUnit.Day : Return d.Date
                Case DateTimeMeasureUnit.Hour : Return d.Date.AddHours(d.Hour)
                Case DateTimeMeasureUnit.Minute : Return d.Date.AddMinutes(d.Hour * 60 + d.Minute)
                Case Else : Return d
            End Select
        End Function

        Private Shared Function AddUnit(d As Date, u As DateTimeMeasureUnit, k As Integer) As Date
            Select Case u
                Case DateTimeMeasureUnit.Year : Return d.AddYears(k)
                Case DateTimeMeasureUnit.Quarter : Return d.AddMonths(3 * k)
                Case DateTimeMeasureUnit.Month : Return d.AddMonths(k)
                Case DateTimeMeasureUnit.Week : Return d.AddDays(7 * k)
                Case DateTimeMeasureUnit.Day : Return d.AddDays(k)
                Case DateTimeMeasureUnit.Hour : Return d.AddHours(k)
                Case DateTimeMeasureUnit.Minute : Return d.AddMinutes(k)
                Case DateTimeMeasureUnit.Second : Return d.AddSeconds(k)
                Case Else : Return d.AddMilliseconds(k)
            End Select
        End Function

        Private Shared Function NiceStep(range As Double, count As Integer) As Double
            Dim raw = range / Math.Max(count, 1), mag = 10 ^ Math.Floor(Math.Log10(raw)), n = raw / mag
            Return mag * If(n <= 1, 1, If(n <= 2, 2, If(n <= 5, 5, 10)))
        End Function

        Private Shared Function Agg(fn As AggregateFunction, c As Integer, n As Integer, g As Double()) As Double
            If fn = AggregateFunction.Financial Then
                If n >= 4 AndAlso c = 0 Then Return g.Min
                If n >= 4 AndAlso c = 1 Then Return g.Max
                If n >= 4 AndAlso c = 2 Then Return g(0)
                Return g(g.Length - 1)
            End If
            Select Case fn
                Case AggregateFunction.Sum : Return g.Sum
                Case AggregateFunction.Minimum : Return g.Min
                Case AggregateFunction.Maximum : Return g.Max
                Case AggregateFunction.Count : Return g.Length
                Case Else : Return g.Average
            End Select
        End Function

        ' The points to plot (none on a Saturday or Sunday on a workdays-only axis); on a manual date scale those within one measure unit are merged by the aggregate function.
        Private Function Prepare(s As Series, opts As DateTimeScaleOptions) As List(Of RP)
            Dim l As New List(Of RP)
            For Each p In s.Points
                If p.Values Is Nothing OrElse p.Values.Length = 0 Then Continue For
                Dim x = ToNum(p.Argument)
                If opts.WorkdaysOnly AndAlso TypeOf p.Argument Is Date AndAlso {DayOfWeek.Saturday, DayOfWeek.Sunday}.Contains(CDate(p.Argument).DayOfWeek) Then Continue For
                If Not Double.IsNaN(x) Then l.Add(New RP With {.X = x, .V = p.Values, .P = p})
            Next
            Dim xv = TryCast(s.View, XYDiagramSeriesViewBase)
            Dim fn = If(xv IsNot Nothing AndAlso xv.AggregateFunction <> SeriesAggregateFunction.Default, CType(xv.AggregateFunction, AggregateFunction), opts.AggregateFunction)
            If opts.ScaleMode <> ScaleMode.Manual OrElse fn = AggregateFunction.None OrElse l.Count = 0 OrElse Not TypeOf l(0).P.Argument Is Date Then Return l
            Dim r As New List(Of RP), i = 0
            While i < l.Count
                Dim k = Floor(Date.FromOADate(l(i).X), opts.MeasureUnit), j = i
                While j + 1 < l.Count AndAlso Floor(Date.FromOADate(l(j + 1).X), opts.MeasureUnit) = k : j += 1 : End While
                Dim grp = l.GetRange(i, j - i + 1), n = l(i).V.Length, v(n - 1) As Double
                For c = 0 To n - 1
                    Dim ci = c
                    v(c) = Agg(fn, c, n, grp.Select(Function(q) q.V(Math.Min(ci, q.V.Length - 1))).ToArray)
                Next
                r.Add(New RP With {.X = k.ToOADate, .V = v, .P = l(j).P})
                i = j + 1
            End While
            Return r
        End Function

        Private Function PaletteColor(i As Integer) As Color
            Dim p As Palette = Nothing
            ' PaletteName is looked up only among palettes added to PaletteRepository. A built-in
            ' DevExpress palette name such as Office therefore finds nothing here and falls back
            ' to the eight DefaultColors, cycling by index, whereas DevExpress would use that
            ' built-in palette.
            If Not PaletteRepository.TryGetValue(If(PaletteName, ""), p) OrElse p.Count = 0 Then Return DefaultColors(i Mod DefaultColors.Length)
            Return p(i Mod p.Count).Color
        End Function

        Private Function SeriesColor(s As Series) As Color
            Dim c = If(s.View Is Nothing, Color.Empty, s.View.Color)
            Return If(c.IsEmpty, PaletteColor(Series.IndexOf(s)), c)
        End Function

        Private Shared Function MakePen(c As Color, ls As LineStyle) As Pen
            Dim p As New Pen(c, Math.Max(1, ls.Thickness))
            Select Case ls.DashStyle
                Case DashStyle.Dash : p.DashStyle = Drawing2D.DashStyle.Dash
                Case DashStyle.Dot : p.DashStyle = Drawing2D.DashStyle.Dot
                Case DashStyle.DashDot : p.DashStyle = Drawing2D.DashStyle.DashDot
                Case DashStyle.DashDotDot : p.DashStyle = Drawing2D.DashStyle.DashDotDot
            End Select
            Return p
        End Function

        Private Shared Sub DrawMarker(g As Graphics, p As PointF, m As SimpleMarker, c As Color)
            Dim r As New RectangleF(p.X - m.Size / 2.0F, p.Y - m.Size / 2.0F, m.Size, m.Size)
            Dim fill = If(m.Color.IsEmpty, c, m.Color)
            If m.FillStyle.FillMode <> FillMode.Empty Then
                Using b As New SolidBrush(fill)
                    If m.Kind = MarkerKind.Circle Then g.FillEllipse(b, r) Else g.FillRectangle(b, r)
                End Using
            End If
            If m.BorderVisible OrElse m.FillStyle.FillMode = FillMode.Empty Then
                Using pen As New Pen(If(m.BorderColor.IsEmpty, c, m.BorderColor), If(m.FillStyle.FillMode = FillMode.Empty, 2, 1))
                    If m.Kind = MarkerKind.Circle Then g.DrawEllipse(pen, r) Else g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                End Using
            End If
        End Sub

        Private Shared Sub DrawText(g As Graphics, s As String, f As Font, c As Color, r As RectangleF, align As StringAlignment, Optional vAlign As StringAlignment = StringAlignment.Center)
            Using b As New SolidBrush(c), sf As New StringFormat With {.Alignment = align, .LineAlignment = vAlign, .Trimming = StringTrimming.EllipsisCharacter}
                g.DrawString(s, f, b, r, sf)
            End Using
        End Sub
#End Region

#Region "Painting"
        Private Sub Render(g As Graphics, size As Size, withCrosshair As Boolean)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(BackColor)
            panes.Clear() : hits.Clear() : legendHits.Clear() : drawnSeries.Clear()
            Dim fore = If(BackColor.GetBrightness < 0.5, Color.White, Color.FromArgb(64, 64, 64))
            Dim area As New Rectangle(Padding.Left + 4, Padding.Top + 4, size.Width - Padding.Left - Padding.Right - 8, size.Height - Padding.Top - Padding.Bottom - 8)
            ' titles (the markup of the text is dropped)
            For Each t In Titles
                Dim s = Regex.Replace(If(t.Text, ""), "<[^>]*>", "")
                Dim h = CInt(g.MeasureString(s, t.Font, Math.Max(area.Width, 1)).Height) + 4
                Dim r As New Rectangle(area.Left, If(t.Dock = ChartTitleDockStyle.Bottom, area.Bottom - h, area.Top), area.Width, h)
                DrawText(g, s, t.Font, If(t.TextColor.IsEmpty, fore, t.TextColor), r, t.Alignment)
                If t.Dock = ChartTitleDockStyle.Bottom Then area.Height -= h Else area.Y += h : area.Height -= h
            Next
            Dim visible = Series.Where(Function(s) s.Visible AndAlso s.CheckedInLegend AndAlso s.View IsNot Nothing).ToList
            Dim pies = visible.Where(Function(s) TypeOf s.View Is PieSeriesView).ToList
            area = DrawLegend(g, area, fore, pies)
            If pies.Count > 0 Then DrawPies(g, area, pies) : Return
            Dim xy = TryCast(Diagram, XYDiagram2D)
            If xy Is Nothing OrElse area.Width < 40 OrElse area.Height < 40 Then Return
            plot = New Rectangle(area.Left + 70, area.Top + 6, area.Width - 80, area.Height - 28)

            ' panes by weight, the default pane on top
            Dim shown = {xy.DefaultPane}.Concat(xy.Panes.Where(Function(p) p.Visibility = ChartElementVisibility.Visible)).ToList
            Dim total = shown.Sum(Function(p) Math.Max(p.Weight, 0.01)), top = CDbl(plot.Top), free = plot.Height - 8 * (shown.Count - 1)
            For Each p In shown
                Dim h = free * Math.Max(p.Weight, 0.01) / total
                panes.Add(New Pane With {.P = p, .R = New Rectangle(plot.Left, CInt(top), plot.Width, CInt(h)), .Axis = xy.AxisY})
                top += h + 8
            Next

            ' series with their points, and the argument range
            Dim opts = xy.AxisX.DateTimeScaleOptions
            For Each s In visible
                Dim xv = TryCast(s.View, XYDiagramSeriesViewBase)
                If xv Is Nothing Then Continue For
                Dim pn = panes.FirstOrDefault(Function(p) If(xv.PaneName = "", p.P Is xy.DefaultPane, p.P.Name = xv.PaneName))
                If pn Is Nothing Then Continue For
                ' A series' AxisYName is honoured only when the series sits in a pane other than
                ' the default pane. In that case it replaces the axis for the whole pane, and an
                ' unknown name falls back to AxisY. DevExpress lets a secondary axis sit beside
                ' the primary one in any pane, including the default pane.
                If pn.P IsNot xy.DefaultPane AndAlso xv.AxisYName <> "" Then pn.Axis = If(CType(xy.SecondaryAxesY(xv.AxisYName), Axis2D), xy.AxisY)
                drawnSeries.Add(New Drawn With {.S = s, .L = Prepare(s, opts), .P = pn})
            Next
            Dim all = drawnSeries.SelectMany(Function(d) d.L).ToList
            isDate = drawnSeries.Any(Function(d) d.L.Count > 0 AndAlso TypeOf d.L(0).P.Argument Is Date) OrElse Not drawnSeries.Any(Function(d) d.L.Count > 0)
            x0 = If(all.Count > 0, all.Min(Function(r) r.X), Date.Today.AddMonths(-1).ToOADate)
            x1 = If(all.Count > 0, all.Max(Function(r) r.X), Date.Today.ToOADate)
            If xy.AxisX.WholeRange.IsSet AndAlso Not Double.IsNaN(ToNum(xy.AxisX.WholeRange.MinValue) + ToNum(xy.AxisX.WholeRange.MaxValue)) Then x0 = ToNum(xy.AxisX.WholeRange.MinValue) : x1 = ToNum(xy.AxisX.WholeRange.MaxValue)
            If x1 <= x0 Then x0 -= 1 : x1 += 1
            wx0 = x0 : wx1 = x1
            workdays = isDate AndAlso opts.WorkdaysOnly
            If xy.AxisX.VisualRange.IsSet Then
                Dim a = Math.Max(wx0, ToNum(xy.AxisX.VisualRange.MinValue)), b = Math.Min(wx1, ToNum(xy.AxisX.VisualRange.MaxValue))
                If b > a Then x0 = a : x1 = b
            End If
            If Wd(x1) <= Wd(x0) Then workdays = False

            ' value range of each pane
            For Each pn In panes
                Dim ax = pn.Axis, wr = ax.WholeRange
                pn.IsLog = ax.Logarithmic
                Dim vs = drawnSeries.Where(Function(d) d.P Is pn).SelectMany(Function(d) d.L.Where(Function(r) r.X >= x0 AndAlso r.X <= x1).SelectMany(Function(r) r.V)).ToList
                If drawnSeries.Any(Function(d) d.P Is pn AndAlso TypeOf d.S.View Is SideBySideBarSeriesView) OrElse (wr.AlwaysShowZeroLevel AndAlso Not pn.IsLog) Then vs.Add(0)
                If pn.IsLog Then vs = vs.Where(Function(v) v > 0).ToList
                Dim lo = If(vs.Count > 0, vs.Min, 0.0), hi = If(vs.Count > 0, vs.Max, 1.0)
                Dim fixedRange = wr.IsSet AndAlso Not Double.IsNaN(ToNum(wr.MinValue) + ToNum(wr.MaxValue))
                If fixedRange Then lo = ToNum(wr.MinValue) : hi = ToNum(wr.MaxValue)
                If pn.IsLog Then lo = Math.Log10(Math.Max(lo, 1.0E-300)) : hi = Math.Log10(Math.Max(hi, 1.0E-300))
                If hi <= lo Then lo -= If(lo = 0, 1, Math.Abs(lo) * 0.1) : hi = lo + 2 * If(lo = 0, 1, Math.Abs(lo) * 0.1)
                If Not fixedRange Then
                    Dim span = hi - lo
                    Dim m1 = If(wr.AutoSideMargins, span * 0.05, If(wr.SideMarginSizeUnit = SideMarginSizeUnit.Absolute AndAlso Not pn.IsLog, wr.StartSideMargin, span * wr.StartSideMargin / 100))
                    Dim m2 = If(wr.AutoSideMargins, span * 0.05, If(wr.SideMarginSizeUnit = SideMarginSizeUnit.Absolute AndAlso Not pn.IsLog, wr.EndSideMargin, span * wr.EndSideMargin / 100))
                    lo -= m1 : hi += m2
                End If
                pn.Lo = lo : pn.Hi = hi
            Next

            DrawAxes(g, xy, fore)
            DrawConstantLines(g, xy, True)
            For Each d In drawnSeries
                g.SetClip(d.P.R)
                DrawSeries(g, d)
                g.ResetClip()
            Next
            DrawConstantLines(g, xy, False)
            DrawAnnotations(g)
            If withCrosshair Then DrawCrosshair(g)
        End Sub

        Private Function DrawLegend(g As Graphics, area As Rectangle, fore As Color, pies As List(Of Series)) As Rectangle
            Dim items As New List(Of KeyValuePair(Of Object, String))
            If pies.Count > 0 Then
                For Each p In pies(0).Points : items.Add(New KeyValuePair(Of Object, String)(p, CStr(p.Argument))) : Next
            Else
                For Each s In Series.Where(Function(q) q.Visible)
                    If s.ShowInLegend Then items.Add(New KeyValuePair(Of Object, String)(s, If(s.LegendText <> "", s.LegendText, s.Name)))
                    Dim xv = TryCast(s.View, XYDiagramSeriesViewBase)
                    If xv IsNot Nothing Then items.AddRange(xv.Indicators.Where(Function(i) i.ShowInLegend).Select(Function(i) New KeyValuePair(Of Object, String)(i, i.Name)))
                Next
                Dim xy = TryCast(Diagram, XYDiagram2D)
                If xy IsNot Nothing Then items.AddRange(xy.AxisX.ConstantLines.Concat(xy.AxisY.ConstantLines).Where(Function(c) c.Visible AndAlso c.ShowInLegend).Select(Function(c) New KeyValuePair(Of Object, String)(c, If(c.LegendText <> "", c.LegendText, c.Name))))
            End If
            If Legend.Visibility = DefaultBoolean.False OrElse items.Count = 0 Then Return area
            Dim f = Legend.Font, chk = Legend.MarkerMode >= LegendMarkerMode.CheckBox
            Dim ih = Math.Max(f.Height, Legend.MarkerSize.Height) + 4
            Dim w = Math.Min(items.Max(Function(i) g.MeasureString(i.Value, f).Width) + Legend.MarkerSize.Width + 16 + If(chk, 16, 0), area.Width / 3.0F)
            Dim left = Legend.AlignmentHorizontal <= LegendAlignmentHorizontal.Left
            Dim lr As New RectangleF(If(left, area.Left, area.Right - w), area.Top, w, Math.Min(area.Height, items.Count * ih + 6))
            If Not Legend.BackColor.IsEmpty Then
                Using b As New SolidBrush(Legend.BackColor) : g.FillRectangle(b, lr) : End Using
            End If
            g.DrawRectangle(Pens.DarkGray, lr.X, lr.Y, lr.Width - 1, lr.Height - 1)
            Dim tc = If(Legend.TextColor.IsEmpty, fore, Legend.TextColor)
            For i = 0 To items.Count - 1
                Dim el = items(i).Key, y = lr.Top + 3 + i * ih, x = lr.Left + 4
                If y + ih > lr.Bottom Then Exit For
                If chk Then
                    Dim isOn = If(TypeOf el Is Series, CType(el, Series).CheckedInLegend, Not TypeOf el Is Indicator OrElse CType(el, Indicator).CheckedInLegend)
                    Using p As New Pen(tc)
                        g.DrawRectangle(p, x, CSng(y + (ih - 12) / 2), 11, 11)
                        If isOn Then g.DrawLines(p, {New PointF(x + 2, y + ih / 2), New PointF(x + 5, y + ih / 2 + 3), New PointF(x + 9, y + ih / 2 - 3)})
                    End Using
                    x += 16
                End If
                Dim c = If(TypeOf el Is Series, SeriesColor(el), If(TypeOf el Is Indicator, CType(el, Indicator).Color, If(TypeOf el Is ConstantLine, CType(el, ConstantLine).Color, PaletteColor(i))))
                Using b As New SolidBrush(If(c.IsEmpty, Color.Gray, c))
                    g.FillRectangle(b, x, CSng(y + (ih - Legend.MarkerSize.Height) / 2 + 2), Legend.MarkerSize.Width, Legend.MarkerSize.Height - 4)
                End Using
                x += Legend.MarkerSize.Width + 6
                DrawText(g, items(i).Value, f, tc, New RectangleF(x, y, lr.Right - x, ih), StringAlignment.Near)
                legendHits.Add(New KeyValuePair(Of Object, RectangleF)(el, New RectangleF(lr.Left, y, lr.Width, ih)))
            Next
            If left Then area.X += CInt(w) + 6
            area.Width -= CInt(w) + 6
            Return area
        End Function

        Private Sub DrawPies(g As Graphics, area As Rectangle, pies As List(Of Series))
            Dim w = area.Width \ pies.Count
            For k = 0 To pies.Count - 1
                Dim d = Math.Min(w, area.Height) - 20, sum = pies(k).Points.Sum(Function(p) Math.Abs(p.Values(0)))
                If d < 10 OrElse sum = 0 Then Continue For
                Dim r As New Rectangle(area.Left + k * w + (w - d) \ 2, area.Top + (area.Height - d) \ 2, d, d), a = -90.0F
                For i = 0 To pies(k).Points.Count - 1
                    Dim sweep = CSng(360 * Math.Abs(pies(k).Points(i).Values(0)) / sum)
                    Using b As New SolidBrush(PaletteColor(i)) : g.FillPie(b, r, a, sweep) : End Using
                    g.DrawPie(Pens.White, r, a, sweep)
                    a += sweep
                Next
            Next
        End Sub

        Private Sub DrawAxes(g As Graphics, xy As XYDiagram2D, fore As Color)
            For Each pn In panes
                Dim ax = pn.Axis
                If Not pn.P.BackColor.IsEmpty Then
                    Using b As New SolidBrush(pn.P.BackColor) : g.FillRectangle(b, pn.R) : End Using
                End If
                Dim lo = pn.V(pn.R.Bottom), hi = pn.V(pn.R.Top)
                Dim st = NiceStep(hi - lo, Math.Max(2, pn.R.Height \ 40)), t = Math.Ceiling(lo / st) * st, n = 0
                Dim ypat = If(ax.Label.TextPattern <> "", ax.Label.TextPattern, "{V:#,0.##}")
                Using grid As New Pen(If(ax.GridLines.Color.IsEmpty, Color.FromArgb(60, fore), ax.GridLines.Color)), band As New SolidBrush(If(ax.InterlacedColor.IsEmpty, Color.FromArgb(20, fore), ax.InterlacedColor))
                    While t <= hi AndAlso n < 100
                        Dim y = pn.Y(t)
                        If ax.Interlaced AndAlso n Mod 2 = 1 Then g.FillRectangle(band, pn.R.Left, Math.Max(pn.R.Top, pn.Y(t + st)), pn.R.Width, y - Math.Max(pn.R.Top, pn.Y(t + st)))
                        If ax.GridLines.Visible Then g.DrawLine(grid, pn.R.Left, y, pn.R.Right, y)
                        DrawText(g, Fmt(ypat, New Dictionary(Of String, Object) From {{"V", Math.Round(t, 10)}}), ax.Label.Font, If(ax.Label.TextColor.IsEmpty, fore, ax.Label.TextColor), New RectangleF(pn.R.Left - 70, y - 8, 66, 16), StringAlignment.Far)
                        t += st : n += 1
                    End While
                End Using
            Next

            ' argument grid and labels under the lowest pane
            Dim xa = xy.AxisX, ticks As New List(Of Double), unit = CType(xa.DateTimeScaleOptions.GridAlignment, DateTimeMeasureUnit)
            If isDate Then
                Dim ud = {0.00000001, 1 / 86400, 1 / 1440, 1 / 24, 1, 7, 30.44, 91.3, 365.25}(unit)
                Dim k = CInt(Math.Max(1, Math.Ceiling(80 * (x1 - x0) / Math.Max(plot.Width, 1) / ud)))
                Dim d = Floor(Date.FromOADate(x0), unit)
                While d.ToOADate <= x1 AndAlso ticks.Count < 500
                    Dim t = UnWd(Wd(d.ToOADate)) ' on a workdays-only axis a weekend tick is the Monday after it
                    If t >= x0 AndAlso t <= x1 AndAlso Not ticks.Contains(t) Then ticks.Add(t)
                    d = AddUnit(d, unit, k)
                End While
            Else
                Dim st = NiceStep(x1 - x0, Math.Max(2, plot.Width \ 80)), t = Math.Ceiling(x0 / st) * st
                While t <= x1 : ticks.Add(t) : t += st : End While
            End If
            Dim defPat = If(Not isDate, "{A}", If(unit >= DateTimeMeasureUnit.Year, "{A:yyyy}", If(unit >= DateTimeMeasureUnit.Month, "{A:MM.yy}", If(unit >= DateTimeMeasureUnit.Day, "{A:d}", "{A:HH:mm}"))))
            Dim pat = If(xa.Label.TextPattern <> "", xa.Label.TextPattern, defPat), bottom = panes.Last.R.Bottom
            Using grid As New Pen(If(xa.GridLines.Color.IsEmpty, Color.FromArgb(60, fore), xa.GridLines.Color)), minor As New Pen(If(xa.GridLines.MinorColor.IsEmpty, Color.FromArgb(25, fore), xa.GridLines.MinorColor))
                For i = 0 To ticks.Count - 1
                    Dim x = XP(ticks(i))
                    For Each pn In panes
                        If xa.GridLines.Visible Then g.DrawLine(grid, x, pn.R.Top, x, pn.R.Bottom)
                        If xa.GridLines.MinorVisible AndAlso i + 1 < ticks.Count Then
                            For m = 1 To xa.MinorCount
                                Dim mx = x + (XP(ticks(i + 1)) - x) * m / (xa.MinorCount + 1)
                                g.DrawLine(minor, mx, pn.R.Top, mx, pn.R.Bottom)
                            Next
                        End If
                    Next
                    Dim a = If(isDate, CObj(Date.FromOADate(ticks(i))), ticks(i))
                    DrawText(g, Fmt(pat, New Dictionary(Of String, Object) From {{"A", a}}), xa.Label.Font, If(xa.Label.TextColor.IsEmpty, fore, xa.Label.TextColor), New RectangleF(x - 50, bottom + 2, 100, 16), StringAlignment.Center)
                Next
            End Using
            For Each pn In panes
                Using p As New Pen(If(xy.AxisY.Color.IsEmpty, Color.Gray, xy.AxisY.Color))
                    g.DrawLine(p, pn.R.Left, pn.R.Top, pn.R.Left, pn.R.Bottom)
                    g.DrawLine(p, pn.R.Left, pn.R.Bottom, pn.R.Right, pn.R.Bottom)
                End Using
            Next
        End Sub

        Private Sub DrawConstantLines(g As Graphics, xy As XYDiagram2D, behind As Boolean)
            For Each cl In xy.AxisY.ConstantLines.Concat(xy.AxisX.ConstantLines)
                If Not cl.Visible OrElse cl.ShowBehind <> behind Then Continue For
                Dim v = ToNum(cl.AxisValue), a, b As PointF
                If Double.IsNaN(v) Then Continue For
                If xy.AxisY.ConstantLines.Contains(cl) Then
                    Dim pn = panes(0)
                    If v < pn.V(pn.R.Bottom) OrElse v > pn.V(pn.R.Top) Then Continue For
                    a = New PointF(pn.R.Left, pn.Y(v)) : b = New PointF(pn.R.Right, pn.Y(v))
                Else
                    If v < x0 OrElse v > x1 Then Continue For
                    a = New PointF(XP(v), panes(0).R.Top) : b = New PointF(XP(v), panes.Last.R.Bottom)
                End If
                Using p = MakePen(cl.Color, cl.LineStyle) : g.DrawLine(p, a, b) : End Using
                If cl.Name <> "" Then DrawText(g, cl.Name, Font, cl.Color, New RectangleF(b.X - 200, a.Y - If(a.X = b.X, 0, 16), 196, 16), StringAlignment.Far)
                hits.Add(New Hit With {.El = cl, .Pts = {a, b}, .IsLine = True})
            Next
        End Sub

        Private Sub DrawSeries(g As Graphics, d As Drawn)
            Dim s = d.S, l = d.L, pn = d.P, col = SeriesColor(s)
            Dim pts = l.Select(Function(r) New PointF(XP(r.X), pn.Y(r.V(0)))).ToArray
            Dim spacing = CSng(plot.Width / 10)
            For i = 1 To pts.Length - 1
                If pts(i).X - pts(i - 1).X > 0.1 Then spacing = Math.Min(spacing, pts(i).X - pts(i - 1).X)
            Next
            Dim w = Math.Max(1, spacing * 0.6F)
            Dim hit As New Hit With {.El = s, .Pts = pts}
            Select Case True
                Case TypeOf s.View Is AreaSeriesView
                    If pts.Length > 1 Then
                        Dim poly = pts.Concat({New PointF(pts.Last.X, pn.R.Bottom), New PointF(pts(0).X, pn.R.Bottom)}).ToArray
                        Using b As New SolidBrush(Color.FromArgb(255 - CType(s.View, AreaSeriesView).Transparency, col)) : g.FillPolygon(b, poly) : End Using
                        Using p As New Pen(col) : g.DrawLines(p, pts) : End Using
                    End If
                    hit.IsLine = True
                Case TypeOf s.View Is LineSeriesView
                    Dim lv = CType(s.View, LineSeriesView)
                    If pts.Length > 1 Then
                        Using p = MakePen(col, lv.LineStyle) : g.DrawLines(p, pts) : End Using
                    End If
                    If lv.MarkerVisibility = DefaultBoolean.True Then
                        For Each p In pts : DrawMarker(g, p, lv.LineMarkerOptions, col) : Next
                    End If
                    hit.IsLine = True
                Case TypeOf s.View Is PointSeriesView
                    For Each p In pts : DrawMarker(g, p, CType(s.View, PointSeriesView).PointMarkerOptions, col) : Next
                Case TypeOf s.View Is SideBySideBarSeriesView
                    Dim y0 = If(pn.IsLog, pn.R.Bottom, Math.Max(pn.R.Top, Math.Min(pn.R.Bottom, pn.Y(0))))
                    Using b As New SolidBrush(col)
                        ' Each bar is centred on its own argument at 60% of the narrowest point
                        ' spacing. Bars from several side-by-side series at the same argument are
                        ' therefore drawn over one another here, whereas DevExpress places them
                        ' next to each other.
                        For Each p In pts : g.FillRectangle(b, p.X - w / 2, Math.Min(p.Y, y0), w, Math.Max(1, Math.Abs(y0 - p.Y))) : Next
                    End Using
                Case TypeOf s.View Is FinancialSeriesViewBase
                    Dim fv = CType(s.View, FinancialSeriesViewBase), prev = Double.NaN
                    For i = 0 To l.Count - 1
                        Dim v = l(i).V
                        If v.Length < 4 Then Continue For
                        Dim down = If(fv.ReductionOptions.ColorMode = ReductionColorMode.PreviousCloseToCurrentClose, v(3) < prev, v(3) < v(2))
                        prev = v(3)
                        Dim x = pts(i).X, yo = pn.Y(v(2)), yc = pn.Y(v(3))
                        pts(i) = New PointF(x, yc)
                        Using p As New Pen(If(down, fv.ReductionOptions.Color, col), fv.LineThickness), b As New SolidBrush(p.Color)
                            g.DrawLine(p, x, pn.Y(v(1)), x, pn.Y(v(0)))
                            If TypeOf fv Is CandleStickSeriesView Then
                                g.FillRectangle(b, x - w / 2, Math.Min(yo, yc), w, Math.Max(1, Math.Abs(yo - yc)))
                            Else
                                g.DrawLine(p, x - w / 2, yo, x, yo) : g.DrawLine(p, x, yc, x + w / 2, yc)
                            End If
                        End Using
                    Next
            End Select
            hits.Add(hit)
            Dim xv = TryCast(s.View, XYDiagramSeriesViewBase)
            If xv IsNot Nothing Then
                ' Only SimpleMovingAverage indicators are drawn in this stub, and only while they
                ' are checked in the legend. Other indicator types in Indicators still get legend
                ' entries but draw nothing, whereas DevExpress draws every indicator kind it
                ' supplies.
                For Each ma In xv.Indicators.OfType(Of SimpleMovingAverage).Where(Function(i) i.CheckedInLegend AndAlso i.PointsCount > 0)
                    DrawAverage(g, ma, l, pn, If(TypeOf s.View Is FinancialSeriesViewBase, 3, 0), col)
                Next
            End If
        End Sub

        Private Sub DrawAverage(g As Graphics, ma As SimpleMovingAverage, l As List(Of RP), pn As Pane, vi As Integer, col As Color)
            Dim avg As New List(Of PointF), up As New List(Of PointF), dn As New List(Of PointF), sum = 0.0, n = ma.PointsCount
            For i = 0 To l.Count - 1
                sum += l(i).V(Math.Min(vi, l(i).V.Length - 1))
                If i >= n Then sum -= l(i - n).V(Math.Min(vi, l(i - n).V.Length - 1))
                If i < n - 1 Then Continue For
                Dim a = sum / n, x = XP(l(i).X)
                avg.Add(New PointF(x, pn.Y(a)))
                up.Add(New PointF(x, pn.Y(a * (1 + ma.EnvelopePercent / 100))))
                dn.Add(New PointF(x, pn.Y(a * (1 - ma.EnvelopePercent / 100))))
            Next
            If avg.Count < 2 Then Return
            Dim lines = If(ma.Kind = MovingAverageKind.MovingAverage, {avg}, If(ma.Kind = MovingAverageKind.Envelope, {up, dn}, {avg, up, dn}))
            Using p = MakePen(If(ma.Color.IsEmpty, col, ma.Color), ma.LineStyle)
                For Each ln In lines
                    g.DrawLines(p, ln.ToArray)
                    hits.Add(New Hit With {.El = ma, .Pts = ln.ToArray, .IsLine = True})
                Next
            End Using
        End Sub

        Private Sub DrawAnnotations(g As Graphics)
            For Each a In AnnotationRepository
                Dim ap = TryCast(a.AnchorPoint, SeriesPointAnchorPoint)
                ' Only annotations anchored to a series point of a drawn series appear here.
                ' DevExpress also places annotations anchored to the chart or to a pane, which
                ' this stub skips.
                If Not a.Visible OrElse ap Is Nothing OrElse ap.SeriesPoint Is Nothing Then Continue For
                Dim d = drawnSeries.FirstOrDefault(Function(q) q.S.Points.Contains(ap.SeriesPoint))
                If d Is Nothing Then Continue For
                Dim anchor As New PointF(XP(ToNum(ap.SeriesPoint.Argument)), d.P.Y(ap.SeriesPoint.Values(0)))
                Dim rp = TryCast(a.ShapePosition, RelativePosition)
                Dim ang = If(rp Is Nothing, 90, rp.Angle) * Math.PI / 180, len = If(rp Is Nothing, 10, rp.ConnectorLength)
                Dim sz = g.MeasureString(a.Text, Font) + New SizeF(6, 4)
                Dim e As New PointF(CSng(anchor.X + Math.Cos(ang) * len), CSng(anchor.Y - Math.Sin(ang) * len))
                Dim box As New RectangleF(CSng(e.X - sz.Width / 2 + Math.Cos(ang) * sz.Width / 2), CSng(e.Y - sz.Height / 2 - Math.Sin(ang) * sz.Height / 2), sz.Width, sz.Height)
                Using p As New Pen(a.TextColor), b As New SolidBrush(a.BackColor)
                    If a.ConnectorStyle <> AnnotationConnectorStyle.None Then g.DrawLine(p, anchor, e)
                    g.FillRectangle(b, box)
                    If a.Border.Visibility <> DefaultBoolean.False Then g.DrawRectangle(p, box.X, box.Y, box.Width, box.Height)
                End Using
                DrawText(g, a.Text, Font, a.TextColor, box, StringAlignment.Center)
            Next
        End Sub

        ' The crosshair snaps to the nearest argument and lists the point of each series there.
        Private Sub DrawCrosshair(g As Graphics)
            If CrosshairEnabled = DefaultBoolean.False OrElse Not panes.Any(Function(q) q.R.Contains(mouse)) Then Return
            Dim o = CrosshairOptions, lines As New List(Of Tuple(Of Double, String)), snap = Single.NaN
            For Each d In drawnSeries.Where(Function(q) q.S.CrosshairEnabled <> DefaultBoolean.False AndAlso q.L.Count > 0)
                Dim best = d.L.OrderBy(Function(r) Math.Abs(XP(r.X) - mouse.X)).First
                If Math.Abs(XP(best.X) - mouse.X) > 40 Then Continue For
                If Single.IsNaN(snap) Then snap = XP(best.X)
                Dim pat = If(d.S.CrosshairLabelPattern <> "", d.S.CrosshairLabelPattern, If(isDate, "{A:d} : {V:n}", "{A} : {V:n}"))
                lines.Add(Tuple.Create(CDbl(Math.Abs(d.P.Y(best.Last) - mouse.Y)), Fmt(pat, PointVals(best))))
            Next
            If o.CrosshairLabelMode = CrosshairLabelMode.ShowForNearestSeries AndAlso lines.Count > 1 Then lines = {lines.OrderBy(Function(t) t.Item1).First}.ToList
            Using p As New Pen(If(o.ArgumentLineColor.IsEmpty, Color.Gray, o.ArgumentLineColor)) With {.DashStyle = Drawing2D.DashStyle.Dash}
                If o.ShowArgumentLine AndAlso Not Single.IsNaN(snap) Then g.DrawLine(p, snap, panes(0).R.Top, snap, panes.Last.R.Bottom)
                p.Color = If(o.ValueLineColor.IsEmpty, Color.Gray, o.ValueLineColor)
                If o.ShowValueLine Then g.DrawLine(p, plot.Left, mouse.Y, plot.Right, mouse.Y)
            End Using
            If lines.Count = 0 Then Return
            Dim txt = String.Join(vbCrLf, lines.Select(Function(t) t.Item2)), sz = g.MeasureString(txt, Font) + New SizeF(8, 6)
            Dim pos = o.CommonLabelPosition
            Dim box As New RectangleF(Math.Min(mouse.X + pos.OffsetX, Width - sz.Width - 2), Math.Min(mouse.Y + pos.OffsetY, Height - sz.Height - 2), sz.Width, sz.Height)
            Using b As New SolidBrush(If(o.CrosshairLabelBackColor.IsEmpty, Color.WhiteSmoke, o.CrosshairLabelBackColor))
                g.FillRectangle(b, box)
            End Using
            g.DrawRectangle(Pens.Gray, box.X, box.Y, box.Width, box.Height)
            DrawText(g, txt, Font, If(o.CrosshairLabelTextOptions.TextColor.IsEmpty, Color.Black, o.CrosshairLabelTextOptions.TextColor), box, StringAlignment.Near)
        End Sub
#End Region

    End Class

End Namespace
