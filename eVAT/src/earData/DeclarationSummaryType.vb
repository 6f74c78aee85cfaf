' Extends SummaryType with one flag. The XmlInclude on the base class lets an instance stand where
' a SummaryType is expected, marked with xsi:type.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class DeclarationSummaryType
    Inherits SummaryType
    
    ''' <summary>
    ''' This is written after the inherited sums, and it is always present because a Boolean cannot
    ''' be unset.
    ''' </summary>
    Private _lapsedResidualTaxIndicator As Boolean
    
    Public Property lapsedResidualTaxIndicator() As Boolean
        Get
            Return Me._lapsedResidualTaxIndicator
        End Get
        Set
            Me._lapsedResidualTaxIndicator = value
        End Set
    End Property
End Class
End Namespace
