' Stand-in for the DevExpress WinForms suite (DevExpress.XtraCharts): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraCharts

    Public Enum ScaleType
        Qualitative
        Numerical
        DateTime
        Auto
    End Enum

    Public Enum ViewType
        Bar
        Line
        Point
        Area
        Stock
        CandleStick
        Pie
    End Enum

    ' The numbers matter: the program compares and mixes the two enums as plain integers.
    Public Enum DateTimeMeasureUnit
        Millisecond
        Second
        Minute
        Hour
        Day
        Week
        Month
        Quarter
        Year
    End Enum

    Public Enum DateTimeGridAlignment
        Millisecond
        Second
        Minute
        Hour
        Day
        Week
        Month
        Quarter
        Year
    End Enum

    Public Enum AggregateFunction
        None
        Average
        Sum
        Minimum
        Maximum
        Count
        Financial
    End Enum

    Public Enum SeriesAggregateFunction
        [Default] = -1
        None
        Average
        Sum
        Minimum
        Maximum
        Count
        Financial
    End Enum

    Public Enum ScaleMode
        Automatic
        Manual
        Continuous
    End Enum

    Public Enum DashStyle
        Empty
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
    End Enum

    Public Enum SideMarginSizeUnit
        AxisRangePercentage
        Absolute
    End Enum

    Public Enum AxisAlignment
        Near
        Far
        Zero
    End Enum

    Public Enum LegendAlignmentHorizontal
        LeftOutside
        Left
        Center
        Right
        RightOutside
    End Enum

    Public Enum LegendMarkerMode
        None
        Marker
        CheckBox
        CheckBoxAndMarker
        MarkerAndCheckBox
    End Enum

    Public Enum FillMode
        Empty
        Solid
    End Enum

    Public Enum ChartElementVisibility
        Visible
        Hidden
    End Enum

    Public Enum ReductionColorMode
        OpenToCloseValue
        PreviousCloseToCurrentClose
    End Enum

    Public Enum MovingAverageKind
        MovingAverage
        Envelope
        MovingAverageAndEnvelope
    End Enum

    Public Enum MarkerKind
        Square
        Circle
    End Enum

    Public Enum ShapeKind
        Rectangle
        RoundedRectangle
        Ellipse
    End Enum

    Public Enum AnnotationConnectorStyle
        None
        Line
    End Enum

    Public Enum CrosshairLabelMode
        ShowCommonForAllSeries
        ShowForEachSeries
        ShowForNearestSeries
    End Enum

    Public Enum ChartTitleDockStyle
        Top
        Bottom
        Left
        Right
    End Enum

    ' Collections of chart elements: any change repaints the charts; elements are found by index or by Name.
    Public Class ChartCollection(Of T)
        Inherits Collection(Of T)
        Public Sub AddRange(items As T())
            For Each i In items : Add(i) : Next
        End Sub
        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Return Me.FirstOrDefault(Function(x) CStr(CObj(x).Name) = name)
            End Get
        End Property
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item) : ChartControl.Touch()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : ChartControl.Touch()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : ChartControl.Touch()
        End Sub
    End Class

    ' Chart elements the designer code brackets with BeginInit/EndInit.
    Public MustInherit Class ChartElement
        Implements ISupportInitialize
        ''' <summary>
        ''' Both methods are empty in this stub, so every property set between BeginInit and EndInit
        ''' takes effect at once, and setters that call ChartControl.Touch fire each time; in
        ''' DevExpress, an element bracketed by these calls holds back its updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SeriesPoint
        Public Sub New()
        End Sub
        Public Sub New(argument As Object, values As Double())
            Me.Argument = argument : Me.Values = values
        End Sub
        Public Property Argument As Object
        Public Property Values As Double() = {}
        Public Property ToolTipHint As String = ""
        Public Property DateTimeArgument As Date
            Get
                If TypeOf Argument Is Date Then Return Argument
                Dim d As Date : Date.TryParse(CStr(Argument), d) : Return d
            End Get
            Set(value As Date)
                Argument = value
            End Set
        End Property
    End Class

    Public Class SeriesPointCollection
        Inherits Collection(Of SeriesPoint)
    End Class

    Public Class ValueDataMemberCollection
        Inherits Collection(Of String)
        Public Overrides Function ToString() As String
            Return String.Join(";", Me)
        End Function
    End Class

    Public Class Series
        Inherits ChartElement
        Private _visible As Boolean = True, _checked As Boolean = True, _view As SeriesViewBase = New SideBySideBarSeriesView
        Public Sub New()
        End Sub
        Public Sub New(name As String, viewType As ViewType)
            Me.Name = name : ChangeView(viewType)
        End Sub
        Public Property Name As String = ""
        Public Property LegendText As String = ""
        Public Property ShowInLegend As Boolean = True
        Public Property LabelsVisibility As DefaultBoolean = DefaultBoolean.Default
        Public Property CrosshairEnabled As DefaultBoolean = DefaultBoolean.Default
        Public Property CrosshairLabelPattern As String = ""
        Public Property ToolTipPointPattern As String = ""
        Public Property ArgumentScaleType As ScaleType = ScaleType.Auto
        Public Property DataSource As Object
        Public Property ArgumentDataMember As String = ""
        Public ReadOnly Property ValueDataMembers As New ValueDataMemberCollection
        Public ReadOnly Property Points As New SeriesPointCollection
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : ChartControl.Touch()
            End Set
        End Property
        Public Property CheckedInLegend As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value : ChartControl.Touch()
            End Set
        End Property
        Public Property View As SeriesViewBase
            Get
                Return _view
            End Get
            Set(value As SeriesViewBase)
                _view = value : ChartControl.Touch()
            End Set
        End Property
        Public Property ValueDataMembersSerializable As String
            Get
                Return ValueDataMembers.ToString
            End Get
            Set(value As String)
                ValueDataMembers.Clear()
                For Each m In Split(value, ";") : ValueDataMembers.Add(m) : Next
            End Set
        End Property
        Public Sub ChangeView(viewType As ViewType)
            Select Case viewType
                Case ViewType.Line : View = New LineSeriesView
                Case ViewType.Point : View = New PointSeriesView
                Case ViewType.Area : View = New AreaSeriesView
                Case ViewType.Stock : View = New StockSeriesView
                Case ViewType.CandleStick : View = New CandleStickSeriesView
                Case ViewType.Pie : View = New PieSeriesView
                Case Else : View = New SideBySideBarSeriesView
            End Select
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function

        ' Reloads the points from the data source: members are "Column" or "Table.Column"; rows with empty cells are left out.
        Friend Sub Bind(chartSource As Object)
            Dim src = If(DataSource, chartSource)
            If src Is Nothing OrElse ArgumentDataMember = "" OrElse ValueDataMembers.Count = 0 Then Return
            Points.Clear()
            Try
                Dim lm As String = ""
                Dim am = Field(ArgumentDataMember, lm), vms = ValueDataMembers.Select(Function(m) Field(m, "")).ToArray
                Dim list = src
                If TypeOf src Is DataSet AndAlso lm <> "" Then list = CType(src, DataSet).Tables(lm)
                If TypeOf list Is IListSource Then list = CType(list, IListSource).GetList
                For Each item In CType(list, IEnumerable)
                    Dim a = Cell(item, am)
                    Dim vs = vms.Select(Function(m) Cell(item, m)).ToArray
                    If IsDBNull(a) OrElse a Is Nothing OrElse vs.Any(Function(v) IsDBNull(v) OrElse v Is Nothing) Then Continue For
                    If ArgumentScaleType = ScaleType.DateTime Then a = Convert.ToDateTime(a)
                    Points.Add(New SeriesPoint(a, vs.Select(Function(v) Convert.ToDouble(v)).ToArray))
                Next
            Catch ex As Exception
                ' a member that does not (or no longer) exist leaves the series empty
            End Try
        End Sub
        Private Shared Function Cell(item As Object, name As String) As Object
            If TypeOf item Is DataRowView Then Return CType(item, DataRowView)(name)
            Return TypeDescriptor.GetProperties(item)(name).GetValue(item)
        End Function
        Private Shared Function Field(member As String, ByRef list As String) As String
            Dim i = member.LastIndexOf(".")
            list = If(i < 0, "", member.Substring(0, i))
            Return member.Substring(i + 1)
        End Function
    End Class

    Public Class LineStyle
        Public Property DashStyle As DashStyle = DashStyle.Solid
        Public Property Thickness As Integer = 1
    End Class

    Public Class FillStyle
        Public Property FillMode As FillMode = FillMode.Solid
    End Class

    Public Class SimpleMarker
        Public Property Size As Integer = 8
        Public Property Kind As MarkerKind = MarkerKind.Circle
        Public Property Color As Color = Color.Empty
        Public Property BorderVisible As Boolean = True
        Public Property BorderColor As Color = Color.Empty
        Public ReadOnly Property FillStyle As New FillStyle
    End Class

    Public Class Marker
        Inherits SimpleMarker
    End Class

    Public Class ReductionStockOptions
        Public Property ColorMode As ReductionColorMode
        Public Property Color As Color = Color.Red
    End Class

    Public MustInherit Class SeriesViewBase
        Inherits ChartElement
        Public Property Color As Color = Color.Empty
    End Class

    Public MustInherit Class XYDiagramSeriesViewBase
        Inherits SeriesViewBase
        Public Property AxisYName As String = ""
        Public Property PaneName As String = ""
        Public Property AggregateFunction As SeriesAggregateFunction = SeriesAggregateFunction.Default
        Public ReadOnly Property Indicators As New IndicatorCollection
    End Class

    Public Class LineSeriesView
        Inherits XYDiagramSeriesViewBase
        Public ReadOnly Property LineStyle As New LineStyle With {.Thickness = 2}
        Public Property MarkerVisibility As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property LineMarkerOptions As New Marker
    End Class

    Public Class AreaSeriesView
        Inherits XYDiagramSeriesViewBase
        Public Property Transparency As Byte = 135
    End Class

    Public Class PointSeriesView
        Inherits XYDiagramSeriesViewBase
        Public ReadOnly Property PointMarkerOptions As New Marker
    End Class

    Public Class SideBySideBarSeriesView
        Inherits XYDiagramSeriesViewBase
        Public ReadOnly Property FillStyle As New FillStyle
    End Class

    ' Financial views take four values per point: low, high, open, close.
    Public MustInherit Class FinancialSeriesViewBase
        Inherits XYDiagramSeriesViewBase
        Public Property LineThickness As Integer = 1
        Public ReadOnly Property ReductionOptions As New ReductionStockOptions
    End Class

    Public Class CandleStickSeriesView
        Inherits FinancialSeriesViewBase
    End Class

    Public Class StockSeriesView
        Inherits FinancialSeriesViewBase
    End Class

    Public Class PieSeriesView
        Inherits SeriesViewBase
    End Class

    Public Class Indicator
        Private _checked As Boolean = True
        Public Property Name As String = ""
        Public Property Color As Color = Color.Empty
        Public Property ShowInLegend As Boolean = True
        Public ReadOnly Property LineStyle As New LineStyle
        Public Property CrosshairLabelPattern As String = ""
        Public Property CheckedInLegend As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value : ChartControl.Touch()
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class SimpleMovingAverage
        Inherits Indicator
        Public Property PointsCount As Integer = 20
        Public Property Kind As MovingAverageKind
        Public Property EnvelopePercent As Double = 3
    End Class

    Public Class IndicatorCollection
        Inherits ChartCollection(Of Indicator)
    End Class

    Public Class Range
        Private _min, _max As Object
        Public Property Auto As Boolean = True
        Public Property AutoSideMargins As Boolean = True
        Public Property SideMarginSizeUnit As SideMarginSizeUnit
        Public Property StartSideMargin As Double
        Public Property EndSideMargin As Double
        Public Property SideMarginsValue As Double
        Public Property AlwaysShowZeroLevel As Boolean = True
        Public Property MinValue As Object
            Get
                Return _min
            End Get
            Set(value As Object)
                _min = value : Auto = False : ChartControl.Touch()
            End Set
        End Property
        Public Property MaxValue As Object
            Get
                Return _max
            End Get
            Set(value As Object)
                _max = value : Auto = False : ChartControl.Touch()
            End Set
        End Property
        Public Sub SetMinMaxValues(min As Object, max As Object)
            MinValue = min : MaxValue = max
        End Sub
        Friend ReadOnly Property IsSet As Boolean
            Get
                Return Not Auto AndAlso _min IsNot Nothing AndAlso _max IsNot Nothing
            End Get
        End Property
    End Class

    Public Class DateTimeScaleOptions
        Public Property ScaleMode As ScaleMode = ScaleMode.Manual
        Public Property MeasureUnit As DateTimeMeasureUnit = DateTimeMeasureUnit.Day
        Public Property MeasureUnitMultiplier As Integer = 1
        Public Property GridAlignment As DateTimeGridAlignment = DateTimeGridAlignment.Day
        Public Property AggregateFunction As AggregateFunction = AggregateFunction.Average
        Public Property WorkdaysOnly As Boolean
    End Class

    ' A chart element with a font: it starts with one shared by all and holds a font set on it
    ' (see Fonts), so that none is left to the finalizer.
    Public MustInherit Class ChartTextElement
        Inherits ChartElement
        Private Shared ReadOnly Tahoma8 As New Font("Tahoma", 8), Tahoma12 As New Font("Tahoma", 12)
        Private _font As Font = If(TypeOf Me Is ChartTitle, Tahoma12, Tahoma8)
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                Fonts.Replace(Me, _font, value) : _font = value
            End Set
        End Property
    End Class

    Public Class AxisLabel
        Inherits ChartTextElement
        Public Property TextPattern As String = ""
        Public Property TextColor As Color = Color.Empty
        Public Property EnableAntialiasing As DefaultBoolean
        Public Property MaxWidth As Integer
    End Class

    Public Class GridLines
        Public Property Visible As Boolean
        Public Property MinorVisible As Boolean
        Public Property Color As Color = Color.Empty
        Public Property MinorColor As Color = Color.Empty
        Public ReadOnly Property LineStyle As New LineStyle
        Public ReadOnly Property MinorLineStyle As New LineStyle
    End Class

    Public Class CrosshairAxisLabelOptions
        Public Property Pattern As String = ""
    End Class

    Public Class Axis2D
        Inherits ChartElement
        Public Property Name As String = ""
        Public Property AxisID As Integer
        Public Property Alignment As AxisAlignment
        Public Property Color As Color = Color.Empty
        Public Property Interlaced As Boolean
        Public Property InterlacedColor As Color = Color.Empty
        Public Property Logarithmic As Boolean
        Public Property LogarithmicBase As Double = 10
        Public Property MinorCount As Integer = 2
        Public Property VisibleInPanesSerializable As String = ""
        Public ReadOnly Property Label As New AxisLabel
        Public ReadOnly Property GridLines As New GridLines
        Public ReadOnly Property WholeRange As New Range
        Public ReadOnly Property VisualRange As New Range
        Public ReadOnly Property DateTimeScaleOptions As New DateTimeScaleOptions
        Public ReadOnly Property ConstantLines As New ChartCollection(Of ConstantLine)
        Public ReadOnly Property CrosshairAxisLabelOptions As New CrosshairAxisLabelOptions
        ' The X axis is always labelled under the lowest pane.
        Public Sub SetVisibilityInPane(visible As Boolean, pane As XYDiagramPane)
        End Sub
    End Class

    Public Class AxisX
        Inherits Axis2D
    End Class

    Public Class AxisY
        Inherits Axis2D
        Public Sub New()
            GridLines.Visible = True
        End Sub
    End Class

    Public Class SecondaryAxisX
        Inherits Axis2D
    End Class

    Public Class SecondaryAxisY
        Inherits AxisY
    End Class

    Public Class ScrollBarOptions
        Public Property XAxisScrollBarVisible As Boolean
    End Class

    Public Class ScrollingOptions
        Public Property UseKeyboard As Boolean
        Public Property UseMouse As Boolean
        Public Property UseScrollBars As Boolean
        Public Property UseTouchDevice As Boolean
    End Class

    Public Class XYDiagramPane
        Inherits ChartElement
        Public Property Name As String = ""
        Public Property PaneID As Integer
        Public Property Weight As Double = 1
        Public Property Visibility As ChartElementVisibility
        Public Property BackColor As Color = Color.Empty
        Public Property EnableAxisXScrolling As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property ScrollBarOptions As New ScrollBarOptions
    End Class

    Public Class XYDiagramPaneCollection
        Inherits ChartCollection(Of XYDiagramPane)
        Public Function GetPaneByName(name As String) As XYDiagramPane
            Return Me(name)
        End Function
    End Class

    Public MustInherit Class Diagram
        Inherits ChartElement
        Friend Owner As ChartControl
    End Class

    Public Class XYDiagram2D
        Inherits Diagram
        Public ReadOnly Property AxisX As New AxisX
        Public ReadOnly Property AxisY As New AxisY
        Public ReadOnly Property SecondaryAxesX As New ChartCollection(Of SecondaryAxisX)
        Public ReadOnly Property SecondaryAxesY As New ChartCollection(Of SecondaryAxisY)
        Public ReadOnly Property Panes As New XYDiagramPaneCollection
        Public ReadOnly Property DefaultPane As New XYDiagramPane With {.Name = "Default Pane"}
        Public ReadOnly Property ScrollingOptions As New ScrollingOptions
        Public Property EnableAxisXScrolling As Boolean
        Public Function PointToDiagram(p As Point) As DiagramCoordinates
            Return Owner?.PointToDiagram(p)
        End Function
        Public Function DiagramToPoint(argument As Object, value As Double) As ControlCoordinates
            Return Owner?.DiagramToPoint(argument, value)
        End Function
    End Class

    Public Class XYDiagram
        Inherits XYDiagram2D
    End Class

    Public Class DiagramCoordinates
        Public Property DateTimeArgument As Date
        Public Property NumericalValue As Double
    End Class

    Public Class ControlCoordinates
        Public Property Point As Point
    End Class

    Public Class ConstantLine
        Private _value As Object, _visible As Boolean = True
        Public Property Name As String = ""
        Public Property LegendText As String = ""
        Public Property Color As Color = Color.Black
        Public ReadOnly Property LineStyle As New LineStyle
        Public Property ShowInLegend As Boolean = True
        Public Property ShowBehind As Boolean
        Public Property AxisValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value : ChartControl.Touch()
            End Set
        End Property
        Public Property AxisValueSerializable As String
            Get
                Return CStr(_value)
            End Get
            Set(value As String)
                AxisValue = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : ChartControl.Touch()
            End Set
        End Property
    End Class

    Public Class ChartTitle
        Inherits ChartTextElement
        Public Property Text As String = ""
        Public Property Alignment As StringAlignment = StringAlignment.Center
        Public Property Dock As ChartTitleDockStyle
        Public Property TextColor As Color = Color.Empty
    End Class

    Public Class Legend
        Inherits ChartTextElement
        Private _visibility As DefaultBoolean = DefaultBoolean.Default
        Public Property AlignmentHorizontal As LegendAlignmentHorizontal = LegendAlignmentHorizontal.RightOutside
        Public Property MarkerMode As LegendMarkerMode = LegendMarkerMode.Marker
        Public Property MarkerOffset As Integer
        Public Property MarkerSize As Size = New Size(20, 14)
        Public Property Name As String = ""
        Public Property BackColor As Color = Color.Empty
        Public Property TextColor As Color = Color.Empty
        Public Property Visibility As DefaultBoolean
            Get
                Return _visibility
            End Get
            Set(value As DefaultBoolean)
                _visibility = value : ChartControl.Touch()
            End Set
        End Property
    End Class

    Public Class CrosshairMousePosition
        Public Property OffsetX As Integer = 20
        Public Property OffsetY As Integer = 20
    End Class

    Public Class CrosshairLabelTextOptions
        Public Property TextColor As Color = Color.Empty
    End Class

    Public Class CrosshairOptions
        Public Property ShowOnlyInFocusedPane As Boolean = True
        Public Property CommonLabelPosition As New CrosshairMousePosition
        Public Property ShowArgumentLine As Boolean = True
        Public Property ShowArgumentLabels As Boolean
        Public Property ShowValueLabels As Boolean
        Public Property ShowValueLine As Boolean
        Public Property ShowGroupHeaders As Boolean = True
        Public Property ValueLineColor As Color = Color.Empty
        Public Property ArgumentLineColor As Color = Color.Empty
        Public Property CrosshairLabelMode As CrosshairLabelMode = CrosshairLabelMode.ShowForEachSeries
        Public Property CrosshairLabelBackColor As Color = Color.Empty
        Public ReadOnly Property CrosshairLabelTextOptions As New CrosshairLabelTextOptions
    End Class

    Public Class PaletteEntry
        Public Sub New(color As Color)
            Me.Color = color
        End Sub
        Public Property Color As Color
    End Class

    Public Class Palette
        Inherits Collection(Of PaletteEntry)
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Property Name As String
        Public Overloads Sub Add(color As Color)
            Add(New PaletteEntry(color))
        End Sub
    End Class

    Public Class PaletteRepository
        Inherits Dictionary(Of String, Palette)
        Public Sub RegisterPalette(palette As Palette)
            Me(palette.Name) = palette
        End Sub
    End Class

    Public MustInherit Class AnnotationAnchorPoint
    End Class

    Public Class SeriesPointAnchorPoint
        Inherits AnnotationAnchorPoint
        Public Sub New(point As SeriesPoint)
            SeriesPoint = point
        End Sub
        Public Property SeriesPoint As SeriesPoint
    End Class

    Public MustInherit Class AnnotationShapePosition
    End Class

    ' The shape sits ConnectorLength pixels from the anchor, in the direction Angle (degrees, 0 = right, 90 = up).
    Public Class RelativePosition
        Inherits AnnotationShapePosition
        Public Property ConnectorLength As Double = 10
        Public Property Angle As Double = 90
    End Class

    Public Class AnnotationBorder
        Public Property Visibility As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class TextAnnotation
        Private _visible As Boolean = True
        Public Sub New()
        End Sub
        Public Sub New(name As String, text As String)
            Me.Name = name : Me.Text = text
        End Sub
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property AnchorPoint As AnnotationAnchorPoint
        Public Property ShapePosition As AnnotationShapePosition = New RelativePosition
        Public Property ShapeKind As ShapeKind
        Public Property ConnectorStyle As AnnotationConnectorStyle = AnnotationConnectorStyle.Line
        Public Property BackColor As Color = Color.White
        Public Property TextColor As Color = Color.Black
        Public Property EnableAntialiasing As DefaultBoolean
        Public Property RuntimeMoving As Boolean
        Public ReadOnly Property Border As New AnnotationBorder
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : ChartControl.Touch()
            End Set
        End Property
    End Class

    Public Class ChartPadding
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class

    Public Class ChartHitInfo
        Public Property InDiagram As Boolean
        Public Property InSeries As Boolean
        Public Property Series As Series
        Public Property InIndicator As Boolean
        Public Property Indicator As Indicator
        Public Property InConstantLine As Boolean
        Public Property ConstantLine As ConstantLine
    End Class

    Public Class LegendItemCheckedEventArgs
        Inherits EventArgs
        Friend Sub New(element As Object, state As Boolean)
            CheckedElement = element : NewCheckState = state
        End Sub
        Public ReadOnly Property CheckedElement As Object
        Public ReadOnly Property NewCheckState As Boolean
    End Class

    Public Class QueryCursorEventArgs
        Inherits EventArgs
    End Class

    Public Class CustomDrawSeriesPointEventArgs
        Inherits EventArgs
    End Class

    Public Class CustomDrawCrosshairEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub CustomDrawSeriesPointEventHandler(sender As Object, e As CustomDrawSeriesPointEventArgs)
    Public Delegate Sub QueryCursorEventHandler(sender As Object, e As QueryCursorEventArgs)
    Public Delegate Sub CustomDrawCrosshairEventHandler(sender As Object, e As CustomDrawCrosshairEventArgs)
    Public Delegate Sub LegendItemCheckedEventHandler(sender As Object, e As LegendItemCheckedEventArgs)

End Namespace
