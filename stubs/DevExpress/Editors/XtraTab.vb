' Stand-in for the DevExpress WinForms suite (DevExpress.XtraTab): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraTab

    Public Class XtraTabControl
        Inherits Global.System.Windows.Forms.TabControl
        Implements Global.System.ComponentModel.ISupportInitialize
        Private Previous As XtraTabPage, _images As Object
        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        ' False hides the page headers (pages are then switched by code).
        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return If(ItemSize.Height <= 1, DefaultBoolean.False, DefaultBoolean.Default)
            End Get
            Set(value As DefaultBoolean)
                ' Only False has an effect here: it shrinks the headers to nothing and switches to
                ' flat buttons. Setting True or Default afterwards leaves the headers hidden,
                ' whereas DevExpress shows them again. While the headers show, the getter reports
                ' Default, never True.
                If value = DefaultBoolean.False Then
                    SizeMode = TabSizeMode.Fixed
                    ItemSize = New Size(0, 1)
                    MyBase.Appearance = TabAppearance.FlatButtons
                End If
            End Set
        End Property
        ' An ImageCollection or ImageList; the pages' ImageIndex picks from it.
        Public Property Images As Object
            Get
                Return _images
            End Get
            Set(value As Object)
                _images = value
                Dim c = TryCast(value, ImageCollection)
                ImageList = If(c IsNot Nothing, c.ImageList, TryCast(value, ImageList))
            End Set
        End Property
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property
        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                If value < TabCount Then SelectedIndex = value
            End Set
        End Property
        Public Event SelectedPageChanged As TabPageChangedEventHandler
        Protected Overrides Sub OnDeselecting(e As TabControlCancelEventArgs)
            MyBase.OnDeselecting(e)
            Previous = TryCast(e.TabPage, XtraTabPage)
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(Previous, SelectedTabPage))
        End Sub
        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPageCollection
        Private ReadOnly Owner As XtraTabControl
        Friend Sub New(owner As XtraTabControl)
            Me.Owner = owner
        End Sub
        Private ReadOnly Property Pages As Global.System.Windows.Forms.TabControl.TabPageCollection
            Get
                Return CType(Owner, Global.System.Windows.Forms.TabControl).TabPages
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As XtraTabPage
            Get
                Return DirectCast(Pages(index), XtraTabPage)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Pages.Count
            End Get
        End Property
        Public Function Add() As XtraTabPage
            Dim p As New XtraTabPage
            Pages.Add(p)
            Return p
        End Function
        Public Sub AddRange(pages As XtraTabPage())
            Me.Pages.AddRange(pages)
        End Sub
        Public Sub Clear()
            ' Mono fails when a focused page is removed; the tab control takes the focus first.
            If Owner.ContainsFocus Then Owner.Focus()
            Pages.Clear()
        End Sub
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
    End Class

    Public Class XtraTabPageImageOptions
        Private ReadOnly Owner As XtraTabPage
        Friend Sub New(owner As XtraTabPage)
            Me.Owner = owner
        End Sub
        Public Property ImageIndex As Integer
            Get
                Return Owner.ImageIndex
            End Get
            Set(value As Integer)
                Owner.ImageIndex = value
            End Set
        End Property
    End Class

    Public Class XtraTabPage
        Inherits Global.System.Windows.Forms.TabPage
        Public Sub New()
            ImageOptions = New XtraTabPageImageOptions(Me)
        End Sub
        ' QC keeps a page's key (the portfolio ID) in its tooltip.
        Public Property Tooltip As String
            Get
                Return ToolTipText
            End Get
            Set(value As String)
                ToolTipText = value
            End Set
        End Property
        Public ReadOnly Property ImageOptions As XtraTabPageImageOptions
        Public ReadOnly Property Appearance As New PageAppearance
    End Class

    Public Class TabPageChangedEventArgs
        Inherits Global.System.EventArgs
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage : Me.Page = page
        End Sub
        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

End Namespace
