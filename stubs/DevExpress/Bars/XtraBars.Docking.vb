' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars.Docking): only what QC's code uses, over WinForms.
' Root panels dock to a side of the form (with a splitter) or float in a tool window; a panel holding panels
' shows them as tabs (Tabbed) or side by side. The layout is saved as plain XML of panel states.
Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Float = 0
        Top = 1
        Bottom = 2
        Left = 3
        Right = 4
        Fill = 5
    End Enum

    Public Enum DockVisibility
        Visible = 0
        Hidden = 1
        AutoHide = 2
    End Enum

    Public Class DockManager
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize
        Friend Panels As New List(Of DockPanel)
        Public Property Form As Control
        Public ReadOnly Property RootPanels As New List(Of DockPanel)

        Public Sub New()
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        ' Puts the root panels on the form inside the bar dock controls and collects all panels.
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
            If Form Is Nothing Then Exit Sub
            For Each p In Roots()
                If p.Parent Is Nothing AndAlso p.Dock <> DockingStyle.Float Then Form.Controls.Add(p)
                If p.Parent Is Form Then
                    p.SendToBack()
                    p.PlaceSplitter()
                End If
            Next
            For Each b In Form.Controls.OfType(Of BarDockControl).ToList()
                b.SendToBack()
            Next
            AddHandler Form.Layout, AddressOf KeepBarsOutside
        End Sub

        ' The bar dock controls stay closest to the form's edges (TopZIndexControls), also when
        ' another control is sent to the back.
        Private Sub KeepBarsOutside(sender As Object, e As LayoutEventArgs)
            Dim c = Form.Controls, bars = c.OfType(Of BarDockControl).ToList()
            If bars.All(Function(b) c.GetChildIndex(b) >= c.Count - bars.Count) Then Exit Sub
            For Each b In bars
                b.SendToBack()
            Next
        End Sub

        Private Function Roots() As List(Of DockPanel)
            Dim r = RootPanels.Union(If(Form?.Controls.OfType(Of DockPanel), {})).ToList()
            For Each p In r
                Collect(p)
            Next
            Return r
        End Function

        Private Sub Collect(p As DockPanel)
            If Not Panels.Contains(p) Then Panels.Add(p)
            p.Manager = Me
            For Each c In p.Controls.OfType(Of DockPanel)
                Collect(c)
            Next
        End Sub

        Public Sub SaveLayoutToXml(path As String)
            Roots()
            Dim doc As New Xml.XmlDocument
            Dim root = doc.AppendChild(doc.CreateElement("DockLayout"))
            For Each p In Panels
                Dim el = doc.CreateElement("Panel")
                el.SetAttribute("Name", p.Name)
                el.SetAttribute("Dock", p.Dock.ToString())
                el.SetAttribute("Visibility", p.Visibility.ToString())
                el.SetAttribute("Width", p.Width.ToString())
                el.SetAttribute("Height", p.Height.ToString())
                el.SetAttribute("Tabbed", p.Tabbed.ToString())
                el.SetAttribute("Active", If(p.ActiveChild?.Name, ""))
                el.SetAttribute("Float", String.Join(",", p.FloatLocation.X, p.FloatLocation.Y, p.FloatSize.Width, p.FloatSize.Height))
                root.AppendChild(el)
            Next
            doc.Save(path)
        End Sub

        Public Sub RestoreLayoutFromXml(path As String)
            Dim doc As New Xml.XmlDocument
            doc.Load(path)
            Roots()
            For Each el As Xml.XmlElement In doc.SelectNodes("/DockLayout/Panel")
                ' Saved panels are matched to live ones by Name only, and the ID property is never
                ' read in this stub, unlike DevExpress, which matches saved panels by their ID
                ' when it restores a layout.
                Dim p = Panels.FirstOrDefault(Function(x) x.Name = el.GetAttribute("Name"))
                If p Is Nothing Then Continue For
                Dim f = el.GetAttribute("Float").Split(","c).Select(Function(s) CInt(s)).ToArray()
                p.FloatLocation = New Point(f(0), f(1))
                p.FloatSize = New Size(f(2), f(3))
                p.Tabbed = CBool(el.GetAttribute("Tabbed"))
                p.Size = New Size(CInt(el.GetAttribute("Width")), CInt(el.GetAttribute("Height")))
                p.Dock = CType([Enum].Parse(GetType(DockingStyle), el.GetAttribute("Dock")), DockingStyle)
                p.Visibility = CType([Enum].Parse(GetType(DockVisibility), el.GetAttribute("Visibility")), DockVisibility)
                p.ActiveChild = Panels.FirstOrDefault(Function(x) x.Name = el.GetAttribute("Active") AndAlso x.Parent Is p)
            Next
        End Sub
    End Class

    Public Class DockPanelOptions
        Public Property ShowCloseButton As Boolean = True
    End Class

    Public Class DockPanel
        Inherits Global.System.Windows.Forms.Panel
        Private _dock As DockingStyle = DockingStyle.Left, _lastDock As DockingStyle = DockingStyle.Left
        Private _vis As DockVisibility, _tabbed As Boolean, _active As DockPanel
        Private ReadOnly _header As New Label With {.BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText, .TextAlign = ContentAlignment.MiddleLeft, .Height = 20}
        Private ReadOnly _close As New Label With {.Text = "×", .Dock = DockStyle.Right, .Width = 18, .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly _tabs As New ToolStrip With {.Dock = DockStyle.None, .GripStyle = ToolStripGripStyle.Hidden, .AutoSize = False}
        Private _splitter As Splitter, _float As Form
        Friend Manager As DockManager
        Public Property ID As Guid
        Public Property FloatSize As Size = New Size(250, 300)
        Public Property FloatLocation As Point = New Point(100, 100)
        Public ReadOnly Property Options As New DockPanelOptions

        Public Sub New()
            _header.Controls.Add(_close)
            Controls.Add(_header)
            Controls.Add(_tabs)
            AddHandler _close.Click, Sub(s, e) Visibility = DockVisibility.Hidden
            AddHandler _header.DoubleClick, Sub(s, e) If Root Then Dock = If(_dock = DockingStyle.Float, _lastDock, DockingStyle.Float)
        End Sub

        Public ReadOnly Property ControlContainer As ControlContainer
            Get
                Return Controls.OfType(Of ControlContainer).FirstOrDefault()
            End Get
        End Property

        Private ReadOnly Property ChildPanels As List(Of DockPanel)
            Get
                Return Controls.OfType(Of DockPanel).ToList()
            End Get
        End Property

        Private ReadOnly Property Root As Boolean
            Get
                Return Not TypeOf Parent Is DockPanel
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                _header.Text = value
                If _float IsNot Nothing Then _float.Text = value
                If TypeOf Parent Is DockPanel Then Parent.PerformLayout()
            End Set
        End Property

        Public Property Tabbed As Boolean
            Get
                Return _tabbed
            End Get
            Set(value As Boolean)
                _tabbed = value
                PerformLayout()
            End Set
        End Property

        Public Property ActiveChild As DockPanel
            Get
                Return If(_active, ChildPanels.FirstOrDefault(Function(k) k._vis <> DockVisibility.Hidden))
            End Get
            Set(value As DockPanel)
                _active = value
                PerformLayout()
            End Set
        End Property

        Public Shadows Property Dock As DockingStyle
            Get
                Return _dock
            End Get
            Set(value As DockingStyle)
                If value <> DockingStyle.Float AndAlso value <> DockingStyle.Fill Then _lastDock = value
                _dock = value
                ApplyDock()
            End Set
        End Property

        Public Property Visibility As DockVisibility
            Get
                Return _vis
            End Get
            Set(value As DockVisibility)
                _vis = value
                ' AutoHide counts as shown here, so an auto-hidden panel stays fully open on the
                ' form, unlike DevExpress, which shrinks it to a tab on the form's edge that
                ' slides out on demand.
                Dim shown = value <> DockVisibility.Hidden
                If _float IsNot Nothing Then _float.Visible = shown
                Visible = shown
                If _splitter IsNot Nothing Then _splitter.Visible = shown
                If Not Root Then Parent.PerformLayout()
            End Set
        End Property

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing AndAlso Parent IsNot _float Then ApplyDock()
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is DockPanel Then
                Dim k = CType(e.Control, DockPanel)
                Dim b As New ToolStripButton With {.Tag = k}
                AddHandler b.Click, Sub(s, a) ActiveChild = k
                _tabs.Items.Add(b)
            End If
            PerformLayout()
        End Sub

        ' Root panels take the WinForms dock of their side with a splitter; floating ones move to a tool window.
        Private Sub ApplyDock()
            If Parent Is Nothing AndAlso _float Is Nothing Then Exit Sub
            If Not Root Then
                MyBase.Dock = DockStyle.None
                Exit Sub
            End If
            If _dock = DockingStyle.Float Then
                If _float Is Nothing Then
                    Dim home = Parent
                    _float = New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False, .Text = Text,
                        .StartPosition = FormStartPosition.Manual, .Location = FloatLocation, .ClientSize = FloatSize, .Tag = home}
                    _float.Owner = TryCast(home?.FindForm(), Form)
                    AddHandler _float.FormClosing, Sub(s, e)
                                                       If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : Visibility = DockVisibility.Hidden
                                                   End Sub
                    AddHandler _float.Move, Sub(s, e) FloatLocation = _float.Location
                    AddHandler _float.Resize, Sub(s, e) FloatSize = _float.ClientSize
                    If _splitter IsNot Nothing Then _splitter.Visible = False
                    _float.Controls.Add(Me)
                    MyBase.Dock = DockStyle.Fill
                    If _vis <> DockVisibility.Hidden Then _float.Show()
                End If
                Exit Sub
            End If
            If _float IsNot Nothing Then
                Dim home = CType(_float.Tag, Control)
                Dim f = _float
                _float = Nothing
                home.Controls.Add(Me)
                f.Dispose()
            End If
            Select Case _dock
                Case DockingStyle.Top : MyBase.Dock = DockStyle.Top
                Case DockingStyle.Bottom : MyBase.Dock = DockStyle.Bottom
                Case DockingStyle.Right : MyBase.Dock = DockStyle.Right
                Case DockingStyle.Fill : MyBase.Dock = DockStyle.Fill
                Case Else : MyBase.Dock = DockStyle.Left
            End Select
            If _dock <> DockingStyle.Fill Then PlaceSplitter()
        End Sub

        Friend Sub PlaceSplitter()
            If Parent Is Nothing OrElse Not Root OrElse Parent Is _float OrElse _dock = DockingStyle.Fill Then Exit Sub
            If _splitter Is Nothing Then _splitter = New Splitter
            _splitter.Dock = MyBase.Dock
            _splitter.Visible = _vis <> DockVisibility.Hidden
            If _splitter.Parent IsNot Parent Then Parent.Controls.Add(_splitter)
            _splitter.SendToBack()
            Parent.Controls.SetChildIndex(_splitter, Parent.Controls.GetChildIndex(Me))
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim kids = ChildPanels.Where(Function(k) k._vis <> DockVisibility.Hidden).ToList()
            Dim inTabs = TypeOf Parent Is DockPanel AndAlso CType(Parent, DockPanel).Tabbed
            Dim showHeader = Not inTabs AndAlso _float Is Nothing AndAlso (kids.Count = 0 OrElse _tabbed)
            _header.Visible = showHeader
            _close.Visible = Options.ShowCloseButton
            _header.SetBounds(0, 0, Width, 20)
            Dim area As New Rectangle(0, If(showHeader, 20, 0), Width, Math.Max(0, Height - If(showHeader, 20, 0)))
            _tabs.Visible = _tabbed AndAlso kids.Count > 0
            If kids.Count = 0 Then
                ControlContainer?.SetBounds(area.X, area.Y, area.Width, area.Height)
            ElseIf _tabbed Then
                Dim act = If(kids.Contains(ActiveChild), ActiveChild, kids(0))
                _header.Text = act.Text
                area.Height -= 25
                _tabs.SetBounds(0, area.Bottom, Width, 25)
                For Each b In _tabs.Items.OfType(Of ToolStripButton)
                    Dim k = CType(b.Tag, DockPanel)
                    b.Text = k.Text : b.Available = kids.Contains(k) : b.Checked = k Is act
                Next
                For Each k In kids
                    k.Visible = k Is act
                    k.SetBounds(area.X, area.Y, area.Width, area.Height)
                Next
            Else
                Dim across = _dock = DockingStyle.Top OrElse _dock = DockingStyle.Bottom
                Dim total = Math.Max(1, kids.Sum(Function(k) If(across, k.Width, k.Height)))
                Dim pos = 0
                For i = 0 To kids.Count - 1
                    Dim k = kids(i)
                    k.Visible = True
                    If across Then
                        Dim w = If(i = kids.Count - 1, area.Width - pos, area.Width * k.Width \ total)
                        k.SetBounds(pos, area.Y, w, area.Height) : pos += w
                    Else
                        Dim h = If(i = kids.Count - 1, area.Height - pos, area.Height * k.Height \ total)
                        k.SetBounds(area.X, area.Y + pos, area.Width, h) : pos += h
                    End If
                Next
            End If
        End Sub
    End Class

    Public Class ControlContainer
        Inherits Global.System.Windows.Forms.Panel
    End Class

End Namespace
