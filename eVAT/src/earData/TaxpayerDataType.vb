' Names the taxpayer and gives its tax number, as used by BadDebtItemType next to the partner
' data.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class TaxpayerDataType
    
    ''' <summary>
    ''' Plain text with no validation. Either value may be Nothing, which leaves its element out;
    ''' e.g. a name alone writes only taxpayerName.
    ''' </summary>
    Private _taxpayerName As String
    
    Private _taxpayerTaxNumber As String
    
    Public Property taxpayerName() As String
        Get
            Return Me._taxpayerName
        End Get
        Set
            Me._taxpayerName = value
        End Set
    End Property
    
    Public Property taxpayerTaxNumber() As String
        Get
            Return Me._taxpayerTaxNumber
        End Get
        Set
            Me._taxpayerTaxNumber = value
        End Set
    End Property
End Class
End Namespace
