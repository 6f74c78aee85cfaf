Imports System.Xml.Serialization

''' <summary>
''' A declaration written by the library's own classes.
''' </summary>
Public Module TestDeclaration
    Public Function Xml() As String
        ' Only the header is filled; the form tests expect the other members to serialize with
        ' their defaults, for example declarationType as NONE.
        Dim declaration As New earData.VatDeclarationData With {.declarationInfo = New earData.DeclarationInfoType With {
            .taxNumber = "12345678", .declarationPeriodStart = #2025-10-01#, .declarationPeriodEnd = #2025-10-31#, .version = "1"}}
        ' The UTF-8 encoding is what the serializer writes into the XML declaration.
        Dim writer As New StringWriterWithEncoding(Encoding.UTF8)
        Dim serializer As New XmlSerializer(GetType(earData.VatDeclarationData))
        serializer.Serialize(writer, declaration)
        Return writer.ToString()
    End Function
End Module
