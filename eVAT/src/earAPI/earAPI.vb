' Defines the serializable request and reply classes for the VAT interface, plus the shared
' request base that turns a request into XML, signs it and sends it. A caller fills a concrete
' request and calls GenXML with a root element name. That call first runs Signature to fill
' user.requestSignature and then serializes the object. The XML then goes to Send, or to
' SendMultipart when binary data travels with it. Both send methods derive the endpoint name from
' the runtime class name and store the reply in response or errorresponse. Requests carrying bytes
' override Signature so the hash of those bytes becomes part of the signed text, and the remaining
' classes map one to one onto XML elements.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml.Serialization

Namespace earAPI
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryVatDeclarationDataRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryTaxCodeCatalogRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryInvoiceTaxCodeRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDocumentListResultRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDocumentListRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationProcessingStatusRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationListRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationDataRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryCustomsDeclarationTaxCodeRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryCustomsDeclarationDigestRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryAttachmentListRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PurgeAttachmentRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationUploadRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationSubmissionRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationPartitionRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationFinalizeRequestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageAttachmentUploadRequestType)), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Partial Public Class BasicEVatRequestType
    Inherits BasicRequestType
    Implements NavBasic
    Implements NavInterface

    ''' <summary>
    ''' Reply holders filled by Send and SendMultipart. They start as empty strings rather than
    ''' Nothing, so string operations on them before the first send do not fail.
    ''' </summary>
    Private _response As String, _errorresponse As String
    ''' <summary>
    ''' Byte reply buffer exposed through multipartResponse; the constructor resets it to Nothing.
    ''' </summary>
    Private _multipartResponse() As Byte
    ''' <summary>
    ''' Backing field for software, which, unlike the three reply fields, is serialized as part of
    ''' the request.
    ''' </summary>
    Private _software As SoftwareType

    ''' <summary>
    ''' Builds a request with empty header, user and software objects, then passes them through
    ''' SetHeader, SetSoftware and SetUser in that order.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        _response = String.Empty
        _errorresponse = String.Empty
        _multipartResponse = Nothing

        ' Must run before the Set calls below, otherwise they would receive Nothing instead of
        ' fresh objects.
        CreateEmptyObject()
        SetHeader(header)
        ' software goes through an Object variable and comes back with DirectCast. Whatever tmp
        ' holds afterwards has to be a SoftwareType or Nothing, otherwise the constructor throws
        ' an InvalidCastException.
        Dim tmp As Object = software
        SetSoftware(tmp)
        ' Writing tmp back means a different SoftwareType object placed in it replaces the one
        ' created by CreateEmptyObject.
        software = DirectCast(tmp, SoftwareType)

        ' Receives both the user object and the header, after SetHeader has already run on that
        ' header.
        SetUser(user, header)

    End Sub

    ''' <summary>
    ''' Replaces header, user and software with new, empty instances, so calling it after setup
    ''' discards whatever values they held.
    ''' </summary>
    Private Sub CreateEmptyObject() Implements NavBasic.CreateEmptyObject
        header = New BasicHeaderType
        user = New UserHeaderType
        software = New SoftwareType
    End Sub

    ''' <summary>
    ''' XmlIgnore keeps the reply text out of the serialized request, so GenXML never echoes an
    ''' earlier reply back to the service.
    ''' </summary>
    <XmlIgnore()>
    Public Property response() As String Implements NavInterface.response
        Get
            Return _response
        End Get
        Set(ByVal Value As String)
            _response = Value
        End Set
    End Property
    <XmlIgnore()>
    Public Property errorresponse() As String Implements NavInterface.errorresponse
        Get
            Return _errorresponse
        End Get
        Set(ByVal Value As String)
            _errorresponse = Value
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML like the text replies. The array is stored and returned by reference, so
    ''' later changes to its elements are visible through this property.
    ''' </summary>
    <XmlIgnore()>
    Public Property multipartResponse() As Byte()
        Get
            Return _multipartResponse
        End Get
        Set(ByVal Value() As Byte)
            _multipartResponse = Value
        End Set
    End Property

    ''' <summary>
    ''' Serializes the object under the root element given by its runtime type's own attributes,
    ''' with the common namespace bound to the prefix common. It does not call Signature, so
    ''' user.requestSignature is written exactly as it stands; use the overload with a root name to
    ''' sign first.
    ''' </summary>
    Public Overloads Function GenXML() As String Implements NavInterface.GenXML
        Dim ns As XmlSerializerNamespaces = New XmlSerializerNamespaces()

        ' Binding the prefix makes elements from that namespace appear as common: with the
        ' declaration placed on the root element.
        ns.Add("common", "http://schemas.nav.gov.hu/NTCA/1.0/common")
        ' The serializer is built for Me.GetType(), the runtime subclass, so that subclass's
        ' members and root attribute are used. The XmlInclude list on this class matters only
        ' where a reference typed as this base is serialized.
        Dim serializer As XmlSerializer = New XmlSerializer(Me.GetType())
        ' XmlSerializer writes the encoding in the XML declaration from the writer's Encoding
        ' property, and a plain StringWriter reports UTF-16, so the writer here is constructed
        ' with UTF-8.
        Using writer As StringWriter = New StringWriterWithEncoding(System.Text.Encoding.UTF8)
            serializer.Serialize(writer, Me, ns)
            ' Assigning to the function name sets the return value; the text is read before the
            ' Using block disposes the writer.
            GenXML = writer.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Signs first and then serializes under an explicit root element name in the api namespace, so
    ''' one class can be written under whatever element name a call needs. Because Signature runs on
    ''' every call, each call recomputes requestSignature from the current requestId, utcDate and
    ''' signKey.
    ''' </summary>
    Public Overloads Function GenXML(ByVal rootElementName As String) As String
        ' Must come before serialization: the signature is an element of user, and signing
        ' afterwards would leave the earlier or empty value in the returned XML.
        Signature()
        Dim ns As XmlSerializerNamespaces = New XmlSerializerNamespaces()

        ns.Add("common", "http://schemas.nav.gov.hu/NTCA/1.0/common")
        ' This root attribute replaces any XmlRoot attribute on the runtime type, so the element
        ' name and namespace come only from rootElementName and the namespace set next.
        Dim rootAttribute As XmlRootAttribute = New XmlRootAttribute(rootElementName)
        rootAttribute.Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api"
        rootAttribute.IsNullable = False
        Dim serializer As XmlSerializer = New XmlSerializer(Me.GetType(), rootAttribute)
        ' Uses the same UTF-8 writer type as the parameterless overload, so both overloads produce
        ' text in the same way.
        Using stringWriter As StringWriterWithEncoding = New StringWriterWithEncoding(System.Text.Encoding.UTF8)
            serializer.Serialize(stringWriter, Me, ns)
            GenXML = stringWriter.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Posts xmldata to an endpoint named after the runtime class: every occurrence of Request is
    ''' removed and the first letter is lowercased. For example, ManageAttachmentUploadRequest
    ''' becomes ManageAttachmentUpload and then manageAttachmentUpload. A class whose name ends in
    ''' RequestType keeps the Type suffix, so BasicEVatRequestType itself would give basicEVatType.
    ''' </summary>
    Public Overloads Sub Send(ByVal xmldata As String) Implements NavInterface.Send
        Dim evArg As New SendRequestEventArgs

        ' Replace runs twice, once for the first letter and once for the rest, and both calls
        ' produce the same stripped name.
        evArg.uri = (Left(Me.GetType.Name.Replace("Request", ""), 1)).ToLower & Me.GetType.Name.Replace("Request", "").Substring(1)
        evArg.xmldata = xmldata

        ' Utils.Send receives the event args object, and after it returns the reply is read back
        ' from its response and errorresponse members.
        Utils.Send(evArg)
        ' A non-empty response wins and errorresponse is copied only otherwise. The property not
        ' assigned keeps its earlier value, so a reused request object can still show a reply from
        ' a previous send.
        If Not String.IsNullOrEmpty(evArg.response) Then
            response = evArg.response
        Else
            errorresponse = evArg.errorresponse
        End If
    End Sub

    ''' <summary>
    ''' Multipart variant of Send: the XML and the binary partition are handed to
    ''' Utils.SendMultipart together, with fileName labelling the binary part. fileName defaults to
    ''' declaration.xml.gz, and the endpoint name is derived as in Send with one extra mapping.
    ''' </summary>
    Public Overloads Sub SendMultipart(ByVal xmldata As String, partitionData() As Byte, Optional ByVal fileName As String = "declaration.xml.gz")

        ' Unlike Send, the stripped class name is computed once and reused for both halves of the
        ' endpoint name.
        Dim evArg As New SendRequestEventArgs, uriName As String = Me.GetType.Name.Replace("Request", "")

        ' A class named ManageDeclarationPartitionUploadRequest strips to
        ' ManageDeclarationPartitionUpload and is mapped here. It therefore posts to
        ' manageDeclarationPartition, the same endpoint as ManageDeclarationPartitionRequest.
        If uriName = "ManageDeclarationPartitionUpload" Then uriName = "ManageDeclarationPartition"
        ' LCase of the first character joined to the untouched rest; for example,
        ' ManageDeclarationPartition becomes manageDeclarationPartition.
        evArg.uri = (LCase(Left(uriName, 1))) & uriName.Substring(1)
        evArg.xmldata = xmldata
        ' The bytes travel beside the XML, since the byte properties of the request classes below
        ' are XmlIgnore and never appear in GenXML output.
        evArg.binaryData = partitionData
        evArg.fileName = fileName

        ' uri, xmldata, binaryData and fileName reach Utils.SendMultipart through evArg, and the
        ' reply is read back from the same object.
        Utils.SendMultipart(evArg)
        ' Same reply rule as Send: response if it is non-empty, errorresponse otherwise.
        If Not String.IsNullOrEmpty(evArg.response) Then
            response = evArg.response
        Else
            errorresponse = evArg.errorresponse
        End If
    End Sub

    ''' <summary>
    ''' Builds the text to sign by joining header.requestId, utcDate formatted as yyyyMMddHHmmss,
    ''' and signKey. Its SHA3-512 hash goes into user.requestSignature, with cryptoType naming the
    ''' algorithm. Because GenXML(rootElementName) calls this overridable member, a subclass
    ''' override runs there instead.
    ''' </summary>
    Public Overridable Sub Signature() Implements NavInterface.Signature
        With user
            ' The format yields 14 digits with no separators and a 24-hour clock (HH), so one in
            ' the afternoon is written 13; any change to this format or to the order of the parts
            ' changes every signature.
            Dim base As String = (header.requestId) & utcDate.ToString("yyyyMMddHHmmss") & signKey

            ' cryptoType is set together with Value and has to name the same hash function that
            ' computes Value on the next line.
            .requestSignature.cryptoType = "SHA3-512"
            .requestSignature.Value = SHA3.SHA3.CalculateSHA3(base, SHA3.SHA3Bitsize.SHA512)
        End With
    End Sub

    ''' <summary>
    ''' Serialized with the request, unlike the reply properties; the constructor leaves it
    ''' non-Nothing unless SetSoftware put Nothing into tmp.
    ''' </summary>
    Public Property software() As SoftwareType
        Get
            Return _software
        End Get
        Set(ByVal Value As SoftwareType)
            _software = Value
        End Set
    End Property

End Class

''' <summary>
''' Root-level request for uploading an attachment. The attachment bytes stay out of the XML and are
''' bound to the request only through their hash inside the signature.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageAttachmentUploadRequest
    Inherits ManageAttachmentUploadRequestType
    ''' <summary>
    ''' Raw attachment bytes; assign them before signing, because Signature hashes whatever this
    ''' holds at that moment.
    ''' </summary>
    Private _attachmentData As Byte()

    <XmlIgnore()>
    Public Property AttachmentData() As Byte()
        Get
            Return _attachmentData
        End Get
        Set(ByVal value() As Byte)
            _attachmentData = value
        End Set
    End Property

    ''' <summary>
    ''' Extends the base signing text with the SHA3-512 hash of AttachmentData, so the signature
    ''' changes whenever the bytes change. The parts come in this order: requestId, formatted
    ''' utcDate, signKey, then the attachment hash.
    ''' </summary>
    Public Overrides Sub Signature()
        With user
            ' The attachment is hashed first on its own, and its hash string, not the bytes, is
            ' appended to the text that is hashed again below.
            Dim AttachmentDataHash As String = SHA3.SHA3.CalculateSHA3(AttachmentData, SHA3.SHA3Bitsize.SHA512)
            ' Example of the layout: requestId R1, time text T, key K and attachment hash H give
            ' the text R1TKH, whose SHA3-512 hash becomes the signature value.
            Dim base As String = (header.requestId) & utcDate.ToString("yyyyMMddHHmmss") & signKey & AttachmentDataHash

            .requestSignature.cryptoType = "SHA3-512"
            .requestSignature.Value = SHA3.SHA3.CalculateSHA3(base, SHA3.SHA3Bitsize.SHA512)
        End With
    End Sub
End Class

''' <summary>
''' Root-level request for one compressed declaration partition. Its bytes are excluded from the XML
''' and bound to the request only through their hash in the signature.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationPartitionRequest
    Inherits ManageDeclarationPartitionRequestType
    ''' <summary>
    ''' Compressed declaration bytes; they must be assigned before GenXML(rootElementName) or
    ''' Signature is called.
    ''' </summary>
    Private _compressedDeclaration As Byte()

    <XmlIgnore()>
    Public Property CompressedDeclaration() As Byte()
        Get
            Return _compressedDeclaration
        End Get
        Set(ByVal value() As Byte)
            _compressedDeclaration = value
        End Set
    End Property

    ''' <summary>
    ''' Same scheme as the attachment upload: the base parts followed by the SHA3-512 hash of
    ''' CompressedDeclaration. The bytes later passed to SendMultipart therefore have to be the same
    ''' bytes hashed here.
    ''' </summary>
    Public Overrides Sub Signature()
        With user
            Dim CompressedDeclarationHash As String = SHA3.SHA3.CalculateSHA3(CompressedDeclaration, SHA3.SHA3Bitsize.SHA512)
            ' Same layout as the attachment request, with the hash of the compressed declaration
            ' as the last part.
            Dim base As String = (header.requestId) & utcDate.ToString("yyyyMMddHHmmss") & signKey & CompressedDeclarationHash

            .requestSignature.cryptoType = "SHA3-512"
            .requestSignature.Value = SHA3.SHA3.CalculateSHA3(base, SHA3.SHA3Bitsize.SHA512)
        End With
    End Sub
End Class

''' <summary>
''' Root-level wrapper that lets a general error reply be read as a document root, since
''' GeneralErrorResponseType carries only an XmlType attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class GeneralErrorResponse
    Inherits GeneralErrorResponseType

