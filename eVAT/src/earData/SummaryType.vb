' Holds five tax totals for a declaration: residual, accounted, payable, deductible and
' transferable tax. DeclarationSummaryType extends it with one more flag.
Imports System.Xml.Serialization

Namespace earData
''' <summary>
''' XmlInclude registers the derived type, so a DeclarationSummaryType placed in a SummaryType
''' member serializes with an xsi:type marker instead of failing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DeclarationSummaryType))>  _
Public Class SummaryType
    
    ''' <summary>
    ''' The totals are Decimal rather than integer text, so fractions are kept. Each is always
    ''' written, as 0 when never set, and nothing here checks that they add up; e.g. payable 100
    ''' with deductible 40 is stored as given.
    ''' </summary>
    Private _sumResidualTax As Decimal
    
    Private _sumAccountedTax As Decimal
    
    Private _sumPayableTax As Decimal
    
    Private _sumDeductibleTax As Decimal
    
    Private _sumTransferableTax As Decimal
    
    Public Property sumResidualTax() As Decimal
        Get
            Return Me._sumResidualTax
        End Get
        Set
            Me._sumResidualTax = value
        End Set
    End Property
    
    Public Property sumAccountedTax() As Decimal
        Get
            Return Me._sumAccountedTax
        End Get
        Set
            Me._sumAccountedTax = value
        End Set
    End Property
    
    Public Property sumPayableTax() As Decimal
        Get
            Return Me._sumPayableTax
        End Get
        Set
            Me._sumPayableTax = value
        End Set
    End Property
    
    Public Property sumDeductibleTax() As Decimal
        Get
            Return Me._sumDeductibleTax
        End Get
        Set
            Me._sumDeductibleTax = value
        End Set
    End Property
    
    Public Property sumTransferableTax() As Decimal
        Get
            Return Me._sumTransferableTax
        End Get
        Set
            Me._sumTransferableTax = value
        End Set
    End Property
End Class
End Namespace
