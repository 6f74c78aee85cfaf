''' <summary>
''' The library's own logic: signing, XML generation, settings, compression, multipart and helpers.
''' </summary>
Public Class LibraryTests

    ''' <summary>
    ''' Each test starts from default settings, so values set by another test class do not carry
    ''' over.
    ''' </summary>
    Public Sub New()
        Utils.Initparams(New AppSettings())
    End Sub

    <Fact>
    Public Sub SignaturesAreSha3OfIdTimeKeyAndContentHash()
        ' This is the published SHA3-512 test vector for "abc". It confirms the hash and its
        ' upper-case hex output before the hash is used to check signatures.
        Assert.Equal("B751850B1A57168A5693CD924B6B096E08F621827444F70D884F5D0240D2712E10E116E9192AF3C91A7EC57647E3934057340B4CF408D5A56592F8274EEC53F0",
                     SHA3.SHA3.CalculateSHA3("abc", SHA3.SHA3Bitsize.SHA512))
        Utils.signKey = "sign-key"
        Dim request As New QueryTaxCodeCatalogRequestType()
        ' The signature base is requestId, then the UTC time as yyyyMMddHHmmss, then the sign key.
        ' The constructor already fills in the signature, and calling Signature again gives the
        ' same value because both use Utils.utcDate.
        Dim base As String = request.header.requestId & Utils.utcDate.ToString("yyyyMMddHHmmss") & "sign-key"
        Assert.Equal(SHA3.SHA3.CalculateSHA3(base, SHA3.SHA3Bitsize.SHA512), request.user.requestSignature.Value)
        request.Signature()
        Assert.Equal(SHA3.SHA3.CalculateSHA3(base, SHA3.SHA3Bitsize.SHA512), request.user.requestSignature.Value)

        Dim data As Byte() = {1, 2, 3}
        Dim upload As New ManageAttachmentUploadRequest With {.AttachmentData = data}
        upload.Signature()
        ' For an attachment upload, the SHA3-512 hex of the attachment bytes is appended to the
        ' base before hashing it again.
        Dim uploadBase As String = upload.header.requestId & Utils.utcDate.ToString("yyyyMMddHHmmss") & "sign-key" & SHA3.SHA3.CalculateSHA3(data, SHA3.SHA3Bitsize.SHA512)
        Assert.Equal(SHA3.SHA3.CalculateSHA3(uploadBase, SHA3.SHA3Bitsize.SHA512), upload.user.requestSignature.Value)
        Dim partition As New ManageDeclarationPartitionRequest With {.CompressedDeclaration = data}
        partition.Signature()
        ' A partition request follows the same scheme, using the bytes in CompressedDeclaration.
        Dim partitionBase As String = partition.header.requestId & Utils.utcDate.ToString("yyyyMMddHHmmss") & "sign-key" & SHA3.SHA3.CalculateSHA3(data, SHA3.SHA3Bitsize.SHA512)
        Assert.Equal(SHA3.SHA3.CalculateSHA3(partitionBase, SHA3.SHA3Bitsize.SHA512), partition.user.requestSignature.Value)
    End Sub

    <Fact>
    Public Sub GenXmlWritesUtf8RootAndNamespaces()
        Dim request As New QueryDocumentListRequestType With {.taxpointDateFrom = #2025-10-01#, .taxpointDateTo = #2025-10-31#}
        ' The root name is passed explicitly because the class is the ...Type form and its name is
        ' not the element name.
        Dim xml As String = request.GenXML("QueryDocumentListRequest")
        Assert.StartsWith("<?xml version=""1.0"" encoding=""utf-8""?>", xml)
        Dim doc = XDocument.Parse(xml)
        Assert.Equal("{http://schemas.nav.gov.hu/EAR/2.0/api}QueryDocumentListRequest", doc.Root.Name.ToString())
        Assert.Equal("http://schemas.nav.gov.hu/NTCA/1.0/common", doc.Root.GetNamespaceOfPrefix("common").NamespaceName)
        ' Date-only fields are written as yyyy-MM-dd, with no time part.
        Assert.Equal("2025-10-01", doc.Root.Element(XName.Get("taxpointDateFrom", "http://schemas.nav.gov.hu/EAR/2.0/api")).Value)
        ' The user element is present even though the test never sets it, because the constructor
        ' fills it in.
        Assert.NotNull(doc.Root.Element(XName.Get("user", "http://schemas.nav.gov.hu/NTCA/1.0/common")))
    End Sub

    <Fact>
    Public Sub SettingsFileKeepsPasswordsAsBase64()
        Dim settings As New AppSettings With {.t_login = "tester", .t_password = "titok-jelszó", .Timeout = 7000}
        ' Save takes a bare file name, which ends up next to the library assembly, as the path on
        ' the next line shows.
        settings.Save("LibraryTests.config")
        Dim file As String = Path.Combine(Path.GetDirectoryName(GetType(AppSettings).Assembly.Location), "LibraryTests.config")
        Dim text As String = IO.File.ReadAllText(file)
        ' The password is stored as Base64 of its UTF-8 bytes, so accented characters round-trip
        ' and the plain text does not appear in the file.
        Assert.Contains("<t_password>" & Convert.ToBase64String(Encoding.UTF8.GetBytes("titok-jelszó")) & "</t_password>", text)
        Assert.DoesNotContain("titok-jelszó", text)
        Dim loaded As AppSettings = New AppSettings().Load("LibraryTests.config")
        Assert.Equal("tester", loaded.t_login)
        Assert.Equal("titok-jelszó", loaded.t_password)
        Assert.Equal(7000, loaded.Timeout)
    End Sub

    <Fact>
    Public Sub CompressedPartitionsJoinBackToTheText()
        Dim text As String = String.Concat(Enumerable.Repeat("<sor>árvíztűrő tükörfúrógép</sor>", 200))
        Dim compressed As Byte() = Utils.CompressString(text)
        Dim parts = Utils.CreatePartitions(compressed, 100)
        ' The part count is ceiling division. For example, 250 compressed bytes give (250+99)\100
        ' = 3 parts, the last one holding 50 bytes.
        Assert.Equal((compressed.Length + 99) \ 100, parts.Count)
        Assert.True(parts.Take(parts.Count - 1).All(Function(p) p.Length = 100))
        ' Joining the parts must restore the exact gzip stream; otherwise decompression fails or
        ' the text differs.
        Assert.Equal(text, Utils.DecompressString(parts.SelectMany(Function(p) p).ToArray()))
        ' Empty input gives no parts at all, not one empty part.
        Assert.Empty(Utils.CreatePartitions(New Byte() {}, 100))
    End Sub

    <Fact>
    Public Sub ExtractMultipartFileCutsTheFilePart()
        ' The payload contains CR, LF, "--" and a 255 byte. The file can therefore only be cut at
        ' the full CRLF--XYZ delimiter, not at the first CRLF or dash pair, and it must be handled
        ' as bytes rather than text.
        Dim payload As Byte() = {0, 13, 10, 45, 45, 255, 7}
        Dim head As String = "--XYZ" & vbCrLf & "Content-Disposition: form-data; name=""body""" & vbCrLf & vbCrLf & "<a/>" & vbCrLf &
                             "--XYZ" & vbCrLf & "Content-Disposition: form-data; name=""file""; filename=""d.gz""" & vbCrLf & vbCrLf
        ' The file part begins after the blank line that ends its headers and stops just before
        ' CRLF--XYZ--.
        Dim body As Byte() = Encoding.ASCII.GetBytes(head).Concat(payload).Concat(Encoding.ASCII.GetBytes(vbCrLf & "--XYZ--" & vbCrLf)).ToArray()
        Assert.Equal(payload, Utils.ExtractMultipartFile(body, "XYZ"))
        ' A body with only the closing delimiter has no file part, and this is reported as
        ' InvalidDataException.
        Assert.Throws(Of InvalidDataException)(Function() Utils.ExtractMultipartFile(Encoding.ASCII.GetBytes("--XYZ--"), "XYZ"))
    End Sub

    <Fact>
    Public Sub SchemaValidatorNamesAMissingXsd()
        ' A missing XSD is returned as a message naming the path, not thrown.
        Assert.Equal("Nem található az XSD fájl: /nincs/earData.xsd", New earDataSchemaValidator().Validate("<a/>", "/nincs/earData.xsd"))
        ' Both files are missing, yet the XML message comes back, so the XML file is checked
        ' first.
        Assert.Equal("Nem található az XML fájl", Utils.XsdXmlSchemaValidate("/nincs/a.xml", "/nincs/earData.xsd"))
    End Sub

    <Fact>
    Public Sub SettingsAndObjectsAreReachedByName()
        ' Setting a setting by name changes what Utils.XSDFilePath reports under these default
        ' settings.
        Utils.SetSettingsProperty("testXSDpath", "/xsd/earData.xsd")
        Assert.Equal("/xsd/earData.xsd", Utils.XSDFilePath)
        Assert.Equal("/xsd/earData.xsd", Utils.GetSettingsProperty("testXSDpath"))

        Dim upload As New ManageAttachmentUploadRequestType
        ' The dotted path is followed through contentHash down to its Value.
        Utils.SetPropertyEx(upload, "contentHash.Value", "ABC", True)
        Assert.Equal("ABC", upload.contentHash.Value)
        Assert.Equal("ABC", Utils.GetPropertyEx(upload, "contentHash.Value"))
        ' The stored date is marked as UTC, whatever Kind the input value had.
        Utils.SetUTCProperty(upload, "header.timestamp", #2025-10-01 12:00:00#)
        Assert.Equal(DateTimeKind.Utc, upload.header.timestamp.Kind)

        Dim reply As New QueryInvoiceTaxCodeResponseType With {.taxCodeInformation = New List(Of TaxCodeInformationType) From {New TaxCodeInformationType, New TaxCodeInformationType}}
        ' "(1)" in a path selects a list element by zero-based index.
        Utils.SetPropertyEx(reply, "taxCodeInformation(1).standardTaxCode", "T2")
        Assert.Equal("T2", reply.taxCodeInformation(1).standardTaxCode)
        Assert.Equal("T2", Utils.GetPropertyEx(reply, "taxCodeInformation(1).standardTaxCode"))
        ' Assigning a whole element stores the same object reference, as Assert.Same shows.
        Utils.SetPropertyEx(reply, "taxCodeInformation(0)", reply.taxCodeInformation(1))
        Assert.Same(reply.taxCodeInformation(1), reply.taxCodeInformation(0))
        ' Array elements and enum values can be addressed by path just like list elements.
        Dim list As New QueryDeclarationListResponseType With {.ItemsElementName = {ItemsChoiceType.declarationList, ItemsChoiceType.declarationList}}
        Utils.SetPropertyEx(list, "ItemsElementName(1)", ItemsChoiceType.statementList)
        Assert.Equal(ItemsChoiceType.statementList, Utils.GetPropertyEx(list, "ItemsElementName(1)"))
    End Sub

    <Fact>
    Public Sub Aes128DecryptReadsItsOwnCipherAndRejectsAWrongKey()
        ' The 12 UTF-8 bytes of "exchange-key" fill the start of a 16-byte key, and the remaining
        ' 4 bytes stay zero.
        Dim key = New Byte(15) {}
        Encoding.UTF8.GetBytes("exchange-key").CopyTo(key, 0)
        ' This ECB/PKCS7 AES-128 encryptor produces a cipher in the form Aes128Decrypt reads, as
        ' the round trip below shows.
        Dim aes As New System.Security.Cryptography.RijndaelManaged With {.Mode = System.Security.Cryptography.CipherMode.ECB, .Padding = System.Security.Cryptography.PaddingMode.PKCS7, .KeySize = 128, .BlockSize = 128, .Key = key}
        Dim plain As Byte() = Encoding.UTF8.GetBytes("token-12345")
        Dim cipher As Byte() = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
        Assert.Equal("token-12345", Utils.Aes128Decrypt(cipher, "exchange-key"))
        ' A wrong key is reported as an ApplicationException with this message prefix, rather than
        ' as a cryptography error.
        Dim ex = Assert.Throws(Of ApplicationException)(Function() Utils.Aes128Decrypt(cipher, "masik-kulcs"))
        Assert.StartsWith("Rossz Exchange kulcs vagy token!", ex.Message)
    End Sub

    <Fact>
    Public Sub ChecksumsAndEnumsByName()
        ' 0xCBF43926 is the standard CRC-32 check value for "123456789".
        Assert.Equal(&HCBF43926UI, Utils.ComputeCRC32(Encoding.ASCII.GetBytes("123456789")))
        Dim file As String = Path.GetTempFileName()
        ' WriteAllText writes UTF-8 without a BOM, so the file holds exactly the three bytes of
        ' "abc" and matches the known SHA-256 digest.
        IO.File.WriteAllText(file, "abc")
        Assert.Equal("BA7816BF8F01CFEA414140DE5DAE2223B00361A396177A9CB410FF61F20015AD", Utils.FileSHA256(file))

        ' The enum is found by its full type name. Its members are declared as PDF, JPEG, PNG, so
        ' value 1 is JPEG.
        Assert.Equal("JPEG", Utils.GetEnumName("eVAT.earAPI.FileExtensionType", 1))
        Assert.Equal(FileExtensionType.PNG, Utils.GetEnumValue("eVAT.earAPI.FileExtensionType", "PNG"))
        Assert.Equal({"PDF", "JPEG", "PNG"}, Utils.GetEnumNames("eVAT.earAPI.FileExtensionType"))
    End Sub
End Class
