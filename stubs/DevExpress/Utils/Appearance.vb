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
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Options.UseFont = True : RaiseEvent Changed(Me, EventArgs.Empty)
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
