' Object model for the XML of a VAT declaration, mapped by XmlSerializer attributes.
' VatDeclarationData is the root element, and its properties hold the header, statements,
' analytics, summaries, sheet list and a repeating attachment list. Every property is a plain
' field accessor with no checks, so values reach the XML exactly as set, and the output rules come
' only from the attributes and the member types. Nesting sets the path data takes when written,
' for example attachment, then additionalAttachmentInfo, then factoringContractData, then a
' domestic or foreign payment service provider.
Option Strict On
Option Explicit On


Namespace earData

    ''' <summary>
    ''' AnonymousType keeps this class from being published as a named schema type. XmlRoot without
    ''' an element name makes the root element take the class name in the data namespace, and all of
    ''' its content is inherited from VatDeclarationDataType.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data"),  _
     Global.System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data", IsNullable:=false)>  _
    Public Class VatDeclarationData
        Inherits VatDeclarationDataType
        
    End Class
    
    ''' <summary>
    ''' Content of the root element. Each property maps to a child element of the same name, and a
    ''' class-typed property left as Nothing produces no element, so callers fill only the parts
    ''' their declaration uses. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class VatDeclarationDataType
        
        ''' <summary>
        ''' declarationInfo's type lives in the base namespace, while this class and its other part
        ''' types shown in this file use the data namespace.
        ''' </summary>
        Private _declarationInfo As DeclarationInfoType
        
        Private _declarationStatements As DeclarationStatementsType
        
        Private _vatAnalytics As VatAnalyticsType
        
        ''' <summary>
        ''' SummaryType and the DeclarationSummaryType of _declarationSummary are different classes
        ''' with no shared base, so one summary cannot be assigned to the other.
        ''' </summary>
        Private _originalDeclarationSummary As SummaryType
        
        Private _declarationSummary As DeclarationSummaryType
        
        Private _sheetList As SheetListType
        
        ''' <summary>
        ''' This is the only collection field in the class, and each AttachmentType in it becomes
        ''' its own attachment element.
        ''' </summary>
        Private _attachment As System.Collections.Generic.List(Of AttachmentType)
        
        Public Property declarationInfo() As DeclarationInfoType
            Get
                Return Me._declarationInfo
            End Get
            Set
                Me._declarationInfo = value
            End Set
        End Property
        
        Public Property declarationStatements() As DeclarationStatementsType
            Get
                Return Me._declarationStatements
            End Get
            Set
                Me._declarationStatements = value
            End Set
        End Property
        
        Public Property vatAnalytics() As VatAnalyticsType
            Get
                Return Me._vatAnalytics
            End Get
            Set
                Me._vatAnalytics = value
            End Set
        End Property
        
        Public Property originalDeclarationSummary() As SummaryType
            Get
                Return Me._originalDeclarationSummary
            End Get
            Set
                Me._originalDeclarationSummary = value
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
        
        Public Property sheetList() As SheetListType
            Get
                Return Me._sheetList
            End Get
            Set
                Me._sheetList = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because XmlElement is placed on a List, its items appear directly under the root as
        ''' repeated attachment elements with no wrapper. When reading, each attachment element
        ''' found is added to the list in document order.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("attachment")>  _
        Public Property attachment() As System.Collections.Generic.List(Of AttachmentType)
            Get
                Return Me._attachment
            End Get
            Set
                Me._attachment = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Declaration header in the base namespace. It holds who declares (taxNumber), which
    ''' declaration it is (type, kind, frequency, period, version, method) and, for a modification,
    ''' a link through modificationReference to the earlier declaration.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Class DeclarationInfoType
        
        ''' <summary>
        ''' _modificationReference is the only class-typed member in this header. The other members
        ''' are strings, Dates, a Boolean and enums, which always hold some value.
        ''' </summary>
        Private _modificationReference As ModificationReferenceType
        
        Private _taxNumber As String
        
        Private _declarationType As DeclarationTypeType
        
        Private _declarationKind As DeclarationKindType
        
        Private _declarationFrequency As DeclarationFrequencyType
        
        ''' <summary>
        ''' Both period bounds are Date values that start at DateTime.MinValue in a new object. This
        ''' class does not check that the end falls on or after the start.
        ''' </summary>
        Private _declarationPeriodStart As Date
        
        Private _declarationPeriodEnd As Date
        
        Private _version As String
        
        Private _declarationMethod As DeclarationMethodType
        
        ''' <summary>
        ''' _navCorrection is a Boolean that starts False, so an unset correction flag reads the
        ''' same as an explicit False.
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
        
        ''' <summary>
        ''' DataType date writes only the calendar day. A Date that holds an afternoon time is
        ''' written without the time, and reading it back gives midnight of that day.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property declarationPeriodStart() As Date
            Get
                Return Me._declarationPeriodStart
            End Get
            Set
                Me._declarationPeriodStart = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property declarationPeriodEnd() As Date
            Get
                Return Me._declarationPeriodEnd
            End Get
            Set
                Me._declarationPeriodEnd = value
            End Set
        End Property
        
        ''' <summary>
        ''' version maps to xs:integer but is kept as a String. Code that compares versions must
        ''' parse them first, because string comparison puts "10" before "9".
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' Points a modification at an earlier declaration through three string keys: a reference id,
    ''' an index that holds integer text and a bar-code reference. Nothing in this class decides
    ''' which of the three must be present.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Class ModificationReferenceType
        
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
        ''' declarationReferenceIndex holds xs:integer text, so "3" and "03" compare unequal as
        ''' strings even though they name the same integer. Parse both before comparing.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' Data of a factoring contract attachment: the contract number and date, a tax code enum, the
    ''' amount, and in Item the payment service provider, which is either domestic or foreign.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class FactoringContractDataType
        
        Private _factoringContractNumber As String
        
        Private _factoringContractDate As Date
        
        Private _factoringTaxCode As FactoringTaxCodeType
        
        ''' <summary>
        ''' _factoringAmount is the only Decimal field in this file, so it is the one amount here
        ''' held as a number rather than as integer text. It starts at 0.
        ''' </summary>
        Private _factoringAmount As Decimal
        
        ''' <summary>
        ''' _item is typed Object so that it can hold either provider class. The element name it is
        ''' written under comes from its runtime type, as set by the attributes on Item.
        ''' </summary>
        Private _item As Object
        
        Public Property factoringContractNumber() As String
            Get
                Return Me._factoringContractNumber
            End Get
            Set
                Me._factoringContractNumber = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property factoringContractDate() As Date
            Get
                Return Me._factoringContractDate
            End Get
            Set
                Me._factoringContractDate = value
            End Set
        End Property
        
        Public Property factoringTaxCode() As FactoringTaxCodeType
            Get
                Return Me._factoringTaxCode
            End Get
            Set
                Me._factoringTaxCode = value
            End Set
        End Property
        
        Public Property factoringAmount() As Decimal
            Get
                Return Me._factoringAmount
            End Get
            Set
                Me._factoringAmount = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer picks domesticPaymentServiceProvider or foreignPaymentServiceProvider from
        ''' the runtime type of the value. Under Option Strict, assigning any other type compiles
        ''' because Item is Object, but it fails when the object is serialized.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("domesticPaymentServiceProvider", GetType(DomesticPaymentServiceProviderType)),  _
         Global.System.Xml.Serialization.XmlElementAttribute("foreignPaymentServiceProvider", GetType(ForeignPaymentServiceProviderType))>  _
        Public Property Item() As Object
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Domestic choice for FactoringContractDataType.Item, made of a provider name and a bank
    ''' account number. Both are free text and are not checked here.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class DomesticPaymentServiceProviderType
        
        Private _domesticProviderName As String
        
        Private _domesticBankAccountNumber As String
        
        Public Property domesticProviderName() As String
            Get
                Return Me._domesticProviderName
            End Get
            Set
                Me._domesticProviderName = value
            End Set
        End Property
        
        Public Property domesticBankAccountNumber() As String
            Get
                Return Me._domesticBankAccountNumber
            End Get
            Set
                Me._domesticBankAccountNumber = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Foreign choice for FactoringContractDataType.Item. It holds the provider's name and address,
    ''' the account owner and number, a SWIFT code, country and currency codes and an IBAN flag.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class ForeignPaymentServiceProviderType
        
        Private _foreignProviderName As String
        
        Private _foreignProviderAddress As String
        
        Private _foreignBankAccountOwnerName As String
        
        Private _foreignBankAccountNumber As String
        
        ''' <summary>
        ''' _ibanIndicator starts False, so an unset flag cannot be told apart from one deliberately
        ''' set to False.
        ''' </summary>
        Private _ibanIndicator As Boolean
        
        Private _swiftCode As String
        
        ''' <summary>
        ''' _countryCode and _currencyCode are plain strings, so this class does not hold them to
        ''' any code list or length.
        ''' </summary>
        Private _countryCode As String
        
        Private _currencyCode As String
        
        Public Property foreignProviderName() As String
            Get
                Return Me._foreignProviderName
            End Get
            Set
                Me._foreignProviderName = value
            End Set
        End Property
        
        Public Property foreignProviderAddress() As String
            Get
                Return Me._foreignProviderAddress
            End Get
            Set
                Me._foreignProviderAddress = value
            End Set
        End Property
        
        Public Property foreignBankAccountOwnerName() As String
            Get
                Return Me._foreignBankAccountOwnerName
            End Get
            Set
                Me._foreignBankAccountOwnerName = value
            End Set
        End Property
        
        Public Property foreignBankAccountNumber() As String
            Get
                Return Me._foreignBankAccountNumber
            End Get
            Set
                Me._foreignBankAccountNumber = value
            End Set
        End Property
        
        Public Property ibanIndicator() As Boolean
            Get
                Return Me._ibanIndicator
            End Get
            Set
                Me._ibanIndicator = value
            End Set
        End Property
        
        Public Property swiftCode() As String
            Get
                Return Me._swiftCode
            End Get
            Set
                Me._swiftCode = value
            End Set
        End Property
        
        Public Property countryCode() As String
            Get
                Return Me._countryCode
            End Get
            Set
                Me._countryCode = value
            End Set
        End Property
        
        Public Property currencyCode() As String
            Get
                Return Me._currencyCode
            End Get
            Set
                Me._currencyCode = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper between AttachmentType and FactoringContractDataType. Its single Item is written as
    ''' a factoringContractData element.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class AdditionalAttachmentInfoType
        
        Private _item As FactoringContractDataType
        
        ''' <summary>
        ''' Although it is named Item, this property has one fixed type and one element name, so it
        ''' needs no choice identifier. If the wrapper exists but Item is Nothing, the wrapper is
        ''' written as an empty additionalAttachmentInfo element.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("factoringContractData")>  _
        Public Property Item() As FactoringContractDataType
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of VatDeclarationDataType.attachment. It holds an id string, a category enum and
    ''' optional extra information.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class AttachmentType
        
        Private _claimCheckId As String
        
        ''' <summary>
        ''' _attachmentCategory is an enum and always holds a member, so every attachment states a
        ''' category even when the caller never set one.
        ''' </summary>
        Private _attachmentCategory As AttachmentCategoryType
        
        ''' <summary>
        ''' _additionalAttachmentInfo is the route from an attachment to factoring contract data and
        ''' to its payment service provider. Nothing omits that whole branch.
        ''' </summary>
        Private _additionalAttachmentInfo As AdditionalAttachmentInfoType
        
        Public Property claimCheckId() As String
            Get
                Return Me._claimCheckId
            End Get
            Set
                Me._claimCheckId = value
            End Set
        End Property
        
        Public Property attachmentCategory() As AttachmentCategoryType
            Get
                Return Me._attachmentCategory
            End Get
            Set
                Me._attachmentCategory = value
            End Set
        End Property
        
        Public Property additionalAttachmentInfo() As AdditionalAttachmentInfoType
            Get
                Return Me._additionalAttachmentInfo
            End Get
            Set
                Me._additionalAttachmentInfo = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One reverse-charge service line, keyed by the supplier's tax number. It has the same shape
    ''' as ReverseChargeSupplyItemType, but this one names the supplier and its tax base
    ''' reverseChargeServiceTaxBase.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class ReverseChargeServiceItemType
        
        Private _supplierTaxNumber As String
        
        Private _taxpointDate As Date
        
        ''' <summary>
        ''' _customsTariffNumber and _unitOfMeasure are enum-typed, so each item always carries some
        ''' member for both, while _quantity is integer text and can be Nothing.
        ''' </summary>
        Private _customsTariffNumber As CustomsTariffNumberType
        
        Private _quantity As String
        
        ''' <summary>
        ''' _hybridSeed starts False, so an item whose flag was never set reads as not a hybrid
        ''' seed.
        ''' </summary>
        Private _hybridSeed As Boolean
        
        Private _unitOfMeasure As UnitOfMeasureType
        
        Private _reverseChargeServiceTaxBase As String
        
        Public Property supplierTaxNumber() As String
            Get
                Return Me._supplierTaxNumber
            End Get
            Set
                Me._supplierTaxNumber = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property taxpointDate() As Date
            Get
                Return Me._taxpointDate
            End Get
            Set
                Me._taxpointDate = value
            End Set
        End Property
        
        Public Property customsTariffNumber() As CustomsTariffNumberType
            Get
                Return Me._customsTariffNumber
            End Get
            Set
                Me._customsTariffNumber = value
            End Set
        End Property
        
        ''' <summary>
        ''' quantity holds xs:integer text. Under Option Strict, "5" + "2" on two strings gives
        ''' "52", not 7, so parse the values before totalling them.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property quantity() As String
            Get
                Return Me._quantity
            End Get
            Set
                Me._quantity = value
            End Set
        End Property
        
        Public Property hybridSeed() As Boolean
            Get
                Return Me._hybridSeed
            End Get
            Set
                Me._hybridSeed = value
            End Set
        End Property
        
        Public Property unitOfMeasure() As UnitOfMeasureType
            Get
                Return Me._unitOfMeasure
            End Get
            Set
                Me._unitOfMeasure = value
            End Set
        End Property
        
        ''' <summary>
        ''' reverseChargeServiceTaxBase is integer text that nothing here parses, so a value such as
        ''' "10.5" is stored as given even though it is not an xs:integer.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property reverseChargeServiceTaxBase() As String
            Get
                Return Me._reverseChargeServiceTaxBase
            End Get
            Set
                Me._reverseChargeServiceTaxBase = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Supply-side counterpart of ReverseChargeServiceItemType, keyed by the buyer's tax number.
    ''' The two classes share no base type, so code that handles both must use buyerTaxNumber and
    ''' reverseChargeSupplyTaxBase here in place of the supplier and service names.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class ReverseChargeSupplyItemType
        
        Private _buyerTaxNumber As String
        
        Private _taxpointDate As Date
        
        Private _customsTariffNumber As CustomsTariffNumberType
        
        Private _quantity As String
        
        Private _hybridSeed As Boolean
        
        Private _unitOfMeasure As UnitOfMeasureType
        
        Private _reverseChargeSupplyTaxBase As String
        
        Public Property buyerTaxNumber() As String
            Get
                Return Me._buyerTaxNumber
            End Get
            Set
                Me._buyerTaxNumber = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only the calendar day of taxpointDate survives a write and a later read.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property taxpointDate() As Date
            Get
                Return Me._taxpointDate
            End Get
            Set
                Me._taxpointDate = value
            End Set
        End Property
        
        Public Property customsTariffNumber() As CustomsTariffNumberType
            Get
                Return Me._customsTariffNumber
            End Get
            Set
                Me._customsTariffNumber = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property quantity() As String
            Get
                Return Me._quantity
            End Get
            Set
                Me._quantity = value
            End Set
        End Property
        
        Public Property hybridSeed() As Boolean
            Get
                Return Me._hybridSeed
            End Get
            Set
                Me._hybridSeed = value
            End Set
        End Property
        
        Public Property unitOfMeasure() As UnitOfMeasureType
            Get
                Return Me._unitOfMeasure
            End Get
            Set
                Me._unitOfMeasure = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property reverseChargeSupplyTaxBase() As String
            Get
                Return Me._reverseChargeSupplyTaxBase
            End Get
            Set
                Me._reverseChargeSupplyTaxBase = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Transfer part of a RequestForTransferAndRefundItemType, holding only the allocated amount as
    ''' integer text.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class ToBeTransferedType
        
        Private _allocatedAmount As String
        
        ''' <summary>
        ''' allocatedAmount is text, so "1500" and "250" must be parsed, for example with
        ''' Decimal.Parse, to sum to 1750. Joining them as strings gives "1500250".
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property allocatedAmount() As String
            Get
                Return Me._allocatedAmount
            End Get
            Set
                Me._allocatedAmount = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Credit part of a transfer and refund item. It holds the tax type to credit as free text, a
    ''' resolution number and the credited amount as integer text.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class ToBeCreditedType
        
        Private _creditedTaxType As String
        
        Private _resolutionNumber As String
        
        Private _creditedAmount As String
        
        Public Property creditedTaxType() As String
            Get
                Return Me._creditedTaxType
            End Get
            Set
                Me._creditedTaxType = value
            End Set
        End Property
        
        Public Property resolutionNumber() As String
            Get
                Return Me._resolutionNumber
            End Get
            Set
                Me._resolutionNumber = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property creditedAmount() As String
            Get
                Return Me._creditedAmount
            End Get
            Set
                Me._creditedAmount = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Charge part of a transfer and refund item. The row and the tax type are named by enums, and
    ''' the amount is integer text.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class ToBeChargedType
        
        Private _taxTypeDeclarationRowNumber As TaxTypeDeclarationRowNumberType
        
        ''' <summary>
        ''' _chargedTaxType is an enum and is limited to its members, while
        ''' ToBeCreditedType.creditedTaxType is a free String, so the two tax-type values cannot be
        ''' compared or assigned directly.
        ''' </summary>
        Private _chargedTaxType As ChargedTaxTypeType
        
        Private _chargedAmount As String
        
        Public Property taxTypeDeclarationRowNumber() As TaxTypeDeclarationRowNumberType
            Get
                Return Me._taxTypeDeclarationRowNumber
            End Get
            Set
                Me._taxTypeDeclarationRowNumber = value
            End Set
        End Property
        
        Public Property chargedTaxType() As ChargedTaxTypeType
            Get
                Return Me._chargedTaxType
            End Get
            Set
                Me._chargedTaxType = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property chargedAmount() As String
            Get
                Return Me._chargedAmount
            End Get
            Set
                Me._chargedAmount = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One transfer-and-refund request line built from three optional parts: charge, credit and
    ''' transfer. A part left as Nothing is omitted, and nothing in this class requires any
    ''' particular part to be present.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class RequestForTransferAndRefundItemType
        
        Private _toBeCharged As ToBeChargedType
        
        Private _toBeCredited As ToBeCreditedType
        
        Private _toBeTransfered As ToBeTransferedType
        
        Public Property toBeCharged() As ToBeChargedType
            Get
                Return Me._toBeCharged
            End Get
            Set
                Me._toBeCharged = value
            End Set
        End Property
        
        Public Property toBeCredited() As ToBeCreditedType
            Get
                Return Me._toBeCredited
            End Get
            Set
                Me._toBeCredited = value
            End Set
        End Property
        
        Public Property toBeTransfered() As ToBeTransferedType
            Get
                Return Me._toBeTransfered
            End Get
            Set
                Me._toBeTransfered = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Details of a new means of transport: kind, brand, an identifier, engine power and unit, a
    ''' usage figure, a net amount and two dates. The identifier and the usage figure are each
    ''' either-or values, held as a String plus an XmlIgnore enum that names the element the String
    ''' is written under.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class MeansOfTransportDataType
        
        Private _typeOfMeansOfTransport As TypeOfMeansOfTransportType
        
        Private _brand As String
        
        ''' <summary>
        ''' _item and _itemElementName form one choice: the string is the value, and the enum picks
        ''' its element name.
        ''' </summary>
        Private _item As String
        
        Private _itemElementName As ItemChoiceType2
        
        Private _enginePower As String
        
        Private _enginePowerUnit As EnginePowerUnitType
        
        Private _item1 As String
        
        Private _item1ElementName As Item1ChoiceType
        
        Private _newMeansOfTransportNetAmount As String
        
        Private _invoiceIssueDate As Date
        
        Private _firstEntryIntoService As Date
        
        Public Property typeOfMeansOfTransport() As TypeOfMeansOfTransportType
            Get
                Return Me._typeOfMeansOfTransport
            End Get
            Set
                Me._typeOfMeansOfTransport = value
            End Set
        End Property
        
        Public Property brand() As String
            Get
                Return Me._brand
            End Get
            Set
                Me._brand = value
            End Set
        End Property
        
        ''' <summary>
        ''' When writing, the serializer reads ItemElementName to choose between
        ''' chassisOrSerialNumber and engineNumber. When reading, it sets ItemElementName from
        ''' whichever element was present. Putting an engine number into Item without also setting
        ''' ItemElementName writes it under the wrong element.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("chassisOrSerialNumber"),  _
         Global.System.Xml.Serialization.XmlElementAttribute("engineNumber"),  _
         Global.System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
        Public Property Item() As String
            Get
                Return Me._item
            End Get
            Set
                Me._item = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the selector itself out of the XML. It matters only through the choice
        ''' identifier on Item.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemElementName() As ItemChoiceType2
            Get
                Return Me._itemElementName
            End Get
            Set
                Me._itemElementName = value
            End Set
        End Property
        
        ''' <summary>
        ''' enginePower is integer text, and its unit comes separately from enginePowerUnit, so a
        ''' power figure is only meaningful when read with that unit.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property enginePower() As String
            Get
                Return Me._enginePower
            End Get
            Set
                Me._enginePower = value
            End Set
        End Property
        
        Public Property enginePowerUnit() As EnginePowerUnitType
            Get
                Return Me._enginePowerUnit
            End Get
            Set
                Me._enginePowerUnit = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same choice pattern as Item: Item1ElementName chooses between mileage and
        ''' sailedOrOperationHours. Both alternatives are xs:integer, so the text must be a whole
        ''' number either way.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("mileage", DataType:="integer"),  _
         Global.System.Xml.Serialization.XmlElementAttribute("sailedOrOperationHours", DataType:="integer"),  _
         Global.System.Xml.Serialization.XmlChoiceIdentifierAttribute("Item1ElementName")>  _
        Public Property Item1() As String
            Get
                Return Me._item1
            End Get
            Set
                Me._item1 = value
            End Set
        End Property
        
        ''' <summary>
        ''' Item1ElementName uses its own enum and is independent of ItemElementName, so the two
        ''' choices are set separately.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Item1ElementName() As Item1ChoiceType
            Get
                Return Me._item1ElementName
            End Get
            Set
                Me._item1ElementName = value
            End Set
        End Property
        
        ''' <summary>
        ''' newMeansOfTransportNetAmount is integer text, unlike
        ''' FactoringContractDataType.factoringAmount, which is a Decimal.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property newMeansOfTransportNetAmount() As String
            Get
                Return Me._newMeansOfTransportNetAmount
            End Get
            Set
                Me._newMeansOfTransportNetAmount = value
            End Set
        End Property
        
        ''' <summary>
        ''' invoiceIssueDate and firstEntryIntoService both start at the Date minimum and are
        ''' written as days only. This class does not check their order.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property invoiceIssueDate() As Date
            Get
                Return Me._invoiceIssueDate
            End Get
            Set
                Me._invoiceIssueDate = value
            End Set
        End Property
        
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property firstEntryIntoService() As Date
            Get
                Return Me._firstEntryIntoService
            End Get
            Set
                Me._firstEntryIntoService = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Address of the customer of a new means of transport: a country code enum, a postal code held
    ''' as integer text, and the rest of the address as free text.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class CustomerAddressType
        
        Private _customerCountryCode As CustomerCountryCodeType
        
        Private _customerPostalCode As String
        
        Private _customerOtherAddressDetail As String
        
        Public Property customerCountryCode() As CustomerCountryCodeType
            Get
                Return Me._customerCountryCode
            End Get
            Set
                Me._customerCountryCode = value
            End Set
        End Property
        
        ''' <summary>
        ''' customerPostalCode is typed xs:integer but stored as text. Parsing it to a number would
        ''' drop leading zeros, turning "0123" into 123.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property customerPostalCode() As String
            Get
                Return Me._customerPostalCode
            End Get
            Set
                Me._customerPostalCode = value
            End Set
        End Property
        
        Public Property customerOtherAddressDetail() As String
            Get
                Return Me._customerOtherAddressDetail
            End Get
            Set
                Me._customerOtherAddressDetail = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Customer's name plus a structured address. Either may be Nothing, and then its element is
    ''' omitted.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class CustomerDataType
        
        Private _customerName As String
        
        Private _customerAddress As CustomerAddressType
        
        Public Property customerName() As String
            Get
                Return Me._customerName
            End Get
            Set
                Me._customerName = value
            End Set
        End Property
        
        Public Property customerAddress() As CustomerAddressType
            Get
                Return Me._customerAddress
            End Get
            Set
                Me._customerAddress = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs one customer with one vehicle. CustomerDataType leads on to CustomerAddressType, while
    ''' MeansOfTransportDataType holds the vehicle's own either-or choices.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Public Class NewMeansOfTransportItemType
        
        Private _customerData As CustomerDataType
        
        Private _meansOfTransportData As MeansOfTransportDataType
        
        Public Property customerData() As CustomerDataType
            Get
                Return Me._customerData
            End Get
            Set
                Me._customerData = value
            End Set
        End Property
        
        Public Property meansOfTransportData() As MeansOfTransportDataType
            Get
                Return Me._meansOfTransportData
            End Get
            Set
                Me._meansOfTransportData = value
            End Set
        End Property
    End Class
    
    
End Namespace
