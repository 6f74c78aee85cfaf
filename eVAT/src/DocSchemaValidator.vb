''' <summary>
''' The schema check of Utils.XsdXmlSchemaValidate and XsdXmlStringSchemaValidate: the declaration
''' check of earDataSchemaValidator, for a file or for XML text.
''' </summary>
Public Class DocSchemaValidator
    Inherits earDataSchemaValidator

    Public Function ValidateAgainstSchema(xmlFile As String, xsdFile As String) As String
        Return Validate(System.IO.File.ReadAllText(xmlFile, System.Text.Encoding.UTF8), xsdFile)
    End Function

    Public Function ValidateStringAgainstSchema(xmlString As String, xsdFile As String) As String
        Return Validate(xmlString, xsdFile)
    End Function
End Class
