Imports System.Xml.Serialization

''' <summary>
''' Sending through the library to the e-VAT stand-in (stubs/evat_server.py) that test.sh starts;
''' EVAT_SERVER holds its address.
''' </summary>
Public Class ServerTests

    Public Sub New()
        UseStandIn("Teszt-Jelszo-1")
    End Sub

    Private Shared Sub UseStandIn(password As String)
        Utils.Initparams(New AppSettings With {.tesztUsed = True, .t_server = Environment.GetEnvironmentVariable("EVAT_SERVER"), .t_login = "tesztfelhasznalo",
                                               .t_password = password, .t_signKey = "a1-b2c3-d4e5-f6a7-b8c9d0e1f2a3", .t_taxNumber = "12345678"})
        Utils.initUSer()
    End Sub

    ''' <summary>
    ''' Replies are checked by deserializing the raw response text into the expected reply type.
    ''' </summary>
    Private Shared Function Read(Of T)(xml As String) As T
        Return DirectCast(New XmlSerializer(GetType(T)).Deserialize(New StringReader(xml)), T)
    End Function

    ''' <summary>
    ''' Announces the declaration, uploads its gzip in the given number of partitions and finalizes it.
    ''' </summary>
    Private Shared Function Upload(xml As String, contentHash As String, partitions As Integer) As ManageDeclarationFinalizeRequest
        ' The announcement states how many partitions will follow and gives the content hash of
        ' the uncompressed declaration.
        Dim announce As New ManageDeclarationUploadRequest With {.partitionCount = partitions.ToString(), .xsdVersion = "eardata_2.0",
            .contentHash = New CryptoType With {.cryptoType = "SHA3-512", .Value = contentHash},
            .declarationSchema = DeclarationSchemaType.VAT_DECLARATION, .requestPeriodStart = #2025-10-01#, .requestPeriodEnd = #2025-10-31#}
        announce.Send(announce.GenXML())
        ' The upload id returned here links every partition and the finalize call to this
        ' announcement.
        Dim id As String = Read(Of ManageDeclarationUploadResponse)(announce.response).declarationUploadId
        Dim compressed As Byte() = Utils.CompressString(xml)
        ' A chunk size of length\partitions+1 gives exactly the requested count when the stream is
        ' at least that long. For example, 1000 bytes in 2 partitions gives a size of 501, so the
        ' parts are 501 and 499 bytes.
        Dim chunks = Utils.CreatePartitions(compressed, compressed.Length \ partitions + 1)
        Assert.Equal(partitions, chunks.Count)
        For i As Integer = 0 To chunks.Count - 1
            Dim part As New ManageDeclarationPartitionRequest With {.declarationUploadId = id, .partition = (i + 1).ToString(), .CompressedDeclaration = compressed}
            part.SendMultipart(part.GenXML("ManageDeclarationPartitionRequest"), chunks(i))
            ' Partitions are numbered from 1, and the server echoes back the number it received.
            Assert.Equal((i + 1).ToString(), Read(Of ManageDeclarationPartitionResponse)(part.response).partition)
        Next
        Dim finalize As New ManageDeclarationFinalizeRequest With {.declarationUploadId = id}
        finalize.Send(finalize.GenXML())
        Return finalize
    End Function

    <Fact>
    Public Sub WrongPasswordIsAnsweredWithAnErrorList()
        ' This replaces the constructor's password for this test only.
        UseStandIn("rossz jelszó")
        Dim request As New QueryAttachmentListRequest
        request.Send(request.GenXML())
        Assert.Equal("", request.response)
        ' A refused login leaves response empty and puts the error in the error text. Trim removes
        ' the trailing line break.
        Assert.Equal("ERROR;INVALID_SECURITY_USER;Hibás felhasználónév vagy jelszó;;;", Utils.writeErrorMessagesDelimited(request, False).Trim())
    End Sub

    <Fact>
    Public Sub AttachmentChangedAfterSigningIsRefused()
        Dim data As Byte() = Encoding.ASCII.GetBytes("%PDF-1.4 melléklet")
        Dim request As New ManageAttachmentUploadRequest With {.fileName = "szerzodes", .fileExtension = FileExtensionType.PDF, .AttachmentData = data,
            .contentHash = New CryptoType With {.cryptoType = "SHA3-512", .Value = SHA3.SHA3.CalculateSHA3(data, SHA3.SHA3Bitsize.SHA512)}}
        ' The XML, including its signature, is generated over the original bytes. Sending other
        ' bytes with it is refused with INVALID_REQUEST_SIGNATURE.
        Dim xml As String = request.GenXML("ManageAttachmentUploadRequest")
        request.SendMultipart(xml, Encoding.ASCII.GetBytes("%PDF-1.4 kicserélve"), "szerzodes")
        Assert.Equal("INVALID_REQUEST_SIGNATURE", request.GeneralError.result.errorCode)

        ' The same XML is sent again with the bytes it was signed over, and this time it is
        ' accepted.
        request.SendMultipart(xml, data, "szerzodes")
        Dim claim As String = Read(Of ManageAttachmentUploadResponse)(request.response).claimCheckId
        Dim list As New QueryAttachmentListRequest
        list.Send(list.GenXML())
        Assert.Contains(claim, Read(Of QueryAttachmentListResponse)(list.response).attachmentList.Select(Function(a) a.claimCheckId))
    End Sub

    <Fact>
    Public Sub DeclarationInTwoPartitionsFinalizesAndComesBack()
        Dim xml As String = TestDeclaration.Xml()
        ' The content hash is given here in lower-case hex.
        Dim finalize = Upload(xml, SHA3.SHA3.CalculateSHA3(xml, SHA3.SHA3Bitsize.SHA512).ToLower(), 2)
        Dim processingId As String = Read(Of ManageDeclarationFinalizeResponse)(finalize.response).declarationProcessingId

        Dim status As New QueryDeclarationProcessingStatusRequest With {.declarationProcessingId = processingId}
        status.Send(status.GenXML())
        Assert.Equal(DeclarationStatusCodeType.FINISHED, Read(Of QueryDeclarationProcessingStatusResponse)(status.response).declarationProcessingStatus.declarationStatus.declarationStatusCode)
        Dim data As New QueryVatDeclarationDataRequest With {.declarationProcessingId = processingId}
        data.Send(data.GenXML())
        ' The declaration comes back as the raw reply, matching the text that was uploaded
        ' character for character.
        Assert.Equal(xml, data.response)
    End Sub

    <Fact>
    Public Sub DeclarationWithAnotherHashIsRefused()
        ' The hash belongs to other text, so the mismatch is only found when the declaration is
        ' finalized.
        Dim finalize = Upload(TestDeclaration.Xml(), SHA3.SHA3.CalculateSHA3("más tartalom", SHA3.SHA3Bitsize.SHA512), 1)
        ' A refused finalize leaves response empty, and its error code is read from GeneralError.
        Assert.Equal("", finalize.response)
        Assert.Equal("INVALID_CONTENT_HASH", finalize.GeneralError.result.errorCode)
    End Sub
End Class
