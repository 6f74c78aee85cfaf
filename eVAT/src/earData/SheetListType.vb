' Gathers the attachment sheets of a return: item lists for animal disease, bad debt, new means of
' transport, transfer and refund requests, and reverse charge supplies and services, plus single
' self-check and chassis number sections. Each list becomes a wrapper element named after its
' property, with one child element per item, and any member left as Nothing is omitted.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class SheetListType
    
    ''' <summary>
    ''' Lists start as Nothing, so a caller must assign a List before adding items.
    ''' </summary>
    Private _animalDisease As System.Collections.Generic.List(Of AnimalDiseaseItemType)
    
    Private _selfCheckAttachment As SelfCheckAttachmentType
    
    Private _badDebt As System.Collections.Generic.List(Of BadDebtItemType)
    
    Private _chassisNumberOfTheCar As ChassisNumberOfTheCarType
    
    Private _newMeansOfTransport As System.Collections.Generic.List(Of NewMeansOfTransportItemType)
    
    Private _requestForTransferAndRefund As System.Collections.Generic.List(Of RequestForTransferAndRefundItemType)
    
    Private _reverseChargeSupply As System.Collections.Generic.List(Of ReverseChargeSupplyItemType)
    
    Private _reverseChargeService As System.Collections.Generic.List(Of ReverseChargeServiceItemType)
    
    ''' <summary>
    ''' Items are wrapped as an animalDisease element containing animalDiseaseItem children; because
    ''' IsNullable is false, Nothing entries are skipped rather than written with xsi:nil.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("animalDiseaseItem", IsNullable:=false)>  _
    Public Property animalDisease() As System.Collections.Generic.List(Of AnimalDiseaseItemType)
        Get
            Return Me._animalDisease
        End Get
        Set
            Me._animalDisease = value
        End Set
    End Property
    
    ''' <summary>
    ''' A single section, not a list, so there is no item wrapper; Nothing leaves it out.
    ''' </summary>
    Public Property selfCheckAttachment() As SelfCheckAttachmentType
        Get
            Return Me._selfCheckAttachment
        End Get
        Set
            Me._selfCheckAttachment = value
        End Set
    End Property
    
    ''' <summary>
    ''' The same wrapper pattern gives badDebt holding badDebtItem children, so an empty List writes
    ''' an empty badDebt element while Nothing writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("badDebtItem", IsNullable:=false)>  _
    Public Property badDebt() As System.Collections.Generic.List(Of BadDebtItemType)
        Get
            Return Me._badDebt
        End Get
        Set
            Me._badDebt = value
        End Set
    End Property
    
    ''' <summary>
    ''' A choice wrapper that holds chassis number lists or indirect customs representative lists.
    ''' </summary>
    Public Property chassisNumberOfTheCar() As ChassisNumberOfTheCarType
        Get
            Return Me._chassisNumberOfTheCar
        End Get
        Set
            Me._chassisNumberOfTheCar = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as newMeansOfTransportItem children inside a newMeansOfTransport wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("newMeansOfTransportItem", IsNullable:=false)>  _
    Public Property newMeansOfTransport() As System.Collections.Generic.List(Of NewMeansOfTransportItemType)
        Get
            Return Me._newMeansOfTransport
        End Get
        Set
            Me._newMeansOfTransport = value
        End Set
    End Property
    
    ''' <summary>
    ''' Two items give two requestForTransferAndRefundItem children inside one wrapper element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("requestForTransferAndRefundItem", IsNullable:=false)>  _
    Public Property requestForTransferAndRefund() As System.Collections.Generic.List(Of RequestForTransferAndRefundItemType)
        Get
            Return Me._requestForTransferAndRefund
        End Get
        Set
            Me._requestForTransferAndRefund = value
        End Set
    End Property
    
    ''' <summary>
    ''' Supplies and services use separate lists and item types, each under its own wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("reverseChargeSupplyItem", IsNullable:=false)>  _
    Public Property reverseChargeSupply() As System.Collections.Generic.List(Of ReverseChargeSupplyItemType)
        Get
            Return Me._reverseChargeSupply
        End Get
        Set
            Me._reverseChargeSupply = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("reverseChargeServiceItem", IsNullable:=false)>  _
    Public Property reverseChargeService() As System.Collections.Generic.List(Of ReverseChargeServiceItemType)
        Get
            Return Me._reverseChargeService
        End Get
        Set
            Me._reverseChargeService = value
        End Set
    End Property
End Class
End Namespace