End Class

''' <summary>
''' General error reply content: the inherited error header members plus the software block and any
''' technical validation messages.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class GeneralErrorResponseType
    Inherits GeneralErrorHeaderResponseType

    Private _software As SoftwareType

    Private _technicalValidationMessages As List(Of TechnicalValidationResultType)

    Public Property software() As SoftwareType
        Get
            Return Me._software
        End Get
        Set(ByVal value As SoftwareType)
            Me._software = value
        End Set
    End Property

    ''' <summary>
    ''' XmlElement on a List makes each item its own technicalValidationMessages element with no
    ''' wrapping element; a list left as Nothing writes no elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("technicalValidationMessages")>
    Public Property technicalValidationMessages() As List(Of TechnicalValidationResultType)
        Get
            Return Me._technicalValidationMessages
        End Get
        Set(ByVal value As List(Of TechnicalValidationResultType))
            Me._technicalValidationMessages = value
        End Set
    End Property
End Class


''' <summary>
''' Describes the calling software. Every member is a String except softwareOperation, and each is
''' written as a child element in the order declared.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class SoftwareType
    Private _softwareId As String

    Private _softwareName As String

    Private _softwareOperation As SoftwareOperationType

    Private _softwareMainVersion As String

    Private _softwareDevName As String

    Private _softwareDevContact As String

    Private _softwareDevCountryCode As String

    Private _softwareDevTaxNumber As String

    Public Property softwareId() As String
        Get
            Return Me._softwareId
        End Get
        Set(ByVal value As String)
            Me._softwareId = value
        End Set
    End Property

    Public Property softwareName() As String
        Get
            Return Me._softwareName
        End Get
        Set(ByVal value As String)
            Me._softwareName = value
        End Set
    End Property

    Public Property softwareOperation() As SoftwareOperationType
        Get
            Return Me._softwareOperation
        End Get
        Set(ByVal value As SoftwareOperationType)
            Me._softwareOperation = value
        End Set
    End Property

    Public Property softwareMainVersion() As String
        Get
            Return Me._softwareMainVersion
        End Get
        Set(ByVal value As String)
            Me._softwareMainVersion = value
        End Set
    End Property

    Public Property softwareDevName() As String
        Get
            Return Me._softwareDevName
        End Get
        Set(ByVal value As String)
            Me._softwareDevName = value
        End Set
    End Property

    Public Property softwareDevContact() As String
        Get
            Return Me._softwareDevContact
        End Get
        Set(ByVal value As String)
            Me._softwareDevContact = value
        End Set
    End Property

    Public Property softwareDevCountryCode() As String
        Get
            Return Me._softwareDevCountryCode
        End Get
        Set(ByVal value As String)
            Me._softwareDevCountryCode = value
        End Set
    End Property

    Public Property softwareDevTaxNumber() As String
        Get
            Return Me._softwareDevTaxNumber
        End Get
        Set(ByVal value As String)
            Me._softwareDevTaxNumber = value
        End Set
    End Property
End Class

''' <summary>
''' Holds a declarationSchema value together with an originalRequestVersion string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class VatDeclarationDataType

    Private _declarationSchema As DeclarationSchemaType

    Private _originalRequestVersion As String

    Public Property declarationSchema() As DeclarationSchemaType
        Get
            Return Me._declarationSchema
        End Get
        Set(ByVal value As DeclarationSchemaType)
            Me._declarationSchema = value
        End Set
    End Property

    Public Property originalRequestVersion() As String
        Get
            Return Me._originalRequestVersion
        End Get
        Set(ByVal value As String)
            Me._originalRequestVersion = value
        End Set
    End Property
End Class

''' <summary>
''' One field of a declaration line: its identifier and its field type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class DeclarationFieldDataType

    Private _fieldId As String

    Private _fieldType As FieldTypeType

    Public Property fieldId() As String
        Get
            Return Me._fieldId
        End Get
        Set(ByVal value As String)
            Me._fieldId = value
        End Set
    End Property

    Public Property fieldType() As FieldTypeType
        Get
            Return Me._fieldType
        End Get
        Set(ByVal value As FieldTypeType)
            Me._fieldType = value
        End Set
    End Property

End Class

''' <summary>
''' One numbered declaration line with its list of field entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class DeclarationLineDataType

    Private _declarationLineNumber As String

    Private _declarationFieldData As List(Of DeclarationFieldDataType)

    ''' <summary>
    ''' DataType integer maps to xs:integer, which has no size limit, so the serializer requires a
    ''' String property here rather than a numeric type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property declarationLineNumber() As String
        Get
            Return Me._declarationLineNumber
        End Get
        Set(ByVal value As String)
            Me._declarationLineNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Written as repeated declarationFieldData elements directly under the line, without a wrapper
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("declarationFieldData")>
    Public Property declarationFieldData() As List(Of DeclarationFieldDataType)
        Get
            Return Me._declarationFieldData
        End Get
        Set(ByVal value As List(Of DeclarationFieldDataType))
            Me._declarationFieldData = value
        End Set
    End Property

