' Holds a dataset and binding context supplied from outside, wires a popup-container editor into a
' toolbar item, and keeps legend check states consistent between related series. One legend
' handler serves both this form's chart and the chart on Start. On close, Start's chart is rebuilt
' and redrawn.
Imports DevExpress.XtraCharts

Namespace QC3x
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    Private C_QCDataset As New QCDataSet
    Private Factor As Double = 1
    Private Factor2 As Double = 1
    Private Factor3 As Double = 1
    Private BenchmarkingDone As Boolean = False
    Dim Change_Allowed As Boolean = False
    ''' <summary>
    ''' Replaces the dataset created at field initialization. Data1 is typed as DataSet but stored
    ''' in a QCDataSet field, so it must really be a QCDataSet or the conversion throws.
    ''' </summary>
    Public Sub SetData1(ByVal bmb1 As System.Windows.Forms.BindingContext, ByVal Data1 As System.Data.DataSet)
        QCDataset_BindingContext = bmb1
        C_QCDataset = Data1
    End Sub

    Dim cSeries As New Series
    Dim cSeriesA As New Series
    Dim cSeriesB As New Series

    Dim Parallel As Short = 0

    Dim annotationA As TextAnnotation = New TextAnnotation("Annotation 1", "test")
    Dim annotationB As TextAnnotation = New TextAnnotation("Annotation 1", "test")

    Dim dragging As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call InitGrid()

        ' The editor shows only its glyph button, because the text box is hidden. The button opens
        ' a 500x300 popup holding the grid and a button, and the popup closes when focus leaves.
        Dim ri As New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        AddHandler ri.QueryResultValue, AddressOf ri_QueryResultValue
        AddHandler ri.EditValueChanged, AddressOf ri_EditValueChanged
        AddHandler ri.Popup, AddressOf ri_Popup
        AddHandler ri.Closed, AddressOf ri_Closed
        AddHandler ri.ButtonClick, AddressOf ri_Buttonclick
        AddHandler ri.CustomDrawButton, AddressOf ri_CustomDrawButton

        AddHandler ChartControl1.LegendItemChecked, AddressOf OnLegendItemChecked
        ' Both charts share this handler, so it always works on sender, the chart that raised the
        ' event, through late-bound member access.
        AddHandler Start.ChartControl2.LegendItemChecked, AddressOf OnLegendItemChecked

        ri.Buttons.AddRange(
     New DevExpress.XtraEditors.Controls.EditorButton() {
         New DevExpress.XtraEditors.Controls.EditorButton(
             DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})

        Dim pcc As New DevExpress.XtraEditors.PopupContainerControl
        pcc.Controls.Add(popupGridControl2)
        pcc.Controls.Add(SimpleButton2)
        pcc.Size = New Size(500, 300)
        ri.PopupControl = pcc
        ri.CloseOnLostFocus = True
        SimpleButton2.Text = q(10)

        ri.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        BarEditItem4.Edit = ri

    End Sub

    Private Sub OnLegendItemChecked(ByVal sender As Object, ByVal e As LegendItemCheckedEventArgs)
        ' Any failed lookup or cast below, such as a series name a chart lacks, skips to the next
        ' statement instead of throwing.
        On Error Resume Next
        ' checked state must include all occurrences - both in "Chart" and in "Start" form

        Dim ser As Series = TryCast(e.CheckedElement, Series)

        Dim Envelope As SimpleMovingAverage = TryCast(e.CheckedElement, SimpleMovingAverage)
        If Envelope IsNot Nothing Then

            ' The factor is scaled by ten for range checking. For example, 2.5 becomes 25 and
            ' shows as "2.5". A factor of 12 gives 120, which is out of range, so 20 is used and
            ' "2.0" is shown.
            Dim Chart_Envelope_Factor_format As Short = CShort(10 * Config.Chart_Envelope_Factor)
            If Chart_Envelope_Factor_format <= 0 Or Chart_Envelope_Factor_format > 100 Then Chart_Envelope_Factor_format = 20

            ' The toggle is mirrored only when the checked element's label equals the envelope
            ' label. The matching indicator is found on the first series' view by the label
            ' without its factor.
            If e.CheckedElement.ToString = q(573) + " " + CStr(Config.Chart_Envelope_Days) + " / " + Format((Chart_Envelope_Factor_format / 10), "f1") Then
                Envelope.CheckedInLegend = e.NewCheckState
                Dim v As New LineSeriesView
                v = sender.Series(0).View
                Dim ind As Indicator = v.Indicators(q(573) + " " + CStr(Config.Chart_Envelope_Days))
                ind.CheckedInLegend = e.NewCheckState
            End If


        End If

        If ser IsNot Nothing Then
            ' Companion series follow their leading series' new state. For example, unchecking
            ' Quote also hides QuoteArea.
            If ser Is sender.Series("Quote") Then   ' "Quote"
                sender.Series("QuoteArea").CheckedInLegend = e.NewCheckState     ' "QuoteArea"
            End If

            If ser Is sender.Series("UpperBand") Then   ' "UpperBand"
                sender.Series("MiddleBand").CheckedInLegend = e.NewCheckState    ' "MiddleBand"
                sender.Series("LowerBand").CheckedInLegend = e.NewCheckState     ' "LowerBand"
            End If

            If ser Is sender.Series("MA_UpperBand") Then   ' "MA_UpperBand"
                sender.Series("MA_MiddleBand").CheckedInLegend = e.NewCheckState    ' "MA_MiddleBand"
                sender.Series("MA_LowerBand").CheckedInLegend = e.NewCheckState     ' "MA_LowerBand"
            End If

        End If

    End Sub

    Private Sub Chart_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Start's chart is reinitialized and then redrawn, in that order.
        Start.Init_Chart1()
        Start.Drawchartnow()
    End Sub

End Class
End Namespace
