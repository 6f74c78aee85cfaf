''' <summary>
''' A StringWriter that reports the encoding it was given, so an XML writer on it declares that
''' encoding instead of utf-16.
''' </summary>
Public Class StringWriterWithEncoding
    Inherits System.IO.StringWriter

    Private ReadOnly _encoding As System.Text.Encoding

    Public Sub New(encoding As System.Text.Encoding)
        _encoding = encoding
    End Sub

    Public Overrides ReadOnly Property Encoding As System.Text.Encoding
        Get
            Return _encoding
        End Get
    End Property
End Class