End Class

''' <summary>
''' A description text with its localization value; a tax code can carry several of these.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class TaxCodeDescriptionType

    Private _localization As LocalizationType

    Private _description As String

    Public Property localization() As LocalizationType
        Get
            Return Me._localization
        End Get
        Set(ByVal value As LocalizationType)
            Me._localization = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return Me._description
        End Get
        Set(ByVal value As String)
            Me._description = value
        End Set
    End Property

End Class

''' <summary>
''' One tax code entry of the catalog, with its transaction code, required subpage, payable and
''' deductible flags, descriptions and declaration lines.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class TaxCodesType

    Private _standardTaxCode As String

    Private _transactionCode As String

    Private _mandatorySubpage As SheetNameType

    ''' <summary>
    ''' These Boolean flags are value types with no matching Specified member, so they are always
    ''' written, and a missing element leaves them False after reading.
    ''' </summary>
    Private _payableTaxCode As Boolean

    Private _deductibleTaxCode As Boolean

    Private _taxCodeDescription As List(Of TaxCodeDescriptionType)

    Private _declarationLineData As List(Of DeclarationLineDataType)

    Public Property standardTaxCode() As String
        Get
            Return Me._standardTaxCode
        End Get
        Set(ByVal value As String)
            Me._standardTaxCode = value
        End Set
    End Property

    Public Property transactionCode() As String
        Get
            Return Me._transactionCode
        End Get
        Set(ByVal value As String)
            Me._transactionCode = value
        End Set
    End Property

    Public Property mandatorySubpage() As SheetNameType
        Get
            Return Me._mandatorySubpage
        End Get
        Set(ByVal value As SheetNameType)
            Me._mandatorySubpage = value
        End Set
    End Property

    Public Property payableTaxCode() As Boolean
        Get
            Return Me._payableTaxCode
        End Get
        Set(ByVal value As Boolean)
            Me._payableTaxCode = value
        End Set
    End Property

    Public Property deductibleTaxCode() As Boolean
        Get
            Return Me._deductibleTaxCode
        End Get
        Set(ByVal value As Boolean)
            Me._deductibleTaxCode = value
        End Set
    End Property

    ''' <summary>
    ''' Both lists below are written as repeated elements of their own names without a wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("taxCodeDescription")>
    Public Property taxCodeDescription() As List(Of TaxCodeDescriptionType)
        Get
            Return Me._taxCodeDescription
        End Get
        Set(ByVal value As List(Of TaxCodeDescriptionType))
            Me._taxCodeDescription = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("declarationLineData")>
    Public Property declarationLineData() As List(Of DeclarationLineDataType)
        Get
            Return Me._declarationLineData
        End Get
        Set(ByVal value As List(Of DeclarationLineDataType))
            Me._declarationLineData = value
        End Set
    End Property

End Class

''' <summary>
''' A tax code catalog with its validity bounds and its list of tax code entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class TaxCodeCatalogType

    Private _validFrom As Date

    Private _validTo As Date

    Private _taxCodes As List(Of TaxCodesType)

    ''' <summary>
    ''' DataType date writes only the calendar part, so any time of day in this Date value is
    ''' dropped on output; a missing element leaves the default Date value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property validFrom() As Date
        Get
            Return Me._validFrom
        End Get
        Set(ByVal value As Date)
            Me._validFrom = value
        End Set
    End Property

    ''' <summary>
    ''' Same date-only rule as validFrom.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property validTo() As Date
        Get
            Return Me._validTo
        End Get
        Set(ByVal value As Date)
            Me._validTo = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("taxCodes")>
    Public Property taxCodes() As List(Of TaxCodesType)
        Get
            Return Me._taxCodes
        End Get
        Set(ByVal value As List(Of TaxCodesType))
            Me._taxCodes = value
        End Set
    End Property

