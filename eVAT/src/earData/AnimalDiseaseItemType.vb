' Carries one animal disease entry for the list held by SheetListType: the decision number, the
' date the decision became final, the compensation VAT and compensation type, and the previous and
' claimable deferral amounts. Strings left as Nothing are left out of the XML, while value-type
' members are always written.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class AnimalDiseaseItemType
    
    Private _decisionNumber As String
    
    ''' <summary>
    ''' If never set, this stays at Date.MinValue and is still written, because no Specified flag
    ''' lets the serializer skip it.
    ''' </summary>
    Private _finalityDateOfDecision As Date
    
    Private _compensationVatAmount As String
    
    Private _compensationType As CompensationTypeType
    
    Private _previousDeferredAmount As String
    
    Private _claimableDeferralAmount As String
    
    Public Property decisionNumber() As String
        Get
            Return Me._decisionNumber
        End Get
        Set
            Me._decisionNumber = value
        End Set
    End Property
    
    ''' <summary>
    ''' The date data type writes only the year, month and day, so any time of day is dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property finalityDateOfDecision() As Date
        Get
            Return Me._finalityDateOfDecision
        End Get
        Set
            Me._finalityDateOfDecision = value
        End Set
    End Property
    
    ''' <summary>
    ''' xs:integer has no size limit, so XmlSerializer binds it to String; the amount is stored as
    ''' its integer text, e.g. "150000".
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property compensationVatAmount() As String
        Get
            Return Me._compensationVatAmount
        End Get
        Set
            Me._compensationVatAmount = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is an enum value type, so if never set it keeps its zero value and is still written.
    ''' </summary>
    Public Property compensationType() As CompensationTypeType
        Get
            Return Me._compensationType
        End Get
        Set
            Me._compensationType = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property previousDeferredAmount() As String
        Get
            Return Me._previousDeferredAmount
        End Get
        Set
            Me._previousDeferredAmount = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property claimableDeferralAmount() As String
        Get
            Return Me._claimableDeferralAmount
        End Get
        Set
            Me._claimableDeferralAmount = value
        End Set
    End Property
End Class
End Namespace
