' Stand-in for the DevExpress WinForms suite (DevExpress.XtraEditors): only what QC's code uses, over WinForms.
' Each editor is a Control that hosts a WinForms control (text box, combo box, date picker, ...),
' keeps the value in EditValue and takes its settings from Properties (a repository item).
Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default] = 0
        MiddleCenter = 4
    End Enum

    Friend Module Common
        Friend ReadOnly Tips As New ToolTip
        Friend ReadOnly Errors As New ErrorProvider With {.BlinkStyle = ErrorBlinkStyle.NeverBlink}
    End Module

    Public Class XtraForm
        Inherits Global.System.Windows.Forms.Form
        Public ReadOnly Property IconOptions As New FormIconOptions(Me)
        ' Mono stacks a control moved in the z-order before its form shows on top of its siblings;
        ' once shown, the controls are stacked again in their z-order.
        Protected Overrides Sub OnShown(e As EventArgs)
            SuspendLayout()
            For Each c In Controls.OfType(Of Control).Reverse().ToList()
                c.BringToFront()
            Next
            ResumeLayout()
            MyBase.OnShown(e)
        End Sub
        ' Mono's undocking puts back a control's bounds but leaves its window where it was docked (and a
        ' Top set to those bounds then does nothing); moved there and back, the window follows them.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            AddHandler e.Control.DockChanged, AddressOf ChildDockChanged
            KeepFonts(e.Control)
        End Sub
        ' The fonts of the form's controls (the designer's, and those the program sets later) are held by
        ' the font keeper, so a replaced one is freed on the UI thread and none is left to the finalizer.
        Private Shared Sub KeepFonts(c As Control)
            AddHandler c.FontChanged, AddressOf ChildFontChanged
            AddHandler c.ControlAdded, Sub(s, e) KeepFonts(e.Control)
            ChildFontChanged(c, EventArgs.Empty)
            For Each child As Control In c.Controls
                KeepFonts(child)
            Next
        End Sub
        ' A control that shows its parent's font holds none of its own.
        Private Shared Sub ChildFontChanged(sender As Object, e As EventArgs)
            Dim c = CType(sender, Control)
            Fonts.Hold(c, If(c.Parent Is Nothing OrElse c.Font IsNot c.Parent.Font, c.Font, Nothing))
        End Sub
        Private Shared Sub ChildDockChanged(sender As Object, e As EventArgs)
            Dim c = CType(sender, Control)
            If c.Dock <> DockStyle.None OrElse Not c.IsHandleCreated Then Return
            c.Top += 1
            c.Top -= 1
        End Sub
        ' ShowDialog disables the other windows while its window is open. Windows gives the focus back
        ' to the window that had it when the modal window closes; Mono, with no window manager, does
        ' not, and a click then makes a control active without focusing it (a button ignores it).
        Private _hadFocus As Boolean
        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            If Not Enabled Then
                _hadFocus = ContainsFocus
            ElseIf _hadFocus Then
                _hadFocus = False
                BeginInvoke(New MethodInvoker(Sub() If Enabled AndAlso Visible AndAlso Not ContainsFocus Then Call If(ActiveControl, Me).Focus()))
            End If
        End Sub
        ' Mono cancels a close when a validation fails; a WinForms dialog closes all the same.
        Protected Overrides Sub OnClosing(e As ComponentModel.CancelEventArgs)
            e.Cancel = False
            MyBase.OnClosing(e)
        End Sub
        ' Mono's close validates every control, in their order, and its Validate does nothing. As in
        ' WinForms, both validate the focused control (the editor that holds it), so its value
        ' reaches its data first.
        Public Overloads Overrides Function ValidateChildren() As Boolean
            Return Validate()
        End Function
        Private _validating As Boolean
        Public Shadows Function Validate() As Boolean
            Dim c = ActiveControl
            Do Until c Is Nothing OrElse TypeOf c Is BaseEdit OrElse TypeOf c.Parent IsNot BaseEdit
                c = c.Parent
            Loop
            If c Is Nothing OrElse _validating Then Return True
            _validating = True
            Try
                Dim e As New ComponentModel.CancelEventArgs
                GetType(Control).GetMethod("FireValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
                If Not e.Cancel Then GetType(Control).GetMethod("FireValidated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, Nothing)
                Return Not e.Cancel
            Finally
                _validating = False
            End Try
        End Function
    End Class

    ' The form's icon; an image is kept as is (it has no place in a WinForms title bar).
    Public Class FormIconOptions
        Private ReadOnly Owner As Global.System.Windows.Forms.Form
        Friend Sub New(owner As Global.System.Windows.Forms.Form)
            Me.Owner = owner
        End Sub
        Public Property Image As Image
        Public Property Icon As Icon
            Get
                Return Owner.Icon
            End Get
            Set(value As Icon)
                If value IsNot Nothing Then Owner.Icon = value
            End Set
        End Property
    End Class

    Public Class LabelControl
        Inherits Global.System.Windows.Forms.Label
        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ToolTip As String
            Get
                Return Tips.GetToolTip(Me)
            End Get
            Set(value As String)
                Tips.SetToolTip(Me, value)
            End Set
        End Property
    End Class

    Public Class BaseEdit
        Inherits Global.System.Windows.Forms.Control
        Protected Friend ReadOnly Props As RepositoryItem
        Protected Friend ReadOnly Inner As Control
        Private _value As Object
        Protected Friend Pushing As Boolean
        ' Set while a bar item shows a value set in code: no in-place editor exists then, so the repository item raises nothing.
        Friend Quiet As Boolean

        Public Sub New()
            Me.New(New RepositoryItem, Nothing)
        End Sub
        Friend Sub New(props As RepositoryItem, inner As Control)
            Me.Props = props
            Me.Inner = inner
            TabStop = False
            If inner IsNot Nothing Then
                inner.Dock = DockStyle.Fill
                Controls.Add(inner)
                AddHandler inner.Click, Sub(s, e) OnClick(e)
                AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
                AddHandler inner.MouseUp, Sub(s, e) OnMouseUp(e)
                AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
                AddHandler inner.TextChanged, Sub(s, e)
                                                  ViewTextChanged()
                                                  OnTextChanged(e)
                                              End Sub
                AddHandler inner.GotFocus, AddressOf InnerGotFocus
                AddHandler inner.Leave, Sub() TakeText()
                AddHandler inner.LostFocus, AddressOf InnerLostFocus
            End If
            AddHandler props.Changed, AddressOf PropsChanged
            AddHandler DataBindings.CollectionChanged, Sub() HookBindings()
        End Sub

        ' WinForms shows a change of the current item in its bound controls. Mono's CurrencyManager
        ' does so only until its Position is first set, so the controls bound to it read their
        ' values again then.
        Private Shared ReadOnly Managers As New List(Of CurrencyManager)
        Private Sub HookBindings()
            For Each b As Binding In DataBindings
                Dim cm = TryCast(b.BindingManagerBase, CurrencyManager)
                If cm Is Nothing OrElse Managers.Contains(cm) Then Continue For
                Managers.Add(cm)
                AddHandler cm.ListChanged, Sub(s, e)
                                               If e.ListChangedType <> ListChangedType.ItemChanged OrElse e.NewIndex <> cm.Position Then Return
                                               For Each x In cm.Bindings.Cast(Of Binding).Where(Function(y) y.IsBinding AndAlso Not y.Control.IsDisposed).ToList()
                                                   x.ReadValue()
                                               Next
                                           End Sub
            Next
        End Sub
        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            HookBindings()
        End Sub

        ' Loose equality for keys: 5 (Integer) matches 5 (Short or Decimal).
        Friend Shared Function Same(a As Object, b As Object) As Boolean
            If Object.Equals(a, b) Then Return True
            If a Is Nothing OrElse b Is Nothing OrElse IsDBNull(a) OrElse IsDBNull(b) Then Return False
            If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is String AndAlso Not TypeOf b Is String Then Return CDec(a) = CDec(b)
            Return False
        End Function
        Friend Shared Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v)
        End Function

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return Props
            End Get
        End Property

        ' Contract used by grid cells and bar items: the value the editor shows and edits.
        Public Overridable Property EditValue As Object
            Get
                If Not Pushing Then TakeText()
                Return _value
            End Get
            Set(value As Object)
                If Object.Equals(_value, value) Then Return
                _value = value
                ShowValue()
                OnEditValueChanged()
            End Set
        End Property

        ' The user changed the value in the hosted control.
        Friend Sub ViewEdited(v As Object)
            If Pushing OrElse Object.Equals(_value, v) Then Return
            _value = v
            OnEditValueChanged()
        End Sub
        Friend Sub ShowValue()
            Pushing = True
            Try
                PushValue()
            Finally
                Pushing = False
            End Try
        End Sub
        ' The hosted control's text changed; EditValue follows before TextChanged handlers run.
        Protected Friend Overridable Sub ViewTextChanged()
        End Sub
        ' Takes a value typed but not yet taken (a number, a date): when the editor is left or its value read.
        Protected Friend Overridable Sub TakeText()
        End Sub
        ' Shows EditValue in the hosted control.
        Protected Friend Overridable Sub PushValue()
        End Sub
        ' Applies the settings of Properties to the hosted control.
        Protected Friend Overridable Sub Sync()
            ShowValue()
        End Sub
        Private Sub PropsChanged(sender As Object, e As EventArgs)
            If Not IsDisposed Then Sync()
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Sync()
        End Sub
        ' Mono's docking leaves a multi-line text box one line high; give it the full height.
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Inner IsNot Nothing AndAlso Inner.Dock = DockStyle.Fill Then Inner.Height = ClientSize.Height
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            RemoveHandler Props.Changed, AddressOf PropsChanged
            MyBase.Dispose(disposing)
        End Sub

        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            If Not Quiet Then Props.RaiseEditValueChanged(Me)
        End Sub

        ' The text shown for the value; while editing, the EditFormat text.
        Friend Function ShownText(editing As Boolean) As String
            If Not editing Then Return Props.DisplayText(_value)
            If Props.EditFormat.FormatType <> FormatType.None Then Return Props.EditFormat.Format(_value)
            Return If(IsNull(_value), "", Convert.ToString(_value))
        End Function

        Public Overrides Property Text As String
            Get
                Return If(Inner Is Nothing, MyBase.Text, Inner.Text)
            End Get
            Set(value As String)
                If Inner Is Nothing Then MyBase.Text = value Else Inner.Text = value
            End Set
        End Property
        ' Colours set on the editor go to the hosted control; Transparent gives back the default.
        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                If value = Color.Transparent Then value = Color.Empty
                MyBase.BackColor = value
                If Inner IsNot Nothing Then Inner.BackColor = value
            End Set
        End Property
        Public Overrides Property ForeColor As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(value As Color)
                MyBase.ForeColor = value
                If Inner IsNot Nothing Then Inner.ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            If Inner IsNot Nothing AndAlso Inner.CanFocus Then Inner.Focus() Else MyBase.OnGotFocus(e)
        End Sub
        Protected Overrides Sub OnLostFocus(e As EventArgs)
            If Inner Is Nothing Then MyBase.OnLostFocus(e)
        End Sub
        Private Sub InnerGotFocus(sender As Object, e As EventArgs)
            MyBase.OnGotFocus(e)
        End Sub
        Private Sub InnerLostFocus(sender As Object, e As EventArgs)
            MyBase.OnLostFocus(e)
        End Sub

        ' A cancelled validation raises InvalidValue, which decides what the user sees.
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            Props.RaiseValidating(Me, e)
            If Not e.Cancel Then
                Errors.SetError(Me, "")
                Return
            End If
            Dim a As New InvalidValueExceptionEventArgs("Invalid Value")
            RaiseEvent InvalidValue(Me, a)
            If a.ExceptionMode = ExceptionMode.DisplayError Then Errors.SetError(Me, a.ErrorText)
        End Sub

        Public Event EditValueChanged As EventHandler
        Public Event InvalidValue As InvalidValueExceptionEventHandler
        Public Event CustomDisplayText As CustomDisplayTextEventHandler
        Friend Function RaiseCustomDisplayText(text As String) As String
            Dim a As New CustomDisplayTextEventArgs(text)
            RaiseEvent CustomDisplayText(Me, a)
            Return a.DisplayText
        End Function
    End Class

    Public Class TextEdit
        Inherits BaseEdit
        Friend ReadOnly Box As TextBox
        Public Sub New()
            Me.New(New RepositoryItemTextEdit)
        End Sub
        Friend Sub New(p As RepositoryItemTextEdit)
            Me.New(p, New TextBox)
        End Sub
        Friend Sub New(p As RepositoryItem, inner As Control)
            MyBase.New(p, inner)
            Size = New Size(100, 20)
            Box = TryCast(inner, TextBox)
            If Box Is Nothing Then Return
            AddHandler Box.Enter, Sub() Editing(True)
            AddHandler Box.Leave, Sub() Editing(False)
        End Sub
        ' Focused, the text box shows the EditFormat text; otherwise the DisplayFormat text.
        Private InEdit As Boolean
        Private Sub Editing(focused As Boolean)
            InEdit = focused
            ShowValue()
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return DirectCast(Props, RepositoryItemTextEdit)
            End Get
        End Property
        Public ReadOnly Property SelectionStart As Integer
            Get
                Return If(Box Is Nothing, 0, Box.SelectionStart)
            End Get
        End Property
        Protected Friend Overrides Sub ViewTextChanged()
            If Box IsNot Nothing Then ViewEdited(Box.Text)
        End Sub
        Protected Friend Overrides Sub PushValue()
            If Box IsNot Nothing Then Box.Text = ShownText(InEdit)
        End Sub
        Protected Friend Overrides Sub Sync()
            If Box IsNot Nothing Then
                Dim b = TryCast(Props, RepositoryItemButtonEdit)
                Box.ReadOnly = Props.ReadOnly OrElse b IsNot Nothing AndAlso b.TextEditStyle <> TextEditStyles.Standard
                Box.HideSelection = Properties.HideSelection
                Dim h = Props.Appearance.TextOptions.HAlignment
                Box.TextAlign = If(h = HorzAlignment.Far, HorizontalAlignment.Right, If(h = HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
                Props.Appearance.ApplyTo(Box)
            End If
            MyBase.Sync()
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Me.New(New RepositoryItemMemoEdit)
        End Sub
        Friend Sub New(p As RepositoryItemMemoEdit)
            MyBase.New(p, New TextBox With {.Multiline = True, .AutoSize = False, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True})
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return DirectCast(Props, RepositoryItemMemoEdit)
            End Get
        End Property
        Protected Friend Overrides Sub Sync()
            Box.AcceptsTab = Properties.AcceptsTab
            MyBase.Sync()
        End Sub
    End Class

    ' A text box with the buttons of Properties.Buttons on its right.
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly Shown As New List(Of Control)
        Private Building As Boolean
        Public Sub New()
            Me.New(New RepositoryItemButtonEdit)
        End Sub
        Friend Sub New(p As RepositoryItemButtonEdit)
            Me.New(p, New TextBox)
        End Sub
        Friend Sub New(p As RepositoryItem, inner As Control)
            MyBase.New(p, inner)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(Props, RepositoryItemButtonEdit)
            End Get
        End Property
        Public Event ButtonClick As ButtonPressedEventHandler
        Protected Friend Overridable Sub OnButtonClick(b As EditorButton)
            Dim a As New ButtonPressedEventArgs(b)
            RaiseEvent ButtonClick(Me, a)
            Properties.RaiseButtonClick(Me, a)
        End Sub
        Private Shared Function Glyph(b As EditorButton) As String
            If b.Caption <> "" Then Return b.Caption
            Select Case b.Kind
                Case ButtonPredefines.Combo : Return "▼"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Delete : Return "×"
                Case ButtonPredefines.Glyph : Return ""
                Case Else : Return "..."
            End Select
        End Function
        ' Editors hosting a combo box or picker show their own drop-down arrow; the others get buttons.
        ' A button's control stays while the button is listed, so a click queued for it is not lost.
        Protected Friend Overrides Sub Sync()
            MyBase.Sync()
            If Box Is Nothing OrElse Building Then Return
            Building = True
            Try
                Dim hide = Properties.TextEditStyle = TextEditStyles.HideTextEditor
                Box.Visible = Not hide
                Dim bs = Properties.Buttons.Cast(Of EditorButton).ToList()
                If Not Shown.Select(Function(c) c.Tag).SequenceEqual(bs) Then
                    For Each c In Shown
                        Controls.Remove(c) : c.Dispose()
                    Next
                    Shown.Clear()
                    For Each b In bs
                        Dim eb = b
                        Dim c As New Button With {.Width = 20, .TabStop = False, .Tag = b}
                        AddHandler c.Paint, Sub(s, e) TextRenderer.DrawText(e.Graphics, If(c.Image Is Nothing, Glyph(eb), eb.Caption), c.Font, c.ClientRectangle, If(c.Enabled, c.ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                        AddHandler c.Click, Sub() OnButtonClick(eb)
                        Controls.Add(c)
                        Shown.Add(c)
                    Next
                End If
                Dim first = True
                For Each c As Button In Shown
                    Dim b = CType(c.Tag, EditorButton)
                    c.Visible = b.Visible
                    If Not b.Visible Then Continue For
                    Properties.RaiseCustomDrawButton(Me, New CustomDrawButtonEventArgs(b))
                    c.Enabled = b.Enabled
                    c.Dock = If(hide AndAlso first, DockStyle.Fill, DockStyle.Right)
                    c.Image = ImageCollection.ImageOf(b.ImageOptions.ImageList, b.ImageOptions.ImageIndex)
                    Tips.SetToolTip(c, If(b.ToolTip <> "", b.ToolTip, Nothing))
                    c.Invalidate()
                    first = False
                Next
            Finally
                Building = False
            End Try
        End Sub
    End Class

    ' A button edit with a drop-down window; the Combo button opens it.
    Public Class PopupBaseEdit
        Inherits ButtonEdit
        Private Pop As Form
        Public Sub New()
            Me.New(New RepositoryItemPopupBase, New TextBox)
        End Sub
        Friend Sub New(p As RepositoryItem, inner As Control)
            MyBase.New(p, inner)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return DirectCast(Props, RepositoryItemPopupBase)
            End Get
        End Property
        Protected Friend Overrides Sub OnButtonClick(b As EditorButton)
            If b.Kind = ButtonPredefines.Combo Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
            Else
                MyBase.OnButtonClick(b)
            End If
        End Sub
        ' The control shown in the drop-down window, and the value it gives back when it closes.
        Protected Friend Overridable Function PopupContent() As Control
            Return Nothing
        End Function
        Protected Friend Overridable Function PopupResult() As Object
            Return EditValue
        End Function
        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return Pop IsNot Nothing
            End Get
        End Property
        Public Overridable Sub ShowPopup()
            If Pop IsNot Nothing Then Return
            Dim c = PopupContent()
            If c Is Nothing Then Return
            Pop = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
                .ClientSize = New Size(Math.Max(c.Width, Width), c.Height), .Location = PointToScreen(New Point(0, Height))}
            c.Dock = DockStyle.Fill
            c.Visible = True
            Pop.Controls.Add(c)
            Dim p = Pop, owner = FindForm()
            Dim lost As EventHandler = Sub() If Properties.CloseOnLostFocus AndAlso Pop Is p Then BeginInvoke(New MethodInvoker(AddressOf ClosePopup))
            AddHandler p.Deactivate, lost
            If owner IsNot Nothing Then AddHandler owner.Activated, lost : AddHandler p.Disposed, Sub() RemoveHandler owner.Activated, lost
            AddHandler p.VisibleChanged, Sub() If Not p.Visible AndAlso Pop Is p Then ClosePopup()
            p.KeyPreview = True
            AddHandler p.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then ClosePopup()
            Pop.Show(owner)
            Properties.RaisePopup(Me)
        End Sub
        Public Sub ClosePopup()
            If Pop Is Nothing Then Return
            Dim p = Pop
            Pop = Nothing
            Dim v = PopupResult()
            p.Controls.Clear()
            p.Dispose()
            If FindForm() IsNot Nothing AndAlso Not FindForm().ContainsFocus Then Focus()
            EditValue = v
            Properties.RaiseClosed(Me)
        End Sub
    End Class

    Public Class PopupContainerEdit
        Inherits PopupBaseEdit
        Public Sub New()
            Me.New(New RepositoryItemPopupContainerEdit)
        End Sub
        Friend Sub New(p As RepositoryItemPopupContainerEdit)
            MyBase.New(p, New TextBox)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return DirectCast(Props, RepositoryItemPopupContainerEdit)
            End Get
        End Property
        Protected Friend Overrides Function PopupContent() As Control
            Return Properties.PopupControl
        End Function
        Protected Friend Overrides Function PopupResult() As Object
            Dim e As New QueryResultValueEventArgs With {.Value = EditValue}
            Properties.RaiseQueryResultValue(Me, e)
            Return e.Value
        End Function
    End Class

    ' A one-line text whose drop-down is a multi-line text box.
    Public Class MemoExEdit
        Inherits PopupBaseEdit
        Private Memo As TextBox
        Public Sub New()
            Me.New(New RepositoryItemMemoExEdit)
        End Sub
        Friend Sub New(p As RepositoryItemMemoExEdit)
            MyBase.New(p, New TextBox)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoExEdit
            Get
                Return DirectCast(Props, RepositoryItemMemoExEdit)
            End Get
        End Property
        Protected Friend Overrides Function PopupContent() As Control
            Memo = New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True, .Size = New Size(Width, 150), .Text = ShownText(True), .ReadOnly = Props.ReadOnly}
            Return Memo
        End Function
        Protected Friend Overrides Function PopupResult() As Object
            Return If(Memo.Text = ShownText(True), EditValue, Memo.Text)
        End Function
    End Class

    ' A colour box; the drop-down button opens the colour dialog.
    Public Class ColorEdit
        Inherits PopupBaseEdit
        Public Sub New()
            Me.New(New RepositoryItemColorEdit)
        End Sub
        Friend Sub New(p As RepositoryItemColorEdit)
            MyBase.New(p, New TextBox With {.ReadOnly = True})
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemColorEdit
            Get
                Return DirectCast(Props, RepositoryItemColorEdit)
            End Get
        End Property
        Private ReadOnly Property Shade As Color
            Get
                If TypeOf EditValue Is Color Then Return CType(EditValue, Color)
                If IsNumeric(EditValue) Then Return Color.FromArgb(CInt(EditValue))
                Return Color.Empty
            End Get
        End Property
        Protected Friend Overrides Sub PushValue()
            Dim c = Shade
            Box.BackColor = If(c.IsEmpty OrElse c.A = 0, SystemColors.Window, Color.FromArgb(255, c))
            Box.ForeColor = If(c.GetBrightness < 0.5 AndAlso c.A > 0, Color.White, Color.Black)
            Box.Text = If(c.IsEmpty, "", If(c.IsNamedColor, c.Name, $"{c.R}, {c.G}, {c.B}"))
        End Sub
        Public Overrides Sub ShowPopup()
            If Props.ReadOnly Then Return
            Using d As New ColorDialog With {.Color = Shade, .FullOpen = True}
                If d.ShowDialog(FindForm()) = DialogResult.OK Then EditValue = d.Color
            End Using
        End Sub
    End Class

    ' A combo box over Properties.Items; EditValue is the chosen item or the typed text.
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Friend ReadOnly Combo As ComboBox
        Private Index As Integer = -1, LastSelected As String = ""
        Public Sub New()
            Me.New(New RepositoryItemComboBox)
        End Sub
        Friend Sub New(p As RepositoryItemComboBox)
            Me.New(p, New ComboBox)
        End Sub
        Friend Sub New(p As RepositoryItem, inner As ComboBox)
            MyBase.New(p, inner)
            Combo = inner
            AddHandler Combo.SelectedIndexChanged, Sub() If Not Pushing AndAlso Combo.SelectedIndex >= 0 Then ViewEdited(ValueOf(Items(Combo.SelectedIndex)))
            AddHandler Combo.Leave, Sub() LastSelected = Combo.SelectedText
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(Props, RepositoryItemComboBox)
            End Get
        End Property
        Private ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return Properties.Items
            End Get
        End Property
        Protected Friend Overrides Sub ViewTextChanged()
            If Combo.DropDownStyle = ComboBoxStyle.DropDown AndAlso Combo.SelectedIndex < 0 Then ViewEdited(Combo.Text)
        End Sub
        Friend Overridable Function ValueOf(item As Object) As Object
            Return item
        End Function
        Public Event SelectedIndexChanged As EventHandler
        Public Property SelectedIndex As Integer
            Get
                For i = 0 To Items.Count - 1
                    If Same(ValueOf(Items(i)), EditValue) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < Items.Count, ValueOf(Items(value)), Nothing)
            End Set
        End Property
        Public ReadOnly Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i < 0, Nothing, Items(i))
            End Get
        End Property
        ' The selected part of the text; an item picked from the list is selected whole.
        Public ReadOnly Property SelectedText As String
            Get
                Return If(Combo.Focused, Combo.SelectedText, LastSelected)
            End Get
        End Property
        Protected Overrides Sub OnEditValueChanged()
            Dim i = SelectedIndex
            If i <> Index Then
                Index = i
                If Not Combo.Focused Then LastSelected = If(i < 0, "", Combo.Text)
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
            MyBase.OnEditValueChanged()
        End Sub
        Protected Friend Overrides Sub PushValue()
            Dim i = SelectedIndex
            If i < Combo.Items.Count Then Combo.SelectedIndex = i
            If i < 0 AndAlso Combo.DropDownStyle = ComboBoxStyle.DropDown Then Combo.Text = ShownText(False)
        End Sub
        Protected Friend Overrides Sub Sync()
            Pushing = True
            Try
                Combo.DropDownStyle = If(Properties.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                Combo.MaxDropDownItems = Math.Max(1, Properties.DropDownRows)
                Combo.Enabled = Not Props.ReadOnly
                Combo.Items.Clear()
                For Each i In Items
                    Combo.Items.Add(If(i, ""))
                Next
            Finally
                Pushing = False
            End Try
            MyBase.Sync()
        End Sub
    End Class

    ' Items with an image and a description; EditValue is the chosen item's Value.
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit
        Public Sub New()
            Me.New(New RepositoryItemImageComboBox)
        End Sub
        Friend Sub New(p As RepositoryItemImageComboBox)
            MyBase.New(p, New ComboBox With {.DrawMode = DrawMode.OwnerDrawFixed})
            AddHandler Combo.DrawItem, AddressOf DrawItem
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return DirectCast(Props, RepositoryItemImageComboBox)
            End Get
        End Property
        Friend Overrides Function ValueOf(item As Object) As Object
            Dim i = TryCast(item, ImageComboBoxItem)
            Return If(i Is Nothing, item, i.Value)
        End Function
        Private Sub DrawItem(sender As Object, e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 OrElse e.Index >= Combo.Items.Count Then Return
            Dim i = TryCast(Combo.Items(e.Index), ImageComboBoxItem)
            If i Is Nothing Then Return
            Dim img = ImageCollection.ImageOf(Properties.SmallImages, i.ImageIndex)
            Dim x = e.Bounds.X + 2
            If img IsNot Nothing Then e.Graphics.DrawImage(img, x, e.Bounds.Y + (e.Bounds.Height - img.Height) \ 2) : x += img.Width + 3
            TextRenderer.DrawText(e.Graphics, i.Description, e.Font, New Point(x, e.Bounds.Y + 1), e.ForeColor)
        End Sub
    End Class

    ' Lists the rows of Properties.DataSource by DisplayMember; EditValue is the ValueMember key.
    Public Class LookUpEditBase
        Inherits PopupBaseEdit
        Friend ReadOnly Combo As ComboBox
        Private Rows As New List(Of KeyValuePair(Of Object, String))
        Friend Sub New(p As RepositoryItemLookUpEditBase)
            MyBase.New(p, New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
            Combo = DirectCast(Inner, ComboBox)
            AddHandler Combo.SelectedIndexChanged, Sub() If Not Pushing AndAlso Combo.SelectedIndex >= 0 AndAlso Combo.SelectedIndex < Rows.Count Then ViewEdited(Rows(Combo.SelectedIndex).Key)
            AddHandler Combo.DropDown, Sub() Sync()
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEditBase
            Get
                Return DirectCast(Props, RepositoryItemLookUpEditBase)
            End Get
        End Property
        ' The rows are read again when the value is not among them (the source may have been filled since).
        Protected Friend Overrides Sub PushValue()
            Dim v = EditValue
            Dim i = Rows.FindIndex(Function(r) Same(r.Key, v))
            If i < 0 AndAlso Not IsNull(v) Then LoadRows() : i = Rows.FindIndex(Function(r) Same(r.Key, v))
            Combo.SelectedIndex = i
        End Sub
        Private Sub LoadRows()
            Rows = Properties.Rows()
            Combo.Items.Clear()
            For Each r In Rows
                Combo.Items.Add(r.Value)
            Next
        End Sub
        Protected Friend Overrides Sub Sync()
            Pushing = True
            Try
                Combo.Enabled = Not Props.ReadOnly
                LoadRows()
            Finally
                Pushing = False
            End Try
            MyBase.Sync()
        End Sub
    End Class

    Public Class LookUpEdit
        Inherits LookUpEditBase
        Public Sub New()
            Me.New(New RepositoryItemLookUpEdit)
        End Sub
        Friend Sub New(p As RepositoryItemLookUpEdit)
            MyBase.New(p)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(Props, RepositoryItemLookUpEdit)
            End Get
        End Property
    End Class

    ' A date box; EditValue is a Date, or Nothing/DBNull shown empty. A typed date is taken on Enter,
    ' when the editor is left or its value read; the Combo button opens a calendar, where a click on
    ' a day sets the date once the mouse button is released.
    Public Class DateEdit
        Inherits PopupBaseEdit
        Private Typed As Boolean, Picked As Date?, Calendar As DayPicker
        Public Sub New()
            Me.New(New RepositoryItemDateEdit)
        End Sub
        Friend Sub New(p As RepositoryItemDateEdit)
            MyBase.New(p, New TextBox)
            AddHandler Box.KeyDown, Sub(s, e)
                                        If e.KeyCode <> Keys.Enter Then Return
                                        TakeText()
                                        ShowValue()
                                    End Sub
        End Sub
        Protected Friend Overrides Sub ViewTextChanged()
            Typed = Not Pushing
        End Sub
        Protected Friend Overrides Sub TakeText()
            If Not Typed Then Return
            Typed = False
            Dim d As Date, t = Box.Text.Trim
            If t = "" Then
                ViewEdited(Nothing)
            ElseIf Date.TryParseExact(t, Pattern(Properties), Nothing, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(t, d) Then
                ViewEdited(d)
            End If
        End Sub
        Protected Friend Overrides Function PopupContent() As Control
            If Props.ReadOnly Then Return Nothing
            Calendar = New DayPicker(EditValue)
            AddHandler Calendar.Picked, Sub(d)
                                            Picked = d
                                            BeginInvoke(New MethodInvoker(AddressOf ClosePopup))
                                        End Sub
            Return Calendar
        End Function
        Protected Friend Overrides Function PopupResult() As Object
            Dim v = EditValue
            If Picked.HasValue Then v = Picked.Value.Add(If(TypeOf v Is Date, CDate(v).TimeOfDay, TimeSpan.Zero))
            Picked = Nothing
            Calendar.Dispose()
            Return v
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(Props, RepositoryItemDateEdit)
            End Get
        End Property
        Public Property DateTime As Date
            Get
                Return If(TypeOf EditValue Is Date, CDate(EditValue), Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property
        ' The date pattern of the mask ("G": date and time) or display format; the short date by default.
        Friend Shared Function Pattern(p As RepositoryItemDateEdit) As String
            Dim f = Global.System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Dim m = p.Mask.EditMask
            If m = "" AndAlso p.MaskSettings.Values.ContainsKey("mask") Then m = CStr(p.MaskSettings.Values("mask"))
            If m = "" Then m = p.DisplayFormat.FormatString
            Select Case m
                Case "", "d" : Return f.ShortDatePattern
                Case "G" : Return f.ShortDatePattern & " " & f.LongTimePattern
                Case "g" : Return f.ShortDatePattern & " " & f.ShortTimePattern
                Case "D" : Return f.LongDatePattern
                Case Else : Return m
            End Select
        End Function
        Protected Friend Overrides Sub PushValue()
            Box.Text = If(TypeOf EditValue Is Date, CDate(EditValue).ToString(Pattern(Properties)), "")
        End Sub
    End Class

    ' The drop-down calendar of a DateEdit (Mono's MonthCalendar draws no day numbers): a month of
    ' days, with arrows to the month before and after. A day is picked when the button is released.
    Friend Class DayPicker
        Inherits Control
        Private Month As Date
        Private ReadOnly Selected As Date?
        Friend Event Picked(d As Date)
        Friend Sub New(value As Object)
            If TypeOf value Is Date Then Selected = CDate(value).Date
            Month = If(Selected, Date.Today)
            Month = New Date(Month.Year, Month.Month, 1)
            Size = New Size(7 * 28, 8 * 20)
            BackColor = SystemColors.Window
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub
        Private ReadOnly Property W As Integer
            Get
                Return Width \ 7
            End Get
        End Property
        Private ReadOnly Property H As Integer
            Get
                Return Height \ 8
            End Get
        End Property
        ' The day in row r (0-5) and column c of the month shown.
        Private Function DayAt(r As Integer, c As Integer) As Date
            Dim first = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
            Return Month.AddDays(r * 7 + c - (7 + Month.DayOfWeek - first) Mod 7)
        End Function
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, f = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Dim mid = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, Width, H)
            TextRenderer.DrawText(g, "◀", Font, New Rectangle(0, 0, W, H), SystemColors.ActiveCaptionText, mid)
            TextRenderer.DrawText(g, Month.ToString("MMMM yyyy"), Font, New Rectangle(W, 0, 5 * W, H), SystemColors.ActiveCaptionText, mid)
            TextRenderer.DrawText(g, "▶", Font, New Rectangle(6 * W, 0, W, H), SystemColors.ActiveCaptionText, mid)
            For c = 0 To 6
                TextRenderer.DrawText(g, f.ShortestDayNames((c + f.FirstDayOfWeek) Mod 7), Font, New Rectangle(c * W, H, W, H), SystemColors.GrayText, mid)
                For r = 0 To 5
                    Dim d = DayAt(r, c), box As New Rectangle(c * W, (r + 2) * H, W, H)
                    If d = Selected Then g.FillRectangle(SystemBrushes.Highlight, box)
                    If d = Date.Today Then g.DrawRectangle(Pens.Red, box.X, box.Y, W - 1, H - 1)
                    TextRenderer.DrawText(g, CStr(d.Day), Font, box, If(d = Selected, SystemColors.HighlightText, If(d.Month = Month.Month, ForeColor, SystemColors.GrayText)), mid)
                Next
            Next
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim c = Math.Min(6, e.X \ W), r = e.Y \ H
            If r = 0 AndAlso (c = 0 OrElse c = 6) Then
                Month = Month.AddMonths(If(c = 0, -1, 1))
                Invalidate()
            ElseIf r >= 2 AndAlso r < 8 Then
                RaiseEvent Picked(DayAt(r - 2, c))
            End If
        End Sub
    End Class

    ' A time picker; EditValue is a Date whose time part counts.
    Public Class TimeEdit
        Inherits ButtonEdit
        Private ReadOnly Picker As DateTimePicker
        Public Sub New()
            Me.New(New RepositoryItemTimeEdit)
        End Sub
        Friend Sub New(p As RepositoryItemTimeEdit)
            MyBase.New(p, New DateTimePicker With {.Format = DateTimePickerFormat.Time, .ShowUpDown = True})
            Picker = DirectCast(Inner, DateTimePicker)
            AddHandler Picker.ValueChanged, Sub() ViewEdited(Picker.Value)
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return DirectCast(Props, RepositoryItemTimeEdit)
            End Get
        End Property
        Protected Friend Overrides Sub PushValue()
            ' A null or DBNull EditValue changes nothing here, so the picker keeps showing its
            ' last time. DevExpress's TimeEdit shows an empty box for a null value.
            If TypeOf EditValue Is Date Then Picker.Value = Date.Today.Add(CDate(EditValue).TimeOfDay)
            If TypeOf EditValue Is TimeSpan Then Picker.Value = Date.Today.Add(CType(EditValue, TimeSpan))
        End Sub
    End Class

    ' A number with up/down arrows; EditValue is a Decimal.
    Public Class SpinEdit
        Inherits ButtonEdit
        Private ReadOnly Spin As NumericUpDown
        Public Sub New()
            Me.New(New RepositoryItemSpinEdit)
        End Sub
        Friend Sub New(p As RepositoryItemSpinEdit)
            ' The range is fixed here to that of Integer, and no decimal places are shown (the
            ' NumericUpDown default), whatever Properties holds. A DevExpress SpinEdit takes its
            ' range and number format from its repository item.
            MyBase.New(p, New NumericUpDown With {.Minimum = Integer.MinValue, .Maximum = Integer.MaxValue})
            Spin = DirectCast(Inner, NumericUpDown)
            AddHandler Spin.ValueChanged, Sub() ViewEdited(Spin.Value)
            EditValue = 0D
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(Props, RepositoryItemSpinEdit)
            End Get
        End Property
        Public Property Value As Decimal
            Get
                Return If(IsNumeric(EditValue), CDec(EditValue), 0D)
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property
        Protected Friend Overrides Sub PushValue()
            Spin.Value = Math.Min(Math.Max(Value, Spin.Minimum), Spin.Maximum)
        End Sub
        ' Mono's NumericUpDown takes typed digits only on Enter.
        Protected Friend Overrides Sub TakeText()
            Dim d As Decimal
            If Decimal.TryParse(Spin.Text, d) AndAlso d <> Spin.Value Then Spin.Value = Math.Min(Math.Max(d, Spin.Minimum), Spin.Maximum)
        End Sub
        Protected Friend Overrides Sub Sync()
            Spin.ReadOnly = Props.ReadOnly
            MyBase.Sync()
        End Sub
    End Class

    ' A check box; EditValue is a Boolean (Nothing/DBNull: unchecked).
    Public Class CheckEdit
        Inherits BaseEdit
        Private ReadOnly Box As CheckBox
        Private Was As Boolean
        Public Sub New()
            Me.New(New RepositoryItemCheckEdit)
        End Sub
        Friend Sub New(p As RepositoryItemCheckEdit)
            MyBase.New(p, New CheckBox)
            Size = New Size(75, 19)
            Box = DirectCast(Inner, CheckBox)
            AddHandler Box.CheckedChanged, Sub() ViewEdited(Box.Checked)
            EditValue = False
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return DirectCast(Props, RepositoryItemCheckEdit)
            End Get
        End Property
        Public Property Checked As Boolean
            Get
                Dim v = EditValue
                If IsNull(v) Then Return False
                Dim b As Boolean
                Return If(TypeOf v Is Boolean, CBool(v), Boolean.TryParse(v.ToString, b) AndAlso b OrElse IsNumeric(v) AndAlso CDec(v) <> 0)
            End Get
            Set(value As Boolean)
                EditValue = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property
        Public Property ToolTip As String
            Get
                Return Tips.GetToolTip(Box)
            End Get
            Set(value As String)
                Tips.SetToolTip(Box, value)
            End Set
        End Property
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler
        Protected Overrides Sub OnEditValueChanged()
            If Checked <> Was Then
                Was = Checked
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
                RaiseEvent CheckStateChanged(Me, EventArgs.Empty)
            End If
            MyBase.OnEditValueChanged()
        End Sub
        Protected Friend Overrides Sub PushValue()
            Box.Checked = Checked
        End Sub
        Protected Friend Overrides Sub Sync()
            Box.Text = Properties.Caption
            Box.AutoCheck = Not Props.ReadOnly
            MyBase.Sync()
        End Sub
    End Class

    ' Radio buttons for Properties.Items; EditValue is the Value of the chosen item.
    Public Class RadioGroup
        Inherits BaseEdit
        Private ReadOnly Pane As Panel
        Private Index As Integer = -1
        Public Sub New()
            Me.New(New RepositoryItemRadioGroup)
        End Sub
        Friend Sub New(p As RepositoryItemRadioGroup)
            MyBase.New(p, New Panel)
            Pane = DirectCast(Inner, Panel)
            AddHandler Pane.Resize, Sub() Arrange()
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return DirectCast(Props, RepositoryItemRadioGroup)
            End Get
        End Property
        Public Event SelectedIndexChanged As EventHandler
        Public Property SelectedIndex As Integer
            Get
                Return Index
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then value = -1
                Dim changed = value <> Index
                Index = value
                EditValue = If(value < 0, Nothing, Properties.Items(value).Value)
                If changed Then ShowValue() : RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Protected Overrides Sub OnEditValueChanged()
            Dim items = Properties.Items
            If Index < 0 OrElse Index >= items.Count OrElse Not Same(items(Index).Value, EditValue) Then
                Dim i = items.ToList.FindIndex(Function(x) Same(x.Value, EditValue))
                If i <> Index Then Index = i : RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
            MyBase.OnEditValueChanged()
        End Sub
        Protected Friend Overrides Sub PushValue()
            Dim items = Properties.Items
            Dim i = Index
            If i < 0 OrElse i >= items.Count OrElse Not Same(items(i).Value, EditValue) Then i = items.ToList.FindIndex(Function(x) Same(x.Value, EditValue))
            For k = 0 To Pane.Controls.Count - 1
                DirectCast(Pane.Controls(k), RadioButton).Checked = k = i
            Next
        End Sub
        Protected Friend Overrides Sub Sync()
            Pane.Controls.Clear()
            For k = 0 To Properties.Items.Count - 1
                Dim i = k
                Dim b As New RadioButton With {.Text = Properties.Items(k).Description, .AutoCheck = Not Props.ReadOnly}
                AddHandler b.CheckedChanged, Sub() If b.Checked AndAlso Not Pushing Then SelectedIndex = i
                AddHandler b.Click, Sub(s, e) OnClick(e)
                Pane.Controls.Add(b)
            Next
            Arrange()
            MyBase.Sync()
        End Sub
        ' One column when the height holds all items, otherwise one row.
        Private Sub Arrange()
            Dim n = Pane.Controls.Count
            If n = 0 Then Return
            Dim vertical = Pane.Height >= n * 20
            For k = 0 To n - 1
                Dim b = Pane.Controls(k)
                If vertical Then
                    b.SetBounds(4, k * Pane.Height \ n, Pane.Width - 8, Pane.Height \ n)
                Else
                    b.SetBounds(4 + k * (Pane.Width - 8) \ n, 0, (Pane.Width - 8) \ n, Pane.Height)
                End If
            Next
        End Sub
    End Class

    ' A drawn progress bar; EditValue is the position.
    Public Class ProgressBarControl
        Inherits BaseEdit
        Private Title As String = ""
        Public Sub New()
            Me.New(New RepositoryItemProgressBar)
        End Sub
        Friend Sub New(p As RepositoryItemProgressBar)
            MyBase.New(p, Nothing)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Size = New Size(150, 18)
            EditValue = 0
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return DirectCast(Props, RepositoryItemProgressBar)
            End Get
        End Property
        Private ReadOnly Property Position As Integer
            Get
                Return If(IsNumeric(EditValue), CInt(EditValue), 0)
            End Get
        End Property
        Public Sub PerformStep()
            EditValue = Math.Min(Position + Properties.Step, Properties.Maximum)
        End Sub
        ' The title is worked out when the value changes, so CustomDisplayText handlers do not run while painting.
        Protected Friend Overrides Sub PushValue()
            Dim p = Properties
            Dim t = If(p.PercentView, CStr(CInt(100 * (Position - p.Minimum) / Math.Max(1, p.Maximum - p.Minimum))) & "%", CStr(Position))
            Title = If(p.ShowTitle, RaiseCustomDisplayText(t), "")
            Invalidate()
        End Sub
        Public Overrides Sub Refresh()
            ShowValue()
            MyBase.Refresh()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim p = Properties
            Dim r = ClientRectangle
            e.Graphics.Clear(SystemColors.Window)
            Dim w = CInt(r.Width * Math.Min(1, Math.Max(0, (Position - p.Minimum) / Math.Max(1, p.Maximum - p.Minimum))))
            e.Graphics.FillRectangle(SystemBrushes.Highlight, 0, 0, w, r.Height)
            ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            If Title <> "" Then TextRenderer.DrawText(e.Graphics, Title, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ' A track bar; EditValue is the Integer position.
    Public Class TrackBarControl
        Inherits BaseEdit
        Private ReadOnly Bar As TrackBar
        Public Sub New()
            Me.New(New RepositoryItemTrackBar)
        End Sub
        Friend Sub New(p As RepositoryItemTrackBar)
            MyBase.New(p, New TrackBar With {.TickStyle = TickStyle.BottomRight})
            Size = New Size(150, 45)
            Bar = DirectCast(Inner, TrackBar)
            AddHandler Bar.ValueChanged, Sub() ViewEdited(Bar.Value)
            EditValue = 0
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return DirectCast(Props, RepositoryItemTrackBar)
            End Get
        End Property
        Public Property Value As Integer
            Get
                Return If(IsNumeric(EditValue), CInt(EditValue), 0)
            End Get
            Set(value As Integer)
                EditValue = value
            End Set
        End Property
        Protected Friend Overrides Sub PushValue()
            Bar.Value = Math.Min(Math.Max(Value, Bar.Minimum), Bar.Maximum)
            If Properties.ShowValueToolTip Then Tips.SetToolTip(Bar, CStr(Value))
        End Sub
        Protected Friend Overrides Sub Sync()
            Bar.Minimum = Math.Min(Properties.Minimum, Properties.Maximum)
            Bar.Maximum = Properties.Maximum
            Bar.Enabled = Not Props.ReadOnly
            MyBase.Sync()
        End Sub
    End Class

    ' Draws a sequence of numbers (EditValue) as a small line or area chart.
    Public Class SparklineEdit
        Inherits BaseEdit
        Friend Sub New(p As RepositoryItemSparklineEdit)
            MyBase.New(p, Nothing)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub
        Protected Friend Overrides Sub PushValue()
            Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim l = TryCast(EditValue, IEnumerable)
            If l Is Nothing OrElse TypeOf EditValue Is String Then Return
            Dim v = (From x In l.Cast(Of Object)() Where IsNumeric(x) Select CDbl(x)).ToList
            If v.Count < 2 Then Return
            Dim view = DirectCast(Props, RepositoryItemSparklineEdit).View
            Dim lo = v.Min, hi = Math.Max(v.Max, lo + 0.000001)
            Dim pts = v.Select(Function(y, i) New PointF(i * (Width - 1) / (v.Count - 1), CSng((Height - 2) * (hi - y) / (hi - lo) + 1))).ToArray
            Dim area = TryCast(view, Global.DevExpress.Sparkline.AreaSparklineView)
            If area IsNot Nothing Then
                Using b As New SolidBrush(Color.FromArgb(area.AreaOpacity, view.Color))
                    e.Graphics.FillPolygon(b, pts.Concat({New PointF(Width - 1, Height), New PointF(0, Height)}).ToArray)
                End Using
            End If
            Using p As New Pen(view.Color)
                e.Graphics.DrawLines(p, pts)
            End Using
        End Sub
    End Class

    Public Class SimpleButtonImageOptions
        Private ReadOnly Owner As ButtonBase
        Private _list As Object, _index As Integer = -1, _location As ImageLocation
        Friend Sub New(owner As ButtonBase)
            Me.Owner = owner
        End Sub
        Public Property Image As Image
            Get
                Return Owner.Image
            End Get
            Set(value As Image)
                Owner.Image = value
            End Set
        End Property
        Public Property ImageList As Object
            Get
                Return _list
            End Get
            Set(value As Object)
                _list = value : Apply()
            End Set
        End Property
        Public Property ImageIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value : Apply()
            End Set
        End Property
        Public Property Location As ImageLocation
            Get
                Return _location
            End Get
            Set(value As ImageLocation)
                _location = value
                Owner.ImageAlign = If(value = ImageLocation.MiddleCenter, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
            End Set
        End Property
        Private Sub Apply()
            If _list IsNot Nothing AndAlso _index >= 0 Then Owner.Image = ImageCollection.ImageOf(_list, _index)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Global.System.Windows.Forms.Button
        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
            TextImageRelation = TextImageRelation.ImageBeforeText
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
        Public Property ToolTip As String
            Get
                Return Tips.GetToolTip(Me)
            End Get
            Set(value As String)
                Tips.SetToolTip(Me, value)
            End Set
        End Property
        ' As in WinForms, a mouse click does not happen while the focused editor refuses its value
        ' (its Validating cancelled, so the button did not get the focus). Mono does not focus a
        ' clicked button in a window that lost the focus to another (a drop-down): it takes it here.
        Private _refused As Boolean
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _refused = CanSelect AndAlso Not Focused AndAlso Not Focus()
            MyBase.OnMouseUp(e)
            _refused = False
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            If Not _refused Then MyBase.OnClick(e)
        End Sub
    End Class

    ' A button that stays pressed: each click toggles Checked.
    Public Class CheckButton
        Inherits SimpleButton
        Private _checked As Boolean
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                BackColor = If(value, SystemColors.ControlDark, Color.Empty)
                UseVisualStyleBackColor = Not value
            End Set
        End Property
        Protected Overrides Sub OnClick(e As EventArgs)
            Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class PanelControl
        Inherits Global.System.Windows.Forms.Panel
        Implements ISupportInitialize
        Private _border As BorderStyles = BorderStyles.Default
        Public Sub New()
            MyBase.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(value As BorderStyles)
                _border = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Global.System.Windows.Forms.BorderStyle.None, Global.System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A panel with its Text as a caption band at the top.
    Public Class GroupControl
        Inherits PanelControl
        Private Const Band = 20
        Public Sub New()
            MyBase.BorderStyle = BorderStyles.NoBorder
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                Return New Rectangle(r.X + 2, r.Y + Band, Math.Max(0, r.Width - 4), Math.Max(0, r.Height - Band - 2))
            End Get
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
        Private _boldOf As Font, _bold As Font
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.FillRectangle(SystemBrushes.ControlLight, 0, 0, Width, Band)
            TextRenderer.DrawText(e.Graphics, Text, Fonts.Bold(Me, Font, _boldOf, _bold), New Rectangle(6, 0, Width - 8, Band), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub
    End Class

    Public Class PopupContainerControl
        Inherits PanelControl
    End Class

    Public Class SplitGroupPanel
        Inherits PanelControl
        Public Sub New()
            BorderStyle = BorderStyles.NoBorder
        End Sub
    End Class

    ' Panel1 on the left, SplitterPosition wide, and Panel2 filling the rest, with a splitter between.
    Public Class SplitContainerControl
        Inherits Global.System.Windows.Forms.Control
        Implements ISupportInitialize
        Public ReadOnly Property Panel1 As New SplitGroupPanel With {.Dock = DockStyle.Left, .Width = 100}
        Public ReadOnly Property Panel2 As New SplitGroupPanel With {.Dock = DockStyle.Fill}
        Public Sub New()
            ' Panel1 always sits on the left, with a fixed 5-pixel splitter. A DevExpress
            ' SplitContainerControl can also stack its panels one above the other (Horizontal set
            ' to False).
            Controls.AddRange({Panel2, New Splitter With {.Dock = DockStyle.Left, .Width = 5}, Panel1})
        End Sub
        Public Property SplitterPosition As Integer
            Get
                Return Panel1.Width
            End Get
            Set(value As Integer)
                Panel1.Width = value
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' The Xtra file dialogs keep their settings and hand on to the WinForms dialogs.
    Public MustInherit Class XtraFileDialogBase
        Inherits Global.System.ComponentModel.Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property FileName As String = ""
        Public Property Filter As String = ""
        Public Property CheckPathExists As Boolean = True
        Protected MustOverride Function Make() As FileDialog
        Public Function ShowDialog() As DialogResult
            Using d = Make()
                d.FileName = FileName : d.Filter = Filter : d.CheckPathExists = CheckPathExists
                Dim r = d.ShowDialog()
                If r = DialogResult.OK Then FileName = d.FileName
                Return r
            End Using
        End Function
    End Class

    Public Class XtraSaveFileDialog
        Inherits XtraFileDialogBase
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
        Protected Overrides Function Make() As FileDialog
            Return New SaveFileDialog
        End Function
    End Class

    Public Class XtraOpenFileDialog
        Inherits XtraFileDialogBase
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
        Public Property CheckFileExists As Boolean = True
        Public Property Multiselect As Boolean
        Public Property ValidateNames As Boolean = True
        Protected Overrides Function Make() As FileDialog
            Return New OpenFileDialog With {.CheckFileExists = CheckFileExists, .Multiselect = Multiselect, .ValidateNames = ValidateNames}
        End Function
    End Class

    Public Class XtraFolderBrowserDialog
        Inherits Global.System.ComponentModel.Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property SelectedPath As String = ""
        Public Function ShowDialog() As DialogResult
            Using d As New FolderBrowserDialog With {.SelectedPath = SelectedPath}
                Dim r = d.ShowDialog()
                If r = DialogResult.OK Then SelectedPath = d.SelectedPath
                Return r
            End Using
        End Function
    End Class

    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub
        Public Shared Function Show(text As String, Optional caption As String = "", Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            ' Shows the plain WinForms message box. DevExpress's XtraMessageBox shows its own
            ' skinned dialog form instead.
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    Public NotInheritable Class WindowsFormsSettings
        Private Sub New()
        End Sub
        ''' <summary>
        ''' This stub only stores the value and switches no filter editor. In DevExpress the setting
        ''' picks whether the newer filter editor control or the older one opens.
        ''' </summary>
        Public Shared Property UseAdvancedFilterEditorControl As DefaultBoolean = DefaultBoolean.Default
    End Class

End Namespace