End Class

''' <summary>
''' A warning with result code, error code and message text. It shares validationResultCode and
''' validationErrorCode with ErrorMessages but carries message instead of validationResult and
''' validationMessage.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class VatRelevantWarningType

    Private _validationResultCode As BusinessResultCodeType

    Private _validationErrorCode As String

    Private _message As String

    Public Property validationResultCode() As BusinessResultCodeType
        Get
            Return Me._validationResultCode
        End Get
        Set(ByVal value As BusinessResultCodeType)
            Me._validationResultCode = value
        End Set
    End Property

    Public Property validationErrorCode() As String
        Get
            Return Me._validationErrorCode
        End Get
        Set(ByVal value As String)
            Me._validationErrorCode = value
        End Set
    End Property

    Public Property message() As String
        Get
            Return Me._message
        End Get
        Set(ByVal value As String)
            Me._message = value
        End Set
    End Property

End Class

''' <summary>
''' Receipt totals for one taxpointDate and apNumber, with net and VAT amounts each split into base,
''' storno and return receipts.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class CashRegisterDigestType

    Private _taxpointDate As Date

    Private _apNumber As String

    Private _registerType As RegisterTypeType

    ''' <summary>
    ''' Decimal keeps amounts exact in base ten. All six amounts are value types and are always
    ''' written, as 0 when unset.
    ''' </summary>
    Private _baseReceiptNetAmount As Decimal

    Private _stornoReceiptNetAmount As Decimal

    Private _returnReceiptNetAmount As Decimal

    Private _baseReceiptVatAmount As Decimal

    Private _stornoReceiptVatAmount As Decimal

    Private _returnReceiptVatAmount As Decimal

    ''' <summary>
    ''' Only the date part is serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property taxpointDate() As Date
        Get
            Return Me._taxpointDate
        End Get
        Set(ByVal value As Date)
            Me._taxpointDate = value
        End Set
    End Property

    Public Property apNumber() As String
        Get
            Return Me._apNumber
        End Get
        Set(ByVal value As String)
            Me._apNumber = value
        End Set
    End Property

    Public Property registerType() As RegisterTypeType
        Get
            Return Me._registerType
        End Get
        Set(ByVal value As RegisterTypeType)
            Me._registerType = value
        End Set
    End Property

    Public Property baseReceiptNetAmount() As Decimal
        Get
            Return Me._baseReceiptNetAmount
        End Get
        Set(ByVal value As Decimal)
            Me._baseReceiptNetAmount = value
        End Set
    End Property

    Public Property stornoReceiptNetAmount() As Decimal
        Get
            Return Me._stornoReceiptNetAmount
        End Get
        Set(ByVal value As Decimal)
            Me._stornoReceiptNetAmount = value
        End Set
    End Property

    Public Property returnReceiptNetAmount() As Decimal
        Get
            Return Me._returnReceiptNetAmount
        End Get
        Set(ByVal value As Decimal)
            Me._returnReceiptNetAmount = value
        End Set
    End Property

    Public Property baseReceiptVatAmount() As Decimal
        Get
            Return Me._baseReceiptVatAmount
        End Get
        Set(ByVal value As Decimal)
            Me._baseReceiptVatAmount = value
        End Set
    End Property

    Public Property stornoReceiptVatAmount() As Decimal
        Get
            Return Me._stornoReceiptVatAmount
        End Get
        Set(ByVal value As Decimal)
            Me._stornoReceiptVatAmount = value
        End Set
    End Property

    Public Property returnReceiptVatAmount() As Decimal
        Get
            Return Me._returnReceiptVatAmount
        End Get
        Set(ByVal value As Decimal)
            Me._returnReceiptVatAmount = value
        End Set
    End Property

End Class

''' <summary>
''' Summary of one invoice in a document list: identification, parties, payment, amounts in invoice
''' currency and in the HUF-suffixed properties, and its batchIndex, index, modificationIndex and
''' originalInvoiceNumber values.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class InvoiceDigestType

    Private _invoiceNumber As String

    ''' <summary>
    ''' Integer members default to 0 and are always written, so an output of 0 cannot be told apart
    ''' from a value that was never set.
    ''' </summary>
    Private _batchIndex As Integer

    Private _invoiceOperation As ManageInvoiceOperationType

    Private _invoiceCategory As InvoiceCategoryType

    Private _invoiceIssueDate As Date

    Private _supplierTaxNumber As String

    Private _supplierGroupMemberTaxNumber As String

    Private _supplierName As String

    Private _customerTaxNumber As String

    Private _customerGroupMemberTaxNumber As String

    Private _customerName As String

    Private _paymentMethod As PaymentMethodType

    Private _paymentDate As Date

    Private _invoiceAppearance As InvoiceAppearanceType

    Private _source As SourceType

    Private _invoiceDeliveryDate As Date

    Private _currency As String

    ''' <summary>
    ''' Each amount exists twice, once plain and once in the HUF-suffixed property. Nothing here
    ''' converts between them, so both have to be filled by whoever populates the object.
    ''' </summary>
    Private _invoiceNetAmount As Decimal

    Private _invoiceNetAmountHUF As Decimal

    Private _invoiceVatAmount As Decimal

    Private _invoiceVatAmountHUF As Decimal

    Private _transactionId As String

    Private _index As Integer

    Private _originalInvoiceNumber As String

    Private _modificationIndex As Integer

    Private _insDate As Date

    Private _completenessIndicator As Boolean

    Public Property invoiceNumber() As String
        Get
            Return Me._invoiceNumber
        End Get
        Set(ByVal value As String)
            Me._invoiceNumber = value
        End Set
    End Property

    Public Property batchIndex() As Integer
        Get
            Return Me._batchIndex
        End Get
        Set(ByVal value As Integer)
            Me._batchIndex = value
        End Set
    End Property

    Public Property invoiceOperation() As ManageInvoiceOperationType
        Get
            Return Me._invoiceOperation
        End Get
        Set(ByVal value As ManageInvoiceOperationType)
            Me._invoiceOperation = value
        End Set
    End Property

    Public Property invoiceCategory() As InvoiceCategoryType
        Get
            Return Me._invoiceCategory
        End Get
        Set(ByVal value As InvoiceCategoryType)
            Me._invoiceCategory = value
        End Set
    End Property

    ''' <summary>
    ''' Like paymentDate and invoiceDeliveryDate, only the date part is serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property invoiceIssueDate() As Date
        Get
            Return Me._invoiceIssueDate
        End Get
        Set(ByVal value As Date)
            Me._invoiceIssueDate = value
        End Set
    End Property

    Public Property supplierTaxNumber() As String
        Get
            Return Me._supplierTaxNumber
        End Get
        Set(ByVal value As String)
            Me._supplierTaxNumber = value
        End Set
    End Property

    Public Property supplierGroupMemberTaxNumber() As String
        Get
            Return Me._supplierGroupMemberTaxNumber
        End Get
        Set(ByVal value As String)
            Me._supplierGroupMemberTaxNumber = value
        End Set
    End Property

    Public Property supplierName() As String
        Get
            Return Me._supplierName
        End Get
        Set(ByVal value As String)
            Me._supplierName = value
        End Set
    End Property

    Public Property customerTaxNumber() As String
        Get
            Return Me._customerTaxNumber
        End Get
        Set(ByVal value As String)
            Me._customerTaxNumber = value
        End Set
    End Property

    Public Property customerGroupMemberTaxNumber() As String
        Get
            Return Me._customerGroupMemberTaxNumber
        End Get
        Set(ByVal value As String)
            Me._customerGroupMemberTaxNumber = value
        End Set
    End Property

    Public Property customerName() As String
        Get
            Return Me._customerName
        End Get
        Set(ByVal value As String)
            Me._customerName = value
        End Set
    End Property

    Public Property paymentMethod() As PaymentMethodType
        Get
            Return Me._paymentMethod
        End Get
        Set(ByVal value As PaymentMethodType)
            Me._paymentMethod = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property paymentDate() As Date
        Get
            Return Me._paymentDate
        End Get
        Set(ByVal value As Date)
            Me._paymentDate = value
        End Set
    End Property

    Public Property invoiceAppearance() As InvoiceAppearanceType
        Get
            Return Me._invoiceAppearance
        End Get
        Set(ByVal value As InvoiceAppearanceType)
            Me._invoiceAppearance = value
        End Set
    End Property

    Public Property source() As SourceType
        Get
            Return Me._source
        End Get
        Set(ByVal value As SourceType)
            Me._source = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
    Public Property invoiceDeliveryDate() As Date
        Get
            Return Me._invoiceDeliveryDate
        End Get
        Set(ByVal value As Date)
            Me._invoiceDeliveryDate = value
        End Set
    End Property

    Public Property currency() As String
        Get
            Return Me._currency
        End Get
        Set(ByVal value As String)
            Me._currency = value
        End Set
    End Property

    Public Property invoiceNetAmount() As Decimal
        Get
            Return Me._invoiceNetAmount
        End Get
        Set(ByVal value As Decimal)
            Me._invoiceNetAmount = value
        End Set
    End Property

    Public Property invoiceNetAmountHUF() As Decimal
        Get
            Return Me._invoiceNetAmountHUF
        End Get
        Set(ByVal value As Decimal)
            Me._invoiceNetAmountHUF = value
        End Set
    End Property

    Public Property invoiceVatAmount() As Decimal
        Get
            Return Me._invoiceVatAmount
        End Get
        Set(ByVal value As Decimal)
            Me._invoiceVatAmount = value
        End Set
    End Property

    Public Property invoiceVatAmountHUF() As Decimal
        Get
            Return Me._invoiceVatAmountHUF
        End Get
        Set(ByVal value As Decimal)
            Me._invoiceVatAmountHUF = value
        End Set
    End Property

    Public Property transactionId() As String
        Get
            Return Me._transactionId
        End Get
        Set(ByVal value As String)
            Me._transactionId = value
        End Set
    End Property

    Public Property index() As Integer
        Get
            Return Me._index
        End Get
        Set(ByVal value As Integer)
            Me._index = value
        End Set
    End Property

    Public Property originalInvoiceNumber() As String
        Get
            Return Me._originalInvoiceNumber
        End Get
        Set(ByVal value As String)
            Me._originalInvoiceNumber = value
        End Set
    End Property

    Public Property modificationIndex() As Integer
        Get
            Return Me._modificationIndex
        End Get
        Set(ByVal value As Integer)
            Me._modificationIndex = value
        End Set
    End Property

    ''' <summary>
    ''' Without a DataType, insDate is serialized as a full dateTime, keeping the time of day that
    ''' the date-only fields drop.
    ''' </summary>
    Public Property insDate() As Date
        Get
            Return Me._insDate
        End Get
        Set(ByVal value As Date)
            Me._insDate = value
        End Set
    End Property

    ''' <summary>
    ''' Written as true or false; a missing element reads as False.
    ''' </summary>
    Public Property completenessIndicator() As Boolean
        Get
            Return Me._completenessIndicator
        End Get
        Set(ByVal value As Boolean)
            Me._completenessIndicator = value
        End Set
    End Property

