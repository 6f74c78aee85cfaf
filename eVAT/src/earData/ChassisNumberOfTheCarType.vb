' Holds a repeating XML choice between chassis number lists and indirect customs representative
' lists, kept as two parallel arrays.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class ChassisNumberOfTheCarType
    
    Private _items() As Object
    
    Private _itemsElementName() As ItemsChoiceType
    
    ''' <summary>
    ''' When reading, the element name picks the type. When writing, ItemsElementName(i) names the
    ''' element for Items(i), so both arrays need the same length and matching entries.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("chassisNumberList", GetType(ChassisNumberListType)),  _
     System.Xml.Serialization.XmlElementAttribute("dataAsIndirectCustomsRepresentativeList", GetType(DataAsIndirectCustomsRepresentativeListType)),  _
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
    ''' XmlIgnore keeps this out of the XML; the serializer fills it while reading, so each entry
    ''' records which element it came from.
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
End Namespace
