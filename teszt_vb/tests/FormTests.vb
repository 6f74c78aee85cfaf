Imports System.Xml.Linq

''' <summary>
''' One test per task of Form1, driving the real form against the e-VAT stand-in.
''' </summary>
Public Class FormTests
    ''' <summary>
    ''' The tests write and check State.xml and OnlineSzamla.config in the folder of the program's
    ''' assembly, where Form1 reads and writes them.
    ''' </summary>
    Private ReadOnly programFolder As String = Path.GetDirectoryName(GetType(Utils).Assembly.Location)

    <Fact>
    Public Sub StartLoadsSettingsUserAndState()
        ' A State.xml written before the form opens must be loaded on start; each element is named
        ' after the text box it fills.
        Dim state As New XElement("State", New XElement("declarationIDTextBox", "ELOZO-FELTOLTES"))
        state.Save(Path.Combine(programFolder, "State.xml"))
        WithForm(StandInSettings(),
                 Sub(form)
                     ' Because tesztUsed is set, the title must end with " - TESZT", and the login
                     ' from the settings must reach Utils.login.
                     Assert.EndsWith(" - TESZT", form.Text)
                     Assert.Equal("tesztfelhasznalo", Utils.login)
                     Assert.Equal("ELOZO-FELTOLTES", Text(form, "declarationIDTextBox"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SettingsDialogStoresAndReloads()
        WithForm(StandInSettings(),
                 Sub(form)
                     ' The settings dialog is modal, so ClickAndAnswer's timer runs this answer
                     ' while the click is still in progress.
                     ClickAndAnswer(form, "settingsButton", Answer("frmSetProperty",
                        Sub(dialog)
                            ' Editing the object that the PropertyGrid shows changes the settings
                            ' directly; Button1 is then enabled by hand, since no edit went
                            ' through the grid itself.
                            DirectCast(Find(Of PropertyGrid)(dialog, "PropertyGrid1").SelectedObject, AppSettings).mailFrom = "konyveles@example.hu"
                            Dim store = Find(Of Button)(dialog, "Button1")
                            store.Enabled = True
                            store.PerformClick()
                        End Sub))
                     ' The stored value must reach both the config file on disk and the settings
                     ' that Utils returns.
                     Assert.Contains("<mailFrom>konyveles@example.hu</mailFrom>", File.ReadAllText(Path.Combine(programFolder, "OnlineSzamla.config")))
                     Assert.Equal("konyveles@example.hu", Utils.GetSettingsProperty("mailFrom"))
                     ' A change that is discarded is neither kept in the program's settings nor stored by the next "Tárol".
                     Dim programSettings As AppSettings = Nothing
                     ' BeginInvoke lets this answer return before the dialog closes; the close
                     ' then opens a message box, which is answered Yes, and the edit must still be
                     ' dropped.
                     ClickAndAnswer(form, "settingsButton", Answer("frmSetProperty",
                        Sub(dialog)
                            programSettings = DirectCast(Find(Of PropertyGrid)(dialog, "PropertyGrid1").SelectedObject, AppSettings)
                            programSettings.mailFrom = "elvetett@example.hu"
                            Find(Of Button)(dialog, "Button1").Enabled = True
                            dialog.BeginInvoke(New Action(AddressOf dialog.Close))
                        End Sub), Answer("MessageBoxForm", Sub(dialog) dialog.DialogResult = DialogResult.Yes))
                     ' programSettings is the dialog's own object, so the discard must put even
                     ' that object back to the stored value.
                     Assert.Equal("konyveles@example.hu", programSettings.mailFrom)
                     ' A third store with no edit must write the earlier value, so the discarded
                     ' value does not linger in what Button1 saves.
                     ClickAndAnswer(form, "settingsButton", Answer("frmSetProperty",
                        Sub(dialog)
                            Dim store = Find(Of Button)(dialog, "Button1")
                            store.Enabled = True
                            store.PerformClick()
                        End Sub))
                     Assert.Contains("<mailFrom>konyveles@example.hu</mailFrom>", File.ReadAllText(Path.Combine(programFolder, "OnlineSzamla.config")))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ChosenDeclarationIsCheckedAndItsHeaderShown()
        Dim messages As New List(Of String)
        WithForm(StandInSettings(),
                 Sub(form)
                     ' Button1 opens a file dialog and then a message box, and the answers are
                     ' given in that order.
                     ClickAndAnswer(form, "Button1", ChooseFile(DeclarationFile()), CloseMessage(messages))
                     ' A valid file yields exactly one message.
                     Assert.Equal({"XML OK"}, messages)
                     ' The header boxes are filled from the chosen file: declarationType, version,
                     ' and the period end as the date picker's date.
                     Assert.Equal("NONE", Text(form, "declarationTypeTextBox"))
                     Assert.Equal("1", Text(form, "versionTextBox"))
                     Assert.Equal(#2025-10-31#, Find(Of DateTimePicker)(form, "igDateTimePicker").Value.Date)
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationFailingTheSchemaIsRejected()
        Dim messages As New List(Of String)
        Dim file As String = DeclarationFile()
        ' Changing the enumeration value keeps the file well formed but makes it fail the schema
        ' at testXSDpath.
        IO.File.WriteAllText(file, TestDeclaration.Xml().Replace(">NONE</declarationType>", ">ISMERETLEN</declarationType>"))
        WithForm(StandInSettings(),
                 Sub(form)
                     ' Two message boxes appear: the validator's error, which names the bad value,
                     ' and then the summary; the header box stays empty.
                     ClickAndAnswer(form, "Button1", ChooseFile(file), CloseMessage(messages), CloseMessage(messages))
                     Assert.Contains("ISMERETLEN", messages(0))
                     Assert.Equal("A kiválasztott XML nem érvényes az eÁFA 2.0 séma szerint.", messages(1))
                     Assert.Equal("", Text(form, "declarationTypeTextBox"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub XmlButtonShowsTheChosenFile()
        Dim shown As New List(Of String)
        WithForm(StandInSettings(),
                 Sub(form)
                     Dim file As String = DeclarationFile()
                     ' The version text holds non-ASCII letters, braces and a backslash, and an
                     ' empty navCorrection element is added, so the viewer's text can be checked
                     ' character for character.
                     IO.File.WriteAllText(file, TestDeclaration.Xml().Replace(">1</version>", ">VP-Árvíztűrő-1 {C:\bevallas}</version><navCorrection/>"))
                     Find(Of TextBox)(form, "xmlFileTextBox").Text = file
                     ClickAndAnswer(form, "XMLButton", CloseViewer(shown))
                     Assert.Contains("declarationPeriodStart", shown.Single())
                     Assert.Contains("VP-Árvíztűrő-1 {C:\bevallas}", shown.Single())
                     ' The viewer's text must be indented with tabs and use LF line ends, with the
                     ' empty element kept self-closed just before declarationMethod.
                     Assert.Contains(vbTab & vbTab & "<navCorrection/>" & vbLf & vbTab & vbTab & "<declarationMethod", shown.Single())
                 End Sub)
    End Sub

    <Fact>
    Public Sub XsdButtonShowsTheSchemaOfTheSettings()
        Dim shown As New List(Of String)
        WithForm(StandInSettings(),
                 Sub(form)
                     ' As on a fresh start: Mono's RichTextBox kerning cache lives for the whole process. While the
                     ' viewer's box had another font than its RTF, wrapping the schema made Mono add a font to it twice.
                     DirectCast(GetType(RichTextBox).Assembly.GetType("System.Windows.Forms.Line").GetField("kerning_fonts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), Collections.IDictionary).Clear()
                     ' XSDButton shows the schema named by testXSDpath, and that schema defines
                     ' VatDeclarationData.
                     ClickAndAnswer(form, "XSDButton", CloseViewer(shown))
                     Assert.Contains("VatDeclarationData", shown.Single())
                 End Sub)
    End Sub

    ''' <summary>
    ''' The attachment is placed beside a fresh declaration file, so each call gets its own folder;
    ''' the function returns the claim check ID that the upload fills in.
    ''' </summary>
    Private Shared Function UploadAttachment(form As Form) As String
        Dim file As String = Path.Combine(Path.GetDirectoryName(DeclarationFile()), "szerzodes.pdf")
        ' The content starts with a PDF header followed by non-ASCII text.
        IO.File.WriteAllText(file, "%PDF-1.4 szerződés")
        ClickAndAnswer(form, "Button2", ChooseFile(file))
        ' Choosing the file must copy its full path into attachmentTextBox before the upload
        ' button reads it.
        Assert.Equal(file, Text(form, "attachmentTextBox"))
        Click(form, "manageAttachmentUploadButton")
        Return Text(form, "claimCheckIDTextBox")
    End Function

    <Fact>
    Public Sub AttachmentIsChosenAndUploaded()
        ' The claim check ID must be exactly 32 lowercase hex digits.
        WithForm(StandInSettings(), Sub(form) Assert.Matches("^[0-9a-f]{32}$", UploadAttachment(form)))
    End Sub

    <Fact>
    Public Sub AttachmentListShowsTheUpload()
        WithForm(StandInSettings(),
                 Sub(form)
                     Dim claim As String = UploadAttachment(form)
                     Click(form, "queryAttachmentListButton")
                     ' The list must include the claim returned by the upload in the same form
                     ' session.
                     Assert.Contains(claim, Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AttachmentIsPurged()
        WithForm(StandInSettings(),
                 Sub(form)
                     ' The purge uses the claim just uploaded; the reply must carry funcCode OK,
                     ' and a new list must still show the attachment, marked MARKED_FOR_DELETE.
                     Find(Of TextBox)(form, "purgeClaimIDTextBox").Text = UploadAttachment(form)
                     Click(form, "purgeAttachmentButton")
                     Assert.Contains("<common:funcCode>OK</common:funcCode>", Text(form, "RichTextBox2"))
                     Click(form, "queryAttachmentListButton")
                     Assert.Contains("MARKED_FOR_DELETE", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationUploadIsAnnouncedAndKeptInState()
        WithForm(StandInSettings(),
                 Sub(form)
                     Dim file As String = DeclarationFile()
                     ' The period is moved back one month, so the request period in the
                     ' announcement must come from the chosen file.
                     IO.File.WriteAllText(file, TestDeclaration.Xml().Replace("2025-10-01", "2025-09-01").Replace("2025-10-31", "2025-09-30"))
                     ' Choosing the file through Button1 loads its header, and the single message
                     ' is closed and ignored.
                     ClickAndAnswer(form, "Button1", ChooseFile(file), CloseMessage(New List(Of String)))
                     Click(form, "manageDeclarationUploadButton")
                     Assert.Contains("<requestPeriodStart>2025-09-01</requestPeriodStart>", Text(form, "RichTextBox1"))
                     Assert.Contains("<requestPeriodEnd>2025-09-30</requestPeriodEnd>", Text(form, "RichTextBox1"))
                     Dim first As String = Text(form, "declarationIDTextBox")
                     ' A second announcement must move the earlier ID into cancelIDTextBox and
                     ' save the new declarationIDTextBox value to State.xml at once.
                     Click(form, "manageDeclarationUploadButton")
                     Assert.Equal(first, Text(form, "cancelIDTextBox"))
                     Assert.Equal(Text(form, "declarationIDTextBox"), XElement.Load(Path.Combine(programFolder, "State.xml")).Element("declarationIDTextBox").Value)
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationPartitionIsUploaded()
        WithForm(StandInSettings(),
                 Sub(form)
                     ' Setting the path box directly skips the file dialog; the upload must come
                     ' before the partition, and this small file is expected to make one
                     ' partition.
                     Find(Of TextBox)(form, "xmlFileTextBox").Text = DeclarationFile()
                     Click(form, "manageDeclarationUploadButton")
                     Click(form, "manageDeclarationPartitionButton")
                     Assert.Equal("1", Text(form, "partitionTextBox"))
                     ' The partition upload must report the same ID that the announcement
                     ' produced.
                     Assert.Equal(Text(form, "declarationIDTextBox"), Text(form, "declarationUploadIDTextBox"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationIsFinalized()
        WithForm(StandInSettings(),
                 Sub(form)
                     UploadDeclaration(form, DeclarationFile())
                     ' Finalizing must also save declarationProcessingIdTextBox to State.xml.
                     Assert.Equal(Text(form, "declarationProcessingIdTextBox"), XElement.Load(Path.Combine(programFolder, "State.xml")).Element("declarationProcessingIdTextBox").Value)
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationIsSubmitted()
        WithForm(StandInSettings(),
                 Sub(form)
                     UploadDeclaration(form, DeclarationFile())
                     Click(form, "manageDeclarationSubmissionButton")
                     Assert.Contains("<bevfeldData>", Text(form, "RichTextBox2"))
                     ' A second submission must be refused with INVALID_DECLARATION_STATUS,
                     ' because the first one changed the declaration's status.
                     Click(form, "manageDeclarationSubmissionButton")
                     Assert.Contains("INVALID_DECLARATION_STATUS", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ProcessingStatusIsShown()
        WithForm(StandInSettings(),
                 Sub(form)
                     UploadDeclaration(form, DeclarationFile())
                     Click(form, "queryDeclarationProcessingStatusButton")
                     ' The status box must show the server's status text unchanged.
                     Assert.Equal("A bevallás feldolgozása befejeződött", Text(form, "qDPresponseTextBox"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub M2mUploadSendsTheToolsPartitions()
        Dim file As String = DeclarationFile()
        Dim xml As String = IO.File.ReadAllText(file)
        ' The .gz file holds the whole compressed XML, and the numbered parts split those bytes,
        ' so joining parts 0 to 11 in numeric order rebuilds it.
        Dim gz As Byte() = Utils.CompressString(xml)
        IO.File.WriteAllBytes(file & ".gz", gz)
        ' Twelve partitions, so that ".10" and ".11" would come before ".2" in text order.
        For i = 0 To 11
            ' Part i covers bytes i*n\12 up to (i+1)*n\12, so no byte is lost or repeated; with n
            ' = 100, part 0 holds bytes 0 to 7 and part 11 holds bytes 91 to 99.
            IO.File.WriteAllBytes(file & ".gz." & i, gz.Skip(i * gz.Length \ 12).Take((i + 1) * gz.Length \ 12 - i * gz.Length \ 12).ToArray())
        Next
        ' HASH.txt holds the SHA3-512 hash of the uncompressed XML text.
        IO.File.WriteAllText(Path.Combine(Path.GetDirectoryName(file), "HASH.txt"), SHA3.SHA3.CalculateSHA3(xml, SHA3.SHA3Bitsize.SHA512))
        WithForm(StandInSettings(),
                 Sub(form)
                     Find(Of TextBox)(form, "xmlFileTextBox").Text = file
                     Click(form, "m2mUploadButton")
                     ' All twelve parts must be sent, and partitionTextBox must count them.
                     Assert.Equal("12", Text(form, "partitionTextBox"))
                     Assert.Equal(Text(form, "declarationIDTextBox"), Text(form, "declarationUploadIDTextBox"))
                     ' The stand-in's upload id is valid for one day.
                     Assert.Equal(TimeSpan.FromDays(1), Find(Of DateTimePicker)(form, "mduigDateTimePicker").Value - Find(Of DateTimePicker)(form, "mdutolDateTimePicker").Value)
                     ' Finalizing must work after the m2m upload just as it does after the form's
                     ' own partition upload.
                     Click(form, "manageDeclarationFinalizeButton")
                     Assert.Contains("declarationProcessingId", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationDataIsShownAsText()
        Dim shown As New List(Of String)
        WithForm(StandInSettings(),
                 Sub(form)
                     UploadDeclaration(form, DeclarationFile())
                     ' The queried declaration is shown in a viewer dialog, which the answer
                     ' closes after keeping its text.
                     ClickAndAnswer(form, "queryDeclarationDataButton", CloseViewer(shown))
                     Assert.Contains("<VatDeclarationData", shown.Single())
                 End Sub)
    End Sub

    <Fact>
    Public Sub VatDeclarationDataArrivesAsXml()
        WithForm(StandInSettings(),
                 Sub(form)
                     UploadDeclaration(form, DeclarationFile())
                     Click(form, "queryVatDeclarationDataButton")
                     ' The reply must contain the uploaded period end as XML in the base
                     ' namespace.
                     Assert.Contains("<declarationPeriodEnd xmlns=""http://schemas.nav.gov.hu/EAR/2.0/base"">2025-10-31</declarationPeriodEnd>", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TaxCodeCatalogFillsTheGrid()
        WithForm(StandInSettings(),
                 Sub(form)
                     Click(form, "queryTaxCodeCatalogButton")
                     Dim grid = Find(Of DataGridView)(form, "DataGridView4")
                     Show(grid)
                     ' Show brings the grid's tab to the front, and the rows must list the
                     ' catalog's standard tax codes in the order received.
                     Assert.Equal({"A1001", "A1005", "B2001"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("standardTaxCode").Value))
                 End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceTaxCodeIsShown()
        WithForm(StandInSettings(),
                 Sub(form)
                     Click(form, "queryInvoiceTaxCodeButton")
                     Assert.Contains("<customerName>Vevő Bt.</customerName>", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CustomsTaxCodeWithoutIdsIsRefused()
        WithForm(StandInSettings(),
                 Sub(form)
                     Click(form, "queryCustomsDeclarationTaxCodeButton")
                     ' With neither resolutionId nor cdpsId filled in, RichTextBox2 must show the
                     ' refusal text.
                     Assert.Contains("A resolutionId vagy a cdpsId megadása kötelező", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CustomsDigestListsTodaysDeclarations()
        WithForm(StandInSettings(),
                 Sub(form)
                     Click(form, "queryCustomsDeclarationDigestButton")
                     ' The expected cdpsId is built from today's local date in yyyyMMdd form, so
                     ' the reply must be made for the current day.
                     Assert.Contains("<cdpsId>MA" & Date.Now.ToString("yyyyMMdd") & "</cdpsId>", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub DocumentListResultFillsThreeGrids()
        WithForm(StandInSettings(),
                 Sub(form)
                     Click(form, "queryDocumentListButton")
                     ' The list query must fill qDLTextBox before the result query runs.
                     Assert.NotEmpty(Text(form, "qDLTextBox"))
                     Click(form, "queryDocumentListResultButton")
                     Dim rows = {"DataGridView1", "DataGridView2", "DataGridView3"}.Select(
                         Function(name)
                             ' Each grid's tab is brought to the front before its rows are
                             ' counted; Select runs lazily, so this happens inside ToArray below.
                             Show(Find(Of DataGridView)(form, name))
                             Return Find(Of DataGridView)(form, name).Rows.Count
                         End Function)
                     Assert.Equal({2, 1, 1}, rows.ToArray())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeclarationListShowsTheUploadedDeclaration()
        WithForm(StandInSettings(),
                 Sub(form)
                     UploadDeclaration(form, DeclarationFile())
                     Click(form, "queryDeclarationListButton")
                     ' The declaration list must name the processing ID produced by finalizing.
                     Assert.Contains("<declarationProcessingId>" & Text(form, "declarationProcessingIdTextBox") & "</declarationProcessingId>", Text(form, "RichTextBox2"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ServerErrorReplyIsShown()
        Dim settings As AppSettings = StandInSettings()
        ' With a wrong password, every query button must show the INVALID_SECURITY_USER error
        ' reply.
        settings.t_password = "rossz jelszó"
        WithForm(settings,
                 Sub(form)
                     For Each button In {"queryAttachmentListButton", "queryDocumentListButton", "queryDocumentListResultButton", "queryDeclarationListButton"}
                         ' Clearing the box before each click makes sure the error text checked
                         ' comes from that button and not from an earlier one.
                         Find(Of RichTextBox)(form, "RichTextBox2").Text = ""
                         Click(form, button)
                         Assert.Contains("<common:errorCode>INVALID_SECURITY_USER</common:errorCode>", Text(form, "RichTextBox2"))
                     Next
                 End Sub)
    End Sub
End Class
