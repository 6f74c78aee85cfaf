Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The pictures of Form1's XML and XSD buttons, embedded from My Project/Resources (blank
    ''' placeholders for now).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private Function Picture(name As String) As Global.System.Drawing.Bitmap
            Using stream = GetType(Resources).Assembly.GetManifestResourceStream("teszt_vb." & name & ".png")
                Return New Global.System.Drawing.Bitmap(stream)
            End Using
        End Function

        Friend ReadOnly Property xml_4() As Global.System.Drawing.Bitmap
            Get
                Return Picture("xml_4")
            End Get
        End Property

        Friend ReadOnly Property xsd() As Global.System.Drawing.Bitmap
            Get
                Return Picture("xsd")
            End Get
        End Property
    End Module
End Namespace
