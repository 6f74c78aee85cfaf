Imports System.Net
Imports System.Xml.Serialization

''' <summary>
''' The root classes of the service's requests and replies, and the error list of a failed request.
''' </summary>
Public Class ApiTests
    ''' <summary>
    ''' Api is the namespace of every request and reply root element, and Common is the namespace
    ''' that the header and result children use. Both are needed to build the expected names and the
    ''' hand-written replies below.
    ''' </summary>
    Private Const Api As String = "http://schemas.nav.gov.hu/EAR/2.0/api"
    Private Const Common As String = "http://schemas.nav.gov.hu/NTCA/1.0/common"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts from settings with tesztUsed
    ''' set. The first test relies on this to send requests to the t_server address it sets later.
    ''' </summary>
    Public Sub New()
        Utils.Initparams(New AppSettings With {.tesztUsed = True})
    End Sub

    <Fact>
    Public Sub RequestRootsWriteTheirRootAndCallTheirPath()
        ' Each request type is paired with the path it must be posted to. The final assert
        ' compares the paths the server saw with these values in enumeration order, so requests
        ' have to be sent in the order of this loop.
        Dim paths As New Dictionary(Of Type, String) From {
            {GetType(QueryAttachmentListRequest), "queryAttachmentList"}, {GetType(PurgeAttachmentRequest), "purgeAttachment"},
            {GetType(ManageDeclarationUploadRequest), "manageDeclarationUpload"}, {GetType(ManageDeclarationFinalizeRequest), "manageDeclarationFinalize"},
            {GetType(ManageDeclarationSubmissionRequest), "manageDeclarationSubmission"},
            {GetType(QueryDeclarationProcessingStatusRequest), "queryDeclarationProcessingStatus"},
            {GetType(QueryCustomsDeclarationDigestRequest), "queryCustomsDeclarationDigest"}, {GetType(QueryInvoiceTaxCodeRequest), "queryInvoiceTaxCode"},
            {GetType(QueryCustomsDeclarationTaxCodeRequest), "queryCustomsDeclarationTaxCode"}, {GetType(QueryDocumentListRequest), "queryDocumentList"},
            {GetType(QueryDocumentListResultRequest), "queryDocumentListResult"}, {GetType(QueryDeclarationListRequest), "queryDeclarationList"},
            {GetType(QueryDeclarationDataRequest), "queryDeclarationData"}, {GetType(QueryTaxCodeCatalogRequest), "queryTaxCodeCatalog"},
            {GetType(QueryVatDeclarationDataRequest), "queryVatDeclarationData"}}
        ' Binding to port 0 makes the OS choose a free port. The port is read and the probe is
        ' released, so that HttpListener, which needs a concrete port in its prefix, can use it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim seen As New List(Of String)
        Using listener As New HttpListener()
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/v1/")
            listener.Start()
            ' The server task answers exactly paths.Count requests and then ends. If one request
            ' never arrives, server.Wait below blocks.
            Dim server = Threading.Tasks.Task.Run(
                Sub()
                    For i As Integer = 1 To paths.Count
                        Dim context = listener.GetContext()
                        ' Send returns only after the reply has been read, as the response check
                        ' in the loop shows. The paths therefore arrive one at a time in loop
                        ' order.
                        seen.Add(context.Request.Url.AbsolutePath)
                        Dim reply As Byte() = Encoding.UTF8.GetBytes("<valasz/>")
                        ' A fixed body lets the loop check that Send stores the raw reply text
                        ' unchanged in response.
                        context.Response.OutputStream.Write(reply, 0, reply.Length)
                        context.Response.Close()
                    Next
                End Sub)
            ' Set after the constructor's Initparams, this URL ends in /v1/, so each request
            ' reaches /v1/ followed by its path segment, e.g. /v1/queryAttachmentList.
            Utils.SetSettingsProperty("t_server", "http://127.0.0.1:" & port & "/v1/")
            For Each pair In paths
                ' Each mapped type must have a parameterless constructor and be usable as a
                ' BasicEVatRequestType.
                Dim request As BasicEVatRequestType = Activator.CreateInstance(pair.Key)
                ' Without an argument, GenXML names the root after the class itself, in the Api
                ' namespace.
                Dim root = XDocument.Parse(request.GenXML()).Root
                Assert.Equal(XName.Get(pair.Key.Name, Api), root.Name)
                request.Send(request.GenXML())
                Assert.Equal("<valasz/>", request.response)
            Next
            ' Waiting makes sure the server task has recorded every path before seen is compared.
            ' It also surfaces any exception thrown on the server side.
            server.Wait()
        End Using
        Assert.Equal(paths.Values.Select(Function(p) "/v1/" & p), seen)
    End Sub

    <Fact>
    Public Sub ResponseRootsReadRepliesOfTheirShape()
        ' Each entry holds three strings: the reply body that follows header and result, a
        ' property path for Utils.GetPropertyEx, and the expected value as text. For example,
        ' "attachmentList.Count" with one item gives "1".
        Dim bodies As New Dictionary(Of Type, String()) From {
            {GetType(ManageAttachmentUploadResponse), {"<claimCheckId>C1</claimCheckId>", "claimCheckId", "C1"}},
            {GetType(QueryAttachmentListResponse), {"<attachmentList><attachmentListItem><claimCheckId>C2</claimCheckId></attachmentListItem></attachmentList>", "attachmentList.Count", "1"}},
            {GetType(PurgeAttachmentResponse), {"", "result.funcCode", "OK"}},
            {GetType(ManageDeclarationUploadResponse), {"<declarationUploadId>U1</declarationUploadId><cancelledDeclarationUploadId>U0</cancelledDeclarationUploadId>", "cancelledDeclarationUploadId", "U0"}},
            {GetType(ManageDeclarationPartitionResponse), {"<declarationUploadId>U1</declarationUploadId><partition>2</partition>", "partition", "2"}},
            {GetType(ManageDeclarationFinalizeResponse), {"<declarationProcessingId>P1</declarationProcessingId>", "declarationProcessingId", "P1"}},
            {GetType(ManageDeclarationSubmissionResponse), {"<contentHash cryptoType=""SHA3-512"">AB</contentHash>", "contentHash.Value", "AB"}},
            {GetType(QueryDeclarationProcessingStatusResponse), {"<declarationProcessingStatus><declarationStatus><declarationStatusCode>FINISHED</declarationStatusCode><declarationStatusMessage>kész</declarationStatusMessage></declarationStatus></declarationProcessingStatus>", "declarationProcessingStatus.declarationStatus.declarationStatusMessage", "kész"}},
            {GetType(QueryCustomsDeclarationDigestResponse), {"<availablePage>3</availablePage><currentPage>2</currentPage>", "availablePage", "3"}},
            {GetType(QueryCustomsDeclarationTaxCodeResponse), {"<declarationDigest><cdpsId>MA1</cdpsId></declarationDigest>", "declarationDigest.cdpsId", "MA1"}},
            {GetType(QueryDocumentListResponse), {"<queryId>Q1</queryId>", "queryId", "Q1"}},
            {GetType(QueryDocumentListResultResponse), {"<documentList><invoiceDigest><invoiceNumber>I1</invoiceNumber></invoiceDigest></documentList>", "documentList.invoiceDigest.Count", "1"}},
            {GetType(QueryDeclarationListResponse), {"<declarationList/>", "ItemsElementName.Length", "1"}},
            {GetType(QueryDeclarationDataResponse), {"<declarationData><declarationSchema>VAT_DECLARATION</declarationSchema></declarationData>", "declarationData.declarationSchema", "VAT_DECLARATION"}},
            {GetType(QueryTaxCodeCatalogResponse), {"<taxCodeCatalog><taxCodes><taxCode>T1</taxCode></taxCodes></taxCodeCatalog>", "taxCodeCatalog.taxCodes.Count", "1"}}}
        For Each pair In bodies
            ' The envelope mirrors a real reply: the root is named after the type in the Api
            ' namespace, followed by the common header and result, and then the type's own body.
            Dim xml As String = "<" & pair.Key.Name & " xmlns=""" & Api & """ xmlns:common=""" & Common & """>" &
                "<common:header><common:requestId>R1</common:requestId><common:timestamp>2025-10-01T10:00:00Z</common:timestamp></common:header>" &
                "<common:result><common:funcCode>OK</common:funcCode></common:result>" & pair.Value(0) & "</" & pair.Key.Name & ">"
            ' Each reply type needs its own XmlSerializer. The cast to BasicResponseType lets the
            ' shared header be checked for all of them.
            Dim reply As BasicResponseType = New XmlSerializer(pair.Key).Deserialize(New StringReader(xml))
            Assert.Equal("R1", reply.header.requestId)
            Assert.Equal(pair.Value(2), Utils.GetPropertyEx(reply, pair.Value(1)).ToString())
        Next
    End Sub

    <Fact>
    Public Sub WithoutTheTestSettingRequestsGoToTheProductionServer()
        ' A proxy on this machine takes each request and answers none, so nothing leaves it.
        Dim proxy As New Sockets.TcpListener(IPAddress.Loopback, 0)
        proxy.Start()
        ' tesztUsed is left unset here. Because t_server points at a host that cannot resolve, a
        ' request can only reach the proxy through the production address. The timeout limits how
        ' long each send waits for a proxy that never answers.
        Utils.Initparams(New AppSettings With {.t_server = "http://teszt.invalid/v1/", .proxyUsed = 1, .Timeout = 20000,
                                               .proxy = "http://127.0.0.1:" & CType(proxy.LocalEndpoint, IPEndPoint).Port & "/"})
        Dim seen As New List(Of String)
        Dim server = Threading.Tasks.Task.Run(
            Sub()
                ' Two connections are expected, one from Send and one from SendMultipart. Only the
                ' request line is read, and the connection is closed without a reply, so neither
                ' request gets an answer.
                For i As Integer = 1 To 2
                    Using client = proxy.AcceptTcpClient(), reader As New StreamReader(client.GetStream())
                        seen.Add(reader.ReadLine())
                    End Using
                Next
            End Sub)
        Dim query As New QueryTaxCodeCatalogRequest
        query.Send(query.GenXML())
        Dim part As New ManageDeclarationPartitionRequest With {.declarationUploadId = "U1", .partition = "1", .CompressedDeclaration = {1}}
        ' SendMultipart is checked separately because it follows its own sending path. It is
        ' expected to pick the same server as Send.
        part.SendMultipart(part.GenXML("ManageDeclarationPartitionRequest"), {1})
        server.Wait()
        proxy.Stop()
        ' Both requests ask the proxy to tunnel to the same production host on port 443, which
        ' shows HTTPS to production rather than the t_server value.
        Assert.Equal({"CONNECT api.eafa.nav.gov.hu:443 HTTP/1.1", "CONNECT api.eafa.nav.gov.hu:443 HTTP/1.1"}, seen)
        Assert.False(Utils.tesztUsed)
    End Sub

    <Fact>
    Public Sub ErrorListReadsServerAndLocalErrorReplies()
        Dim request As New QueryTaxCodeCatalogRequest
        ' The error reply is set directly on errorresponse, so no network call is made.
        ' writeErrorMessagesDelimited parses only this text.
        request.errorresponse = "<GeneralErrorResponse xmlns=""" & Api & """ xmlns:common=""" & Common & """>" &
            "<common:result><common:funcCode>ERROR</common:funcCode><common:errorCode>INVALID_REQUEST</common:errorCode><common:message>Hibás kérés</common:message></common:result>" &
            "<technicalValidationMessages><common:validationResultCode>ERROR</common:validationResultCode><common:validationErrorCode>E1</common:validationErrorCode><common:message>Hiányzó elem</common:message></technicalValidationMessages>" &
            "<technicalValidationMessages><common:validationResultCode>ERROR</common:validationResultCode><common:validationErrorCode>E2</common:validationErrorCode><common:message>Rossz dátum</common:message></technicalValidationMessages>" &
            "</GeneralErrorResponse>"
        ' The first row is a header. Each technicalValidationMessages element yields a row that
        ' repeats the shared result fields. The technical message comes before its error code, and
        ' the final empty item comes from the trailing line break.
        Assert.Equal({"funcCode;errorCode;message;validationResultCode;technicalMessage;validationErrorCode",
                      "ERROR;INVALID_REQUEST;Hibás kérés;ERROR;Hiányzó elem;E1",
                      "ERROR;INVALID_REQUEST;Hibás kérés;ERROR;Rossz dátum;E2", ""},
                     Utils.writeErrorMessagesDelimited(request).Split({vbCrLf, vbLf}, StringSplitOptions.None))

        ' A locally built error, such as a failed connection, has funcCode ERROR and no validation
        ' fields. Passing False leaves out the header row.
        request.errorresponse = Utils.GenerateGeneralErrorXML("ConnectFailure", "Connection refused")
        Assert.Equal("ERROR;ConnectFailure;Connection refused;;;" & Environment.NewLine, Utils.writeErrorMessagesDelimited(request, False))

        ' A reply that is not XML is not parsed; it is reported as a single PROGRAM_ERROR entry.
        request.errorresponse = "<html>502 Bad Gateway</html>"
        Dim errors = Utils.writeErrorMessagesArray(request)
        Assert.Equal("PROGRAM_ERROR", errors.Single().errorCode)

        ' With no error text at all, there is still exactly one entry, whose message is "Hiba".
        request.errorresponse = Nothing
        Assert.Equal("Hiba", Utils.writeErrorMessagesArray(request).Single().message)
    End Sub
End Class
