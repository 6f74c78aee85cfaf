' Holds the importer's tax number as text, nested in TaxInformationType; if it is Nothing, the
' importerTaxNumber element is left out, and no format check is made here.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class IndirectCustomsRepresentativeType
    
    Private _importerTaxNumber As String
    
    Public Property importerTaxNumber() As String
        Get
            Return Me._importerTaxNumber
        End Get
        Set
            Me._importerTaxNumber = value
        End Set
    End Property
End Class
End Namespace
