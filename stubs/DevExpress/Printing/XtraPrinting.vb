' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting): only what QC's code uses, over WinForms.
' A printing system is a list of page images printed through System.Drawing.Printing; a link renders a control into it.
Namespace DevExpress.XtraPrinting

    Public Enum PrintingSystemCommand
        None = 0
        Print = 1
        PrintDirect = 2
        PageSetup = 3
        Zoom = 4
        ZoomIn = 5
        ZoomOut = 6
        ViewWholePage = 7
        MultiplePages = 8
        ShowFirstPage = 9
        ShowPrevPage = 10
        ShowNextPage = 11
        ShowLastPage = 12
        ClosePreview = 13
    End Enum

    Public Class PrintingSystem
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize
        Private _index As Integer
        Friend ReadOnly Pages As New List(Of Image)
        Friend Landscape As Boolean
        Friend ReadOnly Document As New Drawing.Printing.PrintDocument
        Friend Event DocumentChanged As EventHandler

        Public Sub New()
            AddHandler Document.BeginPrint, Sub(s, e) _index = 0
            AddHandler Document.PrintPage, AddressOf PrintPage
        End Sub
        Public Sub New(container As ComponentModel.IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Friend Sub SetPages(pages As IEnumerable(Of Image))
            Me.Pages.Clear()
            Me.Pages.AddRange(pages)
            RaiseEvent DocumentChanged(Me, EventArgs.Empty)
        End Sub

        ' Paper size in 1/100 inch (A4 when no printer is set up) and the printable part of it.
        Friend ReadOnly Property PaperSize As Size
            Get
                Try
                    Dim b = Document.DefaultPageSettings.Bounds
                    Return b.Size
                Catch
                    Return If(Landscape, New Size(1169, 827), New Size(827, 1169))
                End Try
            End Get
        End Property

        Friend ReadOnly Property PrintArea As Rectangle
            Get
                Try
                    Dim m = Document.DefaultPageSettings.Margins
                    Return New Rectangle(m.Left, m.Top, PaperSize.Width - m.Left - m.Right, PaperSize.Height - m.Top - m.Bottom)
                Catch
                    Return New Rectangle(100, 100, PaperSize.Width - 200, PaperSize.Height - 200)
                End Try
            End Get
        End Property

        ' Draws page i into r, a page of paper at the given zoom.
        Friend Sub DrawPage(g As Graphics, i As Integer, r As Rectangle, zoom As Double)
            Dim img = Pages(i), a = PrintArea
            Dim f = Math.Min(a.Width / img.Width, a.Height / img.Height) * zoom
            g.DrawImage(img, CSng(r.X + a.X * zoom), CSng(r.Y + a.Y * zoom), CSng(img.Width * f), CSng(img.Height * f))
        End Sub

        Private Sub PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs)
            If _index < Pages.Count Then DrawPage(e.Graphics, _index, e.PageBounds, 1)
            _index += 1
            e.HasMorePages = _index < Pages.Count
        End Sub

        Public Sub Print()
            Document.Print()
        End Sub

        Public Sub PrintDlg()
            Using d As New PrintDialog With {.Document = Document, .UseEXDialog = True}
                If d.ShowDialog() = DialogResult.OK Then Document.Print()
            End Using
        End Sub

        Friend Sub PageSetup()
            Using d As New PageSetupDialog With {.Document = Document}
                If d.ShowDialog() = DialogResult.OK Then RaiseEvent DocumentChanged(Me, EventArgs.Empty)
            End Using
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ' Renders a control (Component) into pages of its printing system, scaled to the page width.
    Public Class PrintableComponentLink
        Inherits ComponentModel.Component
        Public Property PrintingSystem As PrintingSystem
        Public Property Component As Object
        Public Property Landscape As Boolean

        Public Sub New()
        End Sub
        Public Sub New(ps As PrintingSystem)
            PrintingSystem = ps
        End Sub

        ''' <summary>
        ''' Any WinForms control is painted into one bitmap and cut into slices as high as the print
        ''' area holds at the control's width, so every page is a raster picture; the DevExpress
        ''' link instead builds its pages from a component that implements IPrintable, keeping text
        ''' as text.
        ''' </summary>
        Public Sub CreateDocument()
            If PrintingSystem Is Nothing Then PrintingSystem = New PrintingSystem
            Dim c = TryCast(Component, Global.System.Windows.Forms.Control)
            Dim pages As New List(Of Image)
            If c IsNot Nothing AndAlso c.Width > 0 AndAlso c.Height > 0 Then
                PrintingSystem.Landscape = Landscape
                Try
                    PrintingSystem.Document.DefaultPageSettings.Landscape = Landscape
                Catch
                End Try
                Dim a = PrintingSystem.PrintArea
                Dim pw = a.Width, ph = a.Height
                Using full As New Bitmap(c.Width, c.Height)
                    Using g = Graphics.FromImage(full)
                        Painter.Render(c, g)
                    End Using
                    Dim sliceH = Math.Max(1, CInt(ph * c.Width / pw))
                    For y = 0 To c.Height - 1 Step sliceH
                        Dim h = Math.Min(sliceH, c.Height - y)
                        Dim page As New Bitmap(c.Width, sliceH)
                        Using g = Graphics.FromImage(page)
                            g.Clear(Color.White)
                            g.DrawImage(full, New Rectangle(0, 0, c.Width, h), New Rectangle(0, y, c.Width, h), GraphicsUnit.Pixel)
                        End Using
                        pages.Add(page)
                    Next
                End Using
            End If
            PrintingSystem.SetPages(pages)
        End Sub
    End Class

    ' Paints a control and its children into any Graphics (DrawToBitmap leaves children out under Mono).
    Friend Class Painter
        Inherits Global.System.Windows.Forms.Control
        Private Shared ReadOnly P As New Painter

        Friend Shared Sub Render(c As Global.System.Windows.Forms.Control, g As Graphics)
            Dim st = g.Save()
            g.SetClip(New Rectangle(Point.Empty, c.Size), Drawing2D.CombineMode.Intersect)
            Dim e As New PaintEventArgs(g, New Rectangle(Point.Empty, c.Size))
            P.InvokePaintBackground(c, e)
            P.InvokePaint(c, e)
            For i = c.Controls.Count - 1 To 0 Step -1
                Dim k = c.Controls(i)
                If Not k.Visible AndAlso c.Visible Then Continue For
                g.TranslateTransform(k.Left, k.Top)
                Render(k, g)
                g.TranslateTransform(-k.Left, -k.Top)
            Next
            g.Restore(st)
        End Sub
    End Class

End Namespace
