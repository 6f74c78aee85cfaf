''' <summary>
''' Combines building an XML string, sending a given string, a signature step, and readable and
''' writable response and error-response text.
''' </summary>
Public Interface NavInterface

    Function GenXML() As String
    Sub Send(ByVal xmldata As String)
    Property response As String
    Property errorresponse As String
    Sub Signature()
End Interface
