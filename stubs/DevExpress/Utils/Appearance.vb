' Stand-in for the DevExpress WinForms suite (DevExpress.Utils appearance types shared by all controls).
Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    Public Class AppearanceOptions
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseBorderColor As Boolean
    End Class

    ' Colours, font and alignment of one visual element; the controls read these when they paint.
    Public Class AppearanceObject
        Private _back As Color = Color.Empty, _fore As Color = Color.Empty, _font As Font = Global.System.Windows.Forms.Control.DefaultFont
        Friend Event Changed As EventHandler
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Options.UseBackColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : Options.UseForeColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Sub New()
        End Sub
        ' With a font it only borrows (a cell's font, which its row or column holds).
        Friend Sub New(font As Font)
            _font = font
        End Sub
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                Dim old = _font
                _font = value : Options.UseFont = True : RaiseEvent Changed(Me, EventArgs.Empty)
                Fonts.Replace(Me, old, value)
            End Set
        End Property
        Public Property BorderColor As Color = Color.Empty
        Public Property GradientMode As Global.System.Drawing.Drawing2D.LinearGradientMode
        Public ReadOnly Property TextOptions As New TextOptions
        Public ReadOnly Property Options As New AppearanceOptions
        ' Puts the colours and font that were set onto a WinForms control.
        Friend Sub ApplyTo(c As Global.System.Windows.Forms.Control)
            If Options.UseFont Then c.Font = _font
            If Options.UseForeColor AndAlso Not _fore.IsEmpty Then c.ForeColor = _fore
            If Options.UseBackColor AndAlso Not _back.IsEmpty Then c.BackColor = _back
        End Sub
    End Class

    ' Fonts the stand-in's objects hold, made by them or handed to them (the program's New Font):
    ' each is disposed here, on the UI thread, when its holder replaces it or is gone. Mono's GDI+
    ' aborts the process when its finalizer thread frees a font while the UI thread draws.
    Friend Module Fonts
        Private ReadOnly Held As New List(Of KeyValuePair(Of WeakReference, Font))
        Private Swept As Integer
        ' holder now holds value in place of old, which is freed.
        Friend Sub Replace(holder As Object, old As Font, value As Font)
            If old Is value Then Exit Sub
            SyncLock Held
                If value IsNot Nothing AndAlso value IsNot Global.System.Windows.Forms.Control.DefaultFont Then Held.Add(New KeyValuePair(Of WeakReference, Font)(New WeakReference(holder), value))
                Free(holder, old)
                ' The fonts of holders that have gone, once the list has doubled since the last look.
                If Held.Count > 2 * Swept + 16 Then
                    For Each h In Held.Where(Function(x) Not x.Key.IsAlive).ToList()
                        Free(Nothing, h.Value)
                    Next
                    Swept = Held.Count
                End If
            End SyncLock
        End Sub
        ' holder now holds value (Nothing: none) in place of the font it held.
        Friend Sub Hold(holder As Object, value As Font)
            SyncLock Held
                Replace(holder, Held.FirstOrDefault(Function(x) x.Key.Target Is holder).Value, value)
            End SyncLock
        End Sub
        ' A bold font of f, which holder keeps in made until f changes.
        Friend Function Bold(holder As Object, f As Font, ByRef madeOf As Font, ByRef made As Font) As Font
            If f IsNot madeOf Then
                Dim old = made
                madeOf = f : made = New Font(f, FontStyle.Bold)
                Replace(holder, old, made)
            End If
            Return made
        End Function
        ' Disposes f if holder held it (Nothing: a holder that has gone) and no other holder does.
        Friend Sub Free(holder As Object, f As Font)
            SyncLock Held
                If Held.RemoveAll(Function(x) x.Value Is f AndAlso x.Key.Target Is holder) > 0 AndAlso Not Held.Any(Function(x) x.Value Is f) Then f.Dispose()
            End SyncLock
        End Sub
    End Module

    ' How a value is turned into text: FormatString is a .NET format ("n2", "dd.MM.yyyy" or "{0:n2}").
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Friend Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatType <> FormatType.None AndAlso Not String.IsNullOrEmpty(FormatString) Then
                Try
                    If FormatString.Contains("{") Then Return String.Format(FormatString, value)
                    If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
                Catch
                End Try
            End If
            If TypeOf value Is Date Then Return CDate(value).ToString("d")
            Return Convert.ToString(value)
        End Function
    End Class

End Namespace
