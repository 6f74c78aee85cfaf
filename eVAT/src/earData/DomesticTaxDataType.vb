' Holds a domestic tax number and, when needed, a group member tax number; it is one of the three
' alternatives in PartnerTaxDataType.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class DomesticTaxDataType
    
    ''' <summary>
    ''' Stored as text, with no format check in the setter.
    ''' </summary>
    Private _taxNumber As String
    
    ''' <summary>
    ''' If left as Nothing, this element is left out and only taxNumber is written.
    ''' </summary>
    Private _groupMemberTaxNumber As String
    
    Public Property taxNumber() As String
        Get
            Return Me._taxNumber
        End Get
        Set
            Me._taxNumber = value
        End Set
    End Property
    
    Public Property groupMemberTaxNumber() As String
        Get
            Return Me._groupMemberTaxNumber
        End Get
        Set
            Me._groupMemberTaxNumber = value
        End Set
    End Property
End Class
End Namespace
