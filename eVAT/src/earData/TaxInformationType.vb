' Describes the tax treatment of one entry: a standard tax code and an own tax code, an optional
' indirect customs representative, and any number of tax positions.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class TaxInformationType
    
    ''' <summary>
    ''' Both codes are free text, with no check against any code list.
    ''' </summary>
    Private _standardTaxCode As String
    
    Private _ownTaxCode As String
    
    ''' <summary>
    ''' Nothing leaves out this element; otherwise it writes the importer tax number.
    ''' </summary>
    Private _indirectCustomsRepresentative As IndirectCustomsRepresentativeType
    
    Private _taxPosition As System.Collections.Generic.List(Of TaxPositionType)
    
    Public Property standardTaxCode() As String
        Get
            Return Me._standardTaxCode
        End Get
        Set
            Me._standardTaxCode = value
        End Set
    End Property
    
    Public Property ownTaxCode() As String
        Get
            Return Me._ownTaxCode
        End Get
        Set
            Me._ownTaxCode = value
        End Set
    End Property
    
    Public Property indirectCustomsRepresentative() As IndirectCustomsRepresentativeType
        Get
            Return Me._indirectCustomsRepresentative
        End Get
        Set
            Me._indirectCustomsRepresentative = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each TaxPositionType becomes a taxPosition element directly inside this type, with no
    ''' wrapper; three positions give three sibling elements, and Nothing gives none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("taxPosition")>  _
    Public Property taxPosition() As System.Collections.Generic.List(Of TaxPositionType)
        Get
            Return Me._taxPosition
        End Get
        Set
            Me._taxPosition = value
        End Set
    End Property
End Class
End Namespace
