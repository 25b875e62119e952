Namespace My.Resources

    'The images and cursors the chart reads, all blank placeholders (Resources\blank.cur, blank.png).
    'The cursors are cursor-file bytes for CursorConverter. chart4 is kept as PNG bytes, so the
    'build embeds no serialized objects, and is made a Bitmap here.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _5() As Byte()
            Get
                Return CType(ResourceManager.GetObject("_5"), Byte())
            End Get
        End Property

        Friend ReadOnly Property chart4() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject("chart4"), Byte())))
            End Get
        End Property

        Friend ReadOnly Property Circle() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Circle"), Byte())
            End Get
        End Property

        Friend ReadOnly Property HLine() As Byte()
            Get
                Return CType(ResourceManager.GetObject("HLine"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Line() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Line"), Byte())
            End Get
        End Property

        Friend ReadOnly Property PLine() As Byte()
            Get
                Return CType(ResourceManager.GetObject("PLine"), Byte())
            End Get
        End Property

        Friend ReadOnly Property VLine() As Byte()
            Get
                Return CType(ResourceManager.GetObject("VLine"), Byte())
            End Get
        End Property
    End Module
End Namespace
