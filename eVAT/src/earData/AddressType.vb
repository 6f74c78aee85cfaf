' Wraps one address, either detailed or simple, serialized as an XML choice between two elements.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
Public Class AddressType
    
    Private _item As Object
    
    ''' <summary>
    ''' When writing, the runtime type of Item picks the element name; when reading, the element
    ''' name picks the type created. An object of any other type cannot be serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("detailedAddress", GetType(DetailedAddressType)),  _
     System.Xml.Serialization.XmlElementAttribute("simpleAddress", GetType(SimpleAddressType))>  _
    Public Property Item() As Object
        Get
            Return Me._item
        End Get
        Set
            Me._item = value
        End Set
    End Property
End Class
End Namespace
