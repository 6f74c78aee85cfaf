' Groups the corrections to a previous self-check: the allowance base, the original and modified
' amounts, and a growth-or-reduction change. SelfCheckAttachmentType holds it.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class PreviousSelfCheckAllowanceModificationType
    
    Private _previousSelfCheckAllowanceBase As String
    
    Private _previousSelfCheckAllowanceAmount As PreviousSelfCheckAllowanceAmountType
    
    Private _previousSelfCheckAllowanceAmountModification As PreviousSelfCheckAllowanceAmountModificationType
    
    ''' <summary>
    ''' Integer text, because xs:integer binds to String; Nothing leaves it out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property previousSelfCheckAllowanceBase() As String
        Get
            Return Me._previousSelfCheckAllowanceBase
        End Get
        Set
            Me._previousSelfCheckAllowanceBase = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing leaves out the element; otherwise both amounts are written inside it.
    ''' </summary>
    Public Property previousSelfCheckAllowanceAmount() As PreviousSelfCheckAllowanceAmountType
        Get
            Return Me._previousSelfCheckAllowanceAmount
        End Get
        Set
            Me._previousSelfCheckAllowanceAmount = value
        End Set
    End Property
    
    ''' <summary>
    ''' Expresses the change as one choice element, so its ItemElementName must be set to pick
    ''' growth or reduction.
    ''' </summary>
    Public Property previousSelfCheckAllowanceAmountModification() As PreviousSelfCheckAllowanceAmountModificationType
        Get
            Return Me._previousSelfCheckAllowanceAmountModification
        End Get
        Set
            Me._previousSelfCheckAllowanceAmountModification = value
        End Set
    End Property
End Class
End Namespace
