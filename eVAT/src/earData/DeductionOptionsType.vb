' Holds a deduction rate and a deduction amount for one tax position, nested in TaxPositionType.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class DeductionOptionsType
    
    ''' <summary>
    ''' Both values are Decimal rather than integer text like the amounts elsewhere, so fractions
    ''' are kept; each is always written, as 0 when never set.
    ''' </summary>
    Private _deductionRate As Decimal
    
    Private _deductionAmount As Decimal
    
    Public Property deductionRate() As Decimal
        Get
            Return Me._deductionRate
        End Get
        Set
            Me._deductionRate = value
        End Set
    End Property
    
    Public Property deductionAmount() As Decimal
        Get
            Return Me._deductionAmount
        End Get
        Set
            Me._deductionAmount = value
        End Set
    End Property
End Class
End Namespace
