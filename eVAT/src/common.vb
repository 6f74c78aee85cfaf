' Validates an XML string against three fixed XSD files and returns all problems found as one
' text. Validate clears the shared message field, loads earData.xsd, earBase.xsd and common.xsd
' from the folder of the given schema path, then reads the whole document. The two handlers and
' the catch block each append to that field, separated by CRLF, so messages keep the order in
' which they were raised. ErrorHandlingEventArgs separately carries an exception together with a
' changeable NeedThrow flag.
Option Strict On

Public Class earDataSchemaValidator
    Private strSchemaMess As String = String.Empty

    Public Function Validate(xml As String, schemaPath As String) As String
        strSchemaMess = String.Empty
        ' Only the existence of schemaPath is checked, and only its directory is used below. A
        ' missing file returns this message at once, without falling through to "XML OK".
        If Not System.IO.File.Exists(schemaPath) Then Return "Nem található az XSD fájl: " & schemaPath
        Try
            Dim settings As System.Xml.XmlReaderSettings = New System.Xml.XmlReaderSettings()
            settings.ValidationType = System.Xml.ValidationType.Schema
            settings.ValidationFlags = System.Xml.Schema.XmlSchemaValidationFlags.ProcessInlineSchema Or System.Xml.Schema.XmlSchemaValidationFlags.ReportValidationWarnings Or System.Xml.Schema.XmlSchemaValidationFlags.ProcessIdentityConstraints Or System.Xml.Schema.XmlSchemaValidationFlags.AllowXmlAttributes
            ' With this handler attached, validation errors and warnings are reported here instead
            ' of being thrown, so the read loop runs to the end and collects them all.
            AddHandler settings.ValidationEventHandler, AddressOf settings_ValidationEventHandler
            Dim schemaDir As String = System.IO.Path.GetDirectoryName(schemaPath)
            ' The three schemas must sit beside schemaPath. If one is missing, Create throws, and
            ' the catch records that message.
            Using earDataReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(System.IO.Path.Combine(schemaDir, "earData.xsd")), earBaseReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(System.IO.Path.Combine(schemaDir, "earBase.xsd")), commonReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(System.IO.Path.Combine(schemaDir, "common.xsd"))
                settings.Schemas.Add(System.Xml.Schema.XmlSchema.Read(earDataReader, AddressOf Schema_ValidationEventHandler))
                settings.Schemas.Add(System.Xml.Schema.XmlSchema.Read(earBaseReader, AddressOf Schema_ValidationEventHandler))
                settings.Schemas.Add(System.Xml.Schema.XmlSchema.Read(commonReader, AddressOf Schema_ValidationEventHandler))
            End Using
            Dim str As System.IO.StringReader = New System.IO.StringReader(xml)
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(str, settings)
                ' Reading every node without acting on it is what drives the validation.
                While reader.Read()
                End While
            End Using
            str.Close()
        Catch ex As Exception
            If Not String.IsNullOrEmpty(strSchemaMess) Then strSchemaMess &= vbCrLf
            strSchemaMess &= ex.Message
        End Try

        If String.IsNullOrEmpty(strSchemaMess) Then strSchemaMess = "XML OK"
        Return strSchemaMess
    End Function

    Private Sub Schema_ValidationEventHandler(ByVal sender As Object, ByVal e As System.Xml.Schema.ValidationEventArgs)
        If Not String.IsNullOrEmpty(strSchemaMess) Then strSchemaMess &= vbCrLf
        strSchemaMess &= e.Message
    End Sub

    Private Sub settings_ValidationEventHandler(ByVal sender As Object, ByVal e As System.Xml.Schema.ValidationEventArgs)
        If Not String.IsNullOrEmpty(strSchemaMess) Then strSchemaMess &= vbCrLf
        ' Each entry adds the line and column from the event's exception, so one validation
        ' problem takes three CRLF-separated lines.
        strSchemaMess &= "Hibaüzenet: " & e.Message & vbCrLf & "Hiba sora: " & e.Exception.LineNumber.ToString() & vbCrLf & "Hiba pozíció: " & e.Exception.LinePosition.ToString()
    End Sub

End Class
Public Class ErrorHandlingEventArgs
    Private _Exception As System.Exception
    Private _NeedThrow As Boolean
    Public Sub New(ByVal ex As System.Exception, ByVal NeedThrow As Boolean)
        _NeedThrow = NeedThrow
        _Exception = ex
    End Sub
    Public ReadOnly Property Exception() As System.Exception
        Get
            Return _Exception
        End Get
    End Property
    Public Property NeedThrow() As Boolean
        Get
            Return _NeedThrow
        End Get
        Set(ByVal Value As Boolean)
            _NeedThrow = Value
        End Set
    End Property
End Class
