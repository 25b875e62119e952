' Stand-in for the DevExpress WinForms suite (DevExpress.XtraNavBar): only what QC's code uses, over WinForms.
' An explorer bar: each group a header that expands to its item links (link labels) or its control container.
Namespace DevExpress.XtraNavBar

    Public Enum NavBarGroupStyle
        [Default] = 0
        LargeIconsText = 1
        SmallIconsText = 2
        LargeIconsList = 3
        SmallIconsList = 4
        ControlContainer = 5
    End Enum

    Public Class NavPaneOptions
        Public Property ExpandedWidth As Integer
    End Class

    Public Class NavBarControl
        Inherits Global.System.Windows.Forms.Panel
        Implements ComponentModel.ISupportInitialize
        Private _init As Boolean, _boldOf As Font, _bold As Font
        Private ReadOnly _parts As New List(Of Control)
        Public ReadOnly Property Groups As NavBarGroupCollection
        Public ReadOnly Property Items As New List(Of NavBarItem)
        Public ReadOnly Property OptionsNavPane As New NavPaneOptions
        Public Property ActiveGroup As NavBarGroup
        Public Property ContentButtonHint As Object
        Public Property View As Object

        Public Sub New()
            Groups = New NavBarGroupCollection(Me)
            BackColor = SystemColors.Window
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
            _init = True
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
            _init = False
            Rebuild()
        End Sub

        Friend Sub Rebuild()
            If _init Then Exit Sub
            SuspendLayout()
            For Each c In _parts
                Controls.Remove(c)
                c.Dispose()
            Next
            _parts.Clear()
            For Each g In Groups
                Dim grp = g
                Dim head As New Button With {.Text = If(grp.Expanded, "▾ ", "▸ ") & grp.Caption, .FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft,
                    .Height = 24, .BackColor = SystemColors.Control, .Font = Fonts.Bold(Me, Font, _boldOf, _bold), .Tag = grp}
                AddHandler head.Click, Sub(s, e) grp.Expanded = Not grp.Expanded
                _parts.Add(head)
                ' Every group style other than ControlContainer is drawn the same way in this
                ' stub, as caption-only link labels with no item images. In DevExpress, the icon
                ' styles such as LargeIconsText and SmallIconsList show the items' images.
                If grp.GroupStyle <> NavBarGroupStyle.ControlContainer Then
                    For Each l In grp.ItemLinks
                        Dim link = l
                        Dim ll As New LinkLabel With {.Text = link.Item.Caption, .Height = 20, .Tag = grp}
                        AddHandler ll.LinkClicked, Sub(s, e) link.Item.RaiseLinkClicked(link)
                        _parts.Add(ll)
                    Next
                End If
            Next
            Controls.AddRange(_parts.ToArray())
            ResumeLayout()
            PerformLayout()
        End Sub

        Friend Sub Relayout()
            For Each b In _parts.OfType(Of Button)
                Dim g = CType(b.Tag, NavBarGroup)
                b.Text = If(g.Expanded, "▾ ", "▸ ") & g.Caption
            Next
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim y = 0, w = ClientSize.Width
            For Each g In Groups
                For Each c In _parts.Where(Function(p) p.Tag Is g)
                    c.Visible = TypeOf c Is Button OrElse g.Expanded
                    Dim x = If(TypeOf c Is LinkLabel, 14, 0)
                    If c.Visible Then c.SetBounds(x, y, w - x, c.Height) : y += c.Height
                Next
                Dim cc = g.ControlContainer
                If cc IsNot Nothing Then
                    If cc.Parent IsNot Me Then Controls.Add(cc)
                    cc.Visible = g.Expanded AndAlso g.GroupStyle = NavBarGroupStyle.ControlContainer
                    If cc.Visible Then cc.SetBounds(0, y, w, If(g.GroupClientHeight > 0, g.GroupClientHeight, cc.Height)) : y += cc.Height
                End If
            Next
        End Sub
    End Class

    Public Class NavBarGroupCollection
        Inherits Collections.ObjectModel.Collection(Of NavBarGroup)
        Private ReadOnly _nav As NavBarControl
        Friend Sub New(nav As NavBarControl)
            _nav = nav
        End Sub
        Public Sub AddRange(groups As NavBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub
        ''' <summary>
        ''' Only insertion rebuilds the bar in this stub. Removing, replacing or clearing groups
        ''' leaves their old headers and links on screen until some later rebuild, whereas
        ''' DevExpress updates the bar for any change to its groups.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As NavBarGroup)
            MyBase.InsertItem(index, item)
            item.NavBar = _nav
            _nav.Rebuild()
        End Sub
    End Class

    Public Class NavBarGroup
        Inherits ComponentModel.Component
        Private _caption As String = "", _expanded As Boolean
        Friend NavBar As NavBarControl
        Public Property Name As String = ""
        Public Property GroupStyle As NavBarGroupStyle
        Public Property ControlContainer As NavBarGroupControlContainer
        Public Property GroupClientHeight As Integer
        Public ReadOnly Property ItemLinks As New NavBarItemLinkCollection(Me)

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                NavBar?.Rebuild()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value
                ' A change of Expanded here only relabels the headers and lays them out again. It
                ' raises no expand or collapse notification, unlike DevExpress, where the
                ' NavBarControl raises GroupExpanded and GroupCollapsed.
                NavBar?.Relayout()
            End Set
        End Property
    End Class

    Public Class NavBarItemLinkCollection
        Inherits Collections.ObjectModel.Collection(Of NavBarItemLink)
        Private ReadOnly _group As NavBarGroup
        Friend Sub New(group As NavBarGroup)
            _group = group
        End Sub
        Public Sub AddRange(links As NavBarItemLink())
            For Each l In links
                Add(l)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As NavBarItemLink)
            MyBase.InsertItem(index, item)
            item.Item.Group = _group
            _group.NavBar?.Rebuild()
        End Sub
    End Class

    Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem
        Public Sub New(item As NavBarItem)
            _Item = item
        End Sub
    End Class

    Public Class NavBarItem
        Inherits ComponentModel.Component
        Private _caption As String = ""
        Friend Group As NavBarGroup
        Public Property Name As String = ""
        Public Event LinkClicked As NavBarLinkEventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Group?.NavBar?.Rebuild()
            End Set
        End Property

        Friend Sub RaiseLinkClicked(link As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(link))
        End Sub
    End Class

    Public Class NavBarGroupControlContainer
        Inherits Global.System.Windows.Forms.Panel
    End Class

    Public Class NavBarLinkEventArgs
        Inherits Global.System.EventArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(link As NavBarItemLink)
            _Link = link
        End Sub
    End Class

    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

End Namespace

Namespace DevExpress.XtraNavBar.ViewInfo
    ' The designer picks a paint style by registrator; this stand-in has one look.
    Public Class SkinExplorerBarViewInfoRegistrator
    End Class
End Namespace
