' Holds a list of strings, the alternative to ChassisNumberListType inside
' ChassisNumberOfTheCarType.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class DataAsIndirectCustomsRepresentativeListType
    
    Private _dataAsIndirectCustomsRepresentative As System.Collections.Generic.List(Of String)
    
    ''' <summary>
    ''' Each string becomes one dataAsIndirectCustomsRepresentative element directly inside this
    ''' type's element, with no extra wrapper; a Nothing list writes no elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("dataAsIndirectCustomsRepresentative")>  _
    Public Property dataAsIndirectCustomsRepresentative() As System.Collections.Generic.List(Of String)
        Get
            Return Me._dataAsIndirectCustomsRepresentative
        End Get
        Set
            Me._dataAsIndirectCustomsRepresentative = value
        End Set
    End Property
End Class
End Namespace
