' Defines the enumerations that the XmlSerializer uses to read and write the coded values of EAR
' 2.0 documents, split between the base and data XML namespaces named on each type. For most of
' them the member name is itself the XML text, so DeclarationMethodType.SELF_CHECK is written as
' SELF_CHECK, and incoming text must match a name exactly or deserialization fails. The enums
' marked IncludeInSchema:=false name elements in the data namespace rather than values, and are
' left out of any schema exported from these types. Where the XML text cannot be a Visual Basic
' identifier, XmlEnumAttribute supplies it. No member sets a number, so each enum counts its
' members from zero in declaration order, and an unset field holds the first member. Option Strict
' Off allows implicit narrowing conversions and late binding anywhere in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Xml

Namespace earData
    
    ''' <summary>
    ''' Matching XML enum text is case-sensitive, so a document carrying KG or M3 fails to
    ''' deserialize even though kg and m3 are members.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum UnitOfMeasureType
        
        kg
        
        m3
        
        MWh
    End Enum
    
    ''' <summary>
    ''' The members spell element names of the data namespace, not value texts, so renaming one
    ''' changes which element it stands for; being kept out of the schema, the type never appears as
    ''' a value inside a document.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        chassisNumberList
        
        dataAsIndirectCustomsRepresentativeList
    End Enum
    
    ''' <summary>
    ''' Three alternative element names; like the other choice types, keep each spelling identical
    ''' to its element name.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType
        
        communityVatNumber
        
        domesticTaxData
        
        thirdStateTaxId
    End Enum
    
    ''' <summary>
    ''' The numeric suffix on these choice types only tells them apart; ItemChoiceType2 is declared
    ''' before ItemChoiceType1, and the two hold unrelated alternatives.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType2
        
        chassisOrSerialNumber
        
        engineNumber
    End Enum
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType1
        
        previousSelfCheckAllowanceGrowth
        
        previousSelfCheckAllowanceReduction
    End Enum
    
    ''' <summary>
    ''' Two alternative element names, mileage or sailedOrOperationHours; nothing here picks between
    ''' them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/data", IncludeInSchema:=false)>  _
    Public Enum Item1ChoiceType
        
        mileage
        
        sailedOrOperationHours
    End Enum
    
    ''' <summary>
    ''' There is no CODE_2 member, so a document carrying CODE_2 is rejected when read, and CODE_3
    ''' has numeric value 1, not 3.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum TaxpayerStatusCodeType
        
        CODE_1
        
        CODE_3
        
        CODE_4
        
        CODE_5
    End Enum
    
    ''' <summary>
    ''' NO_RETURN is value zero, so a newly created field of this type starts as NO_RETURN until
    ''' set.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum ReturnDecisionType
        
        NO_RETURN
        
        FULL_RETURN
        
        TAX_ACCOUNT_TRANSFER
    End Enum
    
    ''' <summary>
    ''' NONE is value zero and therefore the default for an unset field; adding a member anywhere
    ''' but at the end shifts the numeric values of those after it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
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
    
    ''' <summary>
    ''' The XML text and the numeric value differ: Item8 is written as 8 but holds numeric value 2,
    ''' so code that casts the enum to Integer gets 2, never 8.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum TaxTypeDeclarationRowNumberType
        
        <System.Xml.Serialization.XmlEnumAttribute("85")>  _
        Item85
        
        <System.Xml.Serialization.XmlEnumAttribute("4")>  _
        Item4
        
        <System.Xml.Serialization.XmlEnumAttribute("8")>  _
        Item8
    End Enum
    
    ''' <summary>
    ''' Three statement kinds; value zero, and so the default, is ACCOUNTING_AS_BAD_DEBT.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum StatementTypeType
        
        ACCOUNTING_AS_BAD_DEBT
        
        REIMBURSEMENT_OF_BAD_DEBT
        
        CHARGED_TAX_DEDUCTION
    End Enum
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum TypeOfMeansOfTransportType
        
        VEHICLE
        
        VESSEL
        
        AIRCRAFT
    End Enum
    
    ''' <summary>
    ''' DAILY_SUMMARY is last, so it holds numeric value 4 while OTHER holds 3.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum SourceDocumentTypeType
        
        INVOICE
        
        RECEIPT
        
        CUSTOMS_DECLARATION
        
        OTHER
        
        DAILY_SUMMARY
    End Enum
    
    ''' <summary>
    ''' SettlementReasonType.A and RefundEntitlementCodeType.A are separate types that share the
    ''' text A; a conversion between them has to go by name, since the numbers coincide only by
    ''' position.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum SettlementReasonType
        
        A
        
        B
        
        C
        
        D
        
        E
    End Enum
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum RefundEntitlementCodeType
        
        A
        
        B
        
        C
        
        D
    End Enum
    
    ''' <summary>
    ''' OTHER also exists in SourceDocumentTypeType and PositionTypeType, so unqualified use of
    ''' OTHER needs the enum name to resolve.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum PartnerStatusType
        
        NOT_AVAILABLE
        
        PRIVATE_PERSON
        
        DOMESTIC
        
        OTHER
    End Enum
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum PositionTypeType
        
        PAYABLE
        
        DEDUCTIBLE
        
        OTHER
    End Enum
    
    ''' <summary>
    ''' The member names are the exact XML texts, underscores included, so any change in spelling
    ''' breaks the round trip.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum OutOfTurnDeclarationCodeType
        
        PRE_COMPANY_PERIOD_CLOSURE
        
        FOREIGN_CURRENCY_CHANGE
        
        OTHER_INCORPORATION_CHANGE
        
        PRE_COMPANY_PERIOD_DECLARATION
        
        TAX_WAREHOUSE_OUT_OF_TURN_DECLARATION
    End Enum
    
    ''' <summary>
    ''' The leading zero is part of the XML text: Item01 is written as 01, and a document carrying 1
    ''' matches no member and fails to deserialize.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum NonStandardAllowanceCalcReasonType
        
        <System.Xml.Serialization.XmlEnumAttribute("01")>  _
        Item01
        
        <System.Xml.Serialization.XmlEnumAttribute("02")>  _
        Item02
        
        <System.Xml.Serialization.XmlEnumAttribute("03")>  _
        Item03
        
        <System.Xml.Serialization.XmlEnumAttribute("04")>  _
        Item04
        
        <System.Xml.Serialization.XmlEnumAttribute("05")>  _
        Item05
        
        <System.Xml.Serialization.XmlEnumAttribute("06")>  _
        Item06
        
        <System.Xml.Serialization.XmlEnumAttribute("07")>  _
        Item07
        
        <System.Xml.Serialization.XmlEnumAttribute("08")>  _
        Item08
        
        <System.Xml.Serialization.XmlEnumAttribute("09")>  _
        Item09
    End Enum
    
    ''' <summary>
    ''' The trailing digits belong to the XML text itself, so VAT_104 is written exactly as VAT_104.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum FactoringTaxCodeType
        
        VAT_104
        
        SELF_CHECK_ALLOWANCE_215
    End Enum
    
    ''' <summary>
    ''' cm3 and kW keep their mixed case in the XML; CM3 or KW would not match.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum EnginePowerUnitType
        
        cm3
        
        kW
    End Enum
    
    ''' <summary>
    ''' NONE is value zero, so an unset field serializes as NONE rather than being omitted.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum DeclarationKindType
        
        NONE
        
        PREVIOUS_PERIOD
        
        UNDER_PROCESS
        
        CLOSURE
    End Enum
    
    ''' <summary>
    ''' BASE is value zero, so a field never assigned serializes as BASE.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
    Public Enum DeclarationMethodType
        
        BASE
        
        SELF_CHECK
        
        CORRECTION
    End Enum
    
End Namespace
