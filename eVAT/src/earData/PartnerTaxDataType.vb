' Holds one partner tax identifier, chosen from a community VAT number, a domestic tax data record
' or a third-state tax id.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class PartnerTaxDataType
    
    Private _item As Object
    
    Private _itemElementName As ItemChoiceType
    
    ''' <summary>
    ''' Two of the alternatives are Strings, so the type alone cannot choose the element.
    ''' ItemElementName names it and must agree with the type of Item; e.g. a DomesticTaxDataType
    ''' needs the domesticTaxData choice.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("communityVatNumber", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("domesticTaxData", GetType(DomesticTaxDataType)),  _
     System.Xml.Serialization.XmlElementAttribute("thirdStateTaxId", GetType(String)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As Object
        Get
            Return Me._item
        End Get
        Set
            Me._item = value
        End Set
    End Property
    
    ''' <summary>
    ''' This value is not serialized itself; the serializer sets it while reading, and the caller
    ''' sets it before writing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType
        Get
            Return Me._itemElementName
        End Get
        Set
            Me._itemElementName = value
        End Set
    End Property
End Class
End Namespace
