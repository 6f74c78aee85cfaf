' Windows Forms test client for a declaration and document reporting API. Every button builds a
' request object, turns it into XML with GenXML, shows that XML in RichTextBox1, sends it with
' Send or SendMultipart, and then shows either response or errorresponse in RichTextBox2. Most
' handlers also deserialize a successful reply with XmlSerializer and copy the returned IDs into
' text boxes. Those text boxes are the only link between the steps: the upload ID feeds the
' partition and finalize calls, and the processing ID from finalize feeds the submission, status
' and data queries. The Tag-named text boxes on TabPage6 are saved to State.xml after the
' upload-side steps succeed, and LoadState restores them at startup, so a sequence can resume
' after a restart.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports eVAT.earAPI
Imports eVAT.earData
Imports eVAT

''' <summary>
''' No request object is kept between clicks. Each handler builds a fresh one, and the only state
''' shared between handlers is the form's controls plus the fields below.
''' </summary>
Public Class Form1

    Private declarationPackage As DeclarationUploadPackage
    ''' <summary>
    ''' Assigned only by Button1_Click, and only when the schema check box is on and the file passes
    ''' validation. Otherwise it keeps its earlier value, or Nothing on first use.
    ''' </summary>
    Private validDeclarationData As VatDeclarationData

    ''' <summary>
    ''' The order matters here. The exception handler is attached first, then the settings object is
    ''' created and replaced by what its Load returns, and only then do Initparams and initUSer run
    ''' against the loaded settings.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Subscribes UIUtils.ExceptionHandling to the Utils.ExceptionHandler event for the whole
        ' lifetime of the form.
        AddHandler Utils.ExceptionHandler, AddressOf UIUtils.ExceptionHandling
        My.Settings.OnlineSzamlaSettings = New AppSettings
        My.Settings.OnlineSzamlaSettings = My.Settings.OnlineSzamlaSettings.Load
        Utils.Initparams()
        Utils.initUSer()
        ' The flag is set to True unconditionally, so the If below always runs and the title
        ' always ends with " - TESZT".
        Utils.tesztUsed = True
        If Utils.tesztUsed Then
            Me.Text += " - TESZT"
        End If

        ' Restores the ID text boxes from State.xml before TabPage6 is selected, so the tab opens
        ' showing the last saved IDs.
        LoadState()
        TabControl2.SelectedTab = Me.TabPage6

    End Sub

    ''' <summary>
    ''' Posts the file named in attachmentTextBox as a multipart upload. The file name without its
    ''' extension and an extension enum go into the request, and a SHA3-512 hash of the raw bytes
    ''' goes into contentHash. On success the returned claimCheckId is shown in claimCheckIDTextBox.
    ''' </summary>
    Private Sub manageAttachmentUploadButton_Click(sender As Object, e As EventArgs) Handles manageAttachmentUploadButton.Click

        ' 1. Ellenőrizzük, hogy az XML-fájl létezik-e (opcionális, de ajánlott)
        If Not File.Exists(attachmentTextBox.Text) Then
            ' Nothing in this handler catches the exception, so it leaves the click handler.
            Throw New FileNotFoundException("A feltöltendő melléklet nem található.", attachmentTextBox.Text)
        End If

        Dim fileData As Byte() = File.ReadAllBytes(attachmentTextBox.Text)
        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New ManageAttachmentUploadRequest

        ' Lower-casing lets a name such as "scan.JPG" match ".jpg". That example yields fileName
        ' "scan" and fileExtension JPEG.
        Dim ext As String = Path.GetExtension(attachmentTextBox.Text).ToLower()

        request.fileName = Path.GetFileNameWithoutExtension(attachmentTextBox.Text)

        ' Each of the three Select blocks tests one file family. An extension none of them lists
        ' leaves fileExtension at whatever default the request type gives it.
        Select Case ext
            Case ".pdf"
                request.fileExtension = FileExtensionType.PDF
        End Select

        Select Case ext
            Case ".jpg", ".jpeg"
                request.fileExtension = FileExtensionType.JPEG
        End Select

        Select Case ext
            Case ".png"
                request.fileExtension = FileExtensionType.PNG
        End Select

        ' The hash is computed over the same fileData bytes that SendMultipart posts below, so the
        ' declared hash and the uploaded content come from one read of the file.
        request.contentHash = New CryptoType
        request.contentHash.cryptoType = "SHA3-512"
        request.contentHash.Value = SHA3.SHA3.CalculateSHA3(fileData, SHA3.SHA3Bitsize.SHA512)

        request.AttachmentData = fileData

        ' Here the root element name is passed to GenXML explicitly. Most other handlers call
        ' GenXML with no argument.
        Dim requestXML As String = request.GenXML("ManageAttachmentUploadRequest")

        ' The parse-and-ToString round trip only reformats the XML for display. It throws
        ' XmlException if GenXML produced malformed XML.
        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        ' After the call the handler reads request.response. An empty value sends control to the
        ' errorresponse branch.
        request.SendMultipart(requestXML, fileData, request.fileName)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' A) XmlRootAttribute definiálása a helyes névtérrel
            Dim root As New XmlRootAttribute("ManageAttachmentUploadResponse") With {
                  .Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api",
                  .IsNullable = False
            }

            ' B) XmlSerializer létrehozása ezzel a root attribútummal
            Dim serializer As New XmlSerializer(GetType(ManageAttachmentUploadResponse), root)

            ' C) StringReader a válasz stringhez
            Dim response As ManageAttachmentUploadResponse
            ' Deserialize throws InvalidOperationException if the reply's root element name or
            ' namespace differs from the XmlRootAttribute built above.
            Using reader As New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), ManageAttachmentUploadResponse)
            End Using

            ' D) Eredmény felhasználása
            claimCheckIDTextBox.Text = response.claimCheckId

        Else

            ' XDocument.Parse throws on an empty or non-XML string. This branch therefore expects
            ' the service to return an XML error body whenever response is empty.
            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' Sends a request with no fields set. The raw reply is shown, and it is also deserialized,
    ''' which throws if it does not fit the QueryAttachmentListResponse mapping.
    ''' </summary>
    Private Sub queryAttachmentListButton_Click(sender As Object, e As EventArgs) Handles queryAttachmentListButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryAttachmentListRequest

        Dim requestXML As String = request.GenXML()

        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(QueryAttachmentListResponse))
            Dim response As QueryAttachmentListResponse
            ' No XmlRootAttribute is passed here, so the root name and namespace come from the
            ' response type's own XML attributes. The upload handlers instead supply an override.
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), QueryAttachmentListResponse)
            End Using

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' The claim ID comes from purgeClaimIDTextBox, which the user fills in. The value the upload
    ''' handler writes to claimCheckIDTextBox is not copied over.
    ''' </summary>
    Private Sub purgeAttachmentButton_Click(sender As Object, e As EventArgs) Handles purgeAttachmentButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New PurgeAttachmentRequest

        request.claimCheckId = purgeClaimIDTextBox.Text

        Dim requestXML As String = request.GenXML()

        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(PurgeAttachmentResponse))
            Dim response As PurgeAttachmentResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), PurgeAttachmentResponse)
            End Using

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' First step of the manual declaration flow. It sends the upload request for the XML named in
    ''' xmlFileTextBox and stores the returned upload ID, the validity window and the
    ''' cancelled-upload ID. It then saves state so the partition and finalize handlers can read the
    ''' ID.
    ''' </summary>
    Private Sub manageDeclarationUploadButton_Click(sender As Object, e As EventArgs) Handles manageDeclarationUploadButton.Click

        ' There is no File.Exists check in this handler, so a missing path surfaces as
        ' FileNotFoundException from ReadAllText.
        Dim xmlContent As String = File.ReadAllText(xmlFileTextBox.Text, Encoding.UTF8)

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New ManageDeclarationUploadRequest

        ' One partition is declared here. m2mUploadButton_Click instead sets the count from the
        ' number of partition files it finds.
        request.partitionCount = 1 'Partíciók száma
        ' SHA3-512 hashérték számítása
        request.contentHash = New CryptoType
        request.contentHash.cryptoType = "SHA3-512"
        ' The hash is computed from the decoded string using the string overload. The m2m handler
        ' reads a prepared hash from HASH.txt instead.
        request.contentHash.Value = SHA3.SHA3.CalculateSHA3(xmlContent, SHA3.SHA3Bitsize.SHA512)
        request.declarationSchema = DeclarationSchemaType.VAT_DECLARATION
        request.xsdVersion = "eardata_2.0"

        ' The period comes from the two date pickers, which Button1_Click fills from the
        ' declaration header when schema checking is on.
        request.requestPeriodStart = tolDateTimePicker.Value ' Kérési időszak kezdete
        request.requestPeriodEnd = igDateTimePicker.Value  ' Kérési időszak vége

        Dim requestXML As String = request.GenXML()

        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(ManageDeclarationUploadResponse))
            Dim response As ManageDeclarationUploadResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), ManageDeclarationUploadResponse)
            End Using

            ' D) Eredmény felhasználása
            declarationIDTextBox.Text = response.declarationUploadId

            ' DateTimePicker.Value throws ArgumentOutOfRangeException if a returned date lies
            ' outside the picker's MinDate to MaxDate range.
            mdutolDateTimePicker.Value = response.declarationUploadValidFrom
            mduigDateTimePicker.Value = response.declarationUploadValidTo
            cancelIDTextBox.Text = response.cancelledDeclarationUploadId

            ' Saving comes after the boxes are filled, so State.xml receives the new upload ID.
            SaveState()

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' 134217728 bytes is 128 × 1024 × 1024, that is 128 MiB. It is passed to
    ''' Utils.CreatePartitions as the size limit for each chunk.
    ''' </summary>
    Private Const MaxPartitionSize As Integer = 134217728

    ''' <summary>
    ''' Second step of the manual flow. It compresses the whole XML with Utils.CompressString,
    ''' splits the result with Utils.CreatePartitions, and posts each chunk as a multipart request
    ''' under the upload ID from declarationIDTextBox.
    ''' </summary>
    Private Sub manageDeclarationPartitionButton_Click(sender As Object, e As EventArgs) Handles manageDeclarationPartitionButton.Click

        If Not File.Exists(xmlFileTextBox.Text) Then
            Throw New FileNotFoundException(
                "A feltöltendő eÁFA XML-fájl nem található.",
                xmlFileTextBox.Text)
        End If

        ' NameOf on a member access yields only the last name, so the exception's parameter name
        ' is "Text".
        If String.IsNullOrWhiteSpace(declarationIDTextBox.Text) Then
            Throw New ArgumentException(
                "A declarationUploadId nincs megadva.",
                NameOf(declarationIDTextBox.Text))
        End If

        ' The file is read once, and the compressed bytes and every chunk are derived from this
        ' one string.
        Dim xmlContent As String = File.ReadAllText(xmlFileTextBox.Text, Encoding.UTF8)

        ' SHA3-512 hash az EGÉSZ XML-re
        Dim hashValue As String = SHA3.SHA3.CalculateSHA3(xmlContent, SHA3.SHA3Bitsize.SHA512)

        ' 1) Tömörítés
        Dim compressed As Byte() = Utils.CompressString(xmlContent)

        ' 2) Chunkokra vágás
        Dim chunks As List(Of Byte()) = Utils.CreatePartitions(compressed, MaxPartitionSize)

        ' 3) Minden chunk külon request
        For i As Integer = 0 To chunks.Count - 1

            ' Partitions are numbered from 1, so chunk 0 is sent as partition "1", chunk 1 as "2",
            ' and so on.
            Dim partitionIndex As Integer = i + 1

            Dim request As New ManageDeclarationPartitionRequest

            request.declarationUploadId = declarationIDTextBox.Text
            request.partition = partitionIndex.ToString()
            ' CompressedDeclaration receives the whole compressed array on every iteration. The
            ' bytes placed in the multipart body are chunks(i).
            request.CompressedDeclaration = compressed

            ' XML generálás

            Dim requestXML As String = request.GenXML("ManageDeclarationPartitionRequest")

            Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
            ' RichTextBox1 is overwritten on each pass, so after the loop it shows the request for
            ' the last chunk.
            RichTextBox1.Text = requestXMLBuilder.ToString

            ' Multipart POST

            request.SendMultipart(requestXML, chunks(i), "declaration.xml.gz")

            ' A failed chunk does not end the loop. The next chunk is still sent, and RichTextBox2
            ' ends up showing the reply for the last chunk.
            If (Not String.IsNullOrEmpty(request.response)) Then

                Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
                RichTextBox2.Text = responseXMLBuilder.ToString

                ' The same root override as in the attachment upload is needed because the reply
                ' is deserialized with an explicit root name and namespace.
                Dim root As New XmlRootAttribute("ManageDeclarationPartitionResponse") With {.Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api", .IsNullable = False}

                ' B) XmlSerializer létrehozása ezzel a root attribútummal
                Dim serializer As New XmlSerializer(GetType(ManageDeclarationPartitionResponse), root)

                ' C) StringReader a válasz stringhez
                Dim response As ManageDeclarationPartitionResponse
                Using reader As New StringReader(request.response)
                    response = DirectCast(serializer.Deserialize(reader), ManageDeclarationPartitionResponse)
                End Using

                ' D) Eredmény felhasználása
                declarationUploadIDTextBox.Text = response.declarationUploadId
                ' The partition number shown is the one echoed back by the service, not the local
                ' partitionIndex.
                partitionTextBox.Text = response.partition.ToString()

                ' Saving after every acknowledged chunk means State.xml reflects the last
                ' successful partition even if a later chunk fails.
                SaveState()

            Else

                Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
                RichTextBox2.Text = responseXMLBuilder.ToString

            End If

        Next

    End Sub

    ''' <summary>
    ''' Third step of the manual flow. It finalizes the upload named by declarationIDTextBox and
    ''' stores the returned processing ID, which the submission, status and data queries all read
    ''' from declarationProcessingIdTextBox.
    ''' </summary>
    Private Sub manageDeclarationFinalizeButton_Click(sender As Object, e As EventArgs) Handles manageDeclarationFinalizeButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New ManageDeclarationFinalizeRequest

        request.declarationUploadId = declarationIDTextBox.Text
        ' preliminaryConfirmation is always sent as False from this form.
        request.preliminaryConfirmation = False

        Dim requestXML As String = request.GenXML()

        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(ManageDeclarationFinalizeResponse))
            Dim response As ManageDeclarationFinalizeResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), ManageDeclarationFinalizeResponse)
            End Using

            ' D) Eredmény felhasználása
            declarationProcessingIdTextBox.Text = response.declarationProcessingId

            ' Persists the processing ID so the later query steps still work after a restart.
            SaveState()

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If


    End Sub

    ''' <summary>
    ''' Submits the finalized declaration, identified by the processing ID that the finalize step
    ''' wrote to declarationProcessingIdTextBox. Only the raw reply is shown.
    ''' </summary>
    Private Sub manageDeclarationSubmissionButton_Click(sender As Object, e As EventArgs) Handles manageDeclarationSubmissionButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New ManageDeclarationSubmissionRequest

        request.declarationProcessingId = declarationProcessingIdTextBox.Text
        request.declarationSchema = DeclarationSchemaType.VAT_DECLARATION

        Dim requestXML As String = request.GenXML()
        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(ManageDeclarationSubmissionResponse))
            Dim response As ManageDeclarationSubmissionResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), ManageDeclarationSubmissionResponse)
            End Using

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' Queries processing status by processing ID and shows the status message. The message sits
    ''' three levels deep in the reply.
    ''' </summary>
    Private Sub queryDeclarationProcessingStatusButton_Click(sender As Object, e As EventArgs) Handles queryDeclarationProcessingStatusButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryDeclarationProcessingStatusRequest

        request.declarationProcessingId = declarationProcessingIdTextBox.Text
        request.declarationSchema = DeclarationSchemaType.VAT_DECLARATION

        Dim requestXML As String = request.GenXML()
        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(QueryDeclarationProcessingStatusResponse))
            Dim response As QueryDeclarationProcessingStatusResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), QueryDeclarationProcessingStatusResponse)
            End Using

            ' XmlSerializer leaves absent elements as Nothing. If the reply lacks
            ' declarationProcessingStatus or declarationStatus, this line throws
            ' NullReferenceException.
            qDPresponseTextBox.Text = response.declarationProcessingStatus.declarationStatus.declarationStatusMessage

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If


    End Sub

    ''' <summary>
    ''' Requests the first page of importer-side customs declaration digests for a window built from
    ''' the current clock.
    ''' </summary>
    Private Sub queryCustomsDeclarationDigestButton_Click(sender As Object, e As EventArgs) Handles queryCustomsDeclarationDigestButton.Click


        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryCustomsDeclarationDigestRequest
        request.page = 1
        request.declarationDirection = DeclarationDirectionType.IMPORTER
        ' The container object is created before the mandatory parameters are attached to it on
        ' the line that assigns mandatoryDeclarationQueryParams. Without it, that assignment would
        ' throw NullReferenceException.
        request.declarationQueryParams = New DeclarationQueryType
        Dim mandatoryDeclarationQueryParams As New MandatoryDeclarationQueryParamsType
        ' Date.Now includes the time of day, and both bounds are taken separately, so From and To
        ' differ by at most a few ticks.
        mandatoryDeclarationQueryParams.declarationDateFrom = Date.Now
        mandatoryDeclarationQueryParams.declarationDateTo = Date.Now
        request.declarationQueryParams.mandatoryDeclarationQueryParams = mandatoryDeclarationQueryParams

        Dim requestXML As String = request.GenXML()

        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(QueryCustomsDeclarationDigestResponse))
            Dim response As QueryCustomsDeclarationDigestResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), QueryCustomsDeclarationDigestResponse)
            End Using

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If


    End Sub

    ''' <summary>
    ''' Queries the tax code for one fixed outbound invoice number and shows only the raw XML, using
    ''' Utils.PrettyXML rather than an XDocument round trip. The additional parameters object is
    ''' created but left empty.
    ''' </summary>
    Private Sub queryInvoiceTaxCodeButton_Click(sender As Object, e As EventArgs) Handles queryInvoiceTaxCodeButton.Click

        Dim req As New QueryInvoiceTaxCodeRequest

        req.invoiceNumberQuery = New InvoiceNumberQueryType
        req.invoiceNumberQuery.invoiceDirection = InvoiceDirectionType.OUTBOUND
        req.invoiceNumberQuery.invoiceNumber = "00001/24/PP"
        req.additionalInvoiceTaxCodeQueryParams = New AdditionalInvoiceTaxCodeQueryParamsType


        Dim requestXMLstr As String = req.GenXML
        RichTextBox1.Text = Utils.PrettyXML(requestXMLstr)
        req.Send(requestXMLstr)
        Dim responseXMLstr As String = req.response
        Dim errorresponseXMLstr As String = req.errorresponse
        ' Shows the success reply when there is one. For example, with response "" the
        ' errorresponse text is shown instead.
        RichTextBox2.Text = Utils.PrettyXML(If(String.IsNullOrEmpty(responseXMLstr), errorresponseXMLstr, responseXMLstr))

    End Sub

    ''' <summary>
    ''' Sends a customs tax code query with both identifiers set to empty strings and the importer
    ''' direction. The reply is deserialized but only the raw XML is shown.
    ''' </summary>
    Private Sub queryCustomsDeclarationTaxCodeButton_Click(sender As Object, e As EventArgs) Handles queryCustomsDeclarationTaxCodeButton.Click


        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryCustomsDeclarationTaxCodeRequest

        request.resolutionId = ""
        request.cdpsId = ""
        request.declarationDirection = DeclarationDirectionType.IMPORTER

        Dim requestXML As String = request.GenXML()
        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(QueryCustomsDeclarationTaxCodeResponse))
            Dim response As QueryCustomsDeclarationTaxCodeResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), QueryCustomsDeclarationTaxCodeResponse)
            End Using

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' First half of a two-call query. It sends a fixed tax point range and stores the returned
    ''' queryId in qDLTextBox, where queryDocumentListResultButton_Click picks it up.
    ''' </summary>
    Private Sub queryDocumentListButton_Click(sender As Object, e As EventArgs) Handles queryDocumentListButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryDocumentListRequest

        ' The dates are plain strings in hyphenated year-month-day form.
        ' queryDeclarationListButton_Click uses a dot-separated form instead.
        request.taxpointDateFrom = "2025-10-01"
        request.taxpointDateTo = "2025-10-31"

        Dim requestXMLstr As String = request.GenXML
        RichTextBox1.Text = Utils.PrettyXML(requestXMLstr)
        request.Send(requestXMLstr)
        Dim responseXMLstr As String = request.response
        Dim errorresponseXMLstr As String = request.errorresponse
        RichTextBox2.Text = Utils.PrettyXML(If(String.IsNullOrEmpty(responseXMLstr), errorresponseXMLstr, responseXMLstr))

        ' C) StringReader a válasz stringhez
        ' An error reply is only shown.
        If String.IsNullOrEmpty(request.response) Then Exit Sub
        Dim response As QueryDocumentListResponse
        Dim serializer As New XmlSerializer(GetType(QueryDocumentListResponse))
        Using reader As TextReader = New StringReader(request.response)
            response = DirectCast(serializer.Deserialize(reader), QueryDocumentListResponse)
        End Using

        ' This is the only handoff to the result query: the ID exists only in this text box.
        qDLTextBox.Text = response.queryId

    End Sub

    ''' <summary>
    ''' Second half of the document list query. It fetches results for the queryId in qDLTextBox and
    ''' binds the invoice, cash register and declaration digests to three grids.
    ''' </summary>
    Private Sub queryDocumentListResultButton_Click(sender As Object, e As EventArgs) Handles queryDocumentListResultButton.Click

        Dim request As New QueryDocumentListResultRequest

        request.queryId = qDLTextBox.Text

        Dim requestXMLstr As String = request.GenXML
        RichTextBox1.Text = Utils.PrettyXML(requestXMLstr)
        request.Send(requestXMLstr)
        Dim responseXMLstr As String = request.response
        Dim errorresponseXMLstr As String = request.errorresponse
        RichTextBox2.Text = Utils.PrettyXML(If(String.IsNullOrEmpty(responseXMLstr), errorresponseXMLstr, responseXMLstr))

        If String.IsNullOrEmpty(request.response) Then Exit Sub
        Dim response As QueryDocumentListResultResponse
        Dim serializer As New XmlSerializer(GetType(QueryDocumentListResultResponse))
        Using reader As TextReader = New StringReader(request.response)
            response = DirectCast(serializer.Deserialize(reader), QueryDocumentListResultResponse)
        End Using

        ' The grids generate columns from the public properties of each list's element type. A
        ' Nothing list clears the grid's binding, but a Nothing documentList throws
        ' NullReferenceException here.
        DataGridView1.DataSource = response.documentList.invoiceDigest
        DataGridView2.DataSource = response.documentList.cashRegisterDigest
        DataGridView3.DataSource = response.documentList.declarationDigest

    End Sub

    ''' <summary>
    ''' Sends a fixed tax point range and shows the raw reply, or the error reply. A successful
    ''' reply is also deserialized, which throws if it does not fit the type.
    ''' </summary>
    Private Sub queryDeclarationListButton_Click(sender As Object, e As EventArgs) Handles queryDeclarationListButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryDeclarationListRequest

        request.taxpointDateFrom = "2025.10.01"
        request.taxpointDateTo = "2025.10.31"

        Dim requestXMLstr As String = request.GenXML
        RichTextBox1.Text = Utils.PrettyXML(requestXMLstr)
        request.Send(requestXMLstr)
        Dim responseXMLstr As String = request.response
        Dim errorresponseXMLstr As String = request.errorresponse
        RichTextBox2.Text = Utils.PrettyXML(If(String.IsNullOrEmpty(responseXMLstr), errorresponseXMLstr, responseXMLstr))

        If String.IsNullOrEmpty(request.response) Then Exit Sub
        Dim response As QueryDeclarationListResponse
        Dim serializer As New XmlSerializer(GetType(QueryDeclarationListResponse))
        Using reader As TextReader = New StringReader(request.response)
            response = DirectCast(serializer.Deserialize(reader), QueryDeclarationListResponse)
        End Using

    End Sub

    ''' <summary>
    ''' Downloads the stored declaration for the current processing ID. The payload bytes are
    ''' decoded and shown in a modal viewer.
    ''' </summary>
    Private Sub queryDeclarationDataButton_Click(sender As Object, e As EventArgs) Handles queryDeclarationDataButton.Click

        Dim request As New QueryDeclarationDataRequest

        request.declarationProcessingId = declarationProcessingIdTextBox.Text

        Dim requestXML As String = request.GenXML()
        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

            ' C) StringReader a válasz stringhez
            Dim serializer As New XmlSerializer(GetType(QueryDeclarationDataResponse))
            Dim response As QueryDeclarationDataResponse
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), QueryDeclarationDataResponse)
            End Using

            ' BevfeldData is decoded as UTF-8 text. A Nothing declarationData in the reply throws
            ' NullReferenceException here.
            Dim xmlContent As String = Encoding.UTF8.GetString(response.declarationData.BevfeldData)

            Dim ablak As New frmFileViewer
            ablak.szoveg = xmlContent
            ablak.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here.
            ablak.Dispose()

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If


    End Sub

    ''' <summary>
    ''' Fetches the tax code catalog for a fixed tax point date and binds its taxCodes list to
    ''' DataGridView4.
    ''' </summary>
    Private Sub queryTaxCodeCatalogButton_Click(sender As Object, e As EventArgs) Handles queryTaxCodeCatalogButton.Click

        Dim request As New QueryTaxCodeCatalogRequest

        request.taxpointDate = "2026-01-01"

        Dim requestXMLstr As String = request.GenXML
        RichTextBox1.Text = Utils.PrettyXML(requestXMLstr)
        request.Send(requestXMLstr)
        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLstr As String = request.response
            RichTextBox2.Text = Utils.PrettyXML(responseXMLstr)

            Dim response As QueryTaxCodeCatalogResponse
            Dim serializer As New XmlSerializer(GetType(QueryTaxCodeCatalogResponse))
            Dim TaxCodes As List(Of TaxCodesType)
            Using reader As TextReader = New StringReader(request.response)
                response = DirectCast(serializer.Deserialize(reader), QueryTaxCodeCatalogResponse)
            End Using

            ' A reply without taxCodeCatalog throws NullReferenceException here. A Nothing
            ' taxCodes list just clears the grid.
            TaxCodes = response.taxCodeCatalog.taxCodes

            DataGridView4.DataSource = TaxCodes

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    ''' <summary>
    ''' Requests VAT declaration data by processing ID and only displays the reply. Nothing is
    ''' deserialized here.
    ''' </summary>
    Private Sub queryVatDeclarationDataButton_Click(sender As Object, e As EventArgs) Handles queryVatDeclarationDataButton.Click

        ' 2. Létrehozzuk a kérés objektumot
        Dim request As New QueryVatDeclarationDataRequest

        request.declarationProcessingId = declarationProcessingIdTextBox.Text
        request.declarationSchema = DeclarationSchemaType.VAT_DECLARATION

        Dim requestXML As String = request.GenXML()
        Dim requestXMLBuilder As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = requestXMLBuilder.ToString

        request.Send(requestXML)

        If (Not String.IsNullOrEmpty(request.response)) Then

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.response)
            RichTextBox2.Text = responseXMLBuilder.ToString

        Else

            Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
            RichTextBox2.Text = responseXMLBuilder.ToString

        End If

    End Sub

    Private Sub settingsButton_Click(sender As Object, e As EventArgs) Handles settingsButton.Click
        ' The dialog edits the shared settings object in place. Initparams is then rerun, the same
        ' order Form1_Load uses after loading settings.
        UIUtils.Settings(My.Settings.OnlineSzamlaSettings)
        Utils.Initparams()
    End Sub


    ''' <summary>
    ''' Picks the declaration XML. With schema checking off, only the path is stored and the header
    ''' fields keep their earlier values. With it on, the file is validated, deserialized into
    ''' validDeclarationData, and its header fills the period pickers and the read-only detail
    ''' fields.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using dlg As New OpenFileDialog
            dlg.Title = "eÁFA XML kiválasztása"
            dlg.Filter = "XML fájlok (*.xml)|*.xml"

            If dlg.ShowDialog() = DialogResult.OK Then
                ' The path is stored before validation, so a file that fails the schema check
                ' still stays in xmlFileTextBox and the upload handlers will use it.
                Me.xmlFileTextBox.Text = dlg.FileName

                If schemaEllenorCheckBox.Checked Then

                    ' XML beolvasása
                    Dim xmlContent As String = File.ReadAllText(dlg.FileName, Encoding.UTF8)

                    ' Sémavalidálás
                    Dim isValid As Boolean = ValidateXML(xmlContent)

                    If Not isValid Then
                        MessageBox.Show("A kiválasztott XML nem érvényes az eÁFA 2.0 séma szerint.",
                                        "Érvénytelen XML",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                        ' Exiting here leaves validDeclarationData and the header fields as they
                        ' were before this pick.
                        Exit Sub
                    End If

                    ' Deserializálás
                    Dim ser As New XmlSerializer(GetType(VatDeclarationData))

                    Using reader As TextReader = New StringReader(xmlContent)
                        ' Throws InvalidOperationException if the XML validates but does not fit
                        ' the VatDeclarationData mapping.
                        validDeclarationData = DirectCast(ser.Deserialize(reader), VatDeclarationData)
                    End Using

                    ' Példa: metaadatok továbbadása
                    With validDeclarationData.declarationInfo
                        ' These two pickers supply requestPeriodStart and requestPeriodEnd in
                        ' manageDeclarationUploadButton_Click.
                        tolDateTimePicker.Value = .declarationPeriodStart
                        igDateTimePicker.Value = .declarationPeriodEnd
                        ' Enum.GetName returns Nothing for a value that is not defined in the
                        ' enum, which leaves the text box empty.
                        declarationTypeTextBox.Text = [Enum].GetName(GetType(earData.DeclarationTypeType), .declarationType)
                        declarationKindTextBox.Text = [Enum].GetName(GetType(earData.DeclarationKindType), .declarationKind)
                        declarationFrequencyTextBox.Text = [Enum].GetName(GetType(earData.DeclarationFrequencyType), .declarationFrequency)
                        declarationMethodTextBox.Text = [Enum].GetName(GetType(earData.DeclarationMethodType), .declarationMethod)
                        versionTextBox.Text = .version
                        navCorrectionCheckBox.Checked = .navCorrection

                    End With

                End If

            End If
        End Using
    End Sub

    ''' <summary>
    ''' Returns False when the validator reports anything but "XML OK"; a null
    ''' message counts as valid. The message box appears on every call, success included.
    ''' </summary>
    Private Function ValidateXML(xml As String) As Boolean

        ' A new validator is created per call and given the XML text and the XSD path from the
        ' settings. For example, a return of "XML OK" gives True, and a returned error list gives
        ' False.
        Dim schemaValidator As New earDataSchemaValidator

        ' Séma ellenőrzés
        Dim resultmsg As String = schemaValidator.Validate(xml, My.Settings.OnlineSzamlaSettings.testXSDpath)

        ' Vizuális visszajelzés (opcionális)
        MessageBox.Show(resultmsg)

        ' Eredmény alapján döntünk
        If resultmsg IsNot Nothing AndAlso resultmsg <> "XML OK" Then
            Return False
        Else
            Return True
        End If

    End Function

    ' ----- Állapot mentése -----
    Private Sub LoadState()

        ' State.xml lives beside the executable, not in a user profile folder.
        Dim stateFile As String = Path.Combine(Application.StartupPath, "State.xml")

        ' On first run there is no file, and every text box keeps its designer value.
        If Not File.Exists(stateFile) Then Exit Sub

        ' The root is expected to be the State element written by SaveState, with one child per
        ' tagged text box.
        Dim xdoc = XElement.Load(stateFile)

        ' Végigmegyünk a TabPage6 összes TextBox vezérlőjén
        For Each tb As TextBox In TabPage6.Controls.OfType(Of TextBox)()
            ' A text box's Tag string is its XML element name. Untagged boxes are neither loaded
            ' nor saved. Controls lists only direct children, so boxes nested in panels on
            ' TabPage6 are skipped.
            If tb.Tag Is Nothing OrElse String.IsNullOrWhiteSpace(tb.Tag.ToString()) Then Continue For

            Dim el = xdoc.Element(tb.Tag.ToString())
            ' A missing element leaves that box unchanged, so boxes added after the file was
            ' written keep their designer text.
            If el IsNot Nothing Then
                tb.Text = el.Value
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rewrites State.xml from the current text boxes. It is called after a successful upload,
    ''' after each acknowledged partition, and after finalize.
    ''' </summary>
    Private Sub SaveState()

        ' The document is built from scratch each time, so an element whose text box has lost its
        ' Tag disappears on the next save.
        Dim xdoc As New XElement("State")

        ' Végigmegyünk a TabPage6 összes TextBox vezérlőjén
        For Each tb As TextBox In TabPage6.Controls.OfType(Of TextBox)()

            ' Ha nincs Tag, kihagyjuk
            If tb.Tag Is Nothing OrElse String.IsNullOrWhiteSpace(tb.Tag.ToString()) Then Continue For

            ' A Tag értéke lesz az XML csomópont neve
            xdoc.Add(New XElement(tb.Tag.ToString(), tb.Text))

        Next

        ' Mentés
        xdoc.Save(Path.Combine(Application.StartupPath, "State.xml"))

    End Sub

    ''' <summary>
    ''' Picks the attachment file. The first filter entry combines the three families that
    ''' manageAttachmentUploadButton_Click maps to an extension enum.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Using dlg As New OpenFileDialog
            dlg.Title = "Melléklet kiválasztása"
            dlg.Filter = "Támogatott fájlok (*.pdf;*.jpg;*.jpeg;*.png)|*.pdf;*.jpg;*.jpeg;*.png|" &
                                   "PDF fájlok (*.pdf)|*.pdf|" &
                                   "JPEG képek (*.jpg;*.jpeg)|*.jpg;*.jpeg|" &
                                   "PNG képek (*.png)|*.png"

            If dlg.ShowDialog() = DialogResult.OK Then
                ' manageAttachmentUploadButton_Click reads this path back from attachmentTextBox.
                attachmentTextBox.Text = dlg.FileName
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Uploads a declaration from files prepared beside the XML: a GZIP named after the XML, a
    ''' HASH.txt holding the hash, and numbered partition files. Nothing is compressed or hashed
    ''' here. It sends the upload request with the partition count, then posts each partition file
    ''' in numeric order, and saves state only after every partition is acknowledged.
    ''' </summary>
    Private Sub m2mUploadButton_Click(sender As Object, e As EventArgs) Handles m2mUploadButton.Click

        ' ============================================================
        ' 1. BEMENETI XML ÉS A GENERÁLT FÁJLOK ELLENŐRZÉSE
        ' ============================================================

        If Not File.Exists(xmlFileTextBox.Text) Then
            Throw New FileNotFoundException(
            "A feltöltendő eÁFA XML-fájl nem található.",
            xmlFileTextBox.Text)
        End If

        Dim xmlPath As String = xmlFileTextBox.Text
        Dim xmlDir As String = Path.GetDirectoryName(xmlPath)

        ' For example, C:\d\decl.xml gives C:\d\decl.xml.gz. HASH.txt is looked up in the same
        ' folder regardless of the XML's own name.
        Dim gzPath As String = xmlPath & ".gz"              ' eVAT által generált GZIP
        Dim hashPath As String = Path.Combine(xmlDir, "HASH.txt")  ' eVAT által generált hash

        If Not File.Exists(gzPath) Then
            Throw New FileNotFoundException(
            "Az eVAT Tool által generált GZIP fájl nem található.",
            gzPath)
        End If


        If Not File.Exists(hashPath) Then
            Throw New FileNotFoundException(
            "Az eVAT Tool által generált HASH.txt nem található.",
            hashPath)
        End If

        ' ============================================================
        ' 2. FEJADATOK KINYERÉSE AZ XML-BŐL (dátumok, típusok stb.)
        ' ============================================================

        Dim xmlContent As String = File.ReadAllText(xmlPath, Encoding.UTF8)

        ' Deserializálás
        Dim ser As New XmlSerializer(GetType(VatDeclarationData))

        ' The declaration is deserialized only to read its header period. It throws
        ' InvalidOperationException if the file does not fit VatDeclarationData.
        Dim declarationData As VatDeclarationData
        Using reader As New StringReader(xmlContent)
            declarationData = DirectCast(ser.Deserialize(reader), VatDeclarationData)
        End Using

        ' ============================================================
        ' 3. HASH BEOLVASÁSA A HASH.txt-BŐL (NEM SZÁMOLJUK SEHOL!!)
        ' ============================================================

        Dim reqHashValue As String = File.ReadAllText(hashPath).Trim()

        ' The text is trimmed before this check, so a file holding only whitespace or line breaks
        ' is rejected here.
        If String.IsNullOrWhiteSpace(reqHashValue) Then
            Throw New Exception("A HASH.txt nem tartalmaz hash értéket.")
        End If

        ' ============================================================
        ' 4. GZIP FÁJL ÉS PARTIÍCIÓK BEOLVASÁSA
        ' ============================================================

        Dim gzFull As Byte() = File.ReadAllBytes(gzPath)

        ' eVAT által generált partíciós fájlok:
        ' auto.xml.gz.0, auto.xml.gz.1, auto.xml.gz.2, auto.xml.gz.3 ...
        ' The pattern also matches the GZIP itself, which is not a partition.
        Dim partitions = Directory.GetFiles(
        xmlDir,
        Path.GetFileName(xmlPath) & ".gz.*").Where(Function(f) Path.GetFileName(f) <> Path.GetFileName(gzPath)).ToArray()

        ' Sorted by the number after the last dot, and the loop below numbers them by position, so
        ' the file at sorted index i is sent as partition i+1. With suffixes .0, .1 and .2, the .0
        ' file becomes partition 1.
        partitions = partitions.OrderBy(Function(f) CInt(Path.GetExtension(f).Substring(1))).ToArray() ' biztosítjuk a sorrendet

        ' This check runs after sorting, so a matched file with a non-numeric suffix, such as
        ' decl.xml.gz.bak, fails in CInt before the empty case is reached. Numeric sorting puts
        ' .10 after .9, where string order would place it after .1.
        If partitions.Length = 0 Then
            Throw New Exception("Az eVAT Tool által generált GZIP partíciók nem találhatók.")
        End If

        ' ============================================================
        ' 5. A manageDeclarationUpload hívás
        ' ============================================================

        Dim request As New ManageDeclarationUploadRequest

        ' For example, files .0, .1 and .2 give a count of 3.
        request.partitionCount = partitions.Length.ToString()
        request.contentHash = New CryptoType With {
        .cryptoType = "SHA3-512",
        .Value = reqHashValue
    }

        request.declarationSchema = DeclarationSchemaType.VAT_DECLARATION
        request.xsdVersion = "eardata_2.0"
        ' The request period comes from the declaration file's own header, not from the date
        ' pickers as in manageDeclarationUploadButton_Click.
        request.requestPeriodStart = declarationData.declarationInfo.declarationPeriodStart
        request.requestPeriodEnd = declarationData.declarationInfo.declarationPeriodEnd

        ' ============================================================
        ' XML generálása
        ' ============================================================

        Dim requestXML As String = request.GenXML()
        ' xdoc is reused in the loop below to display each partition request.
        Dim xdoc As XDocument = XDocument.Parse(requestXML)
        RichTextBox1.Text = xdoc.ToString()

        ' Hívás
        request.Send(requestXML)

        ' Unlike most handlers, this one checks errorresponse before parsing it. If both strings
        ' are empty, the handler exits and leaves RichTextBox2 showing its previous content.
        If String.IsNullOrEmpty(request.response) Then
            If Not String.IsNullOrEmpty(request.errorresponse) Then
                ' Hibavisszaadás
                Dim responseXMLBuilder As XDocument = XDocument.Parse(request.errorresponse)
                RichTextBox2.Text = responseXMLBuilder.ToString

            End If
            Exit Sub
        End If

        Dim responseDoc As XDocument = XDocument.Parse(request.response)
        RichTextBox2.Text = responseDoc.ToString()

        ' ============================================================
        ' 6. Válasz deserializálása
        ' ============================================================

        Dim serializer As New XmlSerializer(GetType(ManageDeclarationUploadResponse))
        Dim uploadResponse As ManageDeclarationUploadResponse

        Using reader As New StringReader(request.response)
            uploadResponse = DirectCast(serializer.Deserialize(reader), ManageDeclarationUploadResponse)
        End Using

        ' UI adatok kitöltése
        declarationIDTextBox.Text = uploadResponse.declarationUploadId
        ' DateTimePicker.Value throws ArgumentOutOfRangeException if a returned date lies outside
        ' the picker's range.
        mdutolDateTimePicker.Value = uploadResponse.declarationUploadValidFrom
        mduigDateTimePicker.Value = uploadResponse.declarationUploadValidTo
        cancelIDTextBox.Text = uploadResponse.cancelledDeclarationUploadId

        ' The check comes after the boxes are filled, so an empty ID is already on screen when
        ' this exception is raised.
        If String.IsNullOrWhiteSpace(uploadResponse.declarationUploadId) Then
            Throw New Exception("A manageDeclarationUpload válasz nem tartalmaz declarationUploadId értéket.")
        End If

        ' ============================================================
        ' 7. Partíciók feltöltése MINDEN partíció (.0, .1, .2, .3 stb.)
        ' ============================================================

        For i = 0 To partitions.Length - 1

            ' Position in the sorted array plus one gives the partition number. The file ending .0
            ' is sent as partition 1.
            Dim partitionIndex As Integer = i + 1
            ' Each partition file is read just before it is sent, so only one partition's bytes
            ' are held at a time, alongside gzFull.
            Dim partBytes As Byte() = File.ReadAllBytes(partitions(i))

            ' --- ManageDeclarationPartitionRequest ---
            Dim partRequest As New ManageDeclarationPartitionRequest

            partRequest.declarationUploadId = uploadResponse.declarationUploadId
            partRequest.partition = partitionIndex.ToString()
            ' CompressedDeclaration holds the whole GZIP on every pass. The bytes placed in the
            ' multipart body are partBytes.
            partRequest.CompressedDeclaration = gzFull

            ' XML generálás
            Dim partXML As String = partRequest.GenXML("ManageDeclarationPartitionRequest")
            ' RichTextBox1 is overwritten per partition, so after the loop it shows the last
            ' partition request.
            xdoc = XDocument.Parse(partXML)
            RichTextBox1.Text = xdoc.ToString()

            ' Multipart POST --> itt csak A partitionIndex-HEZ TARTOZÓ fájl!
            partRequest.SendMultipart(partXML, partBytes, "declaration.xml.gz")

            ' Válasz ellenőrzése
            If String.IsNullOrEmpty(partRequest.response) Then
                If Not String.IsNullOrEmpty(partRequest.errorresponse) Then
                    Dim responseXMLBuilder = XDocument.Parse(partRequest.errorresponse)
                    RichTextBox2.Text = responseXMLBuilder.ToString()
                End If
                ' Stops at the first failed partition: later partitions are not sent and SaveState
                ' is skipped, so State.xml keeps its earlier values.
                Exit Sub
            End If

            Dim partResponseDoc As XDocument = XDocument.Parse(partRequest.response)
            RichTextBox2.Text = partResponseDoc.ToString()

            ' --- Válasz deserializálása ---
            Dim root As New XmlRootAttribute("ManageDeclarationPartitionResponse") With {.Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api", .IsNullable = False}
            ' The serializer is rebuilt on every pass with the same root override used in
            ' manageDeclarationPartitionButton_Click.
            Dim partSerializer As New XmlSerializer(GetType(ManageDeclarationPartitionResponse), root)
            Dim partResponse As ManageDeclarationPartitionResponse

            Using reader As New StringReader(partRequest.response)
                partResponse = DirectCast(partSerializer.Deserialize(reader), ManageDeclarationPartitionResponse)
            End Using

            ' UI adatok kitöltése
            declarationUploadIDTextBox.Text = partResponse.declarationUploadId
            ' The text boxes show the ID and partition number echoed by the service for the latest
            ' acknowledged partition.
            partitionTextBox.Text = partResponse.partition.ToString()

        Next

        ' Runs only when the loop completes without an early exit, so State.xml gets the new
        ' upload ID only after all partitions are acknowledged.
        SaveState()

    End Sub


    Private Sub XSDButton_Click(sender As Object, e As EventArgs) Handles XSDButton.Click
        UIUtils.ShowViewer("")
    End Sub


    ''' <summary>
    ''' Shows the selected declaration XML in the same viewer form used by
    ''' queryDeclarationDataButton_Click. Here the viewer's XMLString and XMLencoding properties are
    ''' set rather than szoveg.
    ''' </summary>
    Private Sub XMLButton_Click(sender As Object, e As EventArgs) Handles XMLButton.Click

        ' Ellenőrizzük, hogy az XML-fájl létezik-e (opcionális, de ajánlott)
        If Not File.Exists(xmlFileTextBox.Text) Then
            Throw New FileNotFoundException("A feltöltendő melléklet nem található.", xmlFileTextBox.Text)
        End If
        'megnyitjuk  a kiválasztott fájlt
        Dim xmlContent As String = File.ReadAllText(xmlFileTextBox.Text, Encoding.UTF8)
        'megjelenítjük a kiválasztott állományt
        Dim ablak As New frmFileViewer
        ablak.XMLencoding = Encoding.UTF8
        ablak.XMLString = xmlContent
        ablak.ShowDialog()
        ' As in queryDeclarationDataButton_Click, the modal viewer must be disposed explicitly
        ' after ShowDialog returns.
        ablak.Dispose()

    End Sub

End Class
