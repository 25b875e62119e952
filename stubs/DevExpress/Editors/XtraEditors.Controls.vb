' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors.Controls): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Ellipsis = 0
        Plus = 7
        Delete = 11
        Combo = -10
        Glyph = -60
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum BorderStyles
        NoBorder = 0
        Simple = 1
        [Default] = 7
    End Enum

    Public Enum CheckStyles
        Standard = 0
        Style1 = 1
    End Enum

    Public Enum CheckBoxStyle
        [Default] = 0
        Office2003 = 2
    End Enum

    Public Enum FilterButtonShowMode
        [Default] = 0
        SmartTag = 2
    End Enum

    Public Enum ExceptionMode
        DisplayError = 0
        NoAction = 2
    End Enum

    ' A list that tells its owner (a repository item) when it or one of its entries changes.
    Public Class NotifyList(Of T)
        Inherits Global.System.Collections.ObjectModel.Collection(Of T)
        Implements IOwned
        Friend Property Owner As Action Implements IOwned.Owner
        Friend Sub Notify()
            Owner?.Invoke()
        End Sub
        Public Sub AddRange(range As IEnumerable(Of T))
            For Each x In range
                Items.Add(x)
                Own(x)
            Next
            Notify()
        End Sub
        Protected Overridable Sub Own(x As T)
            Dim o = TryCast(x, IOwned)
            If o IsNot Nothing Then o.Owner = AddressOf Notify
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item) : Own(item) : Notify()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item) : Own(item) : Notify()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Notify()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Notify()
        End Sub
    End Class

    Friend Interface IOwned
        Property Owner As Action
    End Interface

    Public Class EditorButtonImageOptions
        Public Property ImageList As Object
        Public Property ImageIndex As Integer = -1
    End Class

    Public Class EditorButton
        Implements IOwned
        Private _visible As Boolean = True, _enabled As Boolean = True, _caption As String = ""
        Friend Property Owner As Action Implements IOwned.Owner
        Friend Collection As EditorButtonCollection
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
        Public Property ToolTip As String = ""
        Public ReadOnly Property ImageOptions As New EditorButtonImageOptions
        Public ReadOnly Property Index As Integer
            Get
                Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
            End Get
        End Property
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Owner?.Invoke()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Owner?.Invoke()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value : Owner?.Invoke()
            End Set
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits NotifyList(Of EditorButton)
        Protected Overrides Sub Own(x As EditorButton)
            MyBase.Own(x) : x.Collection = Me
        End Sub
    End Class

    Public Class ComboBoxItemCollection
        Inherits NotifyList(Of Object)
    End Class

    Public Class ImageComboBoxItem
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits ComboBoxItemCollection
    End Class

    Public Class RadioGroupItem
        Implements IOwned
        Private _description As String = ""
        Friend Property Owner As Action Implements IOwned.Owner
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value : _description = description
        End Sub
        Public Property Value As Object
        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value : Owner?.Invoke()
            End Set
        End Property
    End Class

    Public Class RadioGroupItemCollection
        Inherits NotifyList(Of RadioGroupItem)
    End Class

    ' sortOrder takes a DevExpress.Data.ColumnSortOrder; allowSort a DefaultBoolean.
    Public Class LookUpColumnInfo
        ''' <summary>
        ''' Only the field name and caption are kept; width, format type and string, visibility,
        ''' alignment, sort order and sort permission are ignored here, whereas in DevExpress the
        ''' column keeps these settings.
        ''' </summary>
        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As Global.DevExpress.Utils.FormatType, formatString As String, visible As Boolean, alignment As Global.DevExpress.Utils.HorzAlignment, sortOrder As Object, allowSort As Global.DevExpress.Utils.DefaultBoolean)
            Me.FieldName = fieldName : Me.Caption = caption
        End Sub
        Public Property FieldName As String
        Public Property Caption As String
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits NotifyList(Of LookUpColumnInfo)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits Global.System.EventArgs
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Class CustomDrawButtonEventArgs
        Inherits Global.System.EventArgs
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Class InvalidValueExceptionEventArgs
        Inherits Global.System.EventArgs
        Public Sub New(errorText As String)
            Me.ErrorText = errorText
        End Sub
        Public Property ErrorText As String
        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
    End Class

    Public Class CustomDisplayTextEventArgs
        Inherits Global.System.EventArgs
        Public Sub New(displayText As String)
            Me.DisplayText = displayText
        End Sub
        Public Property DisplayText As String
    End Class

    Public Class BaseContainerValidateEditorEventArgs
        Inherits Global.System.EventArgs
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
    End Class

    Public Class QueryResultValueEventArgs
        Inherits Global.System.EventArgs
        Public Property Value As Object
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Delegate Sub CustomDrawButtonEventHandler(sender As Object, e As CustomDrawButtonEventArgs)

    Public Delegate Sub InvalidValueExceptionEventHandler(sender As Object, e As InvalidValueExceptionEventArgs)

    Public Delegate Sub CustomDisplayTextEventHandler(sender As Object, e As CustomDisplayTextEventArgs)

    Public Delegate Sub BaseContainerValidateEditorEventHandler(sender As Object, e As BaseContainerValidateEditorEventArgs)

    Public Delegate Sub QueryResultValueEventHandler(sender As Object, e As QueryResultValueEventArgs)

End Namespace
