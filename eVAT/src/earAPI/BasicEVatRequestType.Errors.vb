Imports System.IO
Imports System.Xml.Serialization

Namespace earAPI
''' <summary>
''' The error side of a request: what Utils.writeErrorMessages reads after a failed send.
''' </summary>
Partial Public Class BasicEVatRequestType

    ''' <summary>
    ''' The error reply of the last send read from errorresponse, or Nothing when there is none or
    ''' it is not a GeneralErrorResponse.
    ''' </summary>
    <XmlIgnore()>
    Public ReadOnly Property GeneralError() As GeneralErrorResponse
        Get
            Try
                Return ReadGeneralError()
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Why errorresponse could not be read as a GeneralErrorResponse, as an ERROR result; Nothing
    ''' when there is no error reply or it was read.
    ''' </summary>
    <XmlIgnore()>
    Public ReadOnly Property GeneralException() As BasicResultType
        Get
            Try
                ReadGeneralError()
                Return Nothing
            Catch ex As Exception
                Return New BasicResultType With {.funcCode = FunctionCodeType.ERROR,
                                                 .errorCode = "PROGRAM_ERROR",
                                                 .message = ex.GetBaseException().Message}
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The technical validation messages of the error reply; empty when there are none.
    ''' </summary>
    Public Function getTechnicalValidationMessages() As TechnicalValidationResultType()
        Dim reply As GeneralErrorResponse = GeneralError
        If reply Is Nothing OrElse reply.technicalValidationMessages Is Nothing Then Return New TechnicalValidationResultType() {}
        Return reply.technicalValidationMessages.ToArray()
    End Function

    ''' <summary>
    ''' Nothing for an empty errorresponse; throws when it is not a GeneralErrorResponse.
    ''' </summary>
    Private Function ReadGeneralError() As GeneralErrorResponse
        If String.IsNullOrEmpty(errorresponse) Then Return Nothing
        Dim reply As GeneralErrorResponse
        Using reader As New StringReader(errorresponse)
            reply = DirectCast(New XmlSerializer(GetType(GeneralErrorResponse)).Deserialize(reader), GeneralErrorResponse)
        End Using
        ' The serializer gives an empty list when the reply has no messages; writeErrorMessages
        ' tells the two kinds of reply apart by Nothing.
        If reply.technicalValidationMessages IsNot Nothing AndAlso reply.technicalValidationMessages.Count = 0 Then reply.technicalValidationMessages = Nothing
        Return reply
    End Function
End Class
End Namespace
