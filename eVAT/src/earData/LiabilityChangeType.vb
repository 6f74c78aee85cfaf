' Records liability growth and liability reduction as two separate amounts, nested in
' CurrentSelfCheckType.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class LiabilityChangeType
    
    Private _liabilityGrowth As String
    
    Private _liabilityReduction As String
    
    ''' <summary>
    ''' Both amounts are integer text because xs:integer binds to String. Either can be Nothing to
    ''' leave its element out; e.g. growth "3000" with reduction Nothing writes only
    ''' liabilityGrowth.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property liabilityGrowth() As String
        Get
            Return Me._liabilityGrowth
        End Get
        Set
            Me._liabilityGrowth = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property liabilityReduction() As String
        Get
            Return Me._liabilityReduction
        End Get
        Set
            Me._liabilityReduction = value
        End Set
    End Property
End Class
End Namespace
