' Describes a partner by status, tax data, name and address, and hands the tax identifier and the
' address to the choice wrappers PartnerTaxDataType and AddressType.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class PartnerInfoType
    
    ''' <summary>
    ''' This is an enum value type, so a status element is always written, with the zero value if
    ''' never set.
    ''' </summary>
    Private _partnerStatus As PartnerStatusType
    
    ''' <summary>
    ''' Nothing leaves out the tax data; otherwise exactly one identifier form is written inside it.
    ''' </summary>
    Private _partnerTaxData As PartnerTaxDataType
    
    Private _partnerName As String
    
    ''' <summary>
    ''' AddressType holds either a detailed or a simple address; Nothing here leaves out the whole
    ''' address.
    ''' </summary>
    Private _partnerAddress As AddressType
    
    Public Property partnerStatus() As PartnerStatusType
        Get
            Return Me._partnerStatus
        End Get
        Set
            Me._partnerStatus = value
        End Set
    End Property
    
    Public Property partnerTaxData() As PartnerTaxDataType
        Get
            Return Me._partnerTaxData
        End Get
        Set
            Me._partnerTaxData = value
        End Set
    End Property
    
    Public Property partnerName() As String
        Get
            Return Me._partnerName
        End Get
        Set
            Me._partnerName = value
        End Set
    End Property
    
    Public Property partnerAddress() As AddressType
        Get
            Return Me._partnerAddress
        End Get
        Set
            Me._partnerAddress = value
        End Set
    End Property
End Class
End Namespace
