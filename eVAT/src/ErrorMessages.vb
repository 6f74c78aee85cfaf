''' <summary>
''' Holds one validation outcome (result code, result text, message and error code) on top of the
''' inherited result members.
''' </summary>
Public Class ErrorMessages
    Inherits earAPI.BasicResultType

    Public Property validationResultCode() As earAPI.BusinessResultCodeType
    Public Property validationResult() As String
    Public Property validationMessage() As String
    Public Property validationErrorCode() As String

End Class
