' Pairs an original and a modified allowance amount from a previous self-check.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class PreviousSelfCheckAllowanceAmountType
    
    Private _originalAmount As String
    
    Private _modifiedAmount As String
    
    ''' <summary>
    ''' Both are integer text because xs:integer binds to String, e.g. original "20000" and modified
    ''' "18000". Nothing ties the two together, and either may be Nothing to leave its element out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property originalAmount() As String
        Get
            Return Me._originalAmount
        End Get
        Set
            Me._originalAmount = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property modifiedAmount() As String
        Get
            Return Me._modifiedAmount
        End Get
        Set
            Me._modifiedAmount = value
        End Set
    End Property
End Class
End Namespace
