' Carries the self-check figures for the current period: a reason code for a non-standard
' allowance calculation, the allowance base and amount, and a nested liability change.
' SelfCheckAttachmentType holds it.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class CurrentSelfCheckType
    
    ''' <summary>
    ''' This is an enum value type, so it is written even when never set, holding its zero value.
    ''' </summary>
    Private _nonStandardAllowanceCalcReason As NonStandardAllowanceCalcReasonType
    
    Private _allowanceBase As String
    
    Private _allowanceAmount As String
    
    Private _liabilityChange As LiabilityChangeType
    
    Public Property nonStandardAllowanceCalcReason() As NonStandardAllowanceCalcReasonType
        Get
            Return Me._nonStandardAllowanceCalcReason
        End Get
        Set
            Me._nonStandardAllowanceCalcReason = value
        End Set
    End Property
    
    ''' <summary>
    ''' Base and amount are integer text, e.g. "400000" and "20000", because xs:integer binds to
    ''' String.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property allowanceBase() As String
        Get
            Return Me._allowanceBase
        End Get
        Set
            Me._allowanceBase = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property allowanceAmount() As String
        Get
            Return Me._allowanceAmount
        End Get
        Set
            Me._allowanceAmount = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing leaves out the element; otherwise LiabilityChangeType writes its growth and
    ''' reduction amounts.
    ''' </summary>
    Public Property liabilityChange() As LiabilityChangeType
        Get
            Return Me._liabilityChange
        End Get
        Set
            Me._liabilityChange = value
        End Set
    End Property
End Class
End Namespace
