' Defines the object model that XmlSerializer maps to and from the XML messages of the declaration
' interface, with types grouped under the api, base, data and common schema namespaces. Each class
' is a plain holder: private fields behind get/set properties with no logic, so every rule about
' shape and format is carried by the serialization attributes. A processing status nests a
' DeclarationStatusType, lists of TechnicalValidationResultType and BusinessValidationResultType
' (a business result may carry a PointerType), a CryptoType hash and either a DeclarationInfoType
' or a StatementInfoType in one Item slot. List types wrap AnalyticsListItemType entries,
' DeclarationDataType adds summary totals and raw bytes, and tax codes break down into
' TaxPositionType rows.
Namespace earAPI

    ''' <summary>
    ''' The same attribute block heads every class in this namespace. Serializable lets the runtime
    ''' formatters copy instances, DebuggerStepThrough makes the debugger step over the trivial
    ''' property bodies, DesignerCategory("code") keeps the editor from opening the class in a
    ''' designer, and XmlType fixes the schema namespace. Under XmlSerializer that namespace also
    ''' qualifies each member element, so the children of this type must arrive in the api namespace
    ''' or they are silently left unread and keep their default values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class DeclarationDigestType

        Inherits Object

        ''' <summary>
        ''' The String fields start as Nothing, and XmlSerializer writes no element for a Nothing
        ''' string, so an unset identifier simply disappears from the output instead of appearing as
        ''' an empty element.
        ''' </summary>
        Private _cdpsId As String

        Private _resolutionId As String

        Private _declarationOperation As DeclarationOperationType

        Private _importerTaxNumber As String

        Private _indirectRepresentativeTaxNumber As String

        ''' <summary>
        ''' Both indicators are Boolean value types with no companion Specified member, so they are
        ''' always written; an instance that never had them set still emits "false" for each, and a
        ''' missing element on read leaves them False.
        ''' </summary>
        Private _importerSelfTaxationIndicator As Boolean

        Private _indirectRepresentativeSelfTaxationIndicator As Boolean

        ''' <summary>
        ''' These Date fields default to DateTime.MinValue. Because a value type is always
        ''' serialized here, an object whose dates were never assigned still writes the minimum date
        ''' rather than omitting the element.
        ''' </summary>
        Private _taxpointDate As Date

        Private _deliveryDate As Date

        ''' <summary>
        ''' Decimal keeps its scale through XmlSerializer, so an amount assigned as 12.50D is
        ''' written as "12.50" and not rounded to "12.5"; the totals are not checked against each
        ''' other here.
        ''' </summary>
        Private _totalNetAmount As Decimal

        Private _totalVatAmount As Decimal

        Public Property cdpsId() As String
            Get
                Return Me._cdpsId
            End Get
            Set
                Me._cdpsId = value
            End Set
        End Property

        Public Property resolutionId() As String
            Get
                Return Me._resolutionId
            End Get
            Set
                Me._resolutionId = value
            End Set
        End Property

        Public Property declarationOperation() As DeclarationOperationType
            Get
                Return Me._declarationOperation
            End Get
            Set
                Me._declarationOperation = value
            End Set
        End Property

        Public Property importerTaxNumber() As String
            Get
                Return Me._importerTaxNumber
            End Get
            Set
                Me._importerTaxNumber = value
            End Set
        End Property

        Public Property indirectRepresentativeTaxNumber() As String
            Get
                Return Me._indirectRepresentativeTaxNumber
            End Get
            Set
                Me._indirectRepresentativeTaxNumber = value
            End Set
        End Property

        Public Property importerSelfTaxationIndicator() As Boolean
            Get
                Return Me._importerSelfTaxationIndicator
            End Get
            Set
                Me._importerSelfTaxationIndicator = value
            End Set
        End Property

        Public Property indirectRepresentativeSelfTaxationIndicator() As Boolean
            Get
                Return Me._indirectRepresentativeSelfTaxationIndicator
            End Get
            Set
                Me._indirectRepresentativeSelfTaxationIndicator = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" makes the serializer write only the year-month-day part and drop the
        ''' time of day, so any hours or minutes in the assigned value are lost on a round trip and
        ''' come back as midnight.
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property deliveryDate() As Date
            Get
                Return Me._deliveryDate
            End Get
            Set
                Me._deliveryDate = value
            End Set
        End Property

        Public Property totalNetAmount() As Decimal
            Get
                Return Me._totalNetAmount
            End Get
            Set
                Me._totalNetAmount = value
            End Set
        End Property

        Public Property totalVatAmount() As Decimal
            Get
                Return Me._totalVatAmount
            End Get
            Set
                Me._totalVatAmount = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pairs a status code with a free-text message for a long-running warning;
    ''' DeclarationProcessingStatusType holds one instance, which is left out of the XML whenever
    ''' that property is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class LongRunWarningStatusType

        Inherits Object

        ''' <summary>
        ''' Unlike the String message, this code field is typed by LongRunWarningStatusCodeType, so
        ''' its XML text is mapped through that type when read and written.
        ''' </summary>
        Private _longRunWarningStatusCode As LongRunWarningStatusCodeType

        Private _longRunWarningStatusMessage As String

        Public Property longRunWarningStatusCode() As LongRunWarningStatusCodeType
            Get
                Return Me._longRunWarningStatusCode
            End Get
            Set
                Me._longRunWarningStatusCode = value
            End Set
        End Property

        Public Property longRunWarningStatusMessage() As String
            Get
                Return Me._longRunWarningStatusMessage
            End Get
            Set
                Me._longRunWarningStatusMessage = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Locates the place inside a submitted document that a business validation result refers to;
    ''' BusinessValidationResultType owns at most one instance through its pointer property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class PointerType

        Inherits Object

        Private _lineNumber As String

        Private _tag As String

        Private _value As String

        ''' <summary>
        ''' Schema type "integer" is held as a String, so the number is carried as text and values
        ''' longer than a Long can hold, such as a 25-digit run, survive a round trip unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property lineNumber() As String
            Get
                Return Me._lineNumber
            End Get
            Set
                Me._lineNumber = value
            End Set
        End Property

        Public Property tag() As String
            Get
                Return Me._tag
            End Get
            Set
                Me._tag = value
            End Set
        End Property

        ''' <summary>
        ''' A property literally named value is legal here; inside its setter the bare name value
        ''' resolves to the implicit setter parameter, so the assignment stores the incoming text in
        ''' the field rather than reading the property back.
        ''' </summary>
        Public Property value() As String
            Get
                Return Me._value
            End Get
            Set
                Me._value = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One business-rule finding about submitted content. Several of these accumulate in
    ''' DeclarationProcessingStatusType.businessValidationMessages, each with a result code, an
    ''' error code, a message and an optional pointer into the submitted data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class BusinessValidationResultType

        Inherits Object

        ''' <summary>
        ''' The result code is typed by BusinessResultCodeType, which keeps business results
        ''' distinct from the TechnicalResultCodeType used by TechnicalValidationResultType even
        ''' though both classes otherwise share field names.
        ''' </summary>
        Private _validationResultCode As BusinessResultCodeType

        Private _validationErrorCode As String

        Private _message As String

        ''' <summary>
        ''' When pointer is Nothing no pointer element is written, so a result that concerns the
        ''' whole submission rather than one location simply omits it.
        ''' </summary>
        Private _pointer As PointerType

        Public Property validationResultCode() As BusinessResultCodeType
            Get
                Return Me._validationResultCode
            End Get
            Set
                Me._validationResultCode = value
            End Set
        End Property

        Public Property validationErrorCode() As String
            Get
                Return Me._validationErrorCode
            End Get
            Set
                Me._validationErrorCode = value
            End Set
        End Property

        Public Property message() As String
            Get
                Return Me._message
            End Get
            Set
                Me._message = value
            End Set
        End Property

        Public Property pointer() As PointerType
            Get
                Return Me._pointer
            End Get
            Set
                Me._pointer = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Technical validation result carried in the common namespace rather than the api namespace.
    ''' When it sits inside DeclarationProcessingStatusType, the technicalValidationMessages element
    ''' name belongs to the parent's api namespace while its three children belong to this common
    ''' namespace, so both namespaces must be declared correctly for the fields to bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class TechnicalValidationResultType

        Inherits Object

        ''' <summary>
        ''' The code is typed by TechnicalResultCodeType, while the error code and message remain
        ''' free text that is written only when set.
        ''' </summary>
        Private _validationResultCode As TechnicalResultCodeType

        Private _validationErrorCode As String

        Private _message As String

        Public Property validationResultCode() As TechnicalResultCodeType
            Get
                Return Me._validationResultCode
            End Get
            Set
                Me._validationResultCode = value
            End Set
        End Property

        Public Property validationErrorCode() As String
            Get
                Return Me._validationErrorCode
            End Get
            Set
                Me._validationErrorCode = value
            End Set
        End Property

        Public Property message() As String
            Get
                Return Me._message
            End Get
            Set
                Me._message = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Couples the overall status code of a declaration with an explanatory message;
    ''' DeclarationProcessingStatusType holds it in its declarationStatus property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class DeclarationStatusType

        Inherits Object

        Private _declarationStatusCode As DeclarationStatusCodeType

        Private _declarationStatusMessage As String

        Public Property declarationStatusCode() As DeclarationStatusCodeType
            Get
                Return Me._declarationStatusCode
            End Get
            Set
                Me._declarationStatusCode = value
            End Set
        End Property

        Public Property declarationStatusMessage() As String
            Get
                Return Me._declarationStatusMessage
            End Get
            Set
                Me._declarationStatusMessage = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Aggregates everything known about one processed submission: which kind of document it was,
    ''' its status, validation findings, an optional long-run warning, the upload identifier, a
    ''' content hash, the schema used and the request version.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class DeclarationProcessingStatusType

        Inherits Object

        ''' <summary>
        ''' Declared As Object because it holds exactly one of two unrelated classes; the XmlElement
        ''' attributes on the Item property decide which one.
        ''' </summary>
        Private _item As Object

        Private _declarationStatus As DeclarationStatusType

        ''' <summary>
        ''' Both list fields start as Nothing and nothing here creates them, so code that builds an
        ''' instance by hand must assign a new List before adding messages, while deserialization
        ''' fills them from repeated elements.
        ''' </summary>
        Private _technicalValidationMessages As System.Collections.Generic.List(Of TechnicalValidationResultType)

        Private _businessValidationMessages As System.Collections.Generic.List(Of BusinessValidationResultType)

        Private _longRunWarningStatus As LongRunWarningStatusType

        Private _declarationUploadId As String

        ''' <summary>
        ''' The hash travels as a CryptoType, so it carries both its text and the cryptoType
        ''' attribute describing it.
        ''' </summary>
        Private _contentHash As CryptoType

        Private _declarationSchema As DeclarationSchemaType

        Private _originalRequestVersion As String

        ''' <summary>
        ''' The element name chooses the class: a declarationInfo element is read into a
        ''' DeclarationInfoType and a statementInfo element into a StatementInfoType. On write the
        ''' runtime type of the stored value picks the element name, and storing any other type
        ''' makes XmlSerializer throw when it writes the object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("declarationInfo", GetType(DeclarationInfoType)),  _
         System.Xml.Serialization.XmlElementAttribute("statementInfo", GetType(StatementInfoType))>  _
        Public Property Item() As Object
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
            End Set
        End Property

        Public Property declarationStatus() As DeclarationStatusType
            Get
                Return Me._declarationStatus
            End Get
            Set
                Me._declarationStatus = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on a list flattens it: each TechnicalValidationResultType is written as its
        ''' own technicalValidationMessages element directly under the parent, with no wrapping
        ''' collection element, and an empty or Nothing list writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("technicalValidationMessages")>  _
        Public Property technicalValidationMessages() As System.Collections.Generic.List(Of TechnicalValidationResultType)
            Get
                Return Me._technicalValidationMessages
            End Get
            Set
                Me._technicalValidationMessages = value
            End Set
        End Property

        ''' <summary>
        ''' Same flattening as the technical list above; business results appear as repeated
        ''' businessValidationMessages siblings, and their order in the list is the order they are
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("businessValidationMessages")>  _
        Public Property businessValidationMessages() As System.Collections.Generic.List(Of BusinessValidationResultType)
            Get
                Return Me._businessValidationMessages
            End Get
            Set
                Me._businessValidationMessages = value
            End Set
        End Property

        Public Property longRunWarningStatus() As LongRunWarningStatusType
            Get
                Return Me._longRunWarningStatus
            End Get
            Set
                Me._longRunWarningStatus = value
            End Set
        End Property

        Public Property declarationUploadId() As String
            Get
                Return Me._declarationUploadId
            End Get
            Set
                Me._declarationUploadId = value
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

        Public Property originalRequestVersion() As String
            Get
                Return Me._originalRequestVersion
            End Get
            Set
                Me._originalRequestVersion = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header data of a declaration, in the base namespace. It appears through the Item slot of
    ''' DeclarationProcessingStatusType, AnalyticsListItemType and DeclarationDataType, always under
    ''' the element name declarationInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Class DeclarationInfoType

        Inherits Object

        ''' <summary>
        ''' Left as Nothing when the declaration refers to no earlier one; in that case no
        ''' modificationReference element is written.
        ''' </summary>
        Private _modificationReference As ModificationReferenceType

        Private _taxNumber As String

        Private _declarationType As DeclarationTypeType

        Private _declarationKind As DeclarationKindType

        Private _declarationFrequency As DeclarationFrequencyType

        ''' <summary>
        ''' The start and end bounds are stored independently and both use DataType "date" on their
        ''' properties, so only the day part is kept; any ordering between them is left to the
        ''' caller.
        ''' </summary>
        Private _declarationPeriodStart As Date

        Private _declarationPeriodEnd As Date

        ''' <summary>
        ''' Held as text under schema type "integer", in the same way as PointerType.lineNumber, so
        ''' the version number is not parsed into a numeric type here.
        ''' </summary>
        Private _version As String

        Private _declarationMethod As DeclarationMethodType

        ''' <summary>
        ''' A plain Boolean, so it is always emitted and defaults to False when the XML carries no
        ''' such element.
        ''' </summary>
        Private _navCorrection As Boolean

        Private _refundEntitlementCode As RefundEntitlementCodeType

        Private _vpid As String

        Public Property modificationReference() As ModificationReferenceType
            Get
                Return Me._modificationReference
            End Get
            Set
                Me._modificationReference = value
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

        Public Property declarationType() As DeclarationTypeType
            Get
                Return Me._declarationType
            End Get
            Set
                Me._declarationType = value
            End Set
        End Property

        Public Property declarationKind() As DeclarationKindType
            Get
                Return Me._declarationKind
            End Get
            Set
                Me._declarationKind = value
            End Set
        End Property

        Public Property declarationFrequency() As DeclarationFrequencyType
            Get
                Return Me._declarationFrequency
            End Get
            Set
                Me._declarationFrequency = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property declarationPeriodStart() As Date
            Get
                Return Me._declarationPeriodStart
            End Get
            Set
                Me._declarationPeriodStart = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property declarationPeriodEnd() As Date
            Get
                Return Me._declarationPeriodEnd
            End Get
            Set
                Me._declarationPeriodEnd = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property version() As String
            Get
                Return Me._version
            End Get
            Set
                Me._version = value
            End Set
        End Property

        Public Property declarationMethod() As DeclarationMethodType
            Get
                Return Me._declarationMethod
            End Get
            Set
                Me._declarationMethod = value
            End Set
        End Property

        Public Property navCorrection() As Boolean
            Get
                Return Me._navCorrection
            End Get
            Set
                Me._navCorrection = value
            End Set
        End Property

        Public Property refundEntitlementCode() As RefundEntitlementCodeType
            Get
                Return Me._refundEntitlementCode
            End Get
            Set
                Me._refundEntitlementCode = value
            End Set
        End Property

        Public Property vpid() As String
            Get
                Return Me._vpid
            End Get
            Set
                Me._vpid = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Points a modifying declaration at an earlier one by identifier, index and bar code
    ''' reference. All three are strings, and any that is Nothing is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Class ModificationReferenceType

        Inherits Object

        Private _declarationReferenceId As String

        Private _declarationReferenceIndex As String

        Private _barCodeReference As String

        Public Property declarationReferenceId() As String
            Get
                Return Me._declarationReferenceId
            End Get
            Set
                Me._declarationReferenceId = value
            End Set
        End Property

        ''' <summary>
        ''' Another "integer" schema value kept as a String, so the index text is passed through as
        ''' written rather than converted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property declarationReferenceIndex() As String
            Get
                Return Me._declarationReferenceIndex
            End Get
            Set
                Me._declarationReferenceIndex = value
            End Set
        End Property

        Public Property barCodeReference() As String
            Get
                Return Me._barCodeReference
            End Get
            Set
                Me._barCodeReference = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header data of a statement, the alternative to DeclarationInfoType in every Item slot. It
    ''' carries taxpayer identity fields, method, frequency, period bounds and version, and sits in
    ''' the base namespace like DeclarationInfoType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Class StatementInfoType

        Inherits Object

        ''' <summary>
        ''' Uses StatementModificationReferenceType rather than ModificationReferenceType, so the
        ''' reference element's children here are named statementReferenceId and
        ''' statementReferenceIndex.
        ''' </summary>
        Private _modificationReference As StatementModificationReferenceType

        Private _taxIdentificationNumber As String

        Private _taxpayerTitle As TaxpayerTitleType

        Private _surName As String

        Private _firstName As String

        Private _vatIdentificationNumber As String

        Private _predecessorVatIdentificationNumber As String

        Private _statementMethod As StatementMethodType

        Private _statementFrequency As StatementFrequencyType

        Private _statementPeriodStart As Date

        Private _statementPeriodEnd As Date

        Private _version As String

        Public Property modificationReference() As StatementModificationReferenceType
            Get
                Return Me._modificationReference
            End Get
            Set
                Me._modificationReference = value
            End Set
        End Property

        ''' <summary>
        ''' Typed as "integer" in the schema but held as a String, so the identifier's digits are
        ''' kept exactly as text and are not converted to a number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property taxIdentificationNumber() As String
            Get
                Return Me._taxIdentificationNumber
            End Get
            Set
                Me._taxIdentificationNumber = value
            End Set
        End Property

        Public Property taxpayerTitle() As TaxpayerTitleType
            Get
                Return Me._taxpayerTitle
            End Get
            Set
                Me._taxpayerTitle = value
            End Set
        End Property

        Public Property surName() As String
            Get
                Return Me._surName
            End Get
            Set
                Me._surName = value
            End Set
        End Property

        Public Property firstName() As String
            Get
                Return Me._firstName
            End Get
            Set
                Me._firstName = value
            End Set
        End Property

        Public Property vatIdentificationNumber() As String
            Get
                Return Me._vatIdentificationNumber
            End Get
            Set
                Me._vatIdentificationNumber = value
            End Set
        End Property

        Public Property predecessorVatIdentificationNumber() As String
            Get
                Return Me._predecessorVatIdentificationNumber
            End Get
            Set
                Me._predecessorVatIdentificationNumber = value
            End Set
        End Property

        Public Property statementMethod() As StatementMethodType
            Get
                Return Me._statementMethod
            End Get
            Set
                Me._statementMethod = value
            End Set
        End Property

        Public Property statementFrequency() As StatementFrequencyType
            Get
                Return Me._statementFrequency
            End Get
            Set
                Me._statementFrequency = value
            End Set
        End Property

        ''' <summary>
        ''' Same "date" handling as the declaration period bounds: only the day part is written, and
        ''' an unset value writes the minimum date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property statementPeriodStart() As Date
            Get
                Return Me._statementPeriodStart
            End Get
            Set
                Me._statementPeriodStart = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property statementPeriodEnd() As Date
            Get
                Return Me._statementPeriodEnd
            End Get
            Set
                Me._statementPeriodEnd = value
            End Set
        End Property

        ''' <summary>
        ''' Version is again integer text, matching DeclarationInfoType.version so both header kinds
        ''' expose it the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property version() As String
            Get
                Return Me._version
            End Get
            Set
                Me._version = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Statement-side counterpart of ModificationReferenceType with the same three-part shape; only
    ''' the element names of the identifier and index differ, so the two classes are not
    ''' interchangeable in XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Class StatementModificationReferenceType

        Inherits Object

        Private _statementReferenceId As String

        Private _statementReferenceIndex As String

        Private _barCodeReference As String

        Public Property statementReferenceId() As String
            Get
                Return Me._statementReferenceId
            End Get
            Set
                Me._statementReferenceId = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property statementReferenceIndex() As String
            Get
                Return Me._statementReferenceIndex
            End Get
            Set
                Me._statementReferenceIndex = value
            End Set
        End Property

        Public Property barCodeReference() As String
            Get
                Return Me._barCodeReference
            End Get
            Set
                Me._barCodeReference = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds a hash or similar cryptographic value as element text plus a describing attribute. It
    ''' is reused by DeclarationProcessingStatusType, DeclarationDataType and AttachmentListItemType
    ''' for their contentHash properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class CryptoType

        Inherits Object

        Private _cryptoType As String

        Private _value As String

        ''' <summary>
        ''' XmlAttribute writes this on the owning element itself, e.g. a contentHash element with a
        ''' cryptoType attribute; a Nothing value omits the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property cryptoType() As String
            Get
                Return Me._cryptoType
            End Get
            Set
                Me._cryptoType = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText places the value as the element's character content rather than in a child
        ''' element, so the serialized form is the element tag holding the attribute with the hash
        ''' text between its tags.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Value() As String
            Get
                Return Me._value
            End Get
            Set
                Me._value = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps a flattened list of AnalyticsListItemType entries, each written as a statementListItem
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class StatementListType

        Inherits Object

        Private _statementListItem As System.Collections.Generic.List(Of AnalyticsListItemType)

        ''' <summary>
        ''' Flattened like the validation lists: no wrapper beyond the StatementListType element
        ''' itself, and a Nothing list produces an element with no items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("statementListItem")>  _
        Public Property statementListItem() As System.Collections.Generic.List(Of AnalyticsListItemType)
            Get
                Return Me._statementListItem
            End Get
            Set
                Me._statementListItem = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry in a declaration or statement listing. It carries the processing identifier, the
    ''' schema, the request version and the same declarationInfo-or-statementInfo Item choice as
    ''' DeclarationProcessingStatusType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class AnalyticsListItemType

        Inherits Object

        Private _declarationProcessingId As String

        Private _declarationSchema As DeclarationSchemaType

        Private _item As Object

        Private _originalRequestVersion As String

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

        ''' <summary>
        ''' Uses the same two-way element mapping as DeclarationProcessingStatusType.Item, so each
        ''' list entry records which kind of document it describes by the name of its header
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("declarationInfo", GetType(DeclarationInfoType)),  _
         System.Xml.Serialization.XmlElementAttribute("statementInfo", GetType(StatementInfoType))>  _
        Public Property Item() As Object
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
            End Set
        End Property

        Public Property originalRequestVersion() As String
            Get
                Return Me._originalRequestVersion
            End Get
            Set
                Me._originalRequestVersion = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shares AnalyticsListItemType with StatementListType; the only difference in XML is that each
    ''' entry is named declarationListItem.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class DeclarationListType

        Inherits Object

        Private _declarationListItem As System.Collections.Generic.List(Of AnalyticsListItemType)

        <System.Xml.Serialization.XmlElementAttribute("declarationListItem")>  _
        Public Property declarationListItem() As System.Collections.Generic.List(Of AnalyticsListItemType)
            Get
                Return Me._declarationListItem
            End Get
            Set
                Me._declarationListItem = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Full content of one stored document: header Item, content hash, schema, summary totals, a
    ''' raw byte payload and the request version.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class DeclarationDataType

        Inherits Object

        Private _item As Object

        Private _contentHash As CryptoType

        Private _declarationSchema As DeclarationSchemaType

        Private _declarationSummary As DeclarationSummaryType

        ''' <summary>
        ''' A byte array field; it stays Nothing until assigned or read, and no element is written
        ''' while it is Nothing.
        ''' </summary>
        Private _bevfeldData() As Byte

        Private _originalRequestVersion As String

        <System.Xml.Serialization.XmlElementAttribute("declarationInfo", GetType(DeclarationInfoType)),  _
         System.Xml.Serialization.XmlElementAttribute("statementInfo", GetType(StatementInfoType))>  _
        Public Property Item() As Object
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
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

        Public Property declarationSummary() As DeclarationSummaryType
            Get
                Return Me._declarationSummary
            End Get
            Set
                Me._declarationSummary = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "base64Binary" encodes the bytes as Base64 text, e.g. the three bytes 1, 2, 3
        ''' become "AQID", and decodes them back on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property BevfeldData() As Byte()
            Get
                Return Me._bevfeldData
            End Get
            Set
                Me._bevfeldData = value
            End Set
        End Property

        Public Property originalRequestVersion() As String
            Get
                Return Me._originalRequestVersion
            End Get
            Set
                Me._originalRequestVersion = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Extends SummaryType with one extra indicator, in the data namespace. XmlSerializer writes
    ''' the five inherited sum elements first and this class's own member after them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class DeclarationSummaryType
        Inherits earAPI.SummaryType

        ''' <summary>
        ''' A Boolean with no Specified partner, so it always appears in the output and reads back
        ''' as False when absent.
        ''' </summary>
        Private _lapsedResidualTaxIndicator As Boolean

        Public Property lapsedResidualTaxIndicator() As Boolean
            Get
                Return Me._lapsedResidualTaxIndicator
            End Get
            Set
                Me._lapsedResidualTaxIndicator = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlInclude registers DeclarationSummaryType with the serializer, so a member typed as
    ''' SummaryType can hold the derived class; it is then written with an xsi:type marker and read
    ''' back as the derived type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeclarationSummaryType))>  _
    Public Class SummaryType

        Inherits Object

        ''' <summary>
        ''' Five Decimal totals that all default to 0 and are always written; nothing here derives
        ''' one from another, so consistency among them is left to whoever fills them.
        ''' </summary>
        Private _sumResidualTax As Decimal

        Private _sumAccountedTax As Decimal

        Private _sumPayableTax As Decimal

        Private _sumDeductibleTax As Decimal

        Private _sumTransferableTax As Decimal

        Public Property sumResidualTax() As Decimal
            Get
                Return Me._sumResidualTax
            End Get
            Set
                Me._sumResidualTax = value
            End Set
        End Property

        Public Property sumAccountedTax() As Decimal
            Get
                Return Me._sumAccountedTax
            End Get
            Set
                Me._sumAccountedTax = value
            End Set
        End Property

        Public Property sumPayableTax() As Decimal
            Get
                Return Me._sumPayableTax
            End Get
            Set
                Me._sumPayableTax = value
            End Set
        End Property

        Public Property sumDeductibleTax() As Decimal
            Get
                Return Me._sumDeductibleTax
            End Get
            Set
                Me._sumDeductibleTax = value
            End Set
        End Property

        Public Property sumTransferableTax() As Decimal
            Get
                Return Me._sumTransferableTax
            End Get
            Set
                Me._sumTransferableTax = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries a deduction rate and a deduction amount as two independent Decimal values; neither
    ''' is computed from the other or from the tax position that owns the instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class DeductionOptionsType

        Inherits Object

        Private _deductionRate As Decimal

        Private _deductionAmount As Decimal

        Public Property deductionRate() As Decimal
            Get
                Return Me._deductionRate
            End Get
            Set
                Me._deductionRate = value
            End Set
        End Property

        Public Property deductionAmount() As Decimal
            Get
                Return Me._deductionAmount
            End Get
            Set
                Me._deductionAmount = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One tax line inside TaxCodeInformationType: a position type, a tax base, a tax amount and
    ''' optional deduction options.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class TaxPositionType

        Inherits Object

        Private _positionType As PositionTypeType

        ''' <summary>
        ''' Base and amount are separate Decimal fields; nothing here recomputes the tax amount from
        ''' the base, so both must be set explicitly.
        ''' </summary>
        Private _taxBase As Decimal

        Private _taxAmount As Decimal

        ''' <summary>
        ''' Nothing when no deduction applies, in which case no deductionOptions element is written.
        ''' </summary>
        Private _deductionOptions As DeductionOptionsType

        Public Property positionType() As PositionTypeType
            Get
                Return Me._positionType
            End Get
            Set
                Me._positionType = value
            End Set
        End Property

        Public Property taxBase() As Decimal
            Get
                Return Me._taxBase
            End Get
            Set
                Me._taxBase = value
            End Set
        End Property

        Public Property taxAmount() As Decimal
            Get
                Return Me._taxAmount
            End Get
            Set
                Me._taxAmount = value
            End Set
        End Property

        Public Property deductionOptions() As DeductionOptionsType
            Get
                Return Me._deductionOptions
            End Get
            Set
                Me._deductionOptions = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups the tax positions reported under one standard tax code together with the line they
    ''' belong to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class TaxCodeInformationType

        Inherits Object

        Private _standardTaxCode As String

        Private _taxPosition As System.Collections.Generic.List(Of TaxPositionType)

        Private _lineNumber As String

        Public Property standardTaxCode() As String
            Get
                Return Me._standardTaxCode
            End Get
            Set
                Me._standardTaxCode = value
            End Set
        End Property

        ''' <summary>
        ''' Flattened list: each TaxPositionType becomes its own taxPosition element, in list order,
        ''' and the list must be created before positions are added by hand.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("taxPosition")>  _
        Public Property taxPosition() As System.Collections.Generic.List(Of TaxPositionType)
            Get
                Return Me._taxPosition
            End Get
            Set
                Me._taxPosition = value
            End Set
        End Property

        ''' <summary>
        ''' Schema type "nonNegativeInteger" is carried as a String, so the line number is kept as
        ''' text and is not parsed into a number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
        Public Property lineNumber() As String
            Get
                Return Me._lineNumber
            End Get
            Set
                Me._lineNumber = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one attachment: its claim check identifier, file name, extension, content hash,
    ''' the validity window of the identifier and the file status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Class AttachmentListItemType

        Inherits Object

        Private _claimCheckId As String

        Private _fileName As String

        Private _fileExtension As FileExtensionType

        Private _contentHash As CryptoType

        ''' <summary>
        ''' These two Date properties carry no DataType, so unlike the "date" fields above they
        ''' serialize as full date-time values with the time of day kept, and they default to
        ''' DateTime.MinValue when unset.
        ''' </summary>
        Private _claimCheckIdValidFrom As Date

        Private _claimCheckIdValidTo As Date

        Private _fileStatus As FileStatusType

        Public Property claimCheckId() As String
            Get
                Return Me._claimCheckId
            End Get
            Set
                Me._claimCheckId = value
            End Set
        End Property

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

        Public Property fileStatus() As FileStatusType
            Get
                Return Me._fileStatus
            End Get
            Set
                Me._fileStatus = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A code and text pair, in the common namespace; BasicResultType collects any number of these.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class NotificationType

        Inherits Object

        Private _notificationCode As String

        Private _notificationText As String

        Public Property notificationCode() As String
            Get
                Return Me._notificationCode
            End Get
            Set
                Me._notificationCode = value
            End Set
        End Property

        Public Property notificationText() As String
            Get
                Return Me._notificationText
            End Get
            Set
                Me._notificationText = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' General result block in the common namespace: a function code, an optional error code and
    ''' message, and a list of notifications.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Class BasicResultType

        Inherits Object

        Private _funcCode As FunctionCodeType

        Private _errorCode As String

        Private _message As String

        Private _notifications As System.Collections.Generic.List(Of NotificationType)

        Public Property funcCode() As FunctionCodeType
            Get
                Return Me._funcCode
            End Get
            Set
                Me._funcCode = value
            End Set
        End Property

        Public Property errorCode() As String
            Get
                Return Me._errorCode
            End Get
            Set
                Me._errorCode = value
            End Set
        End Property

        Public Property message() As String
            Get
                Return Me._message
            End Get
            Set
                Me._message = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayItem, unlike the flattened lists elsewhere, nests items: a notifications element
        ''' wraps one notification element per entry. IsNullable False means Nothing entries in the
        ''' list are left out instead of being written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("notification", IsNullable:=false)>  _
        Public Property notifications() As System.Collections.Generic.List(Of NotificationType)
            Get
                Return Me._notifications
            End Get
            Set
                Me._notifications = value
            End Set
        End Property
    End Class

End Namespace