End Class

''' <summary>
''' Result of a document list query: a status, the availability window, and three separate lists for
''' invoice, cash register and declaration digests.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")> _
Public Class DocumentListType

    Private _queryResultStatus As QueryResultStatusType

    ''' <summary>
    ''' These two dates have no DataType, so they are serialized as dateTime values including the
    ''' time of day.
    ''' </summary>
    Private _queryResultAvailableFrom As Date

    Private _queryResultAvailableTo As Date


    ''' <summary>
    ''' Each list becomes repeated elements of its own name with no wrapper, and a list left as
    ''' Nothing produces no elements when written.
    ''' </summary>
    Private _invoiceDigest As List(Of InvoiceDigestType)

    Private _cashRegisterDigest As List(Of CashRegisterDigestType)

    Private _declarationDigest As List(Of DeclarationDigestType)

    Public Property queryResultStatus() As QueryResultStatusType
        Get
            Return Me._queryResultStatus
        End Get
        Set(ByVal value As QueryResultStatusType)
            Me._queryResultStatus = value
        End Set
    End Property

    Public Property queryResultAvailableFrom() As Date
        Get
            Return Me._queryResultAvailableFrom
        End Get
        Set(ByVal value As Date)
            Me._queryResultAvailableFrom = value
        End Set
    End Property

    Public Property queryResultAvailableTo() As Date
        Get
            Return Me._queryResultAvailableTo
        End Get
        Set(ByVal value As Date)
            Me._queryResultAvailableTo = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("invoiceDigest")>
    Public Property invoiceDigest() As List(Of InvoiceDigestType)
        Get
            Return Me._invoiceDigest
        End Get
        Set(ByVal value As List(Of InvoiceDigestType))
            Me._invoiceDigest = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("cashRegisterDigest")>
    Public Property cashRegisterDigest() As List(Of CashRegisterDigestType)
        Get
            Return Me._cashRegisterDigest
        End Get
        Set(ByVal value As List(Of CashRegisterDigestType))
            Me._cashRegisterDigest = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("declarationDigest")>
    Public Property declarationDigest() As List(Of DeclarationDigestType)
        Get
            Return Me._declarationDigest
        End Get
        Set(ByVal value As List(Of DeclarationDigestType))
            Me._declarationDigest = value
        End Set
    End Property
End Class

End Namespace
