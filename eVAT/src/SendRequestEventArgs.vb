''' <summary>
''' Carries one call to the service: the path and XML going out, an optional binary part, and the
''' reply (or error reply) coming back.
''' </summary>
Public Class SendRequestEventArgs
    Inherits EventArgs

    Public Property uri As String
    Public Property xmldata As String
    Public Property response As String
    Public Property errorresponse As String
    ''' <summary>
    ''' The binary part sent by SendMultipart, or the file part of a multipart reply.
    ''' </summary>
    Public Property binaryData As Byte()
    Public Property fileName As String
End Class
