' Names a partner and gives its tax number, as used by BadDebtItemType; PartnerInfoType carries a
' fuller form with a status and an address.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class PartnerDataType
    
    ''' <summary>
    ''' Both values are plain text with no validation here; whichever is Nothing is left out of the
    ''' XML.
    ''' </summary>
    Private _partnerName As String
    
    Private _partnerTaxNumber As String
    
    Public Property partnerName() As String
        Get
            Return Me._partnerName
        End Get
        Set
            Me._partnerName = value
        End Set
    End Property
    
    Public Property partnerTaxNumber() As String
        Get
            Return Me._partnerTaxNumber
        End Get
        Set
            Me._partnerTaxNumber = value
        End Set
    End Property
End Class
End Namespace
