/*
 * Exercises Form1's tasks end to end by clicking a shown form through FormDriver and checking the
 * boxes, grids, dialogs and files it leaves behind. Each test builds its settings with
 * StandInSettings, and WithForm saves them before it makes the form, so every form starts from the
 * same configuration on the same UI thread. Tests that need an earlier step first run
 * UploadDeclaration or UploadAttachment, then read the ids those steps put into text boxes.
 * State.xml and OnlineSzamla.config in the program folder are shared by all tests and are read
 * back to check what the form stored. Dialogs are answered through ClickAndAnswer, so the answers
 * must be listed in the order the click opens the dialogs.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using eVAT;
using Xunit;
using static teszt_C.Tests.FormDriver;

namespace teszt_C.Tests
{
    /// <summary>
    /// One test per task of Form1, driving the real form against the e-VAT stand-in.
    /// </summary>
    public class FormTests
    {
        /// <summary>
        /// Loads State.xml afresh on each call and returns the text of the child element named
        /// after a box. A missing element gives null, so reading Value throws and the test fails.
        /// </summary>
        static string StateOf(string box) => XElement.Load(Path.Combine(ProgramFolder, "State.xml")).Element(box).Value;

        [Fact]
        public void StartLoadsSettingsUserAndState()
        {
            // Writing State.xml before the form is made lets the test check that Form1's start
            // fills declarationIDTextBox from it. The write replaces whatever an earlier test left
            // in the file.
            new XElement("State", new XElement("declarationIDTextBox", "ELOZO-FELTOLTES")).Save(Path.Combine(ProgramFolder, "State.xml"));
            WithForm(StandInSettings(), form =>
            {
                // The settings have tesztUsed set, and the test expects the window title to end
                // with this marker.
                Assert.EndsWith(" - TESZT", form.Text);
                // Utils.login is static, so this checks that loading the settings filled it from
                // t_login.
                Assert.Equal("tesztfelhasznalo", Utils.login);
                Assert.Equal("ELOZO-FELTOLTES", Text(form, "declarationIDTextBox"));
            });
        }

        [Fact]
        public void SettingsDialogStoresAndReloads()
        {
            WithForm(StandInSettings(), form =>
            {
                // The test changes mailFrom on the grid's object directly, not through the grid.
                // Because of that, Button1 is enabled by hand before the click. The click must
                // close the dialog, since ClickAndAnswer fails if any answer is left pending.
                ClickAndAnswer(form, "settingsButton", Answer("frmSetProperty", dialog =>
                {
                    ((AppSettings)Find<PropertyGrid>(dialog, "PropertyGrid1").SelectedObject).mailFrom = "konyveles@example.hu";
                    var store = Find<Button>(dialog, "Button1");
                    store.Enabled = true;
                    store.PerformClick();
                }));
                // A store must reach both the config file on disk and the value Utils reads back
                // by property name.
                Assert.Contains("<mailFrom>konyveles@example.hu</mailFrom>", File.ReadAllText(Path.Combine(ProgramFolder, "OnlineSzamla.config")));
                Assert.Equal("konyveles@example.hu", Utils.GetSettingsProperty("mailFrom"));
                // A change that is discarded is neither kept in the program's settings nor stored by the next "Tárol".
                AppSettings programSettings = null;
                // The dialog is closed through BeginInvoke so that this answer returns before
                // closing starts. Closing with the store button enabled opens a message box, which
                // is answered Yes.
                ClickAndAnswer(form, "settingsButton", Answer("frmSetProperty", dialog =>
                {
                    programSettings = (AppSettings)Find<PropertyGrid>(dialog, "PropertyGrid1").SelectedObject;
                    programSettings.mailFrom = "elvetett@example.hu";
                    Find<Button>(dialog, "Button1").Enabled = true;
                    dialog.BeginInvoke((Action)dialog.Close);
                }), Answer("MessageBoxForm", dialog => dialog.DialogResult = DialogResult.Yes));
                // programSettings is the same object the grid edited, so this shows that the
                // discard put the stored value back into it.
                Assert.Equal("konyveles@example.hu", programSettings.mailFrom);
                // A third store with no edit must write the earlier stored value again, proving
                // the discarded value did not linger.
                ClickAndAnswer(form, "settingsButton", Answer("frmSetProperty", dialog =>
                {
                    var store = Find<Button>(dialog, "Button1");
                    store.Enabled = true;
                    store.PerformClick();
                }));
                Assert.Contains("<mailFrom>konyveles@example.hu</mailFrom>", File.ReadAllText(Path.Combine(ProgramFolder, "OnlineSzamla.config")));
            });
        }

        [Fact]
        public void ChosenDeclarationIsCheckedAndItsHeaderShown()
        {
            var messages = new List<string>();
            WithForm(StandInSettings(), form =>
            {
                // Button1 opens a file dialog and then one message box. ChooseFile fills in the
                // path and CloseMessage records the text, so exactly one message, "XML OK", is
                // expected.
                ClickAndAnswer(form, "Button1", ChooseFile(DeclarationFile()), CloseMessage(messages));
                Assert.Equal(new[] { "XML OK" }, messages);
                // DeclarationXml sets no declarationType, yet its output carries NONE, which the
                // next test's replace also relies on. The header boxes are expected to show that
                // type, the version and the period end.
                Assert.Equal("NONE", Text(form, "declarationTypeTextBox"));
                Assert.Equal("1", Text(form, "versionTextBox"));
                Assert.Equal(new DateTime(2025, 10, 31), Find<DateTimePicker>(form, "igDateTimePicker").Value.Date);
            });
        }

        [Fact]
        public void DeclarationFailingTheSchemaIsRejected()
        {
            var messages = new List<string>();
            // The replace target must match the serializer's output exactly. Otherwise the file
            // stays valid, only one message appears, and the test fails on the missing second
            // message.
            var file = DeclarationFile(DeclarationXml().Replace(">NONE</declarationType>", ">ISMERETLEN</declarationType>"));
            WithForm(StandInSettings(), form =>
            {
                // Two message boxes are answered in order: first the validation detail naming the
                // bad value, then the overall rejection. The header box stays empty.
                ClickAndAnswer(form, "Button1", ChooseFile(file), CloseMessage(messages), CloseMessage(messages));
                Assert.Contains("ISMERETLEN", messages[0]);
                Assert.Equal("A kiválasztott XML nem érvényes az eÁFA 2.0 séma szerint.", messages[1]);
                Assert.Equal("", Text(form, "declarationTypeTextBox"));
            });
        }

        [Fact]
        public void XmlButtonShowsTheChosenFile()
        {
            var shown = new List<string>();
            WithForm(StandInSettings(), form =>
            {
                // The file is set directly, skipping Button1's schema check. The version holds
                // accented letters, braces and a backslash, and an empty navCorrection element is
                // added, so the viewer's text can be checked for characters it might alter.
                Find<TextBox>(form, "xmlFileTextBox").Text = DeclarationFile(DeclarationXml().Replace(">1</version>", ">VP-Árvíztűrő-1 {C:\\bevallas}</version><navCorrection/>"));
                ClickAndAnswer(form, "XMLButton", CloseViewer(shown));
                Assert.Contains("declarationPeriodStart", shown.Single());
                Assert.Contains("VP-Árvíztűrő-1 {C:\\bevallas}", shown.Single());
                // The viewer's text is expected to be indented with two tabs at this depth and to
                // use \n line ends, with the empty element kept self-closing.
                Assert.Contains("\t\t<navCorrection/>\n\t\t<declarationMethod", shown.Single());
            });
        }

        [Fact]
        public void XsdButtonShowsTheSchemaOfTheSettings()
        {
            var shown = new List<string>();
            WithForm(StandInSettings(), form =>
            {
                // As on a fresh start: Mono's RichTextBox kerning cache lives for the whole process. While the
                // viewer's box had another font than its RTF, wrapping the schema made Mono add a font to it twice.
                ((System.Collections.IDictionary)typeof(RichTextBox).Assembly.GetType("System.Windows.Forms.Line")
                    .GetField("kerning_fonts", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Static).GetValue(null)).Clear();
                // The viewer should show the schema file named by testXSDpath, whose text includes
                // the root element name.
                ClickAndAnswer(form, "XSDButton", CloseViewer(shown));
                Assert.Contains("VatDeclarationData", shown.Single());
            });
        }

        static string UploadAttachment(Form form)
        {
            // The attachment sits beside a fresh declaration file, so each call gets its own
            // temporary folder.
            var file = Path.Combine(Path.GetDirectoryName(DeclarationFile()), "szerzodes.pdf");
            File.WriteAllText(file, "%PDF-1.4 szerződés");
            ClickAndAnswer(form, "Button2", ChooseFile(file));
            // The chosen path must land in attachmentTextBox before the upload. The upload then
            // puts the claim id in claimCheckIDTextBox, which is returned.
            Assert.Equal(file, Text(form, "attachmentTextBox"));
            Click(form, "manageAttachmentUploadButton");
            return Text(form, "claimCheckIDTextBox");
        }

        [Fact]
        public void AttachmentIsChosenAndUploaded()
        {
            // The claim id is expected as 32 lowercase hex digits.
            WithForm(StandInSettings(), form => Assert.Matches("^[0-9a-f]{32}$", UploadAttachment(form)));
        }

        [Fact]
        public void AttachmentListShowsTheUpload()
        {
            WithForm(StandInSettings(), form =>
            {
                var claim = UploadAttachment(form);
                Click(form, "queryAttachmentListButton");
                Assert.Contains(claim, Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void AttachmentIsPurged()
        {
            WithForm(StandInSettings(), form =>
            {
                // The attachment just uploaded is purged. After the OK reply, the list still
                // contains it, only with the MARKED_FOR_DELETE status.
                Find<TextBox>(form, "purgeClaimIDTextBox").Text = UploadAttachment(form);
                Click(form, "purgeAttachmentButton");
                Assert.Contains("<common:funcCode>OK</common:funcCode>", Text(form, "RichTextBox2"));
                Click(form, "queryAttachmentListButton");
                Assert.Contains("MARKED_FOR_DELETE", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void DeclarationUploadIsAnnouncedAndKeptInState()
        {
            WithForm(StandInSettings(), form =>
            {
                // The period is moved to September so the request dates can only come from the
                // chosen file. The list passed to CloseMessage is never read.
                ClickAndAnswer(form, "Button1", ChooseFile(DeclarationFile(DeclarationXml().Replace("2025-10-01", "2025-09-01").Replace("2025-10-31", "2025-09-30"))), CloseMessage(new List<string>()));
                Click(form, "manageDeclarationUploadButton");
                Assert.Contains("<requestPeriodStart>2025-09-01</requestPeriodStart>", Text(form, "RichTextBox1"));
                Assert.Contains("<requestPeriodEnd>2025-09-30</requestPeriodEnd>", Text(form, "RichTextBox1"));
                var first = Text(form, "declarationIDTextBox");
                // A second announce moves the previous id into cancelIDTextBox, and State.xml must
                // then hold the new id.
                Click(form, "manageDeclarationUploadButton");
                Assert.Equal(first, Text(form, "cancelIDTextBox"));
                Assert.Equal(Text(form, "declarationIDTextBox"), StateOf("declarationIDTextBox"));
            });
        }

        [Fact]
        public void DeclarationPartitionIsUploaded()
        {
            WithForm(StandInSettings(), form =>
            {
                // Setting the path directly skips Button1's checks. One uploaded partition is
                // expected, and the upload id box must repeat the announced id.
                Find<TextBox>(form, "xmlFileTextBox").Text = DeclarationFile();
                Click(form, "manageDeclarationUploadButton");
                Click(form, "manageDeclarationPartitionButton");
                Assert.Equal("1", Text(form, "partitionTextBox"));
                Assert.Equal(Text(form, "declarationIDTextBox"), Text(form, "declarationUploadIDTextBox"));
            });
        }

        [Fact]
        public void DeclarationIsFinalized()
        {
            WithForm(StandInSettings(), form =>
            {
                UploadDeclaration(form, DeclarationFile());
                // Finalizing must also store the processing id in State.xml.
                Assert.Equal(Text(form, "declarationProcessingIdTextBox"), StateOf("declarationProcessingIdTextBox"));
            });
        }

        [Fact]
        public void DeclarationIsSubmitted()
        {
            WithForm(StandInSettings(), form =>
            {
                UploadDeclaration(form, DeclarationFile());
                Click(form, "manageDeclarationSubmissionButton");
                Assert.Contains("<bevfeldData>", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void ProcessingStatusIsShown()
        {
            WithForm(StandInSettings(), form =>
            {
                UploadDeclaration(form, DeclarationFile());
                Click(form, "queryDeclarationProcessingStatusButton");
                Assert.Equal("A bevallás feldolgozása befejeződött", Text(form, "qDPresponseTextBox"));
            });
        }

        [Fact]
        public void M2mUploadSendsTheToolsPartitions()
        {
            var file = DeclarationFile();
            // The program is given a gzip file, its partitions and a hash file, all prepared in
            // the declaration's folder.
            var gz = Utils.CompressString(File.ReadAllText(file));
            File.WriteAllBytes(file + ".gz", gz);
            // Twelve partitions, so that ".10" and ".11" would come before ".2" in text order.
            for (var i = 0; i < 12; i++)
                File.WriteAllBytes(file + ".gz." + i, gz.Skip(i * gz.Length / 12).Take((i + 1) * gz.Length / 12 - i * gz.Length / 12).ToArray());
            // HASH.txt holds the SHA3-512 hash of the uncompressed text, not of the gzip bytes.
            File.WriteAllText(Path.Combine(Path.GetDirectoryName(file), "HASH.txt"), eVAT.SHA3.SHA3.CalculateSHA3(File.ReadAllText(file), eVAT.SHA3.SHA3Bitsize.SHA512));
            WithForm(StandInSettings(), form =>
            {
                Find<TextBox>(form, "xmlFileTextBox").Text = file;
                Click(form, "m2mUploadButton");
                // "12" shows that every partition was sent. It also needs ".10" and ".11" to be
                // read in numeric order.
                Assert.Equal("12", Text(form, "partitionTextBox"));
                // The stand-in's upload id is valid for one day.
                Assert.Equal(TimeSpan.FromDays(1), Find<DateTimePicker>(form, "mduigDateTimePicker").Value - Find<DateTimePicker>(form, "mdutolDateTimePicker").Value);
                // Finalizing after the machine-to-machine upload reuses the upload id that upload
                // filled in.
                Click(form, "manageDeclarationFinalizeButton");
                Assert.Contains("declarationProcessingId", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void DeclarationDataIsShownAsText()
        {
            var shown = new List<string>();
            WithForm(StandInSettings(), form =>
            {
                UploadDeclaration(form, DeclarationFile());
                ClickAndAnswer(form, "queryDeclarationDataButton", CloseViewer(shown));
                Assert.Contains("<VatDeclarationData", shown.Single());
            });
        }

        [Fact]
        public void VatDeclarationDataArrivesAsXml()
        {
            WithForm(StandInSettings(), form =>
            {
                UploadDeclaration(form, DeclarationFile());
                Click(form, "queryVatDeclarationDataButton");
                // The reply keeps the base schema namespace on the period element and its date
                // format.
                Assert.Contains("<declarationPeriodEnd xmlns=\"http://schemas.nav.gov.hu/EAR/2.0/base\">2025-10-31</declarationPeriodEnd>", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void TaxCodeCatalogOfTodayFillsTheGrid()
        {
            WithForm(StandInSettings(), form =>
            {
                Click(form, "queryTaxCodeCatalogButton");
                var grid = Find<DataGridView>(form, "dataGridView4");
                // The grid's tab is brought to the front before its rows are read, as a user would
                // see them.
                Show(grid);
                // The catalog's codes are expected in this order.
                Assert.Equal(new object[] { "A1001", "A1005", "B2001" }, grid.Rows.Cast<DataGridViewRow>().Select(r => r.Cells["standardTaxCode"].Value));
            });
        }

        [Fact]
        public void InvoiceTaxCodeIsShown()
        {
            WithForm(StandInSettings(), form =>
            {
                Click(form, "queryInvoiceTaxCodeButton");
                Assert.Contains("<customerName>Vevő Bt.</customerName>", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void CustomsTaxCodeWithoutIdsIsRefused()
        {
            WithForm(StandInSettings(), form =>
            {
                // With the id boxes left empty, the server's refusal text must appear in
                // RichTextBox2.
                Click(form, "queryCustomsDeclarationTaxCodeButton");
                Assert.Contains("A resolutionId vagy a cdpsId megadása kötelező", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void CustomsDigestListsTodaysDeclarations()
        {
            WithForm(StandInSettings(), form =>
            {
                Click(form, "queryCustomsDeclarationDigestButton");
                // The expected cdpsId is built from today's local date in yyyyMMdd form.
                Assert.Contains("<cdpsId>MA" + DateTime.Now.ToString("yyyyMMdd") + "</cdpsId>", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void DocumentListOfTheDeclarationPeriodFillsThreeGrids()
        {
            var messages = new List<string>();
            WithForm(StandInSettings(), form =>
            {
                // A declaration is chosen first so that the document list query covers its period.
                // The query id must appear in qDLTextBox before the result is fetched.
                ClickAndAnswer(form, "Button1", ChooseFile(DeclarationFile()), CloseMessage(messages));
                Click(form, "queryDocumentListButton");
                Assert.NotEmpty(Text(form, "qDLTextBox"));
                Click(form, "queryDocumentListResultButton");
                // Select is lazy, so each grid's tab is shown and its rows counted only when
                // ToArray runs below, in the order listed.
                var rows = new[] { "DataGridView1", "DataGridView2", "DataGridView3" }.Select(name =>
                {
                    Show(Find<DataGridView>(form, name));
                    return Find<DataGridView>(form, name).Rows.Count;
                });
                Assert.Equal(new[] { 2, 1, 1 }, rows.ToArray());
            });
        }

        [Fact]
        public void DeclarationListShowsTheUploadedDeclaration()
        {
            WithForm(StandInSettings(), form =>
            {
                UploadDeclaration(form, DeclarationFile());
                Click(form, "queryDeclarationListButton");
                Assert.Contains("<declarationProcessingId>" + Text(form, "declarationProcessingIdTextBox") + "</declarationProcessingId>", Text(form, "RichTextBox2"));
            });
        }

        [Fact]
        public void ServerErrorReplyIsShown()
        {
            var settings = StandInSettings();
            // A wrong password makes every request fail. Each of the four buttons must show the
            // server's security error.
            settings.t_password = "rossz jelszó";
            WithForm(settings, form =>
            {
                foreach (var button in new[] { "queryAttachmentListButton", "queryDocumentListButton", "queryDocumentListResultButton", "queryDeclarationListButton" })
                {
                    // The box is cleared before each click so that the previous button's reply
                    // cannot pass the check.
                    Find<RichTextBox>(form, "RichTextBox2").Text = "";
                    Click(form, button);
                    Assert.Contains("<common:errorCode>INVALID_SECURITY_USER</common:errorCode>", Text(form, "RichTextBox2"));
                }
            });
        }
    }
}
