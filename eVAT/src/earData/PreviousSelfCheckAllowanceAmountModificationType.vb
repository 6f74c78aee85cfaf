' Holds one allowance change from a previous self-check, written as either a growth element or a
' reduction element.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class PreviousSelfCheckAllowanceAmountModificationType
    
    Private _item As String
    
    Private _itemElementName As ItemChoiceType1
    
    ''' <summary>
    ''' Both choices are integer Strings, so ItemElementName alone decides the element: "5000" is
    ''' written as previousSelfCheckAllowanceGrowth or as previousSelfCheckAllowanceReduction
    ''' depending on it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("previousSelfCheckAllowanceGrowth", DataType:="integer"),  _
     System.Xml.Serialization.XmlElementAttribute("previousSelfCheckAllowanceReduction", DataType:="integer"),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")>  _
    Public Property Item() As String
        Get
            Return Me._item
        End Get
        Set
            Me._item = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this out of the XML; on reading, the serializer sets it from the element it
    ''' found.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemElementName() As ItemChoiceType1
        Get
            Return Me._itemElementName
        End Get
        Set
            Me._itemElementName = value
        End Set
    End Property
End Class
End Namespace
