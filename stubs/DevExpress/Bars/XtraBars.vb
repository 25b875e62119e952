' Stand-in for the DevExpress WinForms suite (DevExpress.XtraBars): only what QC's code uses, over WinForms.
' Bars become ToolStrips (main menu a MenuStrip, status bar a StatusStrip) inside the form's BarDockControls;
' items are shown through links, each link a ToolStripItem that follows the item's properties.
Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    <Flags> Public Enum BarCanDockStyle
        Floating = 1
        Top = 2
        Left = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    <Flags> Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Glyph = 2
        PaintStyle = 4
        Width = 8
    End Enum

    Public Enum BarItemLinkAlignment
        [Default] = 0
        Left = 1
        Right = 2
    End Enum

    Public Enum BarStaticItemSize
        None = 0
        Content = 1
        Spring = 2
    End Enum

    Public Enum BarItemContentAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum BarButtonStyle
        [Default] = 0
        DropDown = 1
        Check = 2
    End Enum

    Friend Enum StripKind
        Menu
        MenuBar
        ToolBar
        StatusBar
    End Enum

    Public Class BarManager
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize
        Private _form As Control, _init As Boolean
        Public ReadOnly Property Bars As BarCollection
        Public ReadOnly Property Items As BarItems
        Public ReadOnly Property RepositoryItems As New List(Of Global.DevExpress.XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public Property Images As Object
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property Controller As BarAndDockingController

        Public Sub New()
            Bars = New BarCollection(Me)
            Items = New BarItems(Me)
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                ' A closed window takes the menus left open on its bars with it (a disposed bar item's
                ' drop-down could not paint any more).
                If TypeOf value Is Form Then AddHandler CType(value, Form).FormClosed, Sub() Bars.Where(Function(b) b.Strip IsNot Nothing).ToList().ForEach(Sub(b) BarBuild.HideMenus(b.Strip.Items))
                Build()
            End Set
        End Property

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
            _init = True
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
            _init = False
            Build()
        End Sub

        Friend ReadOnly Property Ready As Boolean
            Get
                Return _form IsNot Nothing AndAlso Not _init
            End Get
        End Property

        Friend Sub Build()
            If Not Ready Then Exit Sub
            For Each b In Bars
                b.Realize()
            Next
        End Sub

        Friend Function DockControlFor(bar As Bar) As BarDockControl
            If bar.DockStyle = BarDockStyle.Standalone AndAlso bar.StandaloneBarDockControl IsNot Nothing Then Return bar.StandaloneBarDockControl
            ' Bars with DockStyle None go to the top dock here, and so do Standalone bars that
            ' have no StandaloneBarDockControl. DevExpress shows a bar with DockStyle None
            ' floating in its own window.
            Dim d As DockStyle = DockStyle.Top
            Select Case bar.DockStyle
                Case BarDockStyle.Left : d = DockStyle.Left
                Case BarDockStyle.Right : d = DockStyle.Right
                Case BarDockStyle.Bottom : d = DockStyle.Bottom
            End Select
            For Each c In DockControls.Concat(_form.Controls.OfType(Of BarDockControl))
                If Not TypeOf c Is StandaloneBarDockControl AndAlso c.Dock = d Then
                    If c.Parent Is Nothing Then _form.Controls.Add(c)
                    Return c
                End If
            Next
            Dim n As New BarDockControl With {.Dock = d}
            n.Manager = Me
            _form.Controls.Add(n)
            Return n
        End Function

        ' Check items of one GroupIndex are exclusive within the manager.
        Friend Sub UncheckGroup(item As BarBaseButtonItem)
            For Each o In Items.OfType(Of BarBaseButtonItem).ToList()
                If o IsNot item AndAlso o.GroupIndex = item.GroupIndex Then o.Down = False
            Next
        End Sub
    End Class

    Public Class BarCollection
        Inherits Collections.ObjectModel.Collection(Of Bar)
        Private ReadOnly _m As BarManager
        Friend Sub New(m As BarManager)
            _m = m
        End Sub
        Public Sub AddRange(bars As Bar())
            For Each b In bars
                Add(b)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Bar)
            MyBase.InsertItem(index, item)
            item.SetManager(_m)
            If _m.Ready Then item.Realize()
        End Sub
    End Class

    Public Class BarItems
        Inherits Collections.ObjectModel.Collection(Of BarItem)
        Private ReadOnly _m As BarManager
        Friend Sub New(m As BarManager)
            _m = m
        End Sub
        Public Sub AddRange(items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            item.Manager = _m
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Inherits Global.System.Object
        Private _text As String = "", _visible As Boolean = True, _row, _col As Integer, _kind As StripKind
        Friend Strip As ToolStrip
        Public Property BarName As String = ""
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        ''' <summary>
        ''' CanDockStyle and the OptionsBar flags are only stored. Bars here stay where DockStyle,
        ''' DockRow and DockCol put them, and the user cannot drag, float or customize them. In
        ''' DevExpress the user can move bars between the allowed sides and float them.
        ''' </summary>
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property StandaloneBarDockControl As StandaloneBarDockControl
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public ReadOnly Property Manager As BarManager

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf Refill)
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub

        Friend Sub SetManager(m As BarManager)
            _Manager = m
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                If Strip IsNot Nothing Then Strip.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Strip IsNot Nothing Then
                    Strip.Visible = value
                    Strip.Parent?.PerformLayout()
                End If
            End Set
        End Property

        Public Property DockRow As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
                Strip?.Parent?.PerformLayout()
            End Set
        End Property

        Public Property DockCol As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                _col = value
                Strip?.Parent?.PerformLayout()
            End Set
        End Property

        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function

        ' Closes any menu of this bar that is still open.
        Public Sub Reset()
            ' Unlike DevExpress, where Reset restores the bar's default links and layout, the
            ' links, DockRow and DockCol stay as they are here.
            If Strip Is Nothing Then Exit Sub
            For Each d In Strip.Items.OfType(Of ToolStripDropDownItem)()
                d.HideDropDown()
            Next
        End Sub

        Friend ReadOnly Property WholeRow As Boolean
            Get
                Return OptionsBar.UseWholeRow OrElse _kind = StripKind.MenuBar OrElse _kind = StripKind.StatusBar
            End Get
        End Property

        Friend Sub Realize()
            If Manager Is Nothing OrElse Not Manager.Ready Then Exit Sub
            If Strip Is Nothing Then
                If Me Is Manager.MainMenu Then
                    Strip = New MenuStrip : _kind = StripKind.MenuBar
                    If TypeOf Manager.Form Is Form Then CType(Manager.Form, Form).MainMenuStrip = CType(Strip, MenuStrip)
                ElseIf Me Is Manager.StatusBar Then
                    Strip = New StatusStrip : _kind = StripKind.StatusBar
                Else
                    Strip = New ToolStrip : _kind = StripKind.ToolBar
                End If
                Strip.Dock = Windows.Forms.DockStyle.None
                Strip.AutoSize = False
                Strip.Tag = Me
                Strip.Text = _text
                Strip.ShowItemToolTips = True
                If _kind <> StripKind.StatusBar Then Strip.GripStyle = If(OptionsBar.DrawDragBorder AndAlso _kind = StripKind.ToolBar, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)
                If DockStyle = BarDockStyle.Left OrElse DockStyle = BarDockStyle.Right Then Strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            End If
            Refill()
            Dim dc = Manager.DockControlFor(Me)
            If Strip.Parent IsNot dc Then dc.Controls.Add(Strip)
            Strip.Visible = _visible
            dc.PerformLayout()
        End Sub

        Friend Sub Refill()
            If Strip Is Nothing Then Exit Sub
            BarBuild.Fill(Strip.Items, ItemLinks, _kind)
            Strip.Parent?.PerformLayout()
        End Sub
    End Class

    ' The links of a bar, sub menu or popup menu; owner refreshes its strip when they change.
    Public Class BarItemLinkCollection
        Inherits Collections.ObjectModel.Collection(Of BarItemLink)
        Private ReadOnly _changed As Action
        Friend Sub New(changed As Action)
            _changed = changed
        End Sub
        Friend Sub Changed()
            If _changed IsNot Nothing Then _changed()
        End Sub
        Public Overloads Function Add(item As BarItem) As BarItemLink
            Dim l As New BarItemLink(item)
            Add(l)
            Return l
        End Function
        Protected Overrides Sub InsertItem(index As Integer, link As BarItemLink)
            MyBase.InsertItem(index, link)
            link.Owner = Me
            link.Item?.Links.Add(link)
            Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim l = Me(index)
            MyBase.RemoveItem(index)
            l.Owner = Nothing
            l.Item?.Links.Remove(l)
            Changed()
        End Sub
    End Class

    Public Class BarItemLink
        Private _begin As Boolean, _visible As Boolean = True
        Friend Owner As BarItemLinkCollection
        Friend UserPaint As Boolean, PaintStyle As BarItemPaintStyle, Caption As String
        Public ReadOnly Property Item As BarItem
        Public Property Width As Integer

        Friend Sub New(item As BarItem)
            _Item = item
        End Sub

        Public Property BeginGroup As Boolean
            Get
                Return _begin
            End Get
            Set(value As Boolean)
                _begin = value
                Owner?.Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Owner?.Changed()
            End Set
        End Property

        Public Sub Dispose()
            If Owner IsNot Nothing Then Owner.Remove(Me) Else Item?.Links.Remove(Me)
        End Sub
    End Class

    Public Class LinkPersistInfo
        Friend Item As BarItem, BeginGroup As Boolean, Visible As Boolean = True, Width As Integer
        Friend Defines As BarLinkUserDefines, PaintStyle As BarItemPaintStyle, Caption As String
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item : Defines = userDefine : Me.PaintStyle = paintStyle
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, mostRecentlyUsed As Boolean, visible As Boolean, width As Integer)
            Me.New(userDefine, item, caption, beginGroup, mostRecentlyUsed, visible, width, Nothing, BarItemPaintStyle.Standard)
        End Sub
        ''' <summary>
        ''' The glyph and mostRecentlyUsed arguments are dropped here. In DevExpress a link shows
        ''' the glyph given here when userDefine includes Glyph.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, mostRecentlyUsed As Boolean, visible As Boolean, width As Integer, glyph As Image, paintStyle As BarItemPaintStyle)
            Me.Item = item : Defines = userDefine : Me.Caption = caption : Me.BeginGroup = beginGroup
            Me.Visible = visible : Me.Width = width : Me.PaintStyle = paintStyle
        End Sub
    End Class

    ' Designer form of the links: each entry becomes a link of the owner.
    Public Class LinksInfo
        Private ReadOnly _links As BarItemLinkCollection
        Friend Sub New(links As BarItemLinkCollection)
            _links = links
        End Sub
        Public Sub AddRange(infos As LinkPersistInfo())
            For Each i In infos
                ' Width and Caption are copied whatever Defines holds, and only the PaintStyle
                ' flag is checked. DevExpress applies a link's own caption or width only when
                ' Defines includes the matching flag.
                Dim l As New BarItemLink(i.Item) With {.Width = i.Width, .Caption = i.Caption}
                l.UserPaint = (i.Defines And BarLinkUserDefines.PaintStyle) <> 0
                l.PaintStyle = i.PaintStyle
                l.BeginGroup = i.BeginGroup
                l.Visible = i.Visible
                _links.Add(l)
            Next
        End Sub
    End Class

    Friend Module BarBuild
        Friend Sub Clear(target As ToolStripItemCollection)
            For Each v In target.Cast(Of ToolStripItem).ToList()
                If TypeOf v Is ToolStripDropDownItem Then Clear(CType(v, ToolStripDropDownItem).DropDownItems)
                target.Remove(v)
                v.Dispose()
            Next
        End Sub

        Friend Sub HideMenus(items As ToolStripItemCollection)
            For Each d In items.OfType(Of ToolStripDropDownItem)()
                HideMenus(d.DropDownItems)
                d.HideDropDown()
            Next
        End Sub

        Friend Sub Fill(target As ToolStripItemCollection, links As IEnumerable(Of BarItemLink), kind As StripKind)
            Clear(target)
            AddLinks(target, links, kind)
        End Sub

        Friend Sub AddLinks(target As ToolStripItemCollection, links As IEnumerable(Of BarItemLink), kind As StripKind)
            For Each l In links.ToList()
                If l.Item Is Nothing Then Continue For
                If l.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                l.Item.AddViews(target, l, kind)
            Next
        End Sub

        ' Lets a drop-down stay open after a click on an item whose CloseSubMenuOnClickMode is False.
        Friend Sub KeepOpen(dd As ToolStripDropDown)
            Dim keep As Boolean
            AddHandler dd.ItemClicked, Sub(s, e)
                                           Dim b = TryCast(TryCast(e.ClickedItem?.Tag, BarItemLink)?.Item, BarBaseButtonItem)
                                           keep = b IsNot Nothing AndAlso b.CloseSubMenuOnClickMode = Global.DevExpress.Utils.DefaultBoolean.False
                                       End Sub
            AddHandler dd.Closing, Sub(s, e)
                                       If keep AndAlso e.CloseReason = ToolStripDropDownCloseReason.ItemClicked Then e.Cancel = True
                                       keep = False
                                   End Sub
        End Sub
    End Module

    Public Class BarItemImageOptions
        Private ReadOnly _owner As BarItem
        Private _image As Image, _index As Integer = -1
        Friend Sub New(owner As BarItem)
            _owner = owner
        End Sub
        ''' <summary>
        ''' LargeImage and SvgImage are only stored. A view shows Image, or else the manager's image
        ''' at ImageIndex. DevExpress draws an assigned SVG image in preference to these.
        ''' </summary>
        Public Property LargeImage As Image
        Public Property SvgImage As Object
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _owner.Sync()
            End Set
        End Property
        Public Property ImageIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value
                _owner.Sync()
            End Set
        End Property
    End Class

    Public Class BarItem
        Inherits ComponentModel.Component
        Friend Views As New List(Of ToolStripItem)
        Private Shared ReadOnly Blank As New Bitmap(16, 16)
        Private _caption As String = "", _hint As String = "", _enabled As Boolean = True
        Private _vis As BarItemVisibility, _paint As BarItemPaintStyle, _pressed As Boolean
        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Description As String = ""
        Public Property Border As Object
        Public Property Manager As BarManager
        Public ReadOnly Property Links As New List(Of BarItemLink)
        Public ReadOnly Property ImageOptions As BarItemImageOptions
        Public Event ItemClick As ItemClickEventHandler
        Public Event ItemPress As ItemClickEventHandler

        Public Sub New()
            ImageOptions = New BarItemImageOptions(Me)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Sync()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = If(value, "")
                Sync()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Sync()
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _vis
            End Get
            Set(value As BarItemVisibility)
                _vis = value
                Sync()
            End Set
        End Property

        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return _paint
            End Get
            Set(value As BarItemPaintStyle)
                _paint = value
                Sync()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return ImageOptions.ImageIndex
            End Get
            Set(value As Integer)
                ImageOptions.ImageIndex = value
            End Set
        End Property

        Friend Function GetImage() As Image
            If ImageOptions.Image IsNot Nothing Then Return ImageOptions.Image
            If ImageOptions.ImageIndex < 0 OrElse Manager?.Images Is Nothing Then Return Nothing
            Try
                Return CType(Manager.Images.Images(ImageOptions.ImageIndex), Image)
            Catch
                Return Nothing
            End Try
        End Function

        Friend Overridable Sub AddViews(target As ToolStripItemCollection, link As BarItemLink, kind As StripKind)
            Dim v = CreateView(kind)
            v.Tag = link
            AddHandler v.MouseDown, Sub(s, e) If e.Button = MouseButtons.Left Then Press(link)
            AddHandler v.Click, Sub(s, e)
                                    ' Mono lets the strip keep the mouse until the click returns; a job that
                                    ' runs in ItemClick (DoEvents) must leave it to the other controls.
                                    If v.Owner IsNot Nothing Then v.Owner.Capture = False
                                    Click(link)
                                End Sub
            Views.Add(v)
            target.Add(v)
            ApplyTo(v)
        End Sub

        Friend Overridable Function CreateView(kind As StripKind) As ToolStripItem
            If kind = StripKind.Menu OrElse kind = StripKind.MenuBar Then Return New ToolStripMenuItem
            Return New ToolStripButton
        End Function

        Friend Sub Sync()
            Views.RemoveAll(Function(v) v.IsDisposed)
            For Each v In Views.ToList()
                ApplyTo(v)
            Next
        End Sub

        Friend Overridable Sub ApplyTo(v As ToolStripItem)
            Dim link = TryCast(v.Tag, BarItemLink)
            v.Text = If(String.IsNullOrEmpty(link?.Caption), _caption, link.Caption)
            v.ToolTipText = If(_hint <> "", _hint, Nothing)
            v.Enabled = _enabled
            v.Available = (_vis = BarItemVisibility.Always OrElse _vis = BarItemVisibility.OnlyInRuntime) AndAlso (link Is Nothing OrElse link.Visible)
            Dim img = GetImage()
            ' A button's missing glyph (no caption beside it) is a blank placeholder, so the link keeps its size.
            If img Is Nothing AndAlso v.Text = "" AndAlso TypeOf Me Is BarBaseButtonItem Then img = Blank
            v.Image = img
            Dim ps = If(link IsNot Nothing AndAlso link.UserPaint, link.PaintStyle, _paint)
            If TypeOf v.Owner Is ToolStripDropDown Then
                v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ElseIf ps = BarItemPaintStyle.CaptionGlyph Then
                v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ElseIf ps = BarItemPaintStyle.Standard AndAlso img IsNot Nothing Then
                v.DisplayStyle = ToolStripItemDisplayStyle.Image
            Else
                v.DisplayStyle = ToolStripItemDisplayStyle.Text
            End If
        End Sub

        Friend Sub Press(link As BarItemLink)
            _pressed = True
            RaiseEvent ItemPress(Me, New ItemClickEventArgs(Me, link))
        End Sub

        Friend Sub Click(link As BarItemLink)
            If Not _enabled Then Exit Sub
            If Not _pressed Then RaiseEvent ItemPress(Me, New ItemClickEventArgs(Me, link))
            _pressed = False
            OnClick(link)
        End Sub

        Friend Overridable Sub OnClick(link As BarItemLink)
            RaiseItemClick(link)
        End Sub

        Friend Sub RaiseItemClick(link As BarItemLink)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub
    End Class

    ' Buttons with a pressed state; items of one GroupIndex act as radio buttons.
    Public Class BarBaseButtonItem
        Inherits BarItem
        Private _down As Boolean
        Public Property GroupIndex As Integer
        Public Property CloseSubMenuOnClickMode As Global.DevExpress.Utils.DefaultBoolean = Global.DevExpress.Utils.DefaultBoolean.Default

        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(value As Boolean)
                If value = _down Then Exit Property
                _down = value
                If value AndAlso GroupIndex > 0 Then Manager?.UncheckGroup(Me)
                Sync()
                OnDownChanged()
            End Set
        End Property

        Friend Overridable ReadOnly Property Checkable As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overridable Sub OnDownChanged()
        End Sub

        Friend Overrides Sub OnClick(link As BarItemLink)
            If Checkable AndAlso Not (GroupIndex > 0 AndAlso _down) Then Down = Not _down
            RaiseItemClick(link)
        End Sub

        Friend Overrides Sub ApplyTo(v As ToolStripItem)
            MyBase.ApplyTo(v)
            If TypeOf v Is ToolStripMenuItem Then CType(v, ToolStripMenuItem).Checked = _down
            If TypeOf v Is ToolStripButton Then CType(v, ToolStripButton).Checked = _down
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarBaseButtonItem
        ''' <summary>
        ''' Only Check changes behaviour here, making a click toggle Down. DropDown gives a plain
        ''' button with no arrow and nothing to open, whereas DevExpress draws a drop-down arrow for
        ''' that style.
        ''' </summary>
        Public Property ButtonStyle As BarButtonStyle
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, caption As String)
            Me.Caption = caption
            manager.Items.Add(Me)
        End Sub
        Friend Overrides ReadOnly Property Checkable As Boolean
            Get
                Return ButtonStyle = BarButtonStyle.Check
            End Get
        End Property
    End Class

    Public Class BarCheckItem
        Inherits BarBaseButtonItem
        Public Event CheckedChanged As ItemClickEventHandler
        Public Property Checked As Boolean
            Get
                Return Down
            End Get
            Set(value As Boolean)
                Down = value
            End Set
        End Property
        Friend Overrides ReadOnly Property Checkable As Boolean
            Get
                Return True
            End Get
        End Property
        Friend Overrides Sub OnDownChanged()
            RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me, Nothing))
        End Sub
    End Class

    ' A check item drawn with a small on/off switch.
    Public Class BarToggleSwitchItem
        Inherits BarCheckItem
        Friend Overrides Sub ApplyTo(v As ToolStripItem)
            MyBase.ApplyTo(v)
            If GetImage() IsNot Nothing Then Exit Sub
            Dim b As New Bitmap(26, 14)
            Using g = Graphics.FromImage(b)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                Using br As New SolidBrush(If(Checked, Color.SteelBlue, Color.Silver))
                    g.FillEllipse(br, 0, 0, 13, 13) : g.FillEllipse(br, 12, 0, 13, 13) : g.FillRectangle(br, 6, 0, 13, 13)
                End Using
                g.FillEllipse(Brushes.White, If(Checked, 14, 2), 2, 9, 9)
            End Using
            v.Image = b
            If v.DisplayStyle = ToolStripItemDisplayStyle.Text Then v.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            If TypeOf v Is ToolStripMenuItem Then CType(v, ToolStripMenuItem).Checked = False
            If TypeOf v Is ToolStripButton Then CType(v, ToolStripButton).Checked = False
        End Sub
    End Class

    ' A sub menu: its links fill the drop-down, refreshed each time it opens (after Popup).
    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property ItemLinks As BarItemLinkCollection
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public Event Popup As EventHandler

        Public Sub New()
            ItemLinks = New BarItemLinkCollection(AddressOf Refill)
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub

        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function

        Friend Overrides Function CreateView(kind As StripKind) As ToolStripItem
            Dim v As ToolStripDropDownItem
            If kind = StripKind.Menu OrElse kind = StripKind.MenuBar Then v = New ToolStripMenuItem Else v = New ToolStripDropDownButton
            BarBuild.AddLinks(v.DropDownItems, ItemLinks, StripKind.Menu)
            BarBuild.KeepOpen(v.DropDown)
            AddHandler v.DropDownOpening, Sub(s, e)
                                              RaiseEvent Popup(Me, EventArgs.Empty)
                                              BarBuild.Fill(v.DropDownItems, ItemLinks, StripKind.Menu)
                                          End Sub
            Return v
        End Function

        Private Sub Refill()
            Views.RemoveAll(Function(v) v.IsDisposed)
            For Each v In Views.OfType(Of ToolStripDropDownItem)()
                BarBuild.Fill(v.DropDownItems, ItemLinks, StripKind.Menu)
            Next
        End Sub

        Friend Overrides Sub OnClick(link As BarItemLink)
        End Sub
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property Alignment As BarItemLinkAlignment
        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property Size As Size
        Public Property Width As Integer

        Friend Overrides Function CreateView(kind As StripKind) As ToolStripItem
            If kind = StripKind.StatusBar Then Return New ToolStripStatusLabel
            Return New ToolStripLabel
        End Function

        Friend Overrides Sub ApplyTo(v As ToolStripItem)
            MyBase.ApplyTo(v)
            v.TextAlign = ContentAlignment.MiddleLeft
            If Alignment = BarItemLinkAlignment.Right Then v.Alignment = ToolStripItemAlignment.Right
            If AutoSize = BarStaticItemSize.Spring AndAlso TypeOf v Is ToolStripStatusLabel Then CType(v, ToolStripStatusLabel).Spring = True
            If AutoSize = BarStaticItemSize.None AndAlso Width > 0 Then
                v.AutoSize = False
                v.Width = Width
            End If
        End Sub
    End Class

    ' An editor of the repository item Edit, hosted in the bar; EditValue follows the editor both ways.
    Public Class BarEditItem
        Inherits BarItem
        Private _edit As Global.DevExpress.XtraEditors.Repository.RepositoryItem, _value As Object
        Public Property EditWidth As Integer
        ''' <summary>
        ''' CaptionAlignment, ContentHorizontalAlignment, MinWidth, MaxWidth and AutoFillWidthInMenu
        ''' are only stored. The host always puts the caption to the left of the editor and sizes
        ''' the editor by the link's Width, EditWidth or AutoFillWidth. DevExpress applies these
        ''' settings to the editor's layout.
        ''' </summary>
        Public Property CaptionAlignment As Global.DevExpress.Utils.HorzAlignment
        Public Property CaptionToEditorIndent As Integer = 3
        Public Property ContentHorizontalAlignment As BarItemContentAlignment
        Public Property AutoFillWidth As Boolean
        Public Property AutoFillWidthInMenu As Global.DevExpress.Utils.DefaultBoolean
        Public Property MinWidth As Integer
        Public Property MaxWidth As Integer
        Public Event EditValueChanged As EventHandler

        Public Property Edit As Global.DevExpress.XtraEditors.Repository.RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As Global.DevExpress.XtraEditors.Repository.RepositoryItem)
                _edit = value
                For Each h In Hosts()
                    h.SetEditor()
                Next
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                If Object.Equals(value, _value) Then Exit Property
                _value = value
                For Each h In Hosts()
                    h.ShowValue()
                Next
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Function Hosts() As List(Of BarEditHost)
            Views.RemoveAll(Function(v) v.IsDisposed)
            Return Views.OfType(Of ToolStripControlHost).Select(Function(v) TryCast(v.Control, BarEditHost)).Where(Function(h) h IsNot Nothing).ToList()
        End Function

        Friend Overrides Sub AddViews(target As ToolStripItemCollection, link As BarItemLink, kind As StripKind)
            Dim ps = If(link.UserPaint, link.PaintStyle, PaintStyle)
            Dim caption = kind = StripKind.Menu OrElse ps = BarItemPaintStyle.Caption OrElse ps = BarItemPaintStyle.CaptionGlyph
            ' A link's own width is kept in a bar; in a menu the editor is as wide as the item's EditWidth or the default.
            Dim w = If(link.Width > 0 AndAlso kind <> StripKind.Menu, link.Width, If(EditWidth > 0, EditWidth, 100))
            Dim h As New BarEditHost(Me, link, caption, w)
            Dim v As New ToolStripControlHost(h) With {.Tag = link, .AutoSize = False, .Size = h.Size}
            GC.SuppressFinalize(v) ' Mono's host finalizer disposes the editor on the finalizer thread and crashes
            Views.Add(v)
            target.Add(v)
            ApplyTo(v)
            If AutoFillWidth AndAlso kind <> StripKind.Menu AndAlso v.Owner IsNot Nothing Then
                ' The editor takes the width the bar's other links leave.
                Dim o = v.Owner
                AddHandler o.Layout, Sub() h.SetWidth(Math.Max(w, o.DisplayRectangle.Width - 16 + h.EditorWidth -
                    o.Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Sum(Function(i) i.Width + i.Margin.Horizontal)))
            End If
        End Sub

        Friend Overrides Sub ApplyTo(v As ToolStripItem)
            Dim link = TryCast(v.Tag, BarItemLink)
            v.Enabled = Enabled
            v.Available = (Visibility = BarItemVisibility.Always OrElse Visibility = BarItemVisibility.OnlyInRuntime) AndAlso (link Is Nothing OrElse link.Visible)
            v.ToolTipText = If(Hint <> "", Hint, Nothing)
            Dim h = TryCast(CType(v, ToolStripControlHost).Control, BarEditHost)
            If h IsNot Nothing Then h.Caption = Caption
        End Sub
    End Class

    Friend Class BarEditHost
        Inherits Panel
        Private ReadOnly _item As BarEditItem, _link As BarItemLink, _lbl As Label
        Private _width As Integer
        Private _editor As Global.DevExpress.XtraEditors.BaseEdit, _pushing As Boolean

        Friend Sub New(item As BarEditItem, link As BarItemLink, showCaption As Boolean, width As Integer)
            _item = item : _link = link : _width = width
            If showCaption Then
                _lbl = New Label With {.AutoSize = True}
                Controls.Add(_lbl)
                AddHandler _lbl.SizeChanged, Sub() Arrange() ' the caption takes the bar's font once it is shown there
            End If
            SetEditor()
        End Sub

        Friend ReadOnly Property EditorWidth As Integer
            Get
                Return _width
            End Get
        End Property

        Friend Sub SetWidth(w As Integer)
            If w = _width Then Exit Sub
            _width = w
            Arrange()
        End Sub

        Friend WriteOnly Property Caption As String
            Set(value As String)
                If _lbl Is Nothing OrElse _lbl.Text = value Then Exit Property
                _lbl.Text = value
                Arrange()
            End Set
        End Property

        Friend Sub SetEditor()
            If _editor IsNot Nothing Then
                RemoveHandler _editor.EditValueChanged, AddressOf EditorChanged
                Controls.Remove(_editor)
                _editor.Dispose()
                _editor = Nothing
            End If
            If _item.Edit IsNot Nothing Then
                _editor = _item.Edit.CreateEditor()
                _editor.Font = Control.DefaultFont ' an editor draws with its own font, not the bar's menu font
                Controls.Add(_editor)
                ShowValue()
                AddHandler _editor.EditValueChanged, AddressOf EditorChanged
                AddHandler _editor.Enter, Sub(s, e) _item.Click(_link)
            End If
            Arrange()
        End Sub

        Friend Sub ShowValue()
            If _editor Is Nothing Then Exit Sub
            _pushing = True
            _editor.Quiet = True
            Try
                _editor.EditValue = _item.EditValue
            Finally
                _pushing = False
                _editor.Quiet = False
            End Try
        End Sub

        Private Sub EditorChanged(sender As Object, e As EventArgs)
            If Not _pushing Then _item.EditValue = _editor.EditValue
        End Sub

        Private Sub Arrange()
            Dim x = 0, hgt = If(_editor IsNot Nothing, Math.Max(_editor.Height, 20), 20)
            If _lbl IsNot Nothing Then
                _lbl.Location = New Point(0, (hgt - _lbl.PreferredHeight) \ 2)
                x = _lbl.PreferredWidth + _item.CaptionToEditorIndent
            End If
            If _editor IsNot Nothing Then _editor.SetBounds(x, 0, _width, hgt)
            Size = New Size(x + _width, hgt)
            Dim v = _item.Views.OfType(Of ToolStripControlHost).FirstOrDefault(Function(c) c.Control Is Me)
            If v IsNot Nothing Then v.Size = Size
        End Sub
    End Class

    ' Lists the links of ItemLinks in place of itself.
    Public Class BarLinkContainerItem
        Inherits BarItem
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection(Nothing)
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public Sub New()
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub
        Friend Overrides Sub AddViews(target As ToolStripItemCollection, link As BarItemLink, kind As StripKind)
            BarBuild.AddLinks(target, ItemLinks, kind)
        End Sub
    End Class

    ''' <summary>
    ''' Unlike DevExpress, whose BarListItem shows the entries of its Strings collection as separate
    ''' links, this item is drawn as one plain menu item or button with its Caption.
    ''' </summary>
    Public Class BarListItem
        Inherits BarItem
    End Class

    ' Lists the manager's bars as check entries that show or hide them.
    Public Class BarToolbarsListItem
        Inherits BarItem
        Friend Overrides Sub AddViews(target As ToolStripItemCollection, link As BarItemLink, kind As StripKind)
            If Manager Is Nothing Then Exit Sub
            For Each b In Manager.Bars
                Dim bar = b
                Dim v As New ToolStripMenuItem(If(bar.Text <> "", bar.Text, bar.BarName)) With {.Checked = bar.Visible}
                AddHandler v.Click, Sub(s, e) bar.Visible = Not bar.Visible
                target.Add(v)
            Next
        End Sub
    End Class

    ' Lists the MDI children of the manager's form; choosing one activates it.
    Public Class BarMdiChildrenListItem
        Inherits BarItem
        Friend Overrides Sub AddViews(target As ToolStripItemCollection, link As BarItemLink, kind As StripKind)
            Dim f = TryCast(Manager?.Form, Form)
            If f Is Nothing OrElse Not f.IsMdiContainer Then Exit Sub
            For Each c In f.MdiChildren
                Dim child = c
                Dim v As New ToolStripMenuItem(child.Text) With {.Checked = child Is f.ActiveMdiChild}
                AddHandler v.Click, Sub(s, e) child.Activate()
                target.Add(v)
            Next
        End Sub
    End Class

    ' Holds the bars of one side (Dock) and stacks them in rows by DockRow, then DockCol.
    Public Class BarDockControl
        Inherits Control
        Private _manager As BarManager, _busy As Boolean

        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
                If value IsNot Nothing AndAlso Not value.DockControls.Contains(Me) Then value.DockControls.Add(Me)
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            AddHandler e.Control.Layout, AddressOf ChildLayout
        End Sub

        ' The bar docks stay outermost: a control the form sends to the back still docks inside them.
        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing AndAlso Not TypeOf Me Is StandaloneBarDockControl Then AddHandler Parent.Layout, AddressOf ParentLayout
        End Sub
        Private Sub ParentLayout(sender As Object, e As LayoutEventArgs)
            Dim c = CType(sender, Control).Controls.OfType(Of Control).ToList()
            If sender IsNot Parent OrElse Not c.SkipWhile(Function(x) x IsNot Me).Any(Function(x) Not TypeOf x Is BarDockControl) Then Exit Sub
            For Each d In c.OfType(Of BarDockControl).Where(Function(x) Not TypeOf x Is StandaloneBarDockControl)
                d.SendToBack()
            Next
            ' Mono stacks a window sent back below the one before it, which an empty (unmapped) dock leaves
            ' where it was: the windows are raised again in their order, so the one sent back shows.
            For Each x In CType(sender, Control).Controls.OfType(Of Control).Reverse().ToList()
                x.BringToFront()
            Next
        End Sub

        Private Sub ChildLayout(sender As Object, e As LayoutEventArgs)
            If Not _busy Then PerformLayout()
        End Sub

        ' ToolStrip.GetPreferredSize grows with the strip under Mono, so the items are measured here.
        Private Shared Function Measure(s As ToolStrip, vertical As Boolean) As Size
            Dim a = If(s.GripStyle = ToolStripGripStyle.Visible, 10, 0), b = 20
            For Each i As ToolStripItem In s.Items
                If Not i.Available Then Continue For
                Dim p = i.GetPreferredSize(Size.Empty)
                If vertical Then
                    a += p.Height + i.Margin.Vertical : b = Math.Max(b, p.Width + i.Margin.Horizontal)
                Else
                    a += p.Width + i.Margin.Horizontal : b = Math.Max(b, p.Height + i.Margin.Vertical)
                End If
            Next
            Return If(vertical, New Size(b + s.Padding.Horizontal, a + s.Padding.Vertical), New Size(a + s.Padding.Horizontal, b + s.Padding.Vertical))
        End Function

        ' The links that do not fit go to the overflow button, the last first (the strip's own layout
        ' may take the first).
        Private Shared Sub Overflow(s As ToolStrip, w As Integer, fits As Boolean)
            If Not fits Then s.CanOverflow = True
            If Not fits AndAlso Not TypeOf s.OverflowButton.DropDown Is ToolStripDropDownMenu Then
                ' Mono's own overflow drop-down leaves out image-only links and clicks one link off: the
                ' links that do not fit are shown as a sub menu shows its links. A click closes it
                ' itself, as Mono closes only the drop-downs of the strip's items.
                Dim m As New ToolStripDropDownMenu
                s.OverflowButton.DropDown = m
                BarBuild.KeepOpen(m)
                AddHandler m.ItemClicked, Sub(o, e) m.Close(ToolStripDropDownCloseReason.ItemClicked)
                AddHandler s.OverflowButton.DropDownOpening,
                    Sub()
                        BarBuild.Fill(m.Items, s.Items.Cast(Of ToolStripItem).Where(Function(i) i.Placement = ToolStripItemPlacement.Overflow AndAlso TypeOf i.Tag Is BarItemLink).Select(Function(i) CType(i.Tag, BarItemLink)).ToList(), StripKind.Menu)
                        m.PerformLayout()
                    End Sub
            End If
            Dim used = If(s.GripStyle = ToolStripGripStyle.Visible, 10, 0) + s.Padding.Horizontal + If(fits, 0, s.OverflowButton.GetPreferredSize(Size.Empty).Width)
            For Each i As ToolStripItem In s.Items
                If Not i.Available Then Continue For
                used += i.GetPreferredSize(Size.Empty).Width + i.Margin.Horizontal
                i.Overflow = If(used > w, ToolStripItemOverflow.Always, ToolStripItemOverflow.AsNeeded)
            Next
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _busy Then Exit Sub
            _busy = True
            Try
                Dim vertical = Dock = DockStyle.Left OrElse Dock = DockStyle.Right
                Dim strips = Controls.OfType(Of ToolStrip)().Where(Function(s) TypeOf s.Tag Is Bar AndAlso CType(s.Tag, Bar).Visible).
                    OrderBy(Function(s) CType(s.Tag, Bar).DockRow).ThenBy(Function(s) CType(s.Tag, Bar).DockCol).ToList()
                Dim pos = 0
                For Each row In strips.GroupBy(Function(s) CType(s.Tag, Bar).DockRow)
                    Dim x = 0, thick = 0
                    For Each s In row
                        Dim p = Measure(s, vertical)
                        Dim whole = CType(s.Tag, Bar).WholeRow
                        If vertical Then
                            Dim hgt = If(whole, Math.Max(Height - x, p.Height), p.Height)
                            s.SetBounds(pos, x, p.Width, hgt) : x += hgt : thick = Math.Max(thick, p.Width)
                        Else
                            Dim w = If(whole, Math.Max(Width - x, p.Width), p.Width)
                            If Width > 0 Then w = Math.Max(Math.Min(w, Width - x), 24)
                            Overflow(s, w, w >= p.Width)
                            s.SetBounds(x, pos, w, p.Height) : x += w : thick = Math.Max(thick, p.Height)
                        End If
                    Next
                    pos += thick
                Next
                If Dock <> DockStyle.Fill Then
                    If vertical Then Width = pos Else Height = pos
                End If
            Finally
                _busy = False
            End Try
        End Sub
    End Class

    Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    Public Class BarAndDockingController
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize
        ''' <summary>
        ''' PropertiesBar and the init calls have no effect on any bar here. In DevExpress, a
        ''' manager that uses the controller takes its look and bar settings from it.
        ''' </summary>
        Public ReadOnly Property PropertiesBar As New BarProperties
        Public Sub New()
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
            container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarProperties
        Public Property AllowLinkLighting As Boolean = True
    End Class

    ' A context menu built from ItemLinks each time it is shown.
    Public Class PopupMenu
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize
        Private _menu As ContextMenuStrip
        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection(Nothing)
        Public ReadOnly Property LinksPersistInfo As LinksInfo
        Public Event BeforePopup As ComponentModel.CancelEventHandler

        Public Sub New()
            LinksPersistInfo = New LinksInfo(ItemLinks)
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function

        Public Sub ShowPopup(p As Point)
            Dim e As New ComponentModel.CancelEventArgs
            RaiseEvent BeforePopup(Me, e)
            If e.Cancel Then Exit Sub
            If _menu Is Nothing Then
                _menu = New ContextMenuStrip With {.ShowItemToolTips = True}
                BarBuild.KeepOpen(_menu)
            End If
            BarBuild.Fill(_menu.Items, ItemLinks, StripKind.Menu)
            _menu.Show(p)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _menu?.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PopupControlContainer
        Inherits Global.System.Windows.Forms.Panel
        Implements ComponentModel.ISupportInitialize
        Public Property Manager As BarManager
        Public Shadows Property BorderStyle As Object
        Public Sub New()
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
        End Sub
        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ItemClickEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item As BarItem, link As BarItemLink)
            _Item = item : _Link = link
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

End Namespace
