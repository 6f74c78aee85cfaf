Imports System.Xml.Serialization

Namespace earAPI
    
    ''' <summary>
    ''' Adds no element of its own, so its XML holds only what BasicEVatRequestType writes. The
    ''' XmlType namespace is the namespace the serializer gives this type's child elements; a
    ''' different value would put them outside the API namespace that the reply and request roots
    ''' use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryAttachmentListRequestType
        Inherits BasicEVatRequestType
    End Class
    
    ''' <summary>
    ''' The serializer writes the inherited request elements first and claimCheckId after them.
    ''' Every derived request here follows that rule: its own members always come after the base
    ''' ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class PurgeAttachmentRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Stays Nothing until set. A Nothing string is left out of the XML entirely rather than
        ''' written as an empty element.
        ''' </summary>
        Private _claimCheckId As String
        
        ''' <summary>
        ''' With no XmlElement attribute, the element takes the property name, claimCheckId, so
        ''' renaming the property renames the element.
        ''' </summary>
        Public Property claimCheckId() As String
            Get
                Return Me._claimCheckId
            End Get
            Set
                Me._claimCheckId = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Elements come out in the order the properties are declared: partitionCount, contentHash,
    ''' declarationSchema, xsdVersion, requestPeriodStart, requestPeriodEnd. Moving a property moves
    ''' its element and changes the XML that a schema check sees.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationUploadRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Kept as text because the serializer maps the unbounded schema integer to String. The
        ''' value is written exactly as given, so it must already be a plain decimal number such as
        ''' "3".
        ''' </summary>
        Private _partitionCount As String
        
        ''' <summary>
        ''' An object reference: while it is Nothing, no contentHash element is written at all.
        ''' </summary>
        Private _contentHash As CryptoType
        
        Private _declarationSchema As DeclarationSchemaType
        
        ''' <summary>
        ''' Plain text written unchanged; Nothing omits the element.
        ''' </summary>
        Private _xsdVersion As String
        
        ''' <summary>
        ''' A Date is a value type with no matching Specified property, so this element is always
        ''' written. If it is never set, it carries Date.MinValue, which the date format writes as
        ''' 0001-01-01.
        ''' </summary>
        Private _requestPeriodStart As Date
        
        Private _requestPeriodEnd As Date
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property partitionCount() As String
            Get
                Return Me._partitionCount
            End Get
            Set
                Me._partitionCount = value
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
        
        Public Property declarationSchema() As DeclarationSchemaType
            Get
                Return Me._declarationSchema
            End Get
            Set
                Me._declarationSchema = value
            End Set
        End Property
        
        Public Property xsdVersion() As String
            Get
                Return Me._xsdVersion
            End Get
            Set
                Me._xsdVersion = value
            End Set
        End Property
        
        ''' <summary>
        ''' The date data type makes the serializer write only year, month and day. Any time of day
        ''' on the value is dropped, and no offset is written, so the kind set by SetKind does not
        ''' show in the text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property requestPeriodStart() As Date
            Get
                Return Me._requestPeriodStart
            End Get
            Set
                Me._requestPeriodStart = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written in the same way as requestPeriodStart. Nothing in this class checks that the end
        ''' is on or after the start.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property requestPeriodEnd() As Date
            Get
                Return Me._requestPeriodEnd
            End Get
            Set
                Me._requestPeriodEnd = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' After the base request's elements, declarationUploadId comes first and partition second.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationPartitionRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Omitted from the XML while Nothing.
        ''' </summary>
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
        ''' Like partitionCount, this schema integer is held as text and sent unchanged, so "01"
        ''' goes out as "01" and not as "1".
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
    ''' Its two members are written in declaration order after the base elements. The Boolean one
    ''' has no way to be left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationFinalizeRequestType
        Inherits BasicEVatRequestType
        
        Private _declarationUploadId As String
        
        ''' <summary>
        ''' A Boolean value type with no Specified companion, so it is always serialized. Left
        ''' unset, it goes out as "false".
        ''' </summary>
        Private _preliminaryConfirmation As Boolean
        
        Public Property declarationUploadId() As String
            Get
                Return Me._declarationUploadId
            End Get
            Set
                Me._declarationUploadId = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer writes True and False as the XML words "true" and "false".
        ''' </summary>
        Public Property preliminaryConfirmation() As Boolean
            Get
                Return Me._preliminaryConfirmation
            End Get
            Set
                Me._preliminaryConfirmation = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Two members, written as declarationProcessingId then declarationSchema, after the inherited
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class ManageDeclarationSubmissionRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Omitted while Nothing. Each string member in these request types follows that same rule.
        ''' </summary>
        Private _declarationProcessingId As String
        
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
    ''' Its only element is declarationProcessingId. If that is left Nothing, the request carries
    ''' just the base content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDeclarationDataRequestType
        Inherits BasicEVatRequestType
        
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
    ''' Both dates are value types, so both elements are always present, even when the caller means
    ''' to give only one end of the range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryDeclarationListRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Unset, it keeps Date.MinValue and is sent as 0001-01-01.
        ''' </summary>
        Private _taxpointDateFrom As Date
        
        Private _taxpointDateTo As Date
        
        ''' <summary>
        ''' Only the calendar day is written; the time part of the Date is discarded.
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
        
        ''' <summary>
        ''' Serialized like taxpointDateFrom. The order of the two values is not checked here.
        ''' </summary>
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
    ''' Elements are written as resolutionId, cdpsId, declarationDirection, after the base request's
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryCustomsDeclarationTaxCodeRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Either string left Nothing is simply not written, so the request can carry one
        ''' identifier without the other.
        ''' </summary>
        Private _resolutionId As String
        
        Private _cdpsId As String
        
        Private _declarationDirection As DeclarationDirectionType
        
        Public Property resolutionId() As String
            Get
                Return Me._resolutionId
            End Get
            Set
                Me._resolutionId = value
            End Set
        End Property
        
        Public Property cdpsId() As String
            Get
                Return Me._cdpsId
            End Get
            Set
                Me._cdpsId = value
            End Set
        End Property
        
        Public Property declarationDirection() As DeclarationDirectionType
            Get
                Return Me._declarationDirection
            End Get
            Set
                Me._declarationDirection = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' page is an Integer and so is always written. declarationQueryParams is written only when
    ''' set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class QueryCustomsDeclarationDigestRequestType
        Inherits BasicEVatRequestType
        
        ''' <summary>
        ''' Always serialized: a page that was never set goes out as "0".
        ''' </summary>
        Private _page As Integer
        
        Private _declarationDirection As DeclarationDirectionType
        
        ''' <summary>
        ''' Becomes a declarationQueryParams element that wraps the nested parameters. It is left
        ''' out when Nothing.
        ''' </summary>
        Private _declarationQueryParams As DeclarationQueryType
        
        Public Property page() As Integer
            Get
                Return Me._page
            End Get
            Set
                Me._page = value
            End Set
        End Property
        
        Public Property declarationDirection() As DeclarationDirectionType
            Get
                Return Me._declarationDirection
            End Get
            Set
                Me._declarationDirection = value
            End Set
        End Property
        
        Public Property declarationQueryParams() As DeclarationQueryType
            Get
                Return Me._declarationQueryParams
            End Get
            Set
                Me._declarationQueryParams = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' It has no base request and no root attribute, so it only appears nested, as the
    ''' declarationQueryParams element of the digest request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class DeclarationQueryType
        
        ''' <summary>
        ''' While Nothing, the wrapper is written with no child element inside it.
        ''' </summary>
        Private _mandatoryDeclarationQueryParams As MandatoryDeclarationQueryParamsType
        
        Public Property mandatoryDeclarationQueryParams() As MandatoryDeclarationQueryParamsType
            Get
                Return Me._mandatoryDeclarationQueryParams
            End Get
            Set
                Me._mandatoryDeclarationQueryParams = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Nested inside DeclarationQueryType. Its two date elements are always written, because
    ''' neither can be left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class MandatoryDeclarationQueryParamsType
        
        ''' <summary>
        ''' Unset, it is sent as 0001-01-01, the text form of Date.MinValue.
        ''' </summary>
        Private _declarationDateFrom As Date
        
        Private _declarationDateTo As Date
        
        ''' <summary>
        ''' Only year, month and day are serialized; the time of day is dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property declarationDateFrom() As Date
            Get
                Return Me._declarationDateFrom
            End Get
            Set
                Me._declarationDateFrom = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same format as declarationDateFrom. Nothing here checks that the range is ordered.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property declarationDateTo() As Date
            Get
                Return Me._declarationDateTo
            End Get
            Set
                Me._declarationDateTo = value
            End Set
        End Property
    End Class
    
End Namespace
