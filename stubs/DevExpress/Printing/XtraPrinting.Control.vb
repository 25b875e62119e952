' Stand-in for the DevExpress WinForms suite (DevExpress.XtraPrinting.Control): only what QC's code uses, over WinForms.
Namespace DevExpress.XtraPrinting.Control

    ' Shows the pages of PrintingSystem one under another at Zoom and runs the preview bar's commands.
    Public Class PrintControl
        Inherits Global.System.Windows.Forms.Panel
        Private _ps As PrintingSystem, _zoom As Double = 1, _columns As Integer = 1
        Private ReadOnly _canvas As New Panel
        Friend Event ViewChanged As EventHandler

        Public Sub New()
            AutoScroll = True
            BackColor = SystemColors.AppWorkspace
            Controls.Add(_canvas)
            AddHandler _canvas.Paint, AddressOf PaintPages
            AddHandler Scroll, Sub(s, e) RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        Public Property PrintingSystem As PrintingSystem
            Get
                Return _ps
            End Get
            Set(value As PrintingSystem)
                If _ps IsNot Nothing Then RemoveHandler _ps.DocumentChanged, AddressOf Reload
                _ps = value
                If _ps IsNot Nothing Then AddHandler _ps.DocumentChanged, AddressOf Reload
                Reload(Me, EventArgs.Empty)
            End Set
        End Property

        Friend ReadOnly Property PageCount As Integer
            Get
                Return If(_ps?.Pages.Count, 0)
            End Get
        End Property

        Private ReadOnly Property PageSize As Size
            Get
                Dim s = If(_ps?.PaperSize, New Size(827, 1169))
                Return New Size(CInt(s.Width * _zoom), CInt(s.Height * _zoom))
            End Get
        End Property

        Friend ReadOnly Property Page As Integer
            Get
                Return Math.Min(Math.Max(0, PageCount - 1), -AutoScrollPosition.Y \ (PageSize.Height + 10) * _columns)
            End Get
        End Property

        Friend Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _zoom = Math.Max(0.1, Math.Min(5, value))
                Reload(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Reload(sender As Object, e As EventArgs)
            Dim p = PageSize, rows = (PageCount + _columns - 1) \ _columns
            _canvas.Size = New Size(_columns * (p.Width + 10) + 10, rows * (p.Height + 10) + 10)
            _canvas.Invalidate()
            RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub PaintPages(sender As Object, e As PaintEventArgs)
            Dim p = PageSize
            For i = 0 To PageCount - 1
                Dim r As New Rectangle(10 + (i Mod _columns) * (p.Width + 10), 10 + (i \ _columns) * (p.Height + 10), p.Width, p.Height)
                If Not r.IntersectsWith(e.ClipRectangle) Then Continue For
                e.Graphics.FillRectangle(Brushes.White, r)
                e.Graphics.DrawRectangle(Pens.Gray, r)
                _ps.DrawPage(e.Graphics, i, r, _zoom)
            Next
        End Sub

        Private Sub ShowPage(i As Integer)
            If PageCount = 0 Then Exit Sub
            i = Math.Max(0, Math.Min(PageCount - 1, i))
            AutoScrollPosition = New Point(0, (i \ _columns) * (PageSize.Height + 10))
            RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub Execute(cmd As PrintingSystemCommand)
            If _ps Is Nothing Then Exit Sub
            Try
                Select Case cmd
                    Case PrintingSystemCommand.Print : _ps.PrintDlg()
                    Case PrintingSystemCommand.PrintDirect : _ps.Print()
                    Case PrintingSystemCommand.PageSetup : _ps.PageSetup()
                    Case PrintingSystemCommand.ZoomIn : Zoom = _zoom * 1.25
                    Case PrintingSystemCommand.ZoomOut : Zoom = _zoom / 1.25
                    Case PrintingSystemCommand.ViewWholePage : _columns = 1 : Zoom = Math.Max(0.1, (ClientSize.Height - 20) / _ps.PaperSize.Height)
                    ' MultiplePages always lays the pages out two across, zoomed to fit the width,
                    ' while the DevExpress command instead drops down a grid for choosing how many
                    ' pages to show at once.
                    Case PrintingSystemCommand.MultiplePages : _columns = 2 : Zoom = Math.Max(0.1, (ClientSize.Width - 30) / 2 / _ps.PaperSize.Width)
                    Case PrintingSystemCommand.ShowFirstPage : ShowPage(0)
                    Case PrintingSystemCommand.ShowPrevPage : ShowPage(Page - 1)
                    Case PrintingSystemCommand.ShowNextPage : ShowPage(Page + 1)
                    Case PrintingSystemCommand.ShowLastPage : ShowPage(PageCount - 1)
                    Case PrintingSystemCommand.ClosePreview : FindForm()?.Close()
                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message, Text)
            End Try
        End Sub
    End Class

End Namespace
