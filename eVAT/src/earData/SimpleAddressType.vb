' Holds a postal address in short form: country, region, postal code, city, and the rest as one
' free-text detail. It is the alternative to DetailedAddressType inside AddressType, and it uses
' the schema's base namespace.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
Public Class SimpleAddressType
    
    ''' <summary>
    ''' All parts are Strings, and any part left as Nothing is omitted from the XML.
    ''' </summary>
    Private _countryCode As String
    
    Private _region As String
    
    Private _postalCode As String
    
    Private _city As String
    
    Private _additionalAddressDetail As String
    
    Public Property countryCode() As String
        Get
            Return Me._countryCode
        End Get
        Set
            Me._countryCode = value
        End Set
    End Property
    
    Public Property region() As String
        Get
            Return Me._region
        End Get
        Set
            Me._region = value
        End Set
    End Property
    
    Public Property postalCode() As String
        Get
            Return Me._postalCode
        End Get
        Set
            Me._postalCode = value
        End Set
    End Property
    
    Public Property city() As String
        Get
            Return Me._city
        End Get
        Set
            Me._city = value
        End Set
    End Property
    
    ''' <summary>
    ''' Street, number and any other details go into this single string, e.g. "Main street 5, 2nd
    ''' floor", instead of the separate fields that DetailedAddressType has.
    ''' </summary>
    Public Property additionalAddressDetail() As String
        Get
            Return Me._additionalAddressDetail
        End Get
        Set
            Me._additionalAddressDetail = value
        End Set
    End Property
End Class
End Namespace
