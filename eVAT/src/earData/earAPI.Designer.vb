Imports System.Xml.Serialization

Namespace earData
   
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class GeneralLedgerInformationType
        
        Private glAccountIdField As List(Of String)
        
        Private glPostingDateField As Date
        
        Private glTransactionIdField As String
        
        <System.Xml.Serialization.XmlElementAttribute("glAccountId")>  _
        Public Property glAccountId() As List(Of String)
            Get
                Return Me.glAccountIdField
            End Get
            Set
                Me.glAccountIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property glPostingDate() As Date
            Get
                Return Me.glPostingDateField
            End Get
            Set
                Me.glPostingDateField = value
            End Set
        End Property
        
        Public Property glTransactionId() As String
            Get
                Return Me.glTransactionIdField
            End Get
            Set
                Me.glTransactionIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class VatAnalyticsItemType
        
        Private lineNumberField As String
        
        Private generalLedgerInformationField As GeneralLedgerInformationType
        
        Private sourceDocumentIdField As String
        
        Private sourceDocumentIssueDateField As Date
        
        Private sourceDocumentTypeField As SourceDocumentTypeType
        
        Private taxpointDateField As Date
        
        Private invoiceModificationOrCancellationField As Boolean
        
        Private partnerInfoField As PartnerInfoType
        
        Private taxInformationField As List(Of TaxInformationType)
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property lineNumber() As String
            Get
                Return Me.lineNumberField
            End Get
            Set
                Me.lineNumberField = value
            End Set
        End Property
        
        Public Property generalLedgerInformation() As GeneralLedgerInformationType
            Get
                Return Me.generalLedgerInformationField
            End Get
            Set
                Me.generalLedgerInformationField = value
            End Set
        End Property
        
        Public Property sourceDocumentId() As String
            Get
                Return Me.sourceDocumentIdField
            End Get
            Set
                Me.sourceDocumentIdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property sourceDocumentIssueDate() As Date
            Get
                Return Me.sourceDocumentIssueDateField
            End Get
            Set
                Me.sourceDocumentIssueDateField = value
            End Set
        End Property
        
        Public Property sourceDocumentType() As SourceDocumentTypeType
            Get
                Return Me.sourceDocumentTypeField
            End Get
            Set
                Me.sourceDocumentTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property taxpointDate() As Date
            Get
                Return Me.taxpointDateField
            End Get
            Set
                Me.taxpointDateField = value
            End Set
        End Property
        
        Public Property invoiceModificationOrCancellation() As Boolean
            Get
                Return Me.invoiceModificationOrCancellationField
            End Get
            Set
                Me.invoiceModificationOrCancellationField = value
            End Set
        End Property
        
        Public Property partnerInfo() As PartnerInfoType
            Get
                Return Me.partnerInfoField
            End Get
            Set
                Me.partnerInfoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("taxInformation")>  _
        Public Property taxInformation() As List(Of TaxInformationType)
            Get
                Return Me.taxInformationField
            End Get
            Set
                Me.taxInformationField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class AgriculturalCompensationPremiumType
        
        Private sevenPercentCountField As String
        
        Private twelvePercentCountField As String
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property sevenPercentCount() As String
            Get
                Return Me.sevenPercentCountField
            End Get
            Set
                Me.sevenPercentCountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property twelvePercentCount() As String
            Get
                Return Me.twelvePercentCountField
            End Get
            Set
                Me.twelvePercentCountField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class VatAnalyticsType
        
        Private totalRowCountField As String
        
        Private agriculturalCompensationPremiumField As AgriculturalCompensationPremiumType
        
        Private vatAnalyticsItemField As List(Of VatAnalyticsItemType)
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property totalRowCount() As String
            Get
                Return Me.totalRowCountField
            End Get
            Set
                Me.totalRowCountField = value
            End Set
        End Property
        
        Public Property agriculturalCompensationPremium() As AgriculturalCompensationPremiumType
            Get
                Return Me.agriculturalCompensationPremiumField
            End Get
            Set
                Me.agriculturalCompensationPremiumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("vatAnalyticsItem")>  _
        Public Property vatAnalyticsItem() As List(Of VatAnalyticsItemType)
            Get
                Return Me.vatAnalyticsItemField
            End Get
            Set
                Me.vatAnalyticsItemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class PostalReturnType
        
        Private postalCodeField As String
        
        Private cityField As String
        
        Private additionalAddressField As String
        
        Public Property postalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        Public Property city() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property additionalAddress() As String
            Get
                Return Me.additionalAddressField
            End Get
            Set
                Me.additionalAddressField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class ReturnMethodType
        
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute("domesticPaymentServiceProvider", GetType(DomesticPaymentServiceProviderType)),  _
         System.Xml.Serialization.XmlElementAttribute("foreignPaymentServiceProvider", GetType(ForeignPaymentServiceProviderType)),  _
         System.Xml.Serialization.XmlElementAttribute("postalReturn", GetType(PostalReturnType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class ReturnStatementsType
        
        Private returnMethodField As ReturnMethodType
        
        Private publicLlcIndicatorField As Boolean
        
        Private expediteReturnIndicatorField As Boolean
        
        Public Property returnMethod() As ReturnMethodType
            Get
                Return Me.returnMethodField
            End Get
            Set
                Me.returnMethodField = value
            End Set
        End Property
        
        Public Property publicLlcIndicator() As Boolean
            Get
                Return Me.publicLlcIndicatorField
            End Get
            Set
                Me.publicLlcIndicatorField = value
            End Set
        End Property
        
        Public Property expediteReturnIndicator() As Boolean
            Get
                Return Me.expediteReturnIndicatorField
            End Get
            Set
                Me.expediteReturnIndicatorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class ProcedureStatementsType
        
        Private thresholdExceededIndicatorField As Boolean
        
        Private interimFrequencyChangeIndicatorField As Boolean
        
        Private midYearCommunityTaxNumberIndicatorField As Boolean
        
        Private outOfTurnDeclarationCodeField As OutOfTurnDeclarationCodeType
        
        Private becomesLiveAgainIndicatorField As Boolean
        
        Private animalDiseaseDefermentIndicatorField As Boolean
        
        Private taxLiabilityBesideExemptmentIndicatorField As Boolean
        
        Public Property thresholdExceededIndicator() As Boolean
            Get
                Return Me.thresholdExceededIndicatorField
            End Get
            Set
                Me.thresholdExceededIndicatorField = value
            End Set
        End Property
        
        Public Property interimFrequencyChangeIndicator() As Boolean
            Get
                Return Me.interimFrequencyChangeIndicatorField
            End Get
            Set
                Me.interimFrequencyChangeIndicatorField = value
            End Set
        End Property
        
        Public Property midYearCommunityTaxNumberIndicator() As Boolean
            Get
                Return Me.midYearCommunityTaxNumberIndicatorField
            End Get
            Set
                Me.midYearCommunityTaxNumberIndicatorField = value
            End Set
        End Property
        
        Public Property outOfTurnDeclarationCode() As OutOfTurnDeclarationCodeType
            Get
                Return Me.outOfTurnDeclarationCodeField
            End Get
            Set
                Me.outOfTurnDeclarationCodeField = value
            End Set
        End Property
        
        Public Property becomesLiveAgainIndicator() As Boolean
            Get
                Return Me.becomesLiveAgainIndicatorField
            End Get
            Set
                Me.becomesLiveAgainIndicatorField = value
            End Set
        End Property
        
        Public Property animalDiseaseDefermentIndicator() As Boolean
            Get
                Return Me.animalDiseaseDefermentIndicatorField
            End Get
            Set
                Me.animalDiseaseDefermentIndicatorField = value
            End Set
        End Property
        
        Public Property taxLiabilityBesideExemptmentIndicator() As Boolean
            Get
                Return Me.taxLiabilityBesideExemptmentIndicatorField
            End Get
            Set
                Me.taxLiabilityBesideExemptmentIndicatorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
    Partial Public Class DeclarationStatementsType
        
        Private returnDecisionField As ReturnDecisionType
        
        Private taxpayerStatusCodeField As TaxpayerStatusCodeType
        
        Private procedureStatementsField As ProcedureStatementsType
        
        Private returnStatementsField As ReturnStatementsType
        
        Public Property returnDecision() As ReturnDecisionType
            Get
                Return Me.returnDecisionField
            End Get
            Set
                Me.returnDecisionField = value
            End Set
        End Property
        
        Public Property taxpayerStatusCode() As TaxpayerStatusCodeType
            Get
                Return Me.taxpayerStatusCodeField
            End Get
            Set
                Me.taxpayerStatusCodeField = value
            End Set
        End Property
        
        Public Property procedureStatements() As ProcedureStatementsType
            Get
                Return Me.procedureStatementsField
            End Get
            Set
                Me.procedureStatementsField = value
            End Set
        End Property
        
        Public Property returnStatements() As ReturnStatementsType
            Get
                Return Me.returnStatementsField
            End Get
            Set
                Me.returnStatementsField = value
            End Set
        End Property
    End Class
End Namespace

Namespace earAPI

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/NTCA/1.0/common")>
    Public Enum BusinessResultCodeType
        
        [ERROR]
        
        WARN
        
        INFO
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum DeclarationDirectionType
        
        IMPORTER
        
        INDIRECT_REPRESENTATIVE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum DeclarationFrequencyType
        
        ANNUAL
        
        QUARTERLY
        
        MONTHLY
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum DeclarationKindType
        
        NONE
        
        PREVIOUS_PERIOD
        
        UNDER_PROCESS
        
        CLOSURE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum DeclarationMethodType
        
        BASE
        
        SELF_CHECK
        
        CORRECTION
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum DeclarationOperationType
        
        CREATE
        
        MODIFY
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum DeclarationSchemaType
        
        VAT_DECLARATION
        
        A60
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum DeclarationStatusCodeType
        
        RECEIVED
        
        PROCESSING
        
        BEVFELD_CHECK
        
        FINISHED
        
        SUBMITTED
        
        ABORTED
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum DeclarationTypeType
        
        NONE
        
        ELIMINATION
        
        LIQUIDATION
        
        SELF_EMPLOYMENT_END
        
        TRANSFORMATION
        
        TERMINATION
        
        STATE_POWER_END
        
        VAT_GROUP_END
        
        GROUP_TAXPAYER_END
        
        BECAME_VAT_FREE
        
        BECAME_VAT_OBLIGED
        
        FUSION
        
        FORCED_CANCELLATION
        
        BECAME_TAXPAYER
        
        OUT_OF_VAT_CLASS
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum FieldTypeType
        
        NET_AMOUNT
        
        VAT_AMOUNT
        
        QUANTITY
        
        CORRECTED_VAT_AMOUNT
        
        REVERSED_VAT_AMOUNT
        
        IND_REP_VAT_AMOUNT
        
        OTHER
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum FileExtensionType
        
        PDF
        
        JPEG
        
        PNG
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum FileStatusType
        
        ACTIVE
        
        MARKED_FOR_DELETE
        
        BLOCKED
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Enum FunctionCodeType

        OK

        [ERROR]
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum InvoiceAppearanceType
        
        PAPER
        
        ELECTRONIC
        
        EDI
        
        UNKNOWN
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum InvoiceCategoryType
        
        NORMAL
        
        SIMPLIFIED
        
        AGGREGATE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum InvoiceDirectionType
        
        INBOUND
        
        OUTBOUND
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        declarationList
        
        statementList
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Enum LocalizationType
        
        HU
        
        EN
        
        DE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum LongRunWarningStatusCodeType
        
        POST_EVALUATOR_PROCESSING
        
        POST_EVALUATED
        
        POST_EVALUATOR_FAILED
        
        POST_EVALUATOR_ABORTED
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum ManageInvoiceOperationType
        
        CREATE
        
        MODIFY
        
        STORNO
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum PaymentMethodType
        
        TRANSFER
        
        CASH
        
        CARD
        
        VOUCHER
        
        OTHER
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum PositionTypeType
        
        PAYABLE
        
        DEDUCTIBLE
        
        OTHER
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum QueryResultStatusType
        
        PROCESSING
        
        DONE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum RefundEntitlementCodeType
        
        A
        
        B
        
        C
        
        D
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum RegisterTypeType
        
        A_REGISTER
        
        B_REGISTER
        
        C_REGISTER
        
        D_REGISTER
        
        E_REGISTER
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum SheetNameType
        
        VAT_SHEET_2
        
        VAT_SHEET_6
        
        VAT_SHEET_7
        
        VAT_SHEET_8
        
        VAT_SHEET_9
        
        VAT_SHEET_A88
        
        VAT_SHEET_170
        
        VAT_SHEET_4
        
        VAT_SHEET_EUNY
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum SoftwareOperationType
        
        LOCAL_SOFTWARE
        
        ONLINE_SERVICE
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/api")>  _
    Public Enum SourceType
        
        WEB
        
        XML
        
        MGM
        
        OPG
        
        OSZ
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum StatementFrequencyType
        
        MONTHLY_TO_QUARTERLY
        
        QUARTERLY_TO_MONTHLY
        
        QUARTERLY
        
        MONTHLY
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum StatementMethodType
        
        BASE
        
        CORRECTION
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum TaxpayerTitleType
        
        <System.Xml.Serialization.XmlEnumAttribute("Dr.")>  _
        Dr
        
        <System.Xml.Serialization.XmlEnumAttribute("Dr.Dr.")>  _
        DrDr
        
        <System.Xml.Serialization.XmlEnumAttribute("Dr.Habil.")>  _
        DrHabil
        
        <System.Xml.Serialization.XmlEnumAttribute("Dr.Pr.")>  _
        DrPr
        
        <System.Xml.Serialization.XmlEnumAttribute("Id.")>  _
        Id
        
        <System.Xml.Serialization.XmlEnumAttribute("Id.Dr.")>  _
        IdDr
        
        <System.Xml.Serialization.XmlEnumAttribute("Ifj.")>  _
        Ifj
        
        <System.Xml.Serialization.XmlEnumAttribute("Ifj.Dr.")>  _
        IfjDr
        
        <System.Xml.Serialization.XmlEnumAttribute("Özv.")>  _
        Özv
        
        <System.Xml.Serialization.XmlEnumAttribute("Özv.Dr.")>  _
        ÖzvDr
        
        <System.Xml.Serialization.XmlEnumAttribute("Prof.")>  _
        Prof
        
        <System.Xml.Serialization.XmlEnumAttribute("Pr.Dr.")>  _
        PrDr
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/NTCA/1.0/common")>  _
    Public Enum TechnicalResultCodeType
        
        CRITICAL
        
        [ERROR]
    End Enum
End Namespace

Namespace earData

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>
    Public Enum AttachmentCategoryType

        FACTORING_CONTRACT
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>
    Public Enum ChargedTaxTypeType

        <System.Xml.Serialization.XmlEnumAttribute("104")>
        Item104

        <System.Xml.Serialization.XmlEnumAttribute("215")>
        Item215
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>
    Public Enum CompensationTypeType

        REPETITION

        [NEW]

        DELETE

        CORRECTION
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>
    Public Enum CustomerCountryCodeType

        AT

        BE

        BG

        CY

        CZ

        DK

        XI

        EE

        FI

        FR

        EL

        NL

        HR

        IE

        PL

        LV

        LT

        LU

        MT

        DE

        IT

        PT

        RO

        ES

        SE

        SK

        SI
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>
    Public Enum CustomsTariffNumberType

        <System.Xml.Serialization.XmlEnumAttribute("1003")>
        Item1003

        <System.Xml.Serialization.XmlEnumAttribute("1001")>
        Item1001

        <System.Xml.Serialization.XmlEnumAttribute("7217")>
        Item7217

        <System.Xml.Serialization.XmlEnumAttribute("1005")>
        Item1005

        <System.Xml.Serialization.XmlEnumAttribute("7306-ból")>
        Item7306ból

        <System.Xml.Serialization.XmlEnumAttribute("7215")>
        Item7215

        <System.Xml.Serialization.XmlEnumAttribute("7214")>
        Item7214

        <System.Xml.Serialization.XmlEnumAttribute("7213")>
        Item7213

        <System.Xml.Serialization.XmlEnumAttribute("1206")>
        Item1206

        <System.Xml.Serialization.XmlEnumAttribute("7314 20")>
        Item731420

        <System.Xml.Serialization.XmlEnumAttribute("1205")>
        Item1205

        <System.Xml.Serialization.XmlEnumAttribute("1002")>
        Item1002

        <System.Xml.Serialization.XmlEnumAttribute("1201")>
        Item1201

        <System.Xml.Serialization.XmlEnumAttribute("7216")>
        Item7216

        <System.Xml.Serialization.XmlEnumAttribute("1008 60 10")>
        Item10086010

        <System.Xml.Serialization.XmlEnumAttribute("7304-ből")>
        Item7304ből

        <System.Xml.Serialization.XmlEnumAttribute("1004")>
        Item1004

        <System.Xml.Serialization.XmlEnumAttribute("7208")>
        Item7208

        <System.Xml.Serialization.XmlEnumAttribute("7209")>
        Item7209

        <System.Xml.Serialization.XmlEnumAttribute("7210")>
        Item7210

        <System.Xml.Serialization.XmlEnumAttribute("7211")>
        Item7211

        <System.Xml.Serialization.XmlEnumAttribute("7212")>
        Item7212

        GAS_THROUGH_THE_NATURAL_GAS_SYSTEM
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),
     System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>
    Public Enum DeclarationFrequencyType

        ANNUAL

        QUARTERLY

        MONTHLY
    End Enum
End Namespace
