' Declares the XML-serializable request and response message classes for a declaration, attachment
' and invoice tax-code service, each one a plain set of properties over private fields with no
' logic of its own. Requests derive from BasicRequestType, which holds a header and user
' credentials, and responses derive from BasicResponseType, which holds a header and a result. The
' XmlInclude lists on those two bases let XmlSerializer read and write any listed subclass through
' a base-typed reference by emitting xsi:type. Some responses return identifiers, such as queryId
' and declarationProcessingId, that appear again as fields on later request types. Nothing here
' validates values, so unset value-type fields serialize their defaults.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace earAPI
    
    ''' <summary>
    ''' Header shared by every request and response, placed in the common schema namespace by
    ''' XmlType so that both message families reuse one definition. Its two string members are
    ''' emitted only when set, because XmlSerializer skips a Nothing string. The Date member has no
    ''' Specified companion, so it is always written, as 0001-01-01T00:00:00 if never assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class BasicHeaderType
        
        ''' <summary>
        ''' Identifier of the request; the response header of a call carries the same type, so one
        ''' BasicHeaderType instance shape serves both directions.
        ''' </summary>
        Private _requestId As String
        
        ''' <summary>
        ''' Serialized as xs:dateTime because no DataType narrows it; the Kind of the Date decides
        ''' the suffix, so a Utc value gets a trailing Z, a Local value gets its offset and an
        ''' Unspecified value gets neither.
        ''' </summary>
        Private _timestamp As Date
        
        ''' <summary>
        ''' Version strings are opaque text to this class and are passed through unchanged; nothing
        ''' checks them against a list.
        ''' </summary>
        Private _requestVersion As String
        
        Private _headerVersion As String
        
        Public Property requestId() As String
            Get
                Return Me._requestId
            End Get
            Set
                Me._requestId = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assign a Utc-kind Date here when the receiver expects universal time, since an
        ''' Unspecified value is written without any zone marker and the receiver then has to guess
        ''' the offset.
        ''' </summary>
        Public Property timestamp() As Date
            Get
                Return Me._timestamp
            End Get
            Set
                Me._timestamp = value
            End Set
        End Property
        
        Public Property requestVersion() As String
            Get
                Return Me._requestVersion
            End Get
            Set
                Me._requestVersion = value
            End Set
        End Property
        
        Public Property headerVersion() As String
            Get
                Return Me._headerVersion
            End Get
            Set
                Me._headerVersion = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Common base of every response type in this file, carrying the header and the result. The
    ''' XmlInclude list names each derived response, so a serializer built for BasicResponseType can
    ''' read or write any of them through xsi:type. A new response subclass must also be added to
    ''' this list, or XmlSerializer rejects it at run time as an unexpected type when it meets one
    ''' through a base-typed reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GeneralErrorHeaderResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GeneralErrorResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryVatDeclarationDataResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryTaxCodeCatalogResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryInvoiceTaxCodeResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDocumentListResultResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDocumentListResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationProcessingStatusResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationListResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationDataResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryCustomsDeclarationTaxCodeResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryCustomsDeclarationDigestResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryAttachmentListResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PurgeAttachmentResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationUploadResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationSubmissionResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationPartitionResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationFinalizeResponseType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageAttachmentUploadResponseType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class BasicResponseType
        
        ''' <summary>
        ''' Response header in the same shape as the request header, so the values a caller sent can
        ''' be compared against what comes back.
        ''' </summary>
        Private _header As BasicHeaderType
        
        ''' <summary>
        ''' Outcome block of the call; its members are not shown here, so only the reference is held
        ''' and nothing reads it inside this class.
        ''' </summary>
        Private _result As BasicResultType
        
        Public Property header() As BasicHeaderType
            Get
                Return Me._header
            End Get
            Set
                Me._header = value
            End Set
        End Property
        
        Public Property result() As BasicResultType
            Get
                Return Me._result
            End Get
            Set
                Me._result = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Error response that adds no members to BasicResponseType, so its XML body carries only the
    ''' header and the result. Its own XmlInclude names GeneralErrorResponseType, so a reference
    ''' typed as this class can also carry that type through xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GeneralErrorResponseType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class GeneralErrorHeaderResponseType
        Inherits BasicResponseType
    End Class
    
    ''' <summary>
    ''' Response in the api schema namespace that adds a single VatDeclarationDataType payload to
    ''' the inherited header and result; the payload is Nothing when the element is absent from the
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryVatDeclarationDataResponseType
        Inherits BasicResponseType
        
        Private _vatDeclarationData As VatDeclarationDataType
        
        Public Property vatDeclarationData() As VatDeclarationDataType
            Get
                Return Me._vatDeclarationData
            End Get
            Set
                Me._vatDeclarationData = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response that adds the tax-code catalog to the inherited header and result. The matching
    ''' request, QueryTaxCodeCatalogRequestType, sends only a taxpoint date, so the catalog returned
    ''' here corresponds to that date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryTaxCodeCatalogResponseType
        Inherits BasicResponseType
        
        Private _taxCodeCatalog As TaxCodeCatalogType
        
        Public Property taxCodeCatalog() As TaxCodeCatalogType
            Get
                Return Me._taxCodeCatalog
            End Get
            Set
                Me._taxCodeCatalog = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response to an invoice tax-code query, combining one invoice digest with two repeatable
    ''' lists. Both lists use XmlElement, so their items appear as sibling elements directly under
    ''' the response rather than inside a wrapper element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryInvoiceTaxCodeResponseType
        Inherits BasicResponseType
        
        Private _invoiceDigest As InvoiceDigestType
        
        ''' <summary>
        ''' Flat repeated element list; a Nothing list writes no elements at all, so callers reading
        ''' it must allow for Nothing as well as for an empty list.
        ''' </summary>
        Private _taxCodeInformation As System.Collections.Generic.List(Of TaxCodeInformationType)
        
        ''' <summary>
        ''' Also flat and repeatable; its entries are independent of taxCodeInformation and are not
        ''' paired with it by position.
        ''' </summary>
        Private _vatRelevantWarning As System.Collections.Generic.List(Of VatRelevantWarningType)
        
        Public Property invoiceDigest() As InvoiceDigestType
            Get
                Return Me._invoiceDigest
            End Get
            Set
                Me._invoiceDigest = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement with an explicit name, and no XmlArray, is what keeps the items unwrapped;
        ''' removing the attribute would make XmlSerializer expect a taxCodeInformation wrapper
        ''' holding child elements named after the item type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("taxCodeInformation")>  _
        Public Property taxCodeInformation() As System.Collections.Generic.List(Of TaxCodeInformationType)
            Get
                Return Me._taxCodeInformation
            End Get
            Set
                Me._taxCodeInformation = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("vatRelevantWarning")>  _
        Public Property vatRelevantWarning() As System.Collections.Generic.List(Of VatRelevantWarningType)
            Get
                Return Me._vatRelevantWarning
            End Get
            Set
                Me._vatRelevantWarning = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Second step of the document-list query: it returns the document list itself, while
    ''' QueryDocumentListResponseType returns only a queryId. That queryId is the one field of
    ''' QueryDocumentListResultRequestType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDocumentListResultResponseType
        Inherits BasicResponseType
        
        Private _documentList As DocumentListType
        
        Public Property documentList() As DocumentListType
            Get
                Return Me._documentList
            End Get
            Set
                Me._documentList = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' First step of the document-list query: the request sends a taxpoint date range and this
    ''' response returns only a queryId, with no documents in it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDocumentListResponseType
        Inherits BasicResponseType
        
        ''' <summary>
        ''' Opaque identifier that the result request QueryDocumentListResultRequestType sends back
        ''' unchanged in its own queryId field.
        ''' </summary>
        Private _queryId As String
        
        Public Property queryId() As String
            Get
                Return Me._queryId
            End Get
            Set
                Me._queryId = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response that adds one processing-status payload to the inherited header and result. The
    ''' matching request identifies the declaration by declarationProcessingId and
    ''' declarationSchema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDeclarationProcessingStatusResponseType
        Inherits BasicResponseType
        
        Private _declarationProcessingStatus As DeclarationProcessingStatusType
        
        Public Property declarationProcessingStatus() As DeclarationProcessingStatusType
            Get
                Return Me._declarationProcessingStatus
            End Get
            Set
                Me._declarationProcessingStatus = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response whose body is a sequence of declarationList and statementList elements mixed in any
    ''' order. The XML choice is modelled as two parallel arrays linked by XmlChoiceIdentifier:
    ''' Items holds the objects and ItemsElementName holds the element name to use for each object
    ''' at the same index.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDeclarationListResponseType
        Inherits BasicResponseType
        
        ''' <summary>
        ''' Each entry is a DeclarationListType or a StatementListType; the element name written for
        ''' it comes from ItemsElementName at the same index, not from the runtime type of the
        ''' object.
        ''' </summary>
        Private _items() As Object
        
        ''' <summary>
        ''' Must be as long as Items and stay in step with it; if Items holds two objects,
        ''' ItemsElementName needs two entries, and a missing or mismatched entry makes
        ''' serialization fail.
        ''' </summary>
        Private _itemsElementName() As ItemsChoiceType
        
        ''' <summary>
        ''' The two XmlElement attributes bind each permitted element name to its CLR type, and
        ''' XmlChoiceIdentifier names the property that decides which name each array entry takes
        ''' when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("declarationList", GetType(DeclarationListType)),  _
         System.Xml.Serialization.XmlElementAttribute("statementList", GetType(StatementListType)),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>  _
        Public Property Items() As Object()
            Get
                Return Me._items
            End Get
            Set
                Me._items = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this array out of the XML itself; it exists only to steer Items, and on
        ''' deserialization it is filled with the name of each element that was read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemsElementName() As ItemsChoiceType()
            Get
                Return Me._itemsElementName
            End Get
            Set
                Me._itemsElementName = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response that adds a single declaration-data payload to the inherited header and result; the
    ''' payload is Nothing when the element is absent from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDeclarationDataResponseType
        Inherits BasicResponseType
        
        Private _declarationData As DeclarationDataType
        
        Public Property declarationData() As DeclarationDataType
            Get
                Return Me._declarationData
            End Get
            Set
                Me._declarationData = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Customs counterpart of QueryInvoiceTaxCodeResponseType: one declaration digest in place of
    ''' an invoice digest, with the same flat taxCodeInformation list and no warning list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryCustomsDeclarationTaxCodeResponseType
        Inherits BasicResponseType
        
        ''' <summary>
        ''' A single digest here, whereas QueryCustomsDeclarationDigestResponseType holds a list of
        ''' the same DeclarationDigestType.
        ''' </summary>
        Private _declarationDigest As DeclarationDigestType
        
        Private _taxCodeInformation As System.Collections.Generic.List(Of TaxCodeInformationType)
        
        Public Property declarationDigest() As DeclarationDigestType
            Get
                Return Me._declarationDigest
            End Get
            Set
                Me._declarationDigest = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flat repeated elements under the response; a Nothing list writes no elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("taxCodeInformation")>  _
        Public Property taxCodeInformation() As System.Collections.Generic.List(Of TaxCodeInformationType)
            Get
                Return Me._taxCodeInformation
            End Get
            Set
                Me._taxCodeInformation = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Paged response listing customs declaration digests. The two Integer members are always
    ''' serialized, so an unset value goes out as 0 rather than being left out of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryCustomsDeclarationDigestResponseType
        Inherits BasicResponseType
        
        ''' <summary>
        ''' Page count reported by the service; together with currentPage it tells a caller whether
        ''' more pages remain, for example currentPage 2 of availablePage 3 leaves one more page.
        ''' </summary>
        Private _availablePage As Integer
        
        ''' <summary>
        ''' Page number of the digests in this response, read alongside availablePage.
        ''' </summary>
        Private _currentPage As Integer
        
        Private _declarationDigest As System.Collections.Generic.List(Of DeclarationDigestType)
        
        Public Property availablePage() As Integer
            Get
                Return Me._availablePage
            End Get
            Set
                Me._availablePage = value
            End Set
        End Property
        
        Public Property currentPage() As Integer
            Get
                Return Me._currentPage
            End Get
            Set
                Me._currentPage = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flat repeated digest elements for the current page only; a Nothing list writes no
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("declarationDigest")>  _
        Public Property declarationDigest() As System.Collections.Generic.List(Of DeclarationDigestType)
            Get
                Return Me._declarationDigest
            End Get
            Set
                Me._declarationDigest = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response holding the attachment list, serialized with a wrapper element unlike the flat
    ''' lists in the other responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryAttachmentListResponseType
        Inherits BasicResponseType
        
        Private _attachmentList As System.Collections.Generic.List(Of AttachmentListItemType)
        
        ''' <summary>
        ''' With no XmlElement, XmlSerializer writes an attachmentList wrapper element and one
        ''' attachmentListItem child per entry; IsNullable false means a Nothing entry is left out
        ''' instead of being written as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("attachmentListItem", IsNullable:=false)>  _
        Public Property attachmentList() As System.Collections.Generic.List(Of AttachmentListItemType)
            Get
                Return Me._attachmentList
            End Get
            Set
                Me._attachmentList = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Purge response with no members of its own; whatever it reports is carried by the inherited
    ''' header and result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class PurgeAttachmentResponseType
        Inherits BasicResponseType
    End Class
    
    ''' <summary>
    ''' Response to starting a declaration upload. It returns an upload identifier with a validity
    ''' window, plus a cancelled identifier; ManageDeclarationPartitionResponseType returns a
    ''' declarationUploadId of the same kind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationUploadResponseType
        Inherits BasicResponseType
        
        Private _declarationUploadId As String
        
        ''' <summary>
        ''' Start of the validity window of declarationUploadId; both bounds are Dates without a
        ''' DataType, so they are written as full xs:dateTime values.
        ''' </summary>
        Private _declarationUploadValidFrom As Date
        
        ''' <summary>
        ''' End of the same window; it is always serialized, so an unset value goes out as the
        ''' minimum Date rather than being omitted.
        ''' </summary>
        Private _declarationUploadValidTo As Date
        
        ''' <summary>
        ''' Second upload identifier next to declarationUploadId; it is a plain string that is left
        ''' out of the XML when it is Nothing.
        ''' </summary>
        Private _cancelledDeclarationUploadId As String
        
        Public Property declarationUploadId() As String
            Get
                Return Me._declarationUploadId
            End Get
            Set
                Me._declarationUploadId = value
            End Set
        End Property
        
        Public Property declarationUploadValidFrom() As Date
            Get
                Return Me._declarationUploadValidFrom
            End Get
            Set
                Me._declarationUploadValidFrom = value
            End Set
        End Property
        
        Public Property declarationUploadValidTo() As Date
            Get
                Return Me._declarationUploadValidTo
            End Get
            Set
                Me._declarationUploadValidTo = value
            End Set
        End Property
        
        Public Property cancelledDeclarationUploadId() As String
            Get
                Return Me._cancelledDeclarationUploadId
            End Get
            Set
                Me._cancelledDeclarationUploadId = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response to a declaration submission, carrying a content hash, a summary and a raw byte
    ''' payload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationSubmissionResponseType
        Inherits BasicResponseType
        
        ''' <summary>
        ''' Uses the same CryptoType as the passwordHash and requestSignature fields of
        ''' UserHeaderType, and the contentHash field of ManageAttachmentUploadRequestType.
        ''' </summary>
        Private _contentHash As CryptoType
        
        Private _declarationSummary As DeclarationSummaryType
        
        ''' <summary>
        ''' Raw bytes with no structure imposed by this class; it is held exactly as decoded from
        ''' the XML.
        ''' </summary>
        Private _bevfeldData() As Byte
        
        Public Property contentHash() As CryptoType
            Get
                Return Me._contentHash
            End Get
            Set
                Me._contentHash = value
            End Set
        End Property
        
        Public Property declarationSummary() As DeclarationSummaryType
            Get
                Return Me._declarationSummary
            End Get
            Set
                Me._declarationSummary = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes XmlSerializer write the byte array as base64 text and decode
        ''' it back to bytes when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property bevfeldData() As Byte()
            Get
                Return Me._bevfeldData
            End Get
            Set
                Me._bevfeldData = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response to a partition step of a declaration upload, echoing the upload identifier and
    ''' returning a partition value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationPartitionResponseType
        Inherits BasicResponseType
        
        Private _declarationUploadId As String
        
        Private _partition As String
        
        Public Property declarationUploadId() As String
            Get
                Return Me._declarationUploadId
            End Get
            Set
                Me._declarationUploadId = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XML type is xs:integer but the value is held as a String, so integers of any length
        ''' pass through without overflow; a caller needing a number has to parse the text itself,
        ''' for example with BigInteger.Parse for values larger than Long.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property partition() As String
            Get
                Return Me._partition
            End Get
            Set
                Me._partition = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response to finalizing a declaration. Its declarationProcessingId is the same kind of field
    ''' that QueryDeclarationProcessingStatusRequestType and QueryVatDeclarationDataRequestType
    ''' send.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationFinalizeResponseType
        Inherits BasicResponseType
        
        Private _declarationProcessingId As String
        
        Public Property declarationProcessingId() As String
            Get
                Return Me._declarationProcessingId
            End Get
            Set
                Me._declarationProcessingId = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response to an attachment upload, returning an identifier together with the two ends of its
    ''' validity window.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageAttachmentUploadResponseType
        Inherits BasicResponseType
        
        Private _claimCheckId As String
        
        ''' <summary>
        ''' Written as a full xs:dateTime; like claimCheckIdValidTo it is always serialized, as the
        ''' minimum Date when unset.
        ''' </summary>
        Private _claimCheckIdValidFrom As Date
        
        Private _claimCheckIdValidTo As Date
        
        Public Property claimCheckId() As String
            Get
                Return Me._claimCheckId
            End Get
            Set
                Me._claimCheckId = value
            End Set
        End Property
        
        Public Property claimCheckIdValidFrom() As Date
            Get
                Return Me._claimCheckIdValidFrom
            End Get
            Set
                Me._claimCheckIdValidFrom = value
            End Set
        End Property
        
        Public Property claimCheckIdValidTo() As Date
            Get
                Return Me._claimCheckIdValidTo
            End Get
            Set
                Me._claimCheckIdValidTo = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request describing an attachment by file name, extension and content hash.
    ''' ManageAttachmentUploadResponseType returns a claimCheckId with validity bounds for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageAttachmentUploadRequestType
        Inherits BasicEVatRequestType
        
        Private _fileName As String
        
        ''' <summary>
        ''' Enum-typed member, so XmlSerializer writes the enum member name, and reading a name that
        ''' the enum does not define makes deserialization fail.
        ''' </summary>
        Private _fileExtension As FileExtensionType
        
        ''' <summary>
        ''' Hash of the attachment content in the shared CryptoType shape, the same type the
        ''' submission response uses for its own contentHash.
        ''' </summary>
        Private _contentHash As CryptoType
        
        Public Property fileName() As String
            Get
                Return Me._fileName
            End Get
            Set
                Me._fileName = value
            End Set
        End Property
        
        Public Property fileExtension() As FileExtensionType
            Get
                Return Me._fileExtension
            End Get
            Set
                Me._fileExtension = value
            End Set
        End Property
        
        Public Property contentHash() As CryptoType
            Get
                Return Me._contentHash
            End Get
            Set
                Me._contentHash = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Common base of every request type in this file, holding the header and the user block. Its
    ''' XmlInclude list names each derived request, including BasicEVatRequestType that the concrete
    ''' request types here inherit from, so a serializer built for this base can write any of them
    ''' through xsi:type. A new request subclass must be added to this list as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BasicEVatRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryVatDeclarationDataRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryTaxCodeCatalogRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryInvoiceTaxCodeRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDocumentListResultRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDocumentListRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationProcessingStatusRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationListRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryDeclarationDataRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryCustomsDeclarationTaxCodeRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryCustomsDeclarationDigestRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(QueryAttachmentListRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PurgeAttachmentRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationUploadRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationSubmissionRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationPartitionRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageDeclarationFinalizeRequestType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ManageAttachmentUploadRequestType)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class BasicRequestType
        
        ''' <summary>
        ''' Same header type as responses use; it is Nothing until assigned and then omitted from
        ''' the XML.
        ''' </summary>
        Private _header As BasicHeaderType
        
        ''' <summary>
        ''' Credentials and signature block for the request; it is omitted from the XML when
        ''' Nothing.
        ''' </summary>
        Private _user As UserHeaderType
        
        Public Property header() As BasicHeaderType
            Get
                Return Me._header
            End Get
            Set
                Me._header = value
            End Set
        End Property
        
        Public Property user() As UserHeaderType
            Get
                Return Me._user
            End Get
            Set
                Me._user = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' User block of a request in the common namespace. It holds a login, a password hash, a tax
    ''' number, a predecessor tax number and a request signature, and it computes none of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class UserHeaderType
        
        Private _login As String
        
        ''' <summary>
        ''' Stored as a CryptoType rather than a String, so it is written as a structured element
        ''' and never as plain text.
        ''' </summary>
        Private _passwordHash As CryptoType
        
        Private _taxNumber As String
        
        ''' <summary>
        ''' Optional second tax number next to taxNumber; a Nothing value simply leaves the element
        ''' out of the XML.
        ''' </summary>
        Private _predecessorTaxNumber As String
        
        ''' <summary>
        ''' Holds a CryptoType value that has to be assigned before serializing; this class neither
        ''' computes it nor checks it against the other fields.
        ''' </summary>
        Private _requestSignature As CryptoType
        
        Public Property login() As String
            Get
                Return Me._login
            End Get
            Set
                Me._login = value
            End Set
        End Property
        
        Public Property passwordHash() As CryptoType
            Get
                Return Me._passwordHash
            End Get
            Set
                Me._passwordHash = value
            End Set
        End Property
        
        Public Property taxNumber() As String
            Get
                Return Me._taxNumber
            End Get
            Set
                Me._taxNumber = value
            End Set
        End Property
        
        Public Property predecessorTaxNumber() As String
            Get
                Return Me._predecessorTaxNumber
            End Get
            Set
                Me._predecessorTaxNumber = value
            End Set
        End Property
        
        Public Property requestSignature() As CryptoType
            Get
                Return Me._requestSignature
            End Get
            Set
                Me._requestSignature = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for VAT declaration data, identifying the declaration by declarationProcessingId and
    ''' declarationSchema, the same pair that QueryDeclarationProcessingStatusRequestType uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryVatDeclarationDataRequestType
        Inherits BasicEVatRequestType
        
        Private _declarationProcessingId As String
        
        ''' <summary>
        ''' Enum-typed member; XmlSerializer writes the enum member name and fails when reading a
        ''' name the enum does not define.
        ''' </summary>
        Private _declarationSchema As DeclarationSchemaType
        
        Public Property declarationProcessingId() As String
            Get
                Return Me._declarationProcessingId
            End Get
            Set
                Me._declarationProcessingId = value
            End Set
        End Property
        
        Public Property declarationSchema() As DeclarationSchemaType
            Get
                Return Me._declarationSchema
            End Get
            Set
                Me._declarationSchema = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for the tax-code catalog in force on a given taxpoint date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryTaxCodeCatalogRequestType
        Inherits BasicEVatRequestType
        
        Private _taxpointDate As Date
        
        ''' <summary>
        ''' DataType date makes XmlSerializer write only the calendar part, for example 2024-03-31,
        ''' dropping the time and zone, so the time part of the Date assigned here has no effect.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property taxpointDate() As Date
            Get
                Return Me._taxpointDate
            End Get
            Set
                Me._taxpointDate = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for the tax codes of one invoice, combining the invoice identification with optional
    ''' extra parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryInvoiceTaxCodeRequestType
        Inherits BasicEVatRequestType
        
        Private _invoiceNumberQuery As InvoiceNumberQueryType
        
        ''' <summary>
        ''' Optional block that is omitted from the XML when Nothing; when it is present its Boolean
        ''' member is always written.
        ''' </summary>
        Private _additionalInvoiceTaxCodeQueryParams As AdditionalInvoiceTaxCodeQueryParamsType
        
        Public Property invoiceNumberQuery() As InvoiceNumberQueryType
            Get
                Return Me._invoiceNumberQuery
            End Get
            Set
                Me._invoiceNumberQuery = value
            End Set
        End Property
        
        Public Property additionalInvoiceTaxCodeQueryParams() As AdditionalInvoiceTaxCodeQueryParamsType
            Get
                Return Me._additionalInvoiceTaxCodeQueryParams
            End Get
            Set
                Me._additionalInvoiceTaxCodeQueryParams = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies one invoice by its number, direction, batch index and supplier tax number. The
    ''' Integer and enum members are always serialized, so batchIndex goes out as 0 when never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class InvoiceNumberQueryType
        
        Private _invoiceNumber As String
        
        Private _invoiceDirection As InvoiceDirectionType
        
        ''' <summary>
        ''' Integer without a Specified companion, so there is no way to leave it out of the XML; 0
        ''' is written whenever it is not assigned.
        ''' </summary>
        Private _batchIndex As Integer
        
        Private _supplierTaxNumber As String
        
        Public Property invoiceNumber() As String
            Get
                Return Me._invoiceNumber
            End Get
            Set
                Me._invoiceNumber = value
            End Set
        End Property
        
        Public Property invoiceDirection() As InvoiceDirectionType
            Get
                Return Me._invoiceDirection
            End Get
            Set
                Me._invoiceDirection = value
            End Set
        End Property
        
        Public Property batchIndex() As Integer
            Get
                Return Me._batchIndex
            End Get
            Set
                Me._batchIndex = value
            End Set
        End Property
        
        Public Property supplierTaxNumber() As String
            Get
                Return Me._supplierTaxNumber
            End Get
            Set
                Me._supplierTaxNumber = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Extra parameters for an invoice tax-code query, holding a single flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class AdditionalInvoiceTaxCodeQueryParamsType
        
        ''' <summary>
        ''' Boolean that is always serialized, so an unset flag is sent as false rather than left
        ''' out of the XML.
        ''' </summary>
        Private _invoiceItemLine As Boolean
        
        Public Property invoiceItemLine() As Boolean
            Get
                Return Me._invoiceItemLine
            End Get
            Set
                Me._invoiceItemLine = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Second step of the document-list query: it sends the queryId taken from
    ''' QueryDocumentListResponseType, and the reply is QueryDocumentListResultResponseType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDocumentListResultRequestType
        Inherits BasicEVatRequestType
        
        Private _queryId As String
        
        Public Property queryId() As String
            Get
                Return Me._queryId
            End Get
            Set
                Me._queryId = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' First step of the document-list query, sending a taxpoint date range; both bounds are
    ''' written as dates only, and the class does not check that the start comes before the end.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDocumentListRequestType
        Inherits BasicEVatRequestType
        
        Private _taxpointDateFrom As Date
        
        Private _taxpointDateTo As Date
        
        ''' <summary>
        ''' Written as a calendar date, so the time part of the Date is dropped; the same applies to
        ''' taxpointDateTo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property taxpointDateFrom() As Date
            Get
                Return Me._taxpointDateFrom
            End Get
            Set
                Me._taxpointDateFrom = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property taxpointDateTo() As Date
            Get
                Return Me._taxpointDateTo
            End Get
            Set
                Me._taxpointDateTo = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request for the processing status of a declaration, identified by declarationProcessingId
    ''' and declarationSchema; the reply is QueryDeclarationProcessingStatusResponseType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDeclarationProcessingStatusRequestType
        Inherits BasicEVatRequestType
        
        Private _declarationProcessingId As String
        
        ''' <summary>
        ''' Enum-typed member written by its member name; it has no Specified companion, so it is
        ''' always sent and goes out as the enum default when never assigned.
        ''' </summary>
        Private _declarationSchema As DeclarationSchemaType
        
        Public Property declarationProcessingId() As String
            Get
                Return Me._declarationProcessingId
            End Get
            Set
                Me._declarationProcessingId = value
            End Set
        End Property
        
        Public Property declarationSchema() As DeclarationSchemaType
            Get
                Return Me._declarationSchema
            End Get
            Set
                Me._declarationSchema = value
            End Set
        End Property
    End Class
    
End Namespace
