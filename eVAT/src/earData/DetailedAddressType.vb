' Holds a fully broken-down postal address, one of the two forms that AddressType can carry. Like
' AddressType and SimpleAddressType, it belongs to the schema's base namespace, while the other
' types here use the data namespace. Every part is free text, and no setter checks it.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/base")>  _
Public Class DetailedAddressType
    
    ''' <summary>
    ''' All fields are Strings that start as Nothing; XmlSerializer leaves out any member that is
    ''' still Nothing, so unset parts of the address do not appear.
    ''' </summary>
    Private _countryCode As String
    
    Private _region As String
    
    Private _postalCode As String
    
    Private _city As String
    
    Private _streetName As String
    
    Private _publicPlaceCategory As String
    
    Private _number As String
    
    Private _building As String
    
    Private _staircase As String
    
    Private _floor As String
    
    Private _door As String
    
    Private _lotNumber As String
    
    ''' <summary>
    ''' XmlSerializer writes these properties in declaration order, so moving one changes the
    ''' element order in the output.
    ''' </summary>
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
    
    ''' <summary>
    ''' Kept as text, so leading zeros, as in "0123", are preserved.
    ''' </summary>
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
    
    Public Property streetName() As String
        Get
            Return Me._streetName
        End Get
        Set
            Me._streetName = value
        End Set
    End Property
    
    Public Property publicPlaceCategory() As String
        Get
            Return Me._publicPlaceCategory
        End Get
        Set
            Me._publicPlaceCategory = value
        End Set
    End Property
    
    ''' <summary>
    ''' Number, building, staircase, floor and door are text rather than numbers, so values such as
    ''' "12/A" or "2" round-trip unchanged.
    ''' </summary>
    Public Property number() As String
        Get
            Return Me._number
        End Get
        Set
            Me._number = value
        End Set
    End Property
    
    Public Property building() As String
        Get
            Return Me._building
        End Get
        Set
            Me._building = value
        End Set
    End Property
    
    Public Property staircase() As String
        Get
            Return Me._staircase
        End Get
        Set
            Me._staircase = value
        End Set
    End Property
    
    Public Property floor() As String
        Get
            Return Me._floor
        End Get
        Set
            Me._floor = value
        End Set
    End Property
    
    Public Property door() As String
        Get
            Return Me._door
        End Get
        Set
            Me._door = value
        End Set
    End Property
    
    ''' <summary>
    ''' Like the other parts, lotNumber can be set alone or together with a street address; no
    ''' setter checks which parts are filled.
    ''' </summary>
    Public Property lotNumber() As String
        Get
            Return Me._lotNumber
        End Get
        Set
            Me._lotNumber = value
        End Set
    End Property
End Class
End Namespace
