' Bundles a self-check sheet: a repeated flag, the current self-check figures and the changes to a
' previous self-check. SheetListType holds one of these.
Imports System.Xml.Serialization

Namespace earData
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/data")>  _
Public Class SelfCheckAttachmentType
    
    ''' <summary>
    ''' A Boolean, so it is always written, as false unless set.
    ''' </summary>
    Private _repeatedSelfCheck As Boolean
    
    ''' <summary>
    ''' Either nested part may be Nothing, and its element is then left out. Nothing here checks
    ''' that the flag and the parts agree; e.g. repeatedSelfCheck true with no previous modification
    ''' still serializes.
    ''' </summary>
    Private _currentSelfCheck As CurrentSelfCheckType
    
    Private _previousSelfCheckAllowanceModification As PreviousSelfCheckAllowanceModificationType
    
    Public Property repeatedSelfCheck() As Boolean
        Get
            Return Me._repeatedSelfCheck
        End Get
        Set
            Me._repeatedSelfCheck = value
        End Set
    End Property
    
    Public Property currentSelfCheck() As CurrentSelfCheckType
        Get
            Return Me._currentSelfCheck
        End Get
        Set
            Me._currentSelfCheck = value
        End Set
    End Property
    
    Public Property previousSelfCheckAllowanceModification() As PreviousSelfCheckAllowanceModificationType
        Get
            Return Me._previousSelfCheckAllowanceModification
        End Get
        Set
            Me._previousSelfCheckAllowanceModification = value
        End Set
    End Property
End Class
End Namespace
