Option Strict Off
Option Explicit On

Namespace earAPI

' Root elements of the service's requests and replies. A request root's class name gives the
' service path (BasicEVatRequestType.Send) and the root element that GenXML() writes.

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryAttachmentListRequest
    Inherits QueryAttachmentListRequestType
End Class

''' <summary>
''' Adds nothing to PurgeAttachmentRequestType. The root attribute alone makes the serializer write
''' a PurgeAttachmentRequest element in the API namespace, holding the base elements and then
''' claimCheckId. Because the type is anonymous, no xsi:type is added.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class PurgeAttachmentRequest
    Inherits PurgeAttachmentRequestType
End Class

''' <summary>
''' Root of the upload request. Its content comes from ManageDeclarationUploadRequestType, so the
''' two period dates always appear in it, while the other members appear only when set.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationUploadRequest
    Inherits ManageDeclarationUploadRequestType
End Class

''' <summary>
''' Root of the finalize request. preliminaryConfirmation always appears inside it and reads "false"
''' unless the caller set it to True.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationFinalizeRequest
    Inherits ManageDeclarationFinalizeRequestType
End Class

''' <summary>
''' Root of the submission request. Its declarationProcessingId and declarationSchema elements
''' appear only when they are not Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationSubmissionRequest
    Inherits ManageDeclarationSubmissionRequestType
End Class

''' <summary>
''' All of its content comes from QueryDeclarationProcessingStatusRequestType. This class supplies
''' only the element name and the namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDeclarationProcessingStatusRequest
    Inherits QueryDeclarationProcessingStatusRequestType
End Class

''' <summary>
''' Root of the digest request. page is always written, 0 when unset, while the nested query
''' parameters appear only when declarationQueryParams is set.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryCustomsDeclarationDigestRequest
    Inherits QueryCustomsDeclarationDigestRequestType
End Class

''' <summary>
''' Empty class: the element name QueryInvoiceTaxCodeRequest comes from the class name, because
''' XmlRoot sets no ElementName, and the content comes from QueryInvoiceTaxCodeRequestType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryInvoiceTaxCodeRequest
    Inherits QueryInvoiceTaxCodeRequestType
End Class

''' <summary>
''' Root of the customs tax code request. Renaming this class would rename the root element as well,
''' since the element name is taken from the class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryCustomsDeclarationTaxCodeRequest
    Inherits QueryCustomsDeclarationTaxCodeRequestType
End Class

''' <summary>
''' Adds only a root element name and namespace to QueryDocumentListRequestType; it declares no
''' members of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDocumentListRequest
    Inherits QueryDocumentListRequestType
End Class

''' <summary>
''' Wraps QueryDocumentListResultRequestType as a root element. Without this class the base type
''' could be written only under a name that the caller supplies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDocumentListResultRequest
    Inherits QueryDocumentListResultRequestType
End Class

''' <summary>
''' Root of the declaration list request. Both taxpoint dates are always present in it, as
''' 0001-01-01 when they were never set.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDeclarationListRequest
    Inherits QueryDeclarationListRequestType
End Class

''' <summary>
''' Root of the declaration data request. It carries one optional declarationProcessingId after the
''' base elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDeclarationDataRequest
    Inherits QueryDeclarationDataRequestType
End Class

''' <summary>
''' Adds the root element name QueryTaxCodeCatalogRequest to QueryTaxCodeCatalogRequestType and
''' nothing more.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryTaxCodeCatalogRequest
    Inherits QueryTaxCodeCatalogRequestType
End Class

''' <summary>
''' Root for QueryVatDeclarationDataRequestType. IsNullable False means the root element is never
''' marked xsi:nil.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryVatDeclarationDataRequest
    Inherits QueryVatDeclarationDataRequestType
End Class

''' <summary>
''' Root used for reading a reply. The XmlSerializer built for this class expects a
''' ManageAttachmentUploadResponse element in the API namespace and throws InvalidOperationException
''' when the reply's root has another name or namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageAttachmentUploadResponse
    Inherits ManageAttachmentUploadResponseType
End Class

''' <summary>
''' Reply root for the attachment list query. It pairs by name with QueryAttachmentListRequest: only
''' the last word differs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryAttachmentListResponse
    Inherits QueryAttachmentListResponseType
End Class

''' <summary>
''' Reply root for the purge request. A reply whose root element does not match this name and
''' namespace cannot be read into this class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class PurgeAttachmentResponse
    Inherits PurgeAttachmentResponseType
End Class

''' <summary>
''' Reply root for the upload request. It carries the members of ManageDeclarationUploadResponseType
''' under the element name ManageDeclarationUploadResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationUploadResponse
    Inherits ManageDeclarationUploadResponseType
End Class

''' <summary>
''' Reply root for the partition step. It adds no members, only the root element name and the
''' namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationPartitionResponse
    Inherits ManageDeclarationPartitionResponseType
End Class

''' <summary>
''' Reply root for the finalize request. Deserializing a reply into it requires the exact root name
''' ManageDeclarationFinalizeResponse, including case.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationFinalizeResponse
    Inherits ManageDeclarationFinalizeResponseType
End Class

''' <summary>
''' Reply root for the submission request. It is an anonymous type, so the reply needs no xsi:type
''' attribute to be read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class ManageDeclarationSubmissionResponse
    Inherits ManageDeclarationSubmissionResponseType
End Class

''' <summary>
''' Reply root matching QueryDeclarationProcessingStatusRequest by name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDeclarationProcessingStatusResponse
    Inherits QueryDeclarationProcessingStatusResponseType
End Class

''' <summary>
''' Reply root for the digest query. Its content is defined by
''' QueryCustomsDeclarationDigestResponseType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryCustomsDeclarationDigestResponse
    Inherits QueryCustomsDeclarationDigestResponseType
End Class

''' <summary>
''' Reply root for the customs tax code query. The namespace in XmlRoot must match the reply's
''' namespace exactly, or deserialization fails.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryCustomsDeclarationTaxCodeResponse
    Inherits QueryCustomsDeclarationTaxCodeResponseType
End Class

''' <summary>
''' Reply root for the document list query. Like every root class in this file, it adds no members
''' of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDocumentListResponse
    Inherits QueryDocumentListResponseType
End Class

''' <summary>
''' Reply root for the document list result query. The element name comes from the class name, since
''' no ElementName is given.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDocumentListResultResponse
    Inherits QueryDocumentListResultResponseType
End Class

''' <summary>
''' Reply root for the declaration list query. It pairs with QueryDeclarationListRequest.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDeclarationListResponse
    Inherits QueryDeclarationListResponseType
End Class

''' <summary>
''' Reply root for the declaration data query. It adds only the element name
''' QueryDeclarationDataResponse and the namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryDeclarationDataResponse
    Inherits QueryDeclarationDataResponseType
End Class

''' <summary>
''' Reply root for the tax code catalog query. It gives QueryTaxCodeCatalogResponseType a root
''' element that the serializer can read from a reply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9340.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable:=False)> _
Public Class QueryTaxCodeCatalogResponse
    Inherits QueryTaxCodeCatalogResponseType
End Class

End Namespace
