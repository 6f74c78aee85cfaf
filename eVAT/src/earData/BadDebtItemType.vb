' Describes one bad debt entry for the list held by SheetListType: statement type and settlement
' reason, a condition flag, the invoice and its delivery date, the settlement amount, and partner
' and taxpayer data in nested objects. Value-type members are always written; nested objects and
' strings that are Nothing are left out.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class BadDebtItemType
    
    Private _statementType As StatementTypeType
    
    Private _settlementReason As SettlementReasonType
    
    ''' <summary>
    ''' Boolean has no unset state, so a new item writes false unless the caller sets it.
    ''' </summary>
    Private _conditionFulfillment As Boolean
    
    Private _invoiceNumber As String
    
    Private _invoiceDeliveryDate As Date
    
    Private _partnerData As PartnerDataType
    
    Private _settlementAmount As String
    
    Private _taxpayerData As TaxpayerDataType
    
    Public Property statementType() As StatementTypeType
        Get
            Return Me._statementType
        End Get
        Set
            Me._statementType = value
        End Set
    End Property
    
    Public Property settlementReason() As SettlementReasonType
        Get
            Return Me._settlementReason
        End Get
        Set
            Me._settlementReason = value
        End Set
    End Property
    
    Public Property conditionFulfillment() As Boolean
        Get
            Return Me._conditionFulfillment
        End Get
        Set
            Me._conditionFulfillment = value
        End Set
    End Property
    
    Public Property invoiceNumber() As String
        Get
            Return Me._invoiceNumber
        End Get
        Set
            Me._invoiceNumber = value
        End Set
    End Property
    
    ''' <summary>
    ''' Only the date part is written; the time of day is dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property invoiceDeliveryDate() As Date
        Get
            Return Me._invoiceDeliveryDate
        End Get
        Set
            Me._invoiceDeliveryDate = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing here leaves out the partnerData element; a PartnerDataType instance writes its name
    ''' and tax number inside it.
    ''' </summary>
    Public Property partnerData() As PartnerDataType
        Get
            Return Me._partnerData
        End Get
        Set
            Me._partnerData = value
        End Set
    End Property
    
    ''' <summary>
    ''' Held as integer text because xs:integer maps to String, e.g. "-25000".
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property settlementAmount() As String
        Get
            Return Me._settlementAmount
        End Get
        Set
            Me._settlementAmount = value
        End Set
    End Property
    
    ''' <summary>
    ''' Handled like partnerData: Nothing leaves the element out.
    ''' </summary>
    Public Property taxpayerData() As TaxpayerDataType
        Get
            Return Me._taxpayerData
        End Get
        Set
            Me._taxpayerData = value
        End Set
    End Property
End Class
End Namespace
