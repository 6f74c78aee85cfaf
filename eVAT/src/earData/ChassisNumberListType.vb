' Holds a list of chassis number strings, one of the two alternatives that
' ChassisNumberOfTheCarType can carry.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class ChassisNumberListType
    
    Private _chassisNumber As System.Collections.Generic.List(Of String)
    
    ''' <summary>
    ''' Each string becomes its own chassisNumber element with no wrapper element, and a Nothing
    ''' list writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("chassisNumber")>  _
    Public Property chassisNumber() As System.Collections.Generic.List(Of String)
        Get
            Return Me._chassisNumber
        End Get
        Set
            Me._chassisNumber = value
        End Set
    End Property
End Class
End Namespace
