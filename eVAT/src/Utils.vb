Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Xml
Imports eVAT.earAPI
Imports System.IO.Compression


Public Class Utils


    ''' <summary>
    ''' Raised by ErrorHandling so that a host application can observe exceptions caught inside this
    ''' class. A handler sets NeedThrow on the args to ask that the caught exception be rethrown
    ''' instead of swallowed.
    ''' </summary>
    Public Shared Event ExceptionHandler As ExceptionHandlerHandler

    Public Delegate Sub ExceptionHandlerHandler(ByVal sender As Object, ByVal args As ErrorHandlingEventArgs)

    ''' <summary>
    ''' Compile-time constant that isDemoDLL returns unchanged, so that function is fixed at True
    ''' for this build.
    ''' </summary>
    Private Const DLL_DEMO_VERSION As Boolean = True

    ''' <summary>
    ''' Shared credential state filled by initUSer from the test or production settings and read by
    ''' SetUser when it builds each request's user block. Callers must run initUSer again whenever
    ''' tesztUsed changes, or requests keep the previous environment's identity.
    ''' </summary>
    Public Shared login As String = String.Empty
    Public Shared taxNumber As String = String.Empty
    Public Shared password As String = String.Empty
    ''' <summary>
    ''' Secret appended to the signed message in SetUser. It never travels in the request itself,
    ''' only inside the SHA3-512 digest.
    ''' </summary>
    Public Shared signKey As String = String.Empty
    Public Shared decKey As String = String.Empty
    ''' <summary>
    ''' Timestamp shared between SetHeader, which sets it, and SetUser, which formats it into the
    ''' signature. SetHeader must therefore run on the same header just before SetUser, or the
    ''' signature and the header timestamp disagree.
    ''' </summary>
    Public Shared utcDate As Date = Nothing
    ''' <summary>
    ''' Reflection lookup flags used by the property-path helpers: names match case-insensitively
    ''' and can hit instance or static, public or non-public members. When several members share a
    ''' name, the helpers take the first one returned.
    ''' </summary>
    Private Shared MemberAccess As BindingFlags = BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.[Static] Or BindingFlags.[Public] Or BindingFlags.NonPublic
    ''' <summary>
    ''' Each of these properties reads the current settings object on every call, so replacing it
    ''' through Initparams takes effect right away without other updates.
    ''' </summary>
    Public Shared ReadOnly Property isSoftwareInfo As Boolean
        Get
            Return My.Settings.OnlineSzamlaSettings.software

        End Get
    End Property
    Public Shared ReadOnly Property testToolUsing As Boolean
        Get
            Return My.Settings.OnlineSzamlaSettings.testToolUsing
        End Get
    End Property
    ''' <summary>
    ''' Proxy mode consumed by Send and SendMultipart: 0 or less means no proxy, 1 means a proxy
    ''' with the current Windows credentials, and any other positive value means a proxy with the
    ''' configured account and password.
    ''' </summary>
    Public Shared ReadOnly Property proxyUsed As Integer
        Get
            Return My.Settings.OnlineSzamlaSettings.proxyUsed
        End Get
    End Property
    Public Shared Property tesztWarning As Boolean
        Get
            Return My.Settings.OnlineSzamlaSettings.tesztWarning
        End Get
        Set(value As Boolean)
            My.Settings.OnlineSzamlaSettings.tesztWarning = value
        End Set
    End Property
    ''' <summary>
    ''' The production server, used by Send and SendMultipart when tesztUsed is off.
    ''' </summary>
    Private Const productionServer As String = "https://api.eafa.nav.gov.hu/analyticsService/v1/"
    ''' <summary>
    ''' Chooses the environment. True routes calls to the t_server setting and makes initUSer load
    ''' the t_ credentials; False uses productionServer and the plain credentials.
    ''' </summary>
    Public Shared Property tesztUsed As Boolean
        Get
            Return My.Settings.OnlineSzamlaSettings.tesztUsed
        End Get
        Set(value As Boolean)
            My.Settings.OnlineSzamlaSettings.tesztUsed = value
        End Set
    End Property

    ''' <summary>
    ''' Standard RemoteCertificateValidationCallback shape. It accepts a certificate only when the
    ''' TLS stack reported no policy errors at all; any chain, name or availability error makes it
    ''' return False.
    ''' </summary>
    Public Shared Function ValidateServerCertificate(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        If (sslPolicyErrors = SslPolicyErrors.None) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Posts e.xmldata as a UTF-8 XML body to the selected server plus e.uri and reports the
    ''' outcome only through e. A 200 response goes to e.response, and every failure becomes an XML
    ''' string in e.errorresponse; no exception escapes. A non-200 success status leaves both fields
    ''' untouched.
    ''' </summary>
    Public Shared Sub Send(ByVal e As SendRequestEventArgs)

        Try
            ' Forces TLS 1.2 process-wide before the request is created. The setting is global, so
            ' it also affects other HttpWebRequest users in the same process.
            ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
            Dim szamlaServer As String = String.Empty
            If tesztUsed Then
                szamlaServer = My.Settings.OnlineSzamlaSettings.t_server
            Else
                szamlaServer = productionServer
            End If
            ' Plain concatenation, so either the server setting ends with a slash or e.uri must
            ' start with one, as productionServer does; for example productionServer plus "queryX"
            ' gives ".../v1/queryX".
            Dim callUrl = szamlaServer + e.uri

            Dim wr As HttpWebRequest = HttpWebRequest.Create(callUrl)
            'Proxy

            If proxyUsed > 0 Then
                Dim prx As WebProxy = New WebProxy()
                prx.Address = New Uri(My.Settings.OnlineSzamlaSettings.proxy)
                ' proxyUsed is 1 here means the proxy authenticates with the logged-on user's
                ' default credentials; any higher value uses the account and password stored in
                ' settings.
                If My.Settings.OnlineSzamlaSettings.proxyUsed = 1 Then
                    prx.UseDefaultCredentials = True
                Else
                    prx.Credentials = New NetworkCredential(My.Settings.OnlineSzamlaSettings.proxyAccount, My.Settings.OnlineSzamlaSettings.proxyPassword)
                End If
                prx.BypassProxyOnLocal = My.Settings.OnlineSzamlaSettings.proxyLocalBypass
                wr.Proxy = prx

            End If
            Dim postData As Stream
            wr.Method = "POST"

            Dim requestData As Byte() = Encoding.UTF8.GetBytes(e.xmldata)

            ' ContentLength is set from the encoded byte count, not the string length, because
            ' non-ASCII characters in the XML take more than one UTF-8 byte.
            wr.ContentLength = requestData.Length
            wr.ContentType = "application/xml"
            wr.Accept = "application/xml"
            ' Disables the 100-Continue handshake, so the body is sent at once instead of waiting
            ' for the server's interim reply.
            wr.ServicePoint.Expect100Continue = False
            wr.Timeout = My.Settings.OnlineSzamlaSettings.Timeout
            ' The request stream has to be written and closed before GetResponse is called,
            ' otherwise the request is never completed.
            postData = wr.GetRequestStream
            postData.Write(requestData, 0, requestData.Length)

            postData.Close()


            Using response As HttpWebResponse = CType(wr.GetResponse(), HttpWebResponse)
                If response.StatusCode = HttpStatusCode.OK Then
                    Dim contentType As String = response.ContentType
                    ' A multipart reply carries a gzip-compressed file part. It is buffered whole,
                    ' because ExtractMultipartFile needs random access to the raw bytes.
                    If contentType.StartsWith("multipart/", StringComparison.OrdinalIgnoreCase) Then

                        Using ms As New MemoryStream()
                            response.GetResponseStream().CopyTo(ms)
                            Dim rawBytes As Byte() = ms.ToArray()

                            ' Takes everything after "boundary=" (9 characters) and strips quotes;
                            ' for example the content type multipart/mixed; boundary="abc" yields
                            ' abc. This assumes boundary is the last parameter in the header.
                            Dim boundary As String = response.ContentType.Substring(response.ContentType.IndexOf("boundary=") + 9).Trim(""""c)

                            ' The compressed part is kept in e.binaryData, and its gunzipped text
                            ' becomes e.response, so callers get both the raw file and the
                            ' readable XML.
                            e.binaryData = ExtractMultipartFile(rawBytes, boundary)
                            e.response = DecompressString(e.binaryData)
                        End Using

                    Else
                        Dim responseStream As Stream = response.GetResponseStream()
                        Dim responseStreamReader As New StreamReader(responseStream)
                        e.response = responseStreamReader.ReadToEnd
                    End If
                End If
            End Using

        Catch ex As WebException
            Select Case ex.Status
                ' HTTP-level failures: the server answered with an error status, and ex.Response
                ' holds that reply.
                Case WebExceptionStatus.ProtocolError
                    Dim status As HttpStatusCode = DirectCast(ex.Response, HttpWebResponse).StatusCode
                    Select Case status
                        ' For these three statuses the server's own error body is passed through,
                        ' since it is normally the service's XML error document.
                        Case HttpStatusCode.BadRequest, HttpStatusCode.Unauthorized, HttpStatusCode.InternalServerError
                            Dim responseStream As Stream = ex.Response.GetResponseStream()
                            Dim responseStreamReader As New StreamReader(responseStream)
                            e.errorresponse = responseStreamReader.ReadToEnd
                            ' An HTML body, such as a gateway error page, cannot be parsed as
                            ' service XML, so it is replaced by the generic error XML with the
                            ' status code. The check is case-sensitive here, unlike in
                            ' SendMultipart.
                            If e.errorresponse.ToString.StartsWith("<html") Then
                                ' CType of an enum to String gives its numeric value, so errorCode
                                ' becomes for example "401" rather than "Unauthorized".
                                e.errorresponse = GenerateGeneralErrorXML(CType(DirectCast(ex.Response, HttpWebResponse).StatusCode, String), ex.Message)
                            End If
                        Case Else
                            e.errorresponse = GenerateGeneralErrorXML(CType(DirectCast(ex.Response, HttpWebResponse).StatusCode, String), ex.Message)
                    End Select
                Case Else
                    ' Non-HTTP failures such as timeouts, DNS or connection errors have no
                    ' response body; the WebExceptionStatus value becomes the error code.
                    e.errorresponse = GenerateGeneralErrorXML(ex.Status, ex.Message)
            End Select
        Catch ep As Exception
            ' Any other failure, including bad settings such as an invalid proxy URI, is reported
            ' as PROGRAM_ERROR with the exception message.
            e.errorresponse = GenerateGeneralErrorXML("PROGRAM_ERROR", ep.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uploads one binary partition together with its XML request as a multipart/form-data POST,
    ''' with the XML in a part named body and the bytes in a part named file. The reply is read as
    ''' plain UTF-8 text. Errors are folded into e.errorresponse the same way as in Send.
    ''' </summary>
    Public Shared Sub SendMultipart(e As SendRequestEventArgs)

        Try
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' Both checks throw into the general catch below, so missing input ends up as a
            ' PROGRAM_ERROR response rather than an exception for the caller.
            If String.IsNullOrWhiteSpace(e.xmldata) Then
                Throw New ArgumentException("A ManageDeclarationPartitionRequest XML üres.")
            End If
            If e.binaryData Is Nothing OrElse e.binaryData.Length = 0 Then
                Throw New ArgumentException("A feltöltendő bináris partíció üres.")
            End If

            Dim szamlaServer As String = String.Empty
            If tesztUsed Then
                szamlaServer = My.Settings.OnlineSzamlaSettings.t_server
            Else
                szamlaServer = productionServer
            End If
            Dim callUrl As String = szamlaServer & e.uri

            Dim wr As HttpWebRequest = DirectCast(HttpWebRequest.Create(callUrl), HttpWebRequest)

            If proxyUsed > 0 Then
                Dim prx As New WebProxy()
                prx.Address = New Uri(My.Settings.OnlineSzamlaSettings.proxy)

                If My.Settings.OnlineSzamlaSettings.proxyUsed = 1 Then
                    prx.UseDefaultCredentials = True
                Else
                    prx.Credentials = New NetworkCredential(
                        My.Settings.OnlineSzamlaSettings.proxyAccount,
                        My.Settings.OnlineSzamlaSettings.proxyPassword
                    )
                End If

                prx.BypassProxyOnLocal = My.Settings.OnlineSzamlaSettings.proxyLocalBypass
                wr.Proxy = prx
            End If

            Dim fileName As String = e.fileName
            If String.IsNullOrWhiteSpace(fileName) Then
                fileName = "declaration.xml.gz"
            End If

            ' The boundary is a row of dashes plus the current UTC tick count in hex. It has to be
            ' a byte sequence that does not occur in the XML or the binary data, because the
            ' server splits the parts on it.
            Dim boundary As String = "---------------------------" & DateTime.UtcNow.Ticks.ToString("x")

            wr.Method = "POST"
            wr.ContentType = "multipart/form-data; boundary=" & boundary
            wr.Accept = "application/xml"
            wr.ServicePoint.Expect100Continue = False
            wr.Timeout = My.Settings.OnlineSzamlaSettings.Timeout

            Dim newLine As String = vbCrLf
            ' Layout of the body: boundary line, part headers, a blank line, then the content.
            ' Each later boundary is preceded by CRLF, which belongs to the delimiter and not to
            ' the previous part's content.
            Dim bodyPartHeader As String = "--" & boundary & newLine &
                                           "Content-Disposition: form-data; name=""body""" & newLine &
                                           "Content-Type: application/xml; charset=utf-8" & newLine & newLine

            Dim filePartHeader As String = newLine &
                                           "--" & boundary & newLine &
                                           "Content-Disposition: form-data; name=""file""; filename=""" & fileName & """" & newLine &
                                           "Content-Type: application/octet-stream" & newLine & newLine

            ' The closing delimiter carries the extra trailing "--" that marks the end of the
            ' multipart body.
            Dim ending As String = newLine & "--" & boundary & "--" & newLine

            Dim bodyHeaderBytes As Byte() = Encoding.UTF8.GetBytes(bodyPartHeader)
            Dim bodyDataBytes As Byte() = Encoding.UTF8.GetBytes(e.xmldata)
            Dim fileHeaderBytes As Byte() = Encoding.UTF8.GetBytes(filePartHeader)
            Dim endingBytes As Byte() = Encoding.UTF8.GetBytes(ending)

            ' ContentLength must equal exactly the bytes written below, in the same five pieces.
            ' Adding or changing any piece without updating this sum makes the request fail. The
            ' sum is done in Long, so large partitions cannot overflow Integer.
            wr.ContentLength = CLng(bodyHeaderBytes.Length) +
                               bodyDataBytes.Length +
                               fileHeaderBytes.Length +
                               e.binaryData.Length +
                               endingBytes.Length

            ' Write order matches the header layout: XML part header, XML, file part header,
            ' binary data, closing delimiter.
            Using postData As Stream = wr.GetRequestStream()
                postData.Write(bodyHeaderBytes, 0, bodyHeaderBytes.Length)
                postData.Write(bodyDataBytes, 0, bodyDataBytes.Length)
                postData.Write(fileHeaderBytes, 0, fileHeaderBytes.Length)
                postData.Write(e.binaryData, 0, e.binaryData.Length)
                postData.Write(endingBytes, 0, endingBytes.Length)
            End Using

            Using response As HttpWebResponse = DirectCast(wr.GetResponse(), HttpWebResponse)

                If response.StatusCode = HttpStatusCode.OK Then
                    Using responseStream As Stream = response.GetResponseStream()
                        Using sr As New StreamReader(responseStream, Encoding.UTF8)
                            e.response = sr.ReadToEnd()
                        End Using
                    End Using
                End If
            End Using

        Catch ex As WebException

            Select Case ex.Status

                Case WebExceptionStatus.ProtocolError

                    ' TryCast guards against a protocol error that arrives without an HTTP
                    ' response; in that case only the status is reported.
                    Dim responseObj = TryCast(ex.Response, HttpWebResponse)
                    If responseObj Is Nothing Then
                        e.errorresponse = GenerateGeneralErrorXML(CStr(ex.Status), ex.Message)
                        Exit Select
                    End If
                    Select Case responseObj.StatusCode

                        ' Unlike Send, 415 Unsupported Media Type is also passed through, since a
                        ' malformed multipart body is likely to be rejected with it.
                        Case HttpStatusCode.BadRequest,
                                 HttpStatusCode.Unauthorized,
                                 HttpStatusCode.UnsupportedMediaType,
                                 HttpStatusCode.InternalServerError

                            Using responseStream As Stream = responseObj.GetResponseStream()
                                Using sr As New StreamReader(responseStream)
                                    e.errorresponse = sr.ReadToEnd()
                                End Using
                            End Using

                            If e.errorresponse.StartsWith("<html", StringComparison.OrdinalIgnoreCase) Then
                                e.errorresponse =
                                        GenerateGeneralErrorXML(
                                            CStr(responseObj.StatusCode),
                                            ex.Message
                                        )
                            End If
                        Case Else
                            e.errorresponse =
                                    GenerateGeneralErrorXML(
                                        CStr(responseObj.StatusCode),
                                        ex.Message
                                    )
                    End Select

                Case Else
                    e.errorresponse =
                            GenerateGeneralErrorXML(
                                CStr(ex.Status),
                                ex.Message
                            )
            End Select

        Catch exGeneral As Exception

            e.errorresponse =
                    GenerateGeneralErrorXML(
                        "PROGRAM_ERROR",
                        exGeneral.Message
                    )

        End Try

    End Sub

    ''' <summary>
    ''' Returns lowercase two-digit hex per byte, so 3 bytes give 6 characters; for example bytes
    ''' 0x0A and 0xFF give "0aff". An empty array leaves sb as Nothing, so the result is Nothing
    ''' rather than an empty string.
    ''' </summary>
    Public Shared Function BytesToASCIIString(ByVal bytes As Byte()) As String
        Dim sb As String = Nothing
        For Each b As Byte In bytes
            sb += b.ToString("x2")
        Next
        Return sb
    End Function
    ''' <summary>
    ''' Fills the protocol versions, a fresh request id and the timestamp. It also stores the time
    ''' in utcDate, which SetUser reads to build the signature.
    ''' </summary>
    Public Shared Sub SetHeader(header As BasicHeaderType)
        With header
            .requestVersion = "1.0"
            .headerVersion = "1.0"
            ' A 16-byte Guid encodes to 24 Base64 characters ending in "=="; trimming the padding
            ' leaves 22, and "/" becomes "_". Any "+" characters are kept.
            .requestId = Convert.ToBase64String(Guid.NewGuid().ToByteArray()).Trim("=").Replace("/", "_")
        End With
        utcDate = Date.UtcNow
        With utcDate

            ' Rebuilding the date from its parts drops sub-millisecond ticks and marks it UTC, so
            ' the serialized timestamp matches the value later formatted into the signature.
            header.timestamp = New DateTime(.Year, .Month, .Day, .Hour, .Minute, .Second, .Millisecond, DateTimeKind.Utc)
        End With
    End Sub
    ''' <summary>
    ''' Fills the user block from the shared credentials and must run after SetHeader on the same
    ''' header, because the signature uses that header's requestId and the utcDate set there.
    ''' </summary>
    Public Shared Sub SetUser(user As UserHeaderType, header As BasicHeaderType)
        With user
            .login = Utils.login
            .taxNumber = Utils.taxNumber

            Dim passwordHash As New CryptoType
            passwordHash.cryptoType = "SHA-512"
            ' Password hash: SHA-512 over the ASCII bytes of the password, rendered as 128
            ' uppercase hex characters. Non-ASCII characters become "?" under ASCII encoding
            ' before hashing.
            passwordHash.Value = Utils.BytesToASCIIString((New SHA512Managed).ComputeHash(System.Text.Encoding.ASCII.GetBytes(Utils.password))).ToUpper


            .passwordHash = passwordHash
            ' The signed message is requestId, then the timestamp as yyyyMMddHHmmss with no
            ' separators, then the sign key; for example id "Ab12" at 2:05:09 on a given day gives
            ' Ab12 + yyyyMMdd + "020509" + key.
            Dim message As String = header.requestId & utcDate.ToString("yyyyMMddHHmmss") & signKey

            Dim signature As New CryptoType
            signature.cryptoType = "SHA3-512"
            signature.Value = SHA3.SHA3.CalculateSHA3(message, SHA3.SHA3Bitsize.SHA512)

            .requestSignature = signature

        End With
    End Sub

    ''' <summary>
    ''' Late-bound: software can be any object with these property names. Each setting is copied
    ''' only if it is not empty, so empty settings leave the object's existing values alone. Nothing
    ''' happens unless isSoftwareInfo is set.
    ''' </summary>
    Public Shared Sub SetSoftware(ByRef software As Object)
        If isSoftwareInfo Then
            With My.Settings.OnlineSzamlaSettings
                If Not String.IsNullOrEmpty(.softwareId) Then software.softwareId = (.softwareId)
                If Not String.IsNullOrEmpty(.softwareName) Then software.softwareName = (.softwareName)
                If Not String.IsNullOrEmpty(.softwareOperation) Then software.softwareOperation = (.softwareOperation)
                If Not String.IsNullOrEmpty(.softwareMainVersion) Then software.softwareMainVersion = (.softwareMainVersion)
                If Not String.IsNullOrEmpty(.softwareDevName) Then software.softwareDevName = (.softwareDevName)
                If Not String.IsNullOrEmpty(.softwareDevContact) Then software.softwareDevContact = (.softwareDevContact)
                If Not String.IsNullOrEmpty(.softwareDevCountryCode) Then software.softwareDevCountryCode = (.softwareDevCountryCode)
                If Not String.IsNullOrEmpty(.softwareDevTaxNumber) Then software.softwareDevTaxNumber = (.softwareDevTaxNumber)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Decrypts Base64 input with AES in ECB mode, using the ASCII bytes of pass as the key. pass
    ''' must be 16, 24 or 32 ASCII characters, or assigning Key throws. ECB uses no IV, so
    ''' GenerateIV has no effect on the result. The plaintext is decoded as ASCII.
    ''' </summary>
    Public Shared Function AES_Decrypt(input As String, pass As String) As String

        Dim AES As New System.Security.Cryptography.RijndaelManaged
        Dim DecryptedString As String = ""

        Try
            AES.Key = System.Text.Encoding.ASCII.GetBytes(pass)
            AES.Mode = CipherMode.ECB
            AES.Padding = PaddingMode.PKCS7
            AES.GenerateIV()
            Dim decryptor As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            DecryptedString = System.Text.Encoding.ASCII.GetString(decryptor.TransformFinalBlock(Buffer, 0, Buffer.Length))
            Return DecryptedString
        Catch Ex As Exception
            Throw Ex
        End Try
    End Function

    ''' <summary>
    ''' Encrypts the UTF-8 text with the 128-bit key derived by GetRijndaelManaged and returns the
    ''' result as Base64.
    ''' </summary>
    Private Shared Function Aes128Encrypt(ByVal plainText As String, ByVal key As String) As String
        Dim bytes = Encoding.UTF8.GetBytes(plainText)
        Return Convert.ToBase64String(AESEncrypt(bytes, GetRijndaelManaged(key)))
    End Function
    Private Shared Function AESEncrypt(ByVal plainBytes As Byte(), ByVal rijndaelManaged As System.Security.Cryptography.RijndaelManaged
            ) As Byte()
        Return rijndaelManaged.CreateEncryptor().TransformFinalBlock(plainBytes, 0, plainBytes.Length)
    End Function

    ''' <summary>
    ''' Derives a 16-byte key from the UTF-8 bytes of secretKey: longer keys are cut at 16 bytes and
    ''' shorter ones are padded with zeros. For example "abc" gives 3 key bytes followed by 13 zero
    ''' bytes. Encryption and decryption must both use this function to get the same key.
    ''' </summary>
    Private Shared Function GetRijndaelManaged(ByVal secretKey As String) As System.Security.Cryptography.RijndaelManaged
        Dim keyBytes = New Byte(15) {}
        Dim secretKeyBytes = Encoding.UTF8.GetBytes(secretKey)
        Array.Copy(secretKeyBytes, keyBytes, Math.Min(keyBytes.Length, secretKeyBytes.Length))
        Dim rijndaelManaged = New System.Security.Cryptography.RijndaelManaged() With {
            .Mode = CipherMode.ECB,
            .Padding = PaddingMode.PKCS7,
            .KeySize = 128,
            .BlockSize = 128,
            .Key = keyBytes,
            .IV = keyBytes
        }
        Return rijndaelManaged
    End Function

    ''' <summary>
    ''' Decrypts raw bytes, not Base64, with the derived 128-bit key and decodes the result as
    ''' UTF-8. A wrong key usually fails on the PKCS7 padding check, and that CryptographicException
    ''' is rethrown as an ApplicationException with a user-facing message.
    ''' </summary>
    Public Shared Function Aes128Decrypt(ByVal encryptedText As Byte(), ByVal key As String) As String
        Dim plainText As String
        Try
            plainText = Encoding.UTF8.GetString(AESDecrypt(encryptedText, GetRijndaelManaged(key)))
        Catch exception As CryptographicException
            Throw New ApplicationException("Rossz Exchange kulcs vagy token!" & vbCrLf & "Hiba:" & exception.Message)
        End Try
        Return plainText
    End Function
    Private Shared Function AESDecrypt(ByVal encryptedData As Byte(), ByVal rijndaelManaged As System.Security.Cryptography.RijndaelManaged) As Byte()
        Return rijndaelManaged.CreateDecryptor().TransformFinalBlock(encryptedData, 0, encryptedData.Length)
    End Function
    ''' <summary>
    ''' Standard CRC-32 as used by zip and gzip: reflected polynomial 0xEDB88320, start value
    ''' 0xFFFFFFFF, final bitwise NOT. The 256-entry table is rebuilt on every call. An empty array
    ''' returns 0, and the ASCII text "123456789" returns 0xCBF43926.
    ''' </summary>
    Public Shared Function ComputeCRC32(ByVal bytes As Byte()) As UInt32
        Dim poly As UInt32 = &HEDB88320UI
        Dim table As UInt32() = New UInt32(255) {}
        Dim temp As UInt32 = 0
        For i As UInt32 = 0 To CUInt(table.Length - 1)
            temp = i
            ' Eight shift-and-conditional-XOR steps per table entry, one for each bit of the byte
            ' value i.
            For j As Integer = 8 To 1 Step -1
                If (temp And 1) = 1 Then
                    temp = (temp >> 1) Xor poly
                Else
                    temp >>= 1
                End If
            Next
            table(CInt(i)) = temp
        Next
        Dim crc As UInt32 = &HFFFFFFFFUI
        For i As Integer = 0 To bytes.Length - 1
            ' Table-driven step: the low byte of the running CRC XOR the input byte picks the
            ' entry, which is XORed into the CRC shifted right by 8.
            Dim index As Byte = CByte((crc And &HFF) Xor bytes(i))
            crc = (crc >> 8) Xor table(index)
        Next
        Return Not crc
    End Function

    ''' <summary>
    ''' Builds a GeneralErrorResponse document in the same shape as the service's error replies, so
    ''' callers can parse local failures and server failures the same way. Only the message is
    ''' XML-escaped; code is inserted as given, so callers pass numeric codes or plain tokens.
    ''' </summary>
    Public Shared Function GenerateGeneralErrorXML(code As String, message As String) As String

        Dim response As New StringBuilder
        response.AppendLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        response.AppendLine("<GeneralErrorResponse xmlns:common=""http://schemas.nav.gov.hu/NTCA/1.0/common"" xmlns=""http://schemas.nav.gov.hu/EAR/2.0/api"">")
        response.AppendLine("<common:result>")
        response.AppendLine("<common:funcCode>ERROR</common:funcCode>")
        response.AppendLine("<common:errorCode>" & code & "</common:errorCode>")
        response.AppendLine("<common:message>" & System.Security.SecurityElement.Escape(message) & "</common:message>")
        response.AppendLine("</common:result>")
        response.AppendLine("</GeneralErrorResponse>")
        Return response.ToString
    End Function

    ''' <summary>
    ''' Flattens a late-bound response object into ErrorMessages rows. GeneralError with technical
    ''' validation messages gives one row per message, each repeating the general result.
    ''' GeneralError without them gives one row, GeneralException gives one row, and a response with
    ''' neither gives a single fixed ERROR row. The list is never empty.
    ''' </summary>
    Public Shared Function writeErrorMessages(request As Object) As List(Of ErrorMessages)
        Dim errorset As New List(Of ErrorMessages)
        Dim validations As TechnicalValidationResultType() = Nothing
        If request.GeneralError IsNot Nothing Then
            If request.GeneralError.technicalValidationMessages IsNot Nothing Then
                validations = request.getTechnicalValidationMessages()
                For Each item As TechnicalValidationResultType In validations
                    errorset.Add(New ErrorMessages With {.funcCode = request.GeneralError.result.funcCode,
                                  .errorCode = request.GeneralError.result.errorCode,
                                  .message = request.GeneralError.result.message,
                                  .validationResultCode = item.validationResultCode - 1,
                                  .validationResult = System.Enum.GetName(GetType(BusinessResultCodeType), item.validationResultCode - 1),
                                  .validationMessage = item.message,
                                  .validationErrorCode = item.validationErrorCode})
                Next

            Else
                errorset.Add(New ErrorMessages With {.funcCode = request.GeneralError.result.funcCode,
                                  .errorCode = request.GeneralError.result.errorCode,
                                  .message = request.GeneralError.result.message})

            End If
        ElseIf request.GeneralException IsNot Nothing Then

            errorset.Add(New ErrorMessages With {.funcCode = request.GeneralException.funcCode,
                                  .errorCode = request.GeneralException.errorCode,
                                  .message = request.GeneralException.message})
        Else
            errorset.Add(New ErrorMessages With {.funcCode = FunctionCodeType.ERROR,
                                  .errorCode = "",
                                  .message = "Hiba"})

        End If
        Return errorset
    End Function
    Public Shared Function writeErrorMessagesArray(request As Object) As ErrorMessages()
        Return writeErrorMessages(request).ToArray
    End Function

    ''' <summary>
    ''' Renders the rows from writeErrorMessages as delimited text, one line per row, with an
    ''' optional header line. The technical message fills the column headed technicalMessage.
    ''' Failures go through ErrorHandling, and an empty string is returned unless a handler asks for
    ''' the exception to be rethrown.
    ''' </summary>
    Public Shared Function writeErrorMessagesDelimited(request As Object, Optional header As Boolean = True, Optional delimiter As String = ";") As String
        Try
            Dim errorset As List(Of ErrorMessages) = writeErrorMessages(request)
            Dim response As New StringBuilder

            If header Then
                response.AppendLine("funcCode" & delimiter & "errorCode" & delimiter & "message" & delimiter & "validationResultCode" & delimiter & "technicalMessage" & delimiter & "validationErrorCode")
            End If
            For Each error_i As ErrorMessages In errorset
                response.Append(System.Enum.GetName(GetType(FunctionCodeType), error_i.funcCode) & delimiter)
                response.Append(error_i.errorCode & delimiter)
                response.Append(error_i.message & delimiter)
                ' The result-code column is filled only for rows that came from technical
                ' validation messages; other rows leave it empty, but the delimiter is still
                ' written to keep the columns aligned.
                If Not String.IsNullOrEmpty(error_i.validationResult) Then
                    response.Append(System.Enum.GetName(GetType(BusinessResultCodeType), error_i.validationResultCode) & delimiter)
                Else
                    response.Append(delimiter)
                End If
                response.Append(error_i.validationMessage & delimiter)
                response.AppendLine(error_i.validationErrorCode)
            Next
            Return response.ToString
        Catch ex As Exception
            If ErrorHandling(request, ex) Then Throw
            Return ""
        End Try
    End Function
    'Basic Get/Set property helper, comp wrapper


    ''' <summary>
    ''' Passthrough wrapper for the settings object
    ''' </summary>
    ''' <param name="property"></param>
    ''' <returns></returns>
    Public Shared Function GetSettingsProperty([property] As String)
        Return GetPropertyInternal(My.Settings.OnlineSzamlaSettings, [property])
    End Function

    ''' <summary>
    ''' Sets a setting by property path, including dotted and indexed paths, through SetPropertyEx.
    ''' It always returns Nothing.
    ''' </summary>
    Public Shared Function SetSettingsProperty([property] As String, ByVal value As Object)
        SetPropertyEx(My.Settings.OnlineSzamlaSettings, [property], value)
        Return Nothing
    End Function
    ''' <summary>
    ''' Marks the DateTime kind as UTC through SetKind before assigning it. With create True,
    ''' missing intermediate objects on the path are instantiated.
    ''' </summary>
    Public Shared Function SetUTCProperty(ByVal parent As Object, [property] As String, value As DateTime, Optional create As Boolean = False)
        SetPropertyEx(parent, [property], value.SetKind(DateTimeKind.Utc), create)
        Return Nothing
    End Function
    ''' <summary>
    ''' Resolves a dotted path one segment at a time, recursing on the rest after each dot. For
    ''' example "a.b(0).c" reads a, then element 0 of b, then c. A Nothing value partway along the
    ''' path makes the next lookup fail.
    ''' </summary>
    Public Shared Function GetPropertyEx(Parent As Object, [Property] As String)
        ' see if the item is a Collection
        Dim dotIndex As Integer = [Property].IndexOf(".")

        Dim result As Object
        ' We're not at the end 
        If dotIndex >= 0 Then
            Dim Token As String = [Property].Substring(0, dotIndex)
            Dim rest As String = [Property].Substring(dotIndex + 1)
            Dim subobj As Object = GetPropertyInternal(Parent, Token)
            result = GetPropertyEx(subobj, rest)
        Else
            ' *** Work the object's property
            result = GetPropertyInternal(Parent, [Property])
        End If

        Return result
    End Function

    ''' <summary>
    ''' Walks the path like GetPropertyEx, then assigns the final segment. With create True, each
    ''' intermediate segment that is Nothing is instantiated on the way down.
    ''' </summary>
    Public Shared Function SetPropertyEx(parent As Object, [property] As String, value As Object, Optional create As Boolean = False)

        ' see if the item is a Collection
        Dim dotIndex As Integer = [property].IndexOf(".")

        ' We're not at the end 
        If dotIndex < 0 Then
            SetPropertyInternal(parent, [property], value)
            ' XmlSerializer omits optional value-type members unless their companion xxxSpecified
            ' flag is True, so setting a value also sets that flag when the type has one.
            If parent.[GetType]().GetProperty([property] + "Specified") IsNot Nothing Then
                SetPropertyInternal(parent, [property] + "Specified", True)
            End If
            Return Nothing
        Else
            ' Step into the sub-properties
            Dim Token As String = [property].Substring(0, dotIndex)
            Dim rest As String = [property].Substring(dotIndex + 1)
            Dim subobj As Object = GetPropertyInternal(parent, Token, create)
            SetPropertyEx(subobj, rest, value, create)
            Return Nothing
        End If
    End Function



    ''' <summary>
    ''' Assigns a single path segment. A plain name sets the field or property directly, after
    ''' converting the value to suit the target type. A name with an index, such as "items(2)" or
    ''' "map(""k"")", fetches the container and sets the element through reflection. The names
    ''' "this" and "me" assign nothing and return the parent.
    ''' </summary>
    Private Shared Function SetPropertyInternal(Parent As Object, [Property] As String, Value As Object)
        If [Property] = "this" OrElse [Property] = "me" Then
            Return Parent
        End If

        Dim result As Object = Nothing

        Dim Name As String = [Property]
        Dim Parms As String = Nothing
        Dim isArray As Boolean = False
        If [Property].IndexOf("(") > -1 Then

            Name = [Property].Substring(0, [Property].IndexOf("("))
            Parms = [Property].Substring([Property].IndexOf("("))

            isArray = True
        End If
        If Not isArray Then

            ' The first member matching the name, case-insensitively, is used. A property gets the
            ' conversions below; any other member is assumed to be a field.
            Dim member As MemberInfo = Parent.[GetType]().GetMember(Name, MemberAccess)(0)
            If member.MemberType = MemberTypes.Property Then
                'convert datetime-> date if needed
                If CType(member, PropertyInfo).PropertyType.Name = "String" Then
                    Value = CType(Value, String)
                End If
                If CType(member, PropertyInfo).PropertyType.Name = "DateTime" Then
                    Value = CType(Value, Date)
                End If
                If CType(member, PropertyInfo).PropertyType.Name = "Decimal" Then
                    Value = CType(Value, Decimal)
                End If
                ' Enum-typed targets whose type names contain these fragments receive the value
                ' converted to Integer. This lets callers pass numbers or numeric strings, which
                ' reflection would not convert to the enum by itself.
                If CType(member, PropertyInfo).PropertyType.Name.ToString.Contains("OperationType") Then
                    Value = CInt(Value)
                End If
                If CType(member, PropertyInfo).PropertyType.Name.ToString.Contains("MethodType") Then
                    Value = CInt(Value)
                End If
                If CType(member, PropertyInfo).PropertyType.Name.ToString.Contains("UnitOfMeasureType") Then
                    Value = CInt(Value)
                End If
                If CType(member, PropertyInfo).PropertyType.Name.ToString.Contains("CustomerVatStatusType") Then
                    Value = CInt(Value)
                End If
                CType(member, PropertyInfo).SetValue(Parent, Value, Nothing)

            Else
                CType(member, FieldInfo).SetValue(Parent, Value)
            End If

            Return Nothing
        Else
            ' Indexer case - get the item so we can peek at it
            Dim member As MemberInfo = Parent.[GetType]().GetMember(Name, MemberAccess)(0)
            If member.MemberType = MemberTypes.Property Then
                result = CType(member, PropertyInfo).GetValue(Parent, Nothing)
            Else
                result = CType(member, FieldInfo).GetValue(Parent)
            End If

            If isArray Then

                Parms = Parms.Replace("(", "").Replace(")", "")
                If TypeOf result Is Array Then
                    Dim index As Integer = -1
                    ' A failed TryParse leaves index at 0, not -1, so a non-numeric index on an
                    ' array writes element 0.
                    Int32.TryParse(Parms, index)
                    result = CallMethod(result, "SetValue", Value, index)

                ElseIf TypeOf result Is Collections.ICollection AndAlso Not Int32.TryParse(Parms, Nothing) Then
                    If Parms.StartsWith("""") Then Parms = Parms.Trim(""""c)
                    result = CallMethod(result, "set_Item", Parms, Value)
                Else

                    Dim index As Integer = -1
                    Int32.TryParse(Parms, index)
                    result = CallMethod(result, "set_Item", index, Value)
                End If

            End If

            Return result
        End If
    End Function


    ''' <summary>
    ''' Invokes a method by name, choosing the overload whose parameter types exactly match the
    ''' runtime types of the arguments; for example an Int32 index picks GetValue(Int32) and not the
    ''' Int64 overload. Each argument must be non-Nothing, because its type is read with GetType.
    ''' </summary>
    Private Shared Function CallMethod(instance As Object, method As String, ParamArray parms As Object()) As Object
        ' *** build a list of parameter types used to explicitly
        ' *** match the method signature below. Otherwise the wrong
        ' *** method can be hit when overloads are present.
        ' *** Reflection sucks here that you can't specify
        ' *** overloads by specifying parameter types!!!
        Dim ptypes As Type() = Nothing
        If parms IsNot Nothing Then
            ReDim ptypes(parms.Length - 1)
            Dim count As Integer = 0
            For Each parm As Object In parms
                ptypes(count) = parm.[GetType]()
                count += 1
            Next
        End If

        Try
            ' *** Get the method information and explicitly match
            ' *** the signature. If pTypes is not nothing this
            ' *** forces an exact match on the number of parameters. 
            ' *** If ptypes is nothing the first method by name is
            ' *** called (the same as default Reflection behavior)
            Dim Mi As MethodInfo = instance.[GetType]().GetMethod(method, MemberAccess Or BindingFlags.InvokeMethod, Nothing, ptypes, Nothing)

            If Mi Is Nothing Then
                Throw New InvalidOperationException("Can't find method to invoke: " + method + ". If this method has ByRef parameters you have to directly call the method off the .NET service proxy class.")
            End If

            Return Mi.Invoke(instance, parms)

        Catch e As Exception
            ' *** Investigate if we have an inner exception to display
            ' *** as our own exception is not very helpful
            If e.InnerException IsNot Nothing Then
                ' Reflection wraps the target's exception in TargetInvocationException, so the
                ' innermost exception is rethrown to show the real cause.
                Throw e.GetBaseException()
            End If

            Throw New ApplicationException("Failed to retrieve method signature or invoke method")
        End Try

    End Function

    ''' <summary>
    ''' Retrieve a property on an object or any sub object.
    ''' </summary>
    ''' <param name="Parent">Parent to check against. This object is used as the base reference for the sub properties.</param>
    ''' <param name="Property">Any property on the object or sub object</param>
    ''' <param name="Create"></param>
    ''' <returns></returns>
    Private Shared Function GetPropertyInternal(Parent As Object, [Property] As String, Optional create As Boolean = False) As Object
        ' Reads a single path segment, with the same "this"/"me" and index syntax as
        ' SetPropertyInternal. It also works out the type name so that, with create True, a
        ' missing value can be instantiated and stored back before it is returned.
        If [Property] = "this" OrElse [Property] = "me" Then
            Return Parent
        End If


        Dim result As Object = Nothing

        Dim Name As String = [Property]
        Dim Parms As String = Nothing
        Dim isArray As Boolean = False

        If [Property].IndexOf("(") > -1 Then

            Name = [Property].Substring(0, [Property].IndexOf("("))
            Parms = [Property].Substring([Property].IndexOf("("))

            isArray = True
        End If
        Dim TypeName As String = String.Empty
        Dim member As MemberInfo
        If Parent.[GetType]().GetMember(Name, MemberAccess).Length > 0 Then
            member = Parent.[GetType]().GetMember(Name, MemberAccess)(0)
        End If


        ' TypeName comes from the declared property type, with .NET array brackets turned into VB
        ' parentheses; for example Ns.LineType[] becomes Ns.LineType(), which marks an array for
        ' the create branch below.
        If Not Parent.[GetType]().GetProperty(Name) Is Nothing Then
            member = Parent.[GetType]().GetMember(Name, MemberAccess)(0)
            TypeName = Parent.[GetType]().GetProperty(Name).PropertyType.FullName.Replace("[", "(").Replace("]", ")")
        ElseIf Not Parent.[GetType]().GetProperty("Item") Is Nothing Then

            ' On an object without the named property but with an Item indexer, the element type
            ' name is built from the module name without "_30.dll", plus the segment name with its
            ' first letter in upper case and "Type" appended; for example segment "line" gives
            ' Module.LineType.
            member = Parent.[GetType]().GetMember("Item", MemberAccess)(0)
            TypeName = member.Module.Name.Replace("_30.dll", "") + "." + Left(Name, 1).ToUpper + Name.Substring(1) & "Type"
        End If
        If member.MemberType = MemberTypes.Property Then
            result = CType(member, PropertyInfo).GetValue(Parent, Nothing)

            If result Is Nothing And create Then
                If TypeName.Contains("()") Then
                    TypeName = TypeName.Replace("()", "")
                    ' An array-typed property that is Nothing is created as a one-element array of
                    ' the element type, so index (0) can be written next. The assembly is named
                    ' from the module name without ".dll".
                    result = Array.CreateInstance(Type.[GetType](TypeName & ", " & member.Module.Name.Replace(".dll", "")), 1)
                Else
                    result = Activator.CreateInstance(Type.[GetType](TypeName & ", " & member.Module.Name.Replace(".dll", "")))
                End If
                CType(member, PropertyInfo).SetValue(Parent, result, Nothing)

                ' The value is read back after the assignment, so the result is whatever the
                ' property holds once its setter has run.
                result = CType(member, PropertyInfo).GetValue(Parent, Nothing)
            End If
        Else
            result = CType(member, FieldInfo).GetValue(Parent)
        End If

        ' Index access uses the same rules as SetPropertyInternal: arrays use GetValue with the
        ' parsed integer, keyed collections use get_Item with the unquoted key, and anything else
        ' uses get_Item with the integer, which falls back to 0 when parsing fails.
        If isArray Then
            ' Indexer case - get the item so we can peek at it
            Parms = Parms.Replace("(", "").Replace(")", "")
            If TypeOf result Is Array Then
                Dim index As Integer = -1
                Int32.TryParse(Parms, index)
                result = CallMethod(result, "GetValue", index)

            ElseIf TypeOf result Is Collections.ICollection AndAlso Not Int32.TryParse(Parms, Nothing) Then
                If Parms.StartsWith("""") Then Parms = Parms.Trim(""""c)
                result = CallMethod(result, "get_Item", Parms)
            Else

                Dim index As Integer = -1
                Int32.TryParse(Parms, index)
                result = CallMethod(result, "get_Item", index)
            End If
        End If

        Return result
    End Function

    Public Shared ReadOnly Property History As String
        Get

        End Get

    End Property

    Public Shared ReadOnly Property XSDFilePath As String
        Get
            Return My.Settings.OnlineSzamlaSettings.testXSDpath
        End Get
    End Property

    ''' <summary>
    ''' Runs the external validator named in settings and returns its standard output as the result.
    ''' testToolCommand is a format string in which {0} receives the quoted XML path and {1} the XSD
    ''' path as given. Missing files return a fixed message instead of starting the tool; a launch
    ''' failure returns the exception message followed by "***".
    ''' </summary>
    Public Shared Function XsdXmlValidate(xmlFile As String, xsdFile As String) As String


        If Not System.IO.File.Exists(xmlFile) Then
            Return "Nem található az XML fájl"
        End If
        If Not System.IO.File.Exists(xsdFile) Then
            Return "Nem található az XSD fájl"
        End If

        Dim program = My.Settings.OnlineSzamlaSettings.testToolPath
        Dim command = My.Settings.OnlineSzamlaSettings.testToolCommand
        Try
            Dim result As String = Nothing
            Dim pProcess As Process = New System.Diagnostics.Process()

            pProcess.StartInfo.FileName = program
            pProcess.StartInfo.Arguments = String.Format(command, """" & xmlFile & """", xsdFile)
            pProcess.StartInfo.UseShellExecute = False
            pProcess.StartInfo.RedirectStandardOutput = True
            pProcess.StartInfo.CreateNoWindow = True

            pProcess.Start()

            ' ReadToEnd drains all output before WaitForExit. Waiting first could block for good
            ' if the tool filled the redirected output pipe.
            While Not pProcess.StandardOutput.EndOfStream
                result = pProcess.StandardOutput.ReadToEnd()
            End While
            pProcess.WaitForExit()
            pProcess.Dispose()
            Return result

        Catch ex As Exception
            Return ex.Message & "***"
        End Try

    End Function

    ''' <summary>
    ''' File-based schema check done in process through DocSchemaValidator, with the same
    ''' missing-file messages as XsdXmlValidate.
    ''' </summary>
    Public Shared Function XsdXmlSchemaValidate(xmlFile As String, xsdFile As String) As String
        If Not System.IO.File.Exists(xmlFile) Then
            Return "Nem található az XML fájl"
        End If
        If Not System.IO.File.Exists(xsdFile) Then
            Return "Nem található az XSD fájl"
        End If

        Dim validator As DocSchemaValidator = New DocSchemaValidator()

        Dim result As String = validator.ValidateAgainstSchema(xmlFile, xsdFile)

        Return result

    End Function
    Public Shared Function XsdXmlStringSchemaValidate(xmlString As String, xsdFile As String) As String
        Dim validator As DocSchemaValidator = New DocSchemaValidator()

        Dim result As String = validator.ValidateStringAgainstSchema(xmlString, xsdFile)

        Return result

    End Function

    ''' <summary>
    ''' Returns Nothing instead of throwing when the file cannot be opened. The caller owns the open
    ''' stream and must close it.
    ''' </summary>
    Public Shared Function GetFileStream(filename As String) As Stream
        Dim stream As Stream

        Try
            stream = New FileStream(filename, FileMode.Open)
        Catch
            stream = Nothing
        End Try

        Return stream
    End Function
    ''' <summary>
    ''' Reformats an XML string with four-space indentation. LoadXml throws on malformed input, and
    ''' that exception reaches the caller.
    ''' </summary>
    Public Shared Function PrettyXML(ByVal XMLString As String) As String

        ' Add Encoding property to StringWriter
        ' so (in this case) UTF-8 Encoding can be used.
        Dim Result = New StringWriterWithEncoding(System.Text.Encoding.UTF8)

        ' Transform / pretty print using XmlTextWriter
        Dim XTW As XmlTextWriter = New XmlTextWriter(Result)

        ' Set desired formatting
        XTW.Formatting = System.Xml.Formatting.Indented
        XTW.Indentation = 4

        ' Read in existing XML code
        Dim Doc As XmlDocument = New XmlDocument
        Doc.LoadXml(XMLString)

        ' Write to the writer
        Doc.Save(XTW)

        ' Return the result
        Return Result.ToString()
    End Function

    ''' <summary>
    ''' Loads settings from OnlineSzamla.config next to the executing assembly.
    ''' </summary>
    Public Shared Sub Initparams()
        Initparams("OnlineSzamla.config")
    End Sub
    ''' <summary>
    ''' TESTreboot
    ''' </summary>
    ''' <param name="mode"></param>
    Public Shared Sub Initparams(mode As Boolean)
        My.Settings.OnlineSzamlaSettings = New AppSettings()

    End Sub
    Public Shared Sub Initparams(UserSettings As AppSettings)
        My.Settings.OnlineSzamlaSettings = UserSettings
    End Sub
    ''' <summary>
    ''' SettingsFile is treated as absolute when it starts with "\\" or "/" or contains ":";
    ''' otherwise it is joined to the assembly's directory. For example "x.config" becomes the
    ''' assembly folder followed by "\x.config", while "C:\cfg\x.config" is used as given.
    ''' </summary>
    Public Shared Sub Initparams(SettingsFile As String)
        My.Settings.OnlineSzamlaSettings = New AppSettings()
        Dim cfg As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\" & SettingsFile
        If SettingsFile.StartsWith("\\") Or SettingsFile.StartsWith("/") Or SettingsFile.Contains(":") Then cfg = SettingsFile
        My.Settings.OnlineSzamlaSettings = My.Settings.OnlineSzamlaSettings.Load(cfg)
    End Sub

    Public Shared Sub Initparams(connection As String, command As String)
        My.Settings.OnlineSzamlaSettings = New AppSettings()
        My.Settings.OnlineSzamlaSettings = My.Settings.OnlineSzamlaSettings.Load(connection, command)
    End Sub


    ''' <summary>
    ''' Copies the test or production credentials from settings into the shared fields, depending on
    ''' tesztUsed. Run it after Initparams and before SetUser.
    ''' </summary>
    Public Shared Sub initUSer()
        With My.Settings.OnlineSzamlaSettings
            If tesztUsed Then
                login = .t_login
                taxNumber = .t_taxNumber
                password = .t_password
                signKey = .t_signKey
                decKey = .t_decKey
            Else
                login = .login
                taxNumber = .taxNumber
                password = .password
                signKey = .signKey
                decKey = .decKey
            End If
        End With
    End Sub


    ''' <summary>
    ''' Fills the caller's two dictionaries, keyed by property name, with the public instance
    ''' properties of type. Existing keys are overwritten, and both dictionaries must already exist.
    ''' </summary>
    Public Shared Sub GetTypePropertyDic(type As Type, ByRef propertyTypeDic As Dictionary(Of String, Type), ByRef propertyInfoDic As Dictionary(Of String, PropertyInfo))
        ' Public, instance property names.
        Dim pis As PropertyInfo() = type.GetProperties(BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.[Public] Or BindingFlags.SetProperty)

        If pis Is Nothing Then Return

        For Each pi As PropertyInfo In pis
            propertyTypeDic(pi.Name) = pi.PropertyType
            propertyInfoDic(pi.Name) = pi
        Next
    End Sub

    ''' <summary>
    ''' Hashes the whole file with SHA-256 and returns 64 uppercase hex characters, in the same
    ''' style as the password hash in SetUser.
    ''' </summary>
    Public Shared Function FileSHA256(path As String) As String
        Dim result As String
        Using sha As SHA256 = SHA256.Create()
            Dim fs As FileStream = File.OpenRead(path)
            fs.Position = 0
            Dim hash As Byte() = sha.ComputeHash(fs)
            result = Utils.BytesToASCIIString(hash).ToUpper
            fs.Close()
        End Using
        Return result

    End Function

    ''' <summary>
    ''' Gunzips bytes and reads them as text. StreamReader assumes UTF-8 unless a byte-order mark
    ''' says otherwise. Input that is not gzip throws InvalidDataException.
    ''' </summary>
    Public Shared Function DecompressString(ByVal bytes As Byte()) As String
        Using stream As New MemoryStream(bytes)
            Using gzipStream As New GZipStream(stream, CompressionMode.Decompress)
                Using reader As New StreamReader(gzipStream)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Gzips the UTF-8 bytes of input; DecompressString reverses it.
    ''' </summary>
    Public Shared Function CompressString(ByVal input As String) As Byte()
        Using memoryStream As New MemoryStream()
            Using gzipStream As New GZipStream(memoryStream, CompressionMode.Compress)
                Dim buffer As Byte() = Encoding.UTF8.GetBytes(input)
                gzipStream.Write(buffer, 0, buffer.Length)
                ' The gzip stream must be closed before ToArray, because closing flushes the last
                ' compressed block and the gzip footer; without it the array would be truncated.
                gzipStream.Close()
                Return memoryStream.ToArray()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Splits source into consecutive chunks of at most maxPartitionSize bytes; the last chunk
    ''' holds the remainder. For example 10 bytes with a maximum of 4 give chunks of 4, 4 and 2.
    ''' Empty or Nothing input returns an empty list. maxPartitionSize is expected to be positive.
    ''' </summary>
    Public Shared Function CreatePartitions(ByVal source As Byte(), ByVal maxPartitionSize As Integer) As List(Of Byte())

        Dim result As List(Of Byte()) = New List(Of Byte())
        If source Is Nothing OrElse source.Length = 0 Then
            Return result
        End If

        Dim i As Integer = 0
        While i < source.Length
            Dim partitionSize As Integer = Math.Min(maxPartitionSize, source.Length - i)
            Dim partition As Byte() = New Byte(partitionSize - 1) {}
            Buffer.BlockCopy(source, i, partition, 0, partitionSize)
            result.Add(partition)
            i += partitionSize
        End While
        Return result
    End Function

    ''' <summary>
    ''' Raises ExceptionHandler with NeedThrow starting False. The return value tells the caller
    ''' whether to rethrow, which stays False when no handler is attached or none changes it.
    ''' </summary>
    Public Shared Function ErrorHandling(ByVal sender As Object, ByVal ex As Exception) As Boolean
        Dim args As ErrorHandlingEventArgs = New ErrorHandlingEventArgs(ex, False)
        RaiseEvent ExceptionHandler(sender, args)
        Return args.NeedThrow
    End Function

    ''' <summary>
    ''' Enumerálási értékekhez visszaadja azok megnevezését.
    ''' </summary>
    ''' <param name="EnumTypeName"></param>
    ''' <param name="Value"></param>
    ''' <returns>A kiválasztott neév</returns>
    Public Shared Function GetEnumName(ByVal EnumTypeName As String, ByVal Value As Object) As String

        Try
            ' Returns the member name for a numeric or enum value of the named enum type. An
            ' unknown type name makes the lookup yield Nothing and GetName throw; only the base
            ' exception is passed on.
            Return System.Enum.GetName(GetTypeFromName(EnumTypeName), Value)
        Catch e As Exception
            Throw e.GetBaseException()
        End Try
    End Function

    ''' <summary>
    ''' Enumerálási értékekhez visszaadja azok kiosztott értéket.
    ''' </summary>
    ''' <param name="EnumTypeName"></param>
    ''' <param name="Name"></param>
    ''' <returns>A kiválasztott név értéke</returns>
    Public Shared Function GetEnumValue(ByVal EnumTypeName As String, ByVal Name As Object) As Object
        Try
            Dim et As Type = GetTypeFromName(EnumTypeName)
            ' Enum members are public static fields, so InvokeMember with GetField reads the named
            ' member and returns it as a boxed enum value.
            Return et.InvokeMember(Name, BindingFlags.[Static] Or BindingFlags.[Public] Or BindingFlags.GetField Or BindingFlags.GetProperty, Nothing, et, Nothing)
        Catch e As Exception
            Throw e.GetBaseException()
        End Try
    End Function

    ''' <summary>
    ''' Enumerálási érték típusból visszaadja azok neveinek listáját, string array-ként.
    ''' </summary>
    ''' <param name="EnumTypeName"></param>
    ''' <returns>A enumerálás neveinek tömbje</returns>
    Public Shared Function GetEnumNames(ByVal EnumTypeName As String) As String()
        Try
            Return System.Enum.GetNames(GetTypeFromName(EnumTypeName))
        Catch e As Exception
            Throw e.GetBaseException()
        End Try
    End Function

    ''' <summary>
    ''' Returns a type from a string name by searching all loaded assemblies.
    ''' </summary>
    ''' <param name="typeName"> Type to retrieve</param>
    ''' <returns></returns>
    Public Shared Function GetTypeFromName(ByVal typeName As String) As Type

        ' Searches the loaded assemblies in the order the AppDomain lists them and returns the
        ' first match. typeName must be a namespace-qualified name. Nothing is returned for an
        ' empty name or when no assembly has the type.
        If Not String.IsNullOrEmpty(typeName) Then
            Dim t As Type = Nothing

            For Each a As System.Reflection.Assembly In System.AppDomain.CurrentDomain.GetAssemblies()
                t = a.[GetType](typeName, False)

                If t IsNot Nothing Then
                    Exit For
                End If
            Next

            Return t
        End If

        Return Nothing
    End Function
    Public Shared Function isDemoDLL() As Boolean
        Return DLL_DEMO_VERSION

    End Function
    ' Keresés bájt tömbben
    Private Shared Function IndexOfBytes(source As Byte(), pattern As Byte(), startIndex As Integer) As Integer
        ' Brute-force byte search from startIndex. It returns -1 when the pattern is not found, or
        ' when the remaining bytes are shorter than the pattern, since the loop then never runs.
        For position As Integer = startIndex To source.Length - pattern.Length
            Dim found As Boolean = True
            For i As Integer = 0 To pattern.Length - 1
                If source(position + i) <> pattern(i) Then
                    found = False
                    Exit For
                End If
            Next
            If found Then
                Return position
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Cuts the content of the first multipart part whose headers contain name="file". The content
    ''' starts after the first blank line following that marker and ends before the CRLF that
    ''' precedes the next boundary. Each missing landmark throws InvalidDataException.
    ''' </summary>
    Public Shared Function ExtractMultipartFile(source As Byte(), boundary As String) As Byte()
        Dim namePattern As Byte() = Encoding.ASCII.GetBytes("name=""file""")
        Dim contentStartPattern As Byte() = Encoding.ASCII.GetBytes(vbCrLf & vbCrLf)
        ' The CRLF before "--boundary" belongs to the delimiter, so the search starts at CRLF to
        ' keep it out of the extracted bytes.
        Dim fileEndPattern As Byte() = Encoding.ASCII.GetBytes(vbCrLf & "--" & boundary)

        ' 1. A „file” fejlécrész keresése
        Dim nameIndex As Integer = IndexOfBytes(source, namePattern, 0)
        If nameIndex < 0 Then
            Throw New InvalidDataException("A multipart válaszban nem található a file rész.")
        End If

        ' 2. Az üres sor (CRLF CRLF) keresése a fejléc után
        Dim headerEnd As Integer = IndexOfBytes(source, contentStartPattern, nameIndex)
        If headerEnd < 0 Then
            Throw New InvalidDataException("A multipart file fejlécének vége nem található.")
        End If

        ' A tartalom közvetlenül a CRLFCRLF után kezdődik
        Dim contentStart As Integer = headerEnd + contentStartPattern.Length

        ' 3. A fájl rész végét jelző boundary keresése
        Dim contentEnd As Integer = IndexOfBytes(source, fileEndPattern, contentStart)
        If contentEnd < 0 Then
            Throw New InvalidDataException("A multipart file rész végét jelző boundary nem található.")
        End If

        ' 4. Csak a statikus, bináris tartalom kivágása
        Dim length As Integer = contentEnd - contentStart - 1
        Dim fileBytes(length) As Byte
        Buffer.BlockCopy(source, contentStart, fileBytes, 0, fileBytes.Length)

        Return fileBytes
    End Function

    ''' <summary>
    ''' Validációs esemény kezelő, jelenleg nem használt
    ''' </summary>
    <Obsolete("Jelenleg nem használt")>
    Public Class ValidationHandler
        ''' <summary>
        ''' Accumulated messages, one for each error or warning seen, in the order they arrived.
        ''' </summary>
        Private myValidationErrorsfield As IList(Of String) = New List(Of String)()

        Public ReadOnly Property MyValidationErrors As IList(Of String)
            Get
                Return myValidationErrorsfield
            End Get
        End Property

        Public Sub HandleValidationError(sender As Object, ve As Xml.Schema.ValidationEventArgs)
            If ve.Severity = Xml.Schema.XmlSeverityType.[Error] OrElse ve.Severity = Xml.Schema.XmlSeverityType.Warning Then
                ' Each entry starts with a line break and gives the line, position and message
                ' from the schema exception.
                myValidationErrorsfield.Add(String.Format(Environment.NewLine & "Line: {0}, Position {1}: ""{2}""", ve.Exception.LineNumber, ve.Exception.LinePosition, ve.Exception.Message))
            End If
        End Sub
    End Class

End Class
