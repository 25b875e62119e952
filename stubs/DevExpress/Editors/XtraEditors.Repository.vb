' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Repository): only what QC's code uses, over WinForms.
' A repository item holds an editor's settings and events. Standalone editors own one (their
' Properties); editors made by CreateEditor (grid cells, bar items) share the item and raise its
' events with the editor as sender.
Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Global.System.ComponentModel.Component
        Implements Global.System.ComponentModel.ISupportInitialize
        Private Init As Integer, _readOnly As Boolean
        ' Raised when a setting the editors show has changed; they then refresh.
        Friend Event Changed As EventHandler
        Friend Sub Notify()
            If Init = 0 Then RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Friend Sub Watch(list As IOwned)
            list.Owner = AddressOf Notify
        End Sub
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Notify()
        End Sub
        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
            Init += 1
        End Sub
        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
            Init = Math.Max(0, Init - 1) : Notify()
        End Sub
        ' Contract used by grid cells and bar items: a new editor control configured by this item.
        Public Overridable Function CreateEditor() As Global.DevExpress.XtraEditors.BaseEdit
            Return New Global.DevExpress.XtraEditors.TextEdit
        End Function
        ' The text a cell shows for a value when no editor is open.
        Friend Overridable Function DisplayText(value As Object) As String
            Return DisplayFormat.Format(value)
        End Function
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : Notify()
            End Set
        End Property
        Public Event EditValueChanged As EventHandler
        Public Event Validating As Global.System.ComponentModel.CancelEventHandler
        Friend Sub RaiseEditValueChanged(sender As Object)
            RaiseEvent EditValueChanged(sender, EventArgs.Empty)
        End Sub
        Friend Sub RaiseValidating(sender As Object, e As Global.System.ComponentModel.CancelEventArgs)
            RaiseEvent Validating(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits Global.System.Collections.ObjectModel.Collection(Of RepositoryItem)
        Public Sub AddRange(items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public Overrides Function CreateEditor() As BaseEdit
            Return New TextEdit(Me)
        End Function
        Friend Overrides Function DisplayText(value As Object) As String
            Return If(BaseEdit.IsNull(value), NullText, MyBase.DisplayText(value))
        End Function
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property NullText As String = ""
        Public Property HideSelection As Boolean = True
        Public ReadOnly Property Mask As New Global.DevExpress.XtraEditors.Mask.MaskProperties
        Public ReadOnly Property MaskSettings As New Global.DevExpress.XtraEditors.Mask.MaskSettings
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Overrides Function CreateEditor() As BaseEdit
            Return New MemoEdit(Me)
        End Function
        Public Property AcceptsTab As Boolean
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _style As TextEditStyles
        Public Sub New()
            Watch(Buttons)
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Return New ButtonEdit(Me)
        End Function
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(value As TextEditStyles)
                _style = value : Notify()
            End Set
        End Property
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event CustomDrawButton As CustomDrawButtonEventHandler
        Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub
        Friend Sub RaiseCustomDrawButton(sender As Object, e As CustomDrawButtonEventArgs)
            RaiseEvent CustomDrawButton(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Public Overrides Function CreateEditor() As BaseEdit
            Return New SpinEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Public Overrides Function CreateEditor() As BaseEdit
            Return New TimeEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
        Public Event Click As EventHandler
        ''' <summary>
        ''' The editor made here is the plain ButtonEdit of the base item, not a hyperlink editor,
        ''' so nothing is opened on a click; Click is forwarded from any click on that control with
        ''' the editor as sender.
        ''' </summary>
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed = MyBase.CreateEditor()
            AddHandler ed.Click, Sub(s, e) RaiseEvent Click(s, e)
            Return ed
        End Function
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property CloseOnLostFocus As Boolean = True
        Public Property ShowPopupShadow As Boolean = True
        Public Event Popup As EventHandler
        Public Event Closed As EventHandler
        Friend Sub RaisePopup(sender As Object)
            RaiseEvent Popup(sender, EventArgs.Empty)
        End Sub
        Friend Sub RaiseClosed(sender As Object)
            RaiseEvent Closed(sender, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As BaseEdit
            Return New MemoExEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Public Sub New()
            Me.New(New ComboBoxItemCollection)
        End Sub
        Friend Sub New(items As ComboBoxItemCollection)
            _items = items : Watch(items)
        End Sub
        Private ReadOnly _items As ComboBoxItemCollection
        Public Overrides Function CreateEditor() As BaseEdit
            Return New ComboBoxEdit(Me)
        End Function
        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property
        Public Property DropDownRows As Integer = 7
        Public Property HotTrackItems As Boolean = True
        ' QC's code reaches a bar combo's items through Properties as on an editor.
        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
        Public Sub New()
            MyBase.New(New ImageComboBoxItemCollection)
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Return New ImageComboBoxEdit(Me)
        End Function
        Public Shadows ReadOnly Property Items As ImageComboBoxItemCollection
            Get
                Return MyBase.Items
            End Get
        End Property
        Public Property SmallImages As Object
        Friend Function Find(value As Object) As ImageComboBoxItem
            For Each i As ImageComboBoxItem In Items
                If BaseEdit.Same(i.Value, value) Then Return i
            Next
            Return Nothing
        End Function
        Friend Overrides Function DisplayText(value As Object) As String
            Dim i = Find(value)
            Return If(i Is Nothing, MyBase.DisplayText(value), i.Description)
        End Function
    End Class

    ' Keys and texts of a data source: ValueMember is stored, DisplayMember shown.
    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase
        Private _source As Object, _display As String = "", _value As String = ""
        Public Overrides Function CreateEditor() As BaseEdit
            Return New LookUpEditBase(Me)
        End Function
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value : Notify()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = value : Notify()
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return _value
            End Get
            Set(value As String)
                _value = value : Notify()
            End Set
        End Property
        ' The rows of the source as key/text pairs, in source order.
        Friend Function Rows() As List(Of KeyValuePair(Of Object, String))
            Dim r As New List(Of KeyValuePair(Of Object, String))
            If _source Is Nothing Then Return r
            Dim list = Global.System.Windows.Forms.ListBindingHelper.GetList(_source, "")
            Dim props = Global.System.Windows.Forms.ListBindingHelper.GetListItemProperties(list)
            Dim vp = If(_value = "", Nothing, props.Find(_value, True))
            Dim dp = If(_display = "", vp, props.Find(_display, True))
            Dim e = TryCast(list, IEnumerable)
            If e Is Nothing Then Return r
            For Each row In e
                Dim v = If(vp Is Nothing, row, vp.GetValue(row))
                Dim d = If(dp Is Nothing, row, dp.GetValue(row))
                r.Add(New KeyValuePair(Of Object, String)(v, Convert.ToString(d)))
            Next
            Return r
        End Function
        Friend Overrides Function DisplayText(value As Object) As String
            For Each p In Rows()
                If BaseEdit.Same(p.Key, value) Then Return p.Value
            Next
            Return If(value Is Nothing OrElse IsDBNull(value), NullText, Convert.ToString(value))
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase
        Public Sub New()
            Watch(Columns)
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Return New LookUpEdit(Me)
        End Function
        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
    End Class

    ''' <summary>
    ''' CreateEditor is not overridden, so hosting this item gives the LookUpEditBase of the base
    ''' item rather than a grid lookup editor as in DevExpress.
    ''' </summary>
    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemLookUpEditBase
        Public Property PopupView As Global.DevExpress.XtraGrid.Views.Grid.GridView
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
    End Class

    ' Settings only: QC configures one but hosts it nowhere; CreateEditor gives a single-choice list.
    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemLookUpEditBase
        Public Property AllowMultiSelect As Boolean
        Public Property SelectAllItemVisible As Boolean = True
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As BaseEdit
            Return New DateEdit(Me)
        End Function
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
        Friend Overrides Function DisplayText(value As Object) As String
            If TypeOf value Is Date AndAlso DisplayFormat.FormatString = "" Then Return CDate(value).ToString(DateEdit.Pattern(Me))
            Return MyBase.DisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemDateTimeOffsetEdit
        Inherits RepositoryItemDateEdit
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As BaseEdit
            Return New ColorEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As BaseEdit
            Return New PopupContainerEdit(Me)
        End Function
        Public Property PopupControl As PopupContainerControl
        Public Event QueryResultValue As QueryResultValueEventHandler
        Friend Sub RaiseQueryResultValue(sender As Object, e As QueryResultValueEventArgs)
            RaiseEvent QueryResultValue(sender, e)
        End Sub
    End Class

    Public Class CheckBoxOptions
        Public Property Style As CheckBoxStyle
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = "Check"
        Public Overrides Function CreateEditor() As BaseEdit
            Return New CheckEdit(Me)
        End Function
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Notify()
            End Set
        End Property
        Public Property CheckStyle As CheckStyles
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItemCheckEdit
    End Class

    ' Minimum and Maximum of the bar and track bar items.
    Public Class RepositoryItemRange
        Inherits RepositoryItem
        Private _min As Integer, _max As Integer = 100
        Public Property Minimum As Integer
            Get
                Return _min
            End Get
            Set(value As Integer)
                _min = value : Notify()
            End Set
        End Property
        Public Property Maximum As Integer
            Get
                Return _max
            End Get
            Set(value As Integer)
                _max = value : Notify()
            End Set
        End Property
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItemRange
        Public Overrides Function CreateEditor() As BaseEdit
            Return New ProgressBarControl(Me)
        End Function
        Public Property [Step] As Integer = 10
        Public Property PercentView As Boolean = True
        Public Property ShowTitle As Boolean
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItemRange
        Public Sub New()
            Maximum = 10
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Return New TrackBarControl(Me)
        End Function
        Public Property ShowLabels As Boolean
        Public Property ShowValueToolTip As Boolean
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public Sub New()
            Watch(Items)
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Return New RadioGroup(Me)
        End Function
        Public ReadOnly Property Items As New RadioGroupItemCollection
        Friend Overrides Function DisplayText(value As Object) As String
            For Each i In Items
                If BaseEdit.Same(i.Value, value) Then Return i.Description
            Next
            Return MyBase.DisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemSparklineEdit
        Inherits RepositoryItem
        Public Overrides Function CreateEditor() As BaseEdit
            Return New SparklineEdit(Me)
        End Function
        Public Property View As Global.DevExpress.Sparkline.SparklineViewBase = New Global.DevExpress.Sparkline.LineSparklineView
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Class MaskProperties
        Public Property EditMask As String = ""
    End Class

    ' Mask settings by name, e.g. Set("mask", "G").
    Public Class MaskSettings
        Friend ReadOnly Values As New Dictionary(Of String, Object)
        Public Sub [Set](name As String, value As Object)
            Values(name) = value
        End Sub
    End Class

End Namespace
