''' <summary>
''' A declaration upload in the making; the test forms keep one but set nothing on it yet.
''' </summary>
Public Class DeclarationUploadPackage
End Class
