' Holds one tax position: its type, the tax base and tax amount, and optional deduction options.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class TaxPositionType
    
    ''' <summary>
    ''' This is an enum value type, so it is always written, with the zero value if never set.
    ''' </summary>
    Private _positionType As PositionTypeType
    
    ''' <summary>
    ''' A Decimal, so it is written as 0 even when never set; nothing here derives taxAmount from
    ''' taxBase.
    ''' </summary>
    Private _taxBase As Decimal
    
    Private _taxAmount As Decimal
    
    ''' <summary>
    ''' Nothing leaves out deductionOptions; when it is set, its rate and amount are both written.
    ''' </summary>
    Private _deductionOptions As DeductionOptionsType
    
    Public Property positionType() As PositionTypeType
        Get
            Return Me._positionType
        End Get
        Set
            Me._positionType = value
        End Set
    End Property
    
    Public Property taxBase() As Decimal
        Get
            Return Me._taxBase
        End Get
        Set
            Me._taxBase = value
        End Set
    End Property
    
    Public Property taxAmount() As Decimal
        Get
            Return Me._taxAmount
        End Get
        Set
            Me._taxAmount = value
        End Set
    End Property
    
    Public Property deductionOptions() As DeductionOptionsType
        Get
            Return Me._deductionOptions
        End Get
        Set
            Me._deductionOptions = value
        End Set
    End Property
End Class
End Namespace
