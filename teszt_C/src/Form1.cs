using System;
using System.Collections.Generic;
using System.Linq;
using eVAT;
using teszt_C.Properties;
using earAPI = eVAT.earAPI;
using earData = eVAT.earData;
using SHA3 = eVAT.SHA3;

namespace teszt_C
{
    [System.CodeDom.Compiler.GeneratedCode("VB->C# conversion", "1.0")]
    public class Form1 : System.Windows.Forms.Form
    {

        private DeclarationUploadPackage declarationPackage;
        private earData.VatDeclarationData validDeclarationData;
        private const int MaxPartitionSize = 128 * 1024 * 1024;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.Button manageAttachmentUploadButton;
        private System.Windows.Forms.Button queryDocumentListResultButton;
        private System.Windows.Forms.Button manageDeclarationUploadButton;
        private System.Windows.Forms.Button manageDeclarationPartitionButton;
        private System.Windows.Forms.Button manageDeclarationFinalizeButton;
        private System.Windows.Forms.Button manageDeclarationSubmissionButton;
        private System.Windows.Forms.Button queryCustomsDeclarationTaxCodeButton;
        private System.Windows.Forms.Button queryInvoiceTaxCodeButton;
        private System.Windows.Forms.Button queryCustomsDeclarationDigestButton;
        private System.Windows.Forms.Button queryDeclarationProcessingStatusButton;
        private System.Windows.Forms.Button queryAttachmentListButton;
        private System.Windows.Forms.Button queryVatDeclarationDataButton;
        private System.Windows.Forms.Button queryTaxCodeCatalogButton;
        private System.Windows.Forms.Button queryDeclarationDataButton;
        private System.Windows.Forms.Button purgeAttachmentButton;
        private System.Windows.Forms.Button settingsButton;
        private System.Windows.Forms.RichTextBox RichTextBox1;
        private System.Windows.Forms.RichTextBox RichTextBox2;
        private System.Windows.Forms.SplitContainer SplitContainer1;
        private System.Windows.Forms.TabControl TabControl1;
        private System.Windows.Forms.TabPage TabPage1;
        private System.Windows.Forms.TabPage TabPage2;
        private System.Windows.Forms.DataGridView DataGridView1;
        private System.Windows.Forms.TextBox qDPresponseTextBox;
        private System.Windows.Forms.TabPage TabPage3;
        private System.Windows.Forms.TabPage TabPage4;
        private System.Windows.Forms.DataGridView DataGridView2;
        private System.Windows.Forms.DataGridView DataGridView3;
        private System.Windows.Forms.TabControl TabControl2;
        private System.Windows.Forms.TabPage TabPage5;
        private System.Windows.Forms.TabPage TabPage6;
        private System.Windows.Forms.TabPage TabPage7;
        private System.Windows.Forms.TabPage TabPage8;
        private System.Windows.Forms.TabPage TabPage9;
        private System.Windows.Forms.SplitContainer SplitContainer2;
        private System.Windows.Forms.TextBox declarationIDTextBox;
        private System.Windows.Forms.Label Label2;
        private System.Windows.Forms.Label Label1;
        private System.Windows.Forms.TextBox cancelIDTextBox;
        private System.Windows.Forms.DateTimePicker mduigDateTimePicker;
        private System.Windows.Forms.DateTimePicker mdutolDateTimePicker;
        private System.Windows.Forms.Button Button1;
        private System.Windows.Forms.TextBox xmlFileTextBox;
        private System.Windows.Forms.TextBox declarationUploadIDTextBox;
        private System.Windows.Forms.TextBox partitionTextBox;
        private System.Windows.Forms.TextBox declarationProcessingIdTextBox;
        private System.Windows.Forms.Button queryDocumentListButton;
        private System.Windows.Forms.TextBox qDLTextBox;
        private System.Windows.Forms.Button queryDeclarationListButton;
        private System.Windows.Forms.Button Button2;
        private System.Windows.Forms.TextBox attachmentTextBox;
        private System.Windows.Forms.TextBox claimCheckIDTextBox;
        private System.Windows.Forms.TextBox purgeClaimIDTextBox;
        private System.Windows.Forms.CheckBox schemaEllenorCheckBox;
        private System.Windows.Forms.DateTimePicker igDateTimePicker;
        private System.Windows.Forms.DateTimePicker tolDateTimePicker;
        private System.Windows.Forms.CheckBox betoltesCheckBox;
        private System.Windows.Forms.TextBox declarationKindTextBox;
        private System.Windows.Forms.TextBox declarationTypeTextBox;
        private System.Windows.Forms.Label Label4;
        private System.Windows.Forms.Label Label3;
        private System.Windows.Forms.Label Label5;
        private System.Windows.Forms.Label Label6;
        private System.Windows.Forms.TextBox declarationMethodTextBox;
        private System.Windows.Forms.TextBox declarationFrequencyTextBox;
        private System.Windows.Forms.CheckBox navCorrectionCheckBox;
        private System.Windows.Forms.TextBox versionTextBox;
        private System.Windows.Forms.Label Label7;
        private System.Windows.Forms.Button m2mUploadButton;
        internal System.Windows.Forms.Button XMLButton;
        internal System.Windows.Forms.Button XSDButton;
        private System.Windows.Forms.TabPage tabPage10;
        private System.Windows.Forms.DataGridView dataGridView4;


        public Form1()
        {
            InitializeComponent();
            Load += Form1_Load;
            manageAttachmentUploadButton.Click += manageAttachmentUploadButton_Click;
            queryAttachmentListButton.Click += queryAttachmentListButton_Click;
            purgeAttachmentButton.Click += purgeAttachmentButton_Click;
            manageDeclarationUploadButton.Click += manageDeclarationUploadButton_Click;
            manageDeclarationPartitionButton.Click += manageDeclarationPartitionButton_Click;
            manageDeclarationFinalizeButton.Click += manageDeclarationFinalizeButton_Click;
            manageDeclarationSubmissionButton.Click += manageDeclarationSubmissionButton_Click;
            queryDeclarationProcessingStatusButton.Click += queryDeclarationProcessingStatusButton_Click;
            queryCustomsDeclarationDigestButton.Click += queryCustomsDeclarationDigestButton_Click;
            queryInvoiceTaxCodeButton.Click += queryInvoiceTaxCodeButton_Click;
            queryCustomsDeclarationTaxCodeButton.Click += queryCustomsDeclarationTaxCodeButton_Click;
            queryDocumentListButton.Click += queryDocumentListButton_Click;
            queryDocumentListResultButton.Click += queryDocumentListResultButton_Click;
            queryDeclarationListButton.Click += queryDeclarationListButton_Click;
            queryDeclarationDataButton.Click += queryDeclarationDataButton_Click;
            queryTaxCodeCatalogButton.Click += queryTaxCodeCatalogButton_Click;
            queryVatDeclarationDataButton.Click += queryVatDeclarationDataButton_Click;
            settingsButton.Click += settingsButton_Click;
            Button1.Click += Button1_Click;
            Button2.Click += Button2_Click;
            m2mUploadButton.Click += m2mUploadButton_Click;
        }

        private void Form1_Load(object sender, EventArgs e)
        { // Handles MyBase.Load
            Utils.ExceptionHandler += UIUtils.ExceptionHandling;

            Settings.Default.OnlineSzamlaSettings = new AppSettings();
            Settings.Default.OnlineSzamlaSettings = Settings.Default.OnlineSzamlaSettings.Load();
            Utils.Initparams();
            Utils.initUSer();
            Utils.tesztUsed = true;
            if (Utils.tesztUsed)
            {
                this.Text = this.Text + " - TESZT";
            }
            TabControl2.SelectedTab = TabPage6;
            LoadState();
        }


        private void manageAttachmentUploadButton_Click(object sender, EventArgs e)
        { // Handles manageAttachmentUploadButton.Click

            if (!System.IO.File.Exists(attachmentTextBox.Text))
            {
                throw new System.IO.FileNotFoundException("A feltöltendő melléklet nem található.", attachmentTextBox.Text);
            }


            byte[] attachmentData = System.IO.File.ReadAllBytes(attachmentTextBox.Text);
            earAPI.ManageAttachmentUploadRequest request = new earAPI.ManageAttachmentUploadRequest();
            var fileExtension = System.IO.Path.GetExtension(attachmentTextBox.Text).ToLower();
            request.fileName = System.IO.Path.GetFileNameWithoutExtension(attachmentTextBox.Text);
            if (fileExtension == ".pdf")
                request.fileExtension = earAPI.FileExtensionType.PDF;
            if (fileExtension == ".jpg" || fileExtension == ".jpeg")
                request.fileExtension = earAPI.FileExtensionType.JPEG;
            if (fileExtension == ".png")
                request.fileExtension = earAPI.FileExtensionType.PNG;
            request.contentHash = new earAPI.CryptoType();

            request.contentHash.cryptoType = "SHA3-512";
            request.contentHash.Value = SHA3.SHA3.CalculateSHA3(attachmentData, SHA3.SHA3Bitsize.SHA512);
            request.AttachmentData = attachmentData;
            var xml = request.GenXML("ManageAttachmentUploadRequest");
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.SendMultipart(xml, attachmentData, request.fileName);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.ManageAttachmentUploadResponse response;
                var manageAttachmentUploadResponseXmlRootAttribute = new System.Xml.Serialization.XmlRootAttribute() { ElementName = "ManageAttachmentUploadResponse", Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable = false };
                System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageAttachmentUploadResponse), manageAttachmentUploadResponseXmlRootAttribute);

                using (System.IO.StringReader sr = new System.IO.StringReader(request.response))
                    response = (earAPI.ManageAttachmentUploadResponse)serializer.Deserialize(sr);
                claimCheckIDTextBox.Text = response.claimCheckId;
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryAttachmentListButton_Click(object sender, EventArgs e)
        { // Handles queryAttachmentListButton.Click
            earAPI.QueryAttachmentListRequest request = new earAPI.QueryAttachmentListRequest();
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.QueryAttachmentListResponse mresponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryAttachmentListResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mresponse = (earAPI.QueryAttachmentListResponse)serializer.Deserialize(reader);
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void purgeAttachmentButton_Click(object sender, EventArgs e)
        { // Handles purgeAttachmentButton.Click
            earAPI.PurgeAttachmentRequest request = new earAPI.PurgeAttachmentRequest();
            request.claimCheckId = purgeClaimIDTextBox.Text;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.PurgeAttachmentResponse mresponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.PurgeAttachmentResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mresponse = (earAPI.PurgeAttachmentResponse)serializer.Deserialize(reader);
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void manageDeclarationUploadButton_Click(object sender, EventArgs e)
        { // Handles manageDeclarationUploadButton.Click

            string xmlFile = System.IO.File.ReadAllText(xmlFileTextBox.Text, System.Text.Encoding.UTF8);
            earAPI.ManageDeclarationUploadRequest request = new earAPI.ManageDeclarationUploadRequest();
            request.partitionCount = "1";
            request.contentHash = new earAPI.CryptoType();
            request.contentHash.cryptoType = "SHA3-512";
            request.contentHash.Value = SHA3.SHA3.CalculateSHA3(xmlFile, SHA3.SHA3Bitsize.SHA512);
            request.declarationSchema = earAPI.DeclarationSchemaType.VAT_DECLARATION;
            request.xsdVersion = "eardata_2.0";
            request.requestPeriodStart = tolDateTimePicker.Value;
            request.requestPeriodEnd = igDateTimePicker.Value;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.ManageDeclarationUploadResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageDeclarationUploadResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.ManageDeclarationUploadResponse)serializer.Deserialize(reader);
                declarationIDTextBox.Text = mResponse.declarationUploadId;
                mdutolDateTimePicker.Value = mResponse.declarationUploadValidFrom;
                mduigDateTimePicker.Value = mResponse.declarationUploadValidTo;
                cancelIDTextBox.Text = mResponse.cancelledDeclarationUploadId;
                SaveState();
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void manageDeclarationPartitionButton_Click(object sender, EventArgs e)
        { // Handles manageDeclarationPartitionButton.Click

            if (!System.IO.File.Exists(xmlFileTextBox.Text))
            {
                throw new System.IO.FileNotFoundException("A feltöltendő eÁFA XML-fájl nem található.", xmlFileTextBox.Text);
            }

            if (string.IsNullOrWhiteSpace(declarationIDTextBox.Text))
            {
                throw new System.ArgumentException("A declarationUploadId nincs megadva.", nameof(declarationIDTextBox.Text));
            }

            string xmlFile = System.IO.File.ReadAllText(xmlFileTextBox.Text, System.Text.Encoding.UTF8);
            string contentHash = SHA3.SHA3.CalculateSHA3(xmlFile, SHA3.SHA3Bitsize.SHA512);
            byte[] compressedDeclaration = Utils.CompressString(xmlFile);
            var partitions = Utils.CreatePartitions(compressedDeclaration, MaxPartitionSize);
            for (int i = 0; i < partitions.Count; i++)
            {
                int partitionNumber = i + 1;
                earAPI.ManageDeclarationPartitionRequest request = new earAPI.ManageDeclarationPartitionRequest();
                request.declarationUploadId = declarationIDTextBox.Text;
                request.partition = partitionNumber.ToString();
                request.CompressedDeclaration = compressedDeclaration;

                var xml = request.GenXML("ManageDeclarationPartitionRequest");
                var doc = System.Xml.Linq.XDocument.Parse(xml);
                RichTextBox1.Text = doc.ToString();
                request.SendMultipart(xml, partitions[i], "declaration.xml.gz");
                if (!string.IsNullOrEmpty(request.response))
                {
                    var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                    RichTextBox2.Text = xmlres.ToString();
                    earAPI.ManageDeclarationPartitionResponse mResponse;
                    var manageDeclarationPartitionResponseXmlRootAttribute = new System.Xml.Serialization.XmlRootAttribute() { ElementName = "ManageDeclarationPartitionResponse", Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api", IsNullable = false };
                    System.Xml.Serialization.XmlSerializer serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageDeclarationPartitionResponse), manageDeclarationPartitionResponseXmlRootAttribute);

                    using (System.IO.StringReader sr = new System.IO.StringReader(request.response))
                        mResponse = (earAPI.ManageDeclarationPartitionResponse)serializer.Deserialize(sr);
                    declarationUploadIDTextBox.Text = mResponse.declarationUploadId;
                    partitionTextBox.Text = mResponse.partition.ToString();
                    SaveState();
                }
                else
                {
                    var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                    RichTextBox2.Text = xmlres.ToString();
                }

            }
        }

        private void manageDeclarationFinalizeButton_Click(object sender, EventArgs e)
        { // Handles manageDeclarationFinalizeButton.Click
            earAPI.ManageDeclarationFinalizeRequest request = new earAPI.ManageDeclarationFinalizeRequest();
            request.declarationUploadId = declarationIDTextBox.Text;
            request.preliminaryConfirmation = false;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.ManageDeclarationFinalizeResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageDeclarationFinalizeResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.ManageDeclarationFinalizeResponse)serializer.Deserialize(reader);
                declarationProcessingIdTextBox.Text = mResponse.declarationProcessingId;
                SaveState();
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }

        }

        private void manageDeclarationSubmissionButton_Click(object sender, EventArgs e)
        { // Handles manageDeclarationSubmissionButton.Click

            earAPI.ManageDeclarationSubmissionRequest request = new earAPI.ManageDeclarationSubmissionRequest();
            request.declarationProcessingId = declarationProcessingIdTextBox.Text;
            request.declarationSchema = earAPI.DeclarationSchemaType.VAT_DECLARATION;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.ManageDeclarationSubmissionResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageDeclarationSubmissionResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.ManageDeclarationSubmissionResponse)serializer.Deserialize(reader);
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryDeclarationProcessingStatusButton_Click(object sender, EventArgs e)
        { // Handles queryDeclarationProcessingStatusButton.Click
            earAPI.QueryDeclarationProcessingStatusRequest request = new earAPI.QueryDeclarationProcessingStatusRequest();
            request.declarationProcessingId = declarationProcessingIdTextBox.Text;
            request.declarationSchema = earAPI.DeclarationSchemaType.VAT_DECLARATION;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.QueryDeclarationProcessingStatusResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryDeclarationProcessingStatusResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.QueryDeclarationProcessingStatusResponse)serializer.Deserialize(reader);
                qDPresponseTextBox.Text = mResponse.declarationProcessingStatus.declarationStatus.declarationStatusMessage;
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryCustomsDeclarationDigestButton_Click(object sender, EventArgs e)
        { // Handles queryCustomsDeclarationDigestButton.Click
            earAPI.QueryCustomsDeclarationDigestRequest request = new earAPI.QueryCustomsDeclarationDigestRequest();
            request.page = 1;
            request.declarationDirection = earAPI.DeclarationDirectionType.IMPORTER;
            request.declarationQueryParams = new earAPI.DeclarationQueryType();
            earAPI.MandatoryDeclarationQueryParamsType mandatoryDeclarationQueryParams = new earAPI.MandatoryDeclarationQueryParamsType();
            mandatoryDeclarationQueryParams.declarationDateFrom = System.DateTime.Now;
            mandatoryDeclarationQueryParams.declarationDateTo = System.DateTime.Now;
            request.declarationQueryParams.mandatoryDeclarationQueryParams = mandatoryDeclarationQueryParams;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.QueryCustomsDeclarationDigestResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryCustomsDeclarationDigestResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.QueryCustomsDeclarationDigestResponse)serializer.Deserialize(reader);
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryInvoiceTaxCodeButton_Click(object sender, EventArgs e)
        { // Handles queryInvoiceTaxCodeButton.Click
            earAPI.QueryInvoiceTaxCodeRequest request = new earAPI.QueryInvoiceTaxCodeRequest();
            request.invoiceNumberQuery = new earAPI.InvoiceNumberQueryType();
            request.invoiceNumberQuery.invoiceDirection = earAPI.InvoiceDirectionType.OUTBOUND;
            request.invoiceNumberQuery.invoiceNumber = "00001/24/PP";
            request.additionalInvoiceTaxCodeQueryParams = new earAPI.AdditionalInvoiceTaxCodeQueryParamsType();
            var xml = request.GenXML();
            RichTextBox1.Text = Utils.PrettyXML(xml);
            request.Send(xml);
            var response = request.response;
            var errorResponse = request.errorresponse;
            RichTextBox2.Text = Utils.PrettyXML(string.IsNullOrEmpty(response) ? errorResponse : response);
        }

        private void queryCustomsDeclarationTaxCodeButton_Click(object sender, EventArgs e)
        { // Handles queryCustomsDeclarationTaxCodeButton.Click
            earAPI.QueryCustomsDeclarationTaxCodeRequest request = new earAPI.QueryCustomsDeclarationTaxCodeRequest();
            request.resolutionId = "";
            request.cdpsId = "";
            request.declarationDirection = earAPI.DeclarationDirectionType.IMPORTER;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.QueryCustomsDeclarationTaxCodeResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryCustomsDeclarationTaxCodeResponse));
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.QueryCustomsDeclarationTaxCodeResponse)serializer.Deserialize(reader);
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryDocumentListButton_Click(object sender, EventArgs e)
        { // Handles queryDocumentListButton.Click
            earAPI.QueryDocumentListRequest request = new earAPI.QueryDocumentListRequest();
            request.taxpointDateFrom = tolDateTimePicker.Value;
            request.taxpointDateTo = igDateTimePicker.Value;
            var xml = request.GenXML();
            RichTextBox1.Text = Utils.PrettyXML(xml);
            request.Send(xml);
            var response = request.response;
            var errorResponse = request.errorresponse;
            RichTextBox2.Text = Utils.PrettyXML(string.IsNullOrEmpty(response) ? errorResponse : response);
            // An error reply is only shown.
            if (string.IsNullOrEmpty(response)) return;
            earAPI.QueryDocumentListResponse qdresponse;
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryDocumentListResponse));
            using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                qdresponse = (earAPI.QueryDocumentListResponse)serializer.Deserialize(reader);

            qDLTextBox.Text = qdresponse.queryId;
        }

        private void queryDocumentListResultButton_Click(object sender, EventArgs e)
        { // Handles queryDocumentListResultButton.Click
            earAPI.QueryDocumentListResultRequest request = new earAPI.QueryDocumentListResultRequest();
            request.queryId = qDLTextBox.Text;
            var xml = request.GenXML();
            RichTextBox1.Text = Utils.PrettyXML(xml);
            request.Send(xml);
            var response = request.response;
            var errorResponse = request.errorresponse;
            RichTextBox2.Text = Utils.PrettyXML(string.IsNullOrEmpty(response) ? errorResponse : response);
            if (string.IsNullOrEmpty(response)) return;
            earAPI.QueryDocumentListResultResponse qdresponse;
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryDocumentListResultResponse));
            using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                qdresponse = (earAPI.QueryDocumentListResultResponse)serializer.Deserialize(reader);
            DataGridView1.DataSource = qdresponse.documentList.invoiceDigest;
            DataGridView2.DataSource = qdresponse.documentList.cashRegisterDigest;
            DataGridView3.DataSource = qdresponse.documentList.declarationDigest;
        }

        private void queryDeclarationListButton_Click(object sender, EventArgs e)
        { // Handles queryDeclarationListButton.Click
            earAPI.QueryDeclarationListRequest request = new earAPI.QueryDeclarationListRequest();
            request.taxpointDateFrom = System.Convert.ToDateTime("2025.10.01");
            request.taxpointDateTo = System.Convert.ToDateTime("2025.10.31");
            var xml = request.GenXML();
            RichTextBox1.Text = Utils.PrettyXML(xml);
            request.Send(xml);
            var response = request.response;
            RichTextBox2.Text = string.IsNullOrEmpty(response) ? Utils.PrettyXML(request.errorresponse) : response;
            if (string.IsNullOrEmpty(response)) return;
            earAPI.QueryDeclarationListResponse qdresponse;
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryDeclarationListResponse));
            using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                qdresponse = (earAPI.QueryDeclarationListResponse)serializer.Deserialize(reader);
        }

        private void queryDeclarationDataButton_Click(object sender, EventArgs e)
        { // Handles queryDeclarationDataButton.Click
            earAPI.QueryDeclarationDataRequest request = new earAPI.QueryDeclarationDataRequest();
            request.declarationProcessingId = declarationProcessingIdTextBox.Text;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.QueryDeclarationDataResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryDeclarationDataResponse));
                string xmlRes;
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.QueryDeclarationDataResponse)serializer.Deserialize(reader);
                xmlRes = System.Text.Encoding.UTF8.GetString(mResponse.declarationData.BevfeldData);
                var fw = new frmFileViewer();

                fw.szoveg = xmlRes;
                fw.ShowDialog();
                fw.Dispose();
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryTaxCodeCatalogButton_Click(object sender, EventArgs e)
        { // Handles queryTaxCodeCatalogButton.Click
            earAPI.QueryTaxCodeCatalogRequest request = new earAPI.QueryTaxCodeCatalogRequest();
            request.taxpointDate = tolDateTimePicker.Value;
            var xml = request.GenXML();
            RichTextBox1.Text = Utils.PrettyXML(xml);
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
                earAPI.QueryTaxCodeCatalogResponse mResponse;
                var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earAPI.QueryTaxCodeCatalogResponse));
                List<earAPI.TaxCodesType> taxCodes;
                using (System.IO.TextReader reader = new System.IO.StringReader(request.response))
                    mResponse = (earAPI.QueryTaxCodeCatalogResponse)serializer.Deserialize(reader);
                taxCodes = mResponse.taxCodeCatalog.taxCodes;
                dataGridView4.DataSource = taxCodes;
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void queryVatDeclarationDataButton_Click(object sender, EventArgs e)
        { // Handles queryVatDeclarationDataButton.Click
            earAPI.QueryVatDeclarationDataRequest request = new earAPI.QueryVatDeclarationDataRequest();
            request.declarationProcessingId = declarationProcessingIdTextBox.Text;
            request.declarationSchema = earAPI.DeclarationSchemaType.VAT_DECLARATION;
            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);
            if (!string.IsNullOrEmpty(request.response))
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.response);
                RichTextBox2.Text = xmlres.ToString();
            }
            else
            {
                var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                RichTextBox2.Text = xmlres.ToString();
            }
        }

        private void settingsButton_Click(object sender, EventArgs e)
        { // Handles settingsButton.Click
            UIUtils.Settings(Settings.Default.OnlineSzamlaSettings);
            Utils.Initparams();
        }

        private void Button1_Click(object sender, EventArgs e)
        { // Handles Button1.Click
            using (System.Windows.Forms.OpenFileDialog ofd = new System.Windows.Forms.OpenFileDialog()
            {
                Title = "eÁFA XML kiválasztása",
                Filter = "XML fájlok (*.xml)|*.xml"
            })
            {
                if (ofd.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    xmlFileTextBox.Text = ofd.FileName;
                    if (schemaEllenorCheckBox.Checked)
                    {
                        string xmlFile = System.IO.File.ReadAllText(ofd.FileName, System.Text.Encoding.UTF8);
                        bool isValid = ValidateXML(xmlFile);

                        if (!isValid)
                        {
                            System.Windows.Forms.MessageBox.Show(
                                "A kiválasztott XML nem érvényes az eÁFA 2.0 séma szerint.",
                                "Érvénytelen XML",
                                System.Windows.Forms.MessageBoxButtons.OK,
                                System.Windows.Forms.MessageBoxIcon.Error);
                            return;
                        }

                        var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earData.VatDeclarationData));

                        using (System.IO.StringReader stringReader = new System.IO.StringReader(xmlFile))
                            validDeclarationData = (earData.VatDeclarationData)serializer.Deserialize(stringReader);

                        var declarationInfo = validDeclarationData.declarationInfo;

                        tolDateTimePicker.Value = declarationInfo.declarationPeriodStart;
                        igDateTimePicker.Value = declarationInfo.declarationPeriodEnd;
                        declarationTypeTextBox.Text = Enum.GetName(typeof(earData.DeclarationTypeType), declarationInfo.declarationType);
                        declarationKindTextBox.Text = Enum.GetName(typeof(earData.DeclarationKindType), declarationInfo.declarationKind);
                        declarationFrequencyTextBox.Text = Enum.GetName(typeof(earData.DeclarationFrequencyType), declarationInfo.declarationFrequency);
                        declarationMethodTextBox.Text = Enum.GetName(typeof(earData.DeclarationMethodType), declarationInfo.declarationMethod);
                        versionTextBox.Text = declarationInfo.version;
                        navCorrectionCheckBox.Checked = declarationInfo.navCorrection;
                    }
                }
            }
        }
        private bool ValidateXML(string xml)
        {
            var eVatdataSchemaValidator = new earDataSchemaValidator();
            var result = eVatdataSchemaValidator.Validate(xml, Settings.Default.OnlineSzamlaSettings.testXSDpath);
            System.Windows.Forms.MessageBox.Show(result);
            if (result != null && result != "XML OK")
            {
                return false;

            }
            else return true;
        }

        private void LoadState()
        {
            string path = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "State.xml");
            if (!System.IO.File.Exists(path))
                return;

            var doc = System.Xml.Linq.XElement.Load(path);
            foreach (var tb in TabPage6.Controls.OfType<System.Windows.Forms.TextBox>())
            {

                // Csak azok a textboxok, amelyeknek van Tag-jük és nem üres
                if (tb.Tag == null || string.IsNullOrWhiteSpace(tb.Tag.ToString()))
                    continue;



                // A Tag értékkel keresünk elemet
                var element = doc.Element(tb.Tag.ToString());

                if (element != null)
                {
                    tb.Text = element.Value;
                }
            }

        }

        private void SaveState()
        {
            var root = new System.Xml.Linq.XElement("State");
            foreach (var tb in TabPage6.Controls.OfType<System.Windows.Forms.TextBox>())
            {
                if (tb.Tag != null && !string.IsNullOrWhiteSpace(tb.Tag.ToString()))
                {
                    root.Add(new System.Xml.Linq.XElement(tb.Tag.ToString(), tb.Text));
                }
            }
            root.Save(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "State.xml"));
        }
        private void Button2_Click(object sender, EventArgs e)
        { // Handles Button2.Click
            using (System.Windows.Forms.OpenFileDialog ofd = new System.Windows.Forms.OpenFileDialog()
            {
                Title = "Melléklet kiválasztása",
                Filter = "Támogatott fájlok (*.pdf;*.jpg;*.jpeg;*.png)|*.pdf;*.jpg;*.jpeg;*.png|" +
                         "PDF fájlok (*.pdf)|*.pdf|" +
                         "JPEG képek (*.jpg;*.jpeg)|*.jpg;*.jpeg|" +
                         "PNG képek (*.png)|*.png"
            })
            {
                if (ofd.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    attachmentTextBox.Text = ofd.FileName;
                }
            }
        }

        private void m2mUploadButton_Click(object sender, EventArgs e)
        { // Handles m2mUploadButton.Click
            if (!System.IO.File.Exists(xmlFileTextBox.Text))
            {
                throw new System.IO.FileNotFoundException(
                    "A feltöltendő eÁFA XML-fájl nem található.", xmlFileTextBox.Text);
            }

            string xmlPath = xmlFileTextBox.Text;
            string outputDir = System.IO.Path.GetDirectoryName(xmlPath);
            string gzFile = xmlPath + ".gz";
            string hashFile = System.IO.Path.Combine(outputDir, "HASH.txt");

            if (!System.IO.File.Exists(gzFile))
            {
                throw new System.IO.FileNotFoundException(
                    "Az eVAT Tool által generált GZIP fájl nem található.", gzFile);
            }

            if (!System.IO.File.Exists(hashFile))
            {
                throw new System.IO.FileNotFoundException(
                    "Az eVAT Tool által generált HASH.txt nem található.", hashFile);
            }

            string xmlContent = System.IO.File.ReadAllText(xmlPath, System.Text.Encoding.UTF8);
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(earData.VatDeclarationData));
            earData.VatDeclarationData validDeclarationData;

            using (System.IO.StringReader stringReader = new System.IO.StringReader(xmlContent))
            {
                validDeclarationData =
                    (earData.VatDeclarationData)serializer.Deserialize(stringReader);
            }

            string contentHash = System.IO.File.ReadAllText(hashFile).Trim();

            if (string.IsNullOrWhiteSpace(contentHash))
            {
                throw new System.Exception("A HASH.txt nem tartalmaz hash értéket.");
            }

            byte[] compressedDeclaration = System.IO.File.ReadAllBytes(gzFile);

            var partitionFiles = System.IO.Directory.GetFiles(
                    outputDir,
                    System.IO.Path.GetFileName(xmlPath) + ".gz.*")
                .Where(f => System.IO.Path.GetFileName(f) != System.IO.Path.GetFileName(gzFile)) // the pattern also matches the GZIP itself
                .OrderBy(f => int.Parse(System.IO.Path.GetExtension(f).Substring(1)))
                .ToArray();

            if (partitionFiles.Length == 0)
            {
                throw new System.Exception("Az eVAT Tool által generált GZIP partíciók nem találhatók.");
            }

            earAPI.ManageDeclarationUploadRequest request = new earAPI.ManageDeclarationUploadRequest();
            request.partitionCount = partitionFiles.Length.ToString();
            request.contentHash = new earAPI.CryptoType();
            request.contentHash.cryptoType = "SHA3-512";
            request.contentHash.Value = contentHash;
            request.declarationSchema = earAPI.DeclarationSchemaType.VAT_DECLARATION;
            request.xsdVersion = "eardata_2.0";
            request.requestPeriodStart = validDeclarationData.declarationInfo.declarationPeriodStart;
            request.requestPeriodEnd = validDeclarationData.declarationInfo.declarationPeriodEnd;

            var xml = request.GenXML();
            var doc = System.Xml.Linq.XDocument.Parse(xml);
            RichTextBox1.Text = doc.ToString();
            request.Send(xml);

            if (string.IsNullOrEmpty(request.response))
            {
                if (!string.IsNullOrEmpty(request.errorresponse))
                {
                    var xmlres = System.Xml.Linq.XDocument.Parse(request.errorresponse);
                    RichTextBox2.Text = xmlres.ToString();
                }
                return;
            }

            var responseDoc = System.Xml.Linq.XDocument.Parse(request.response);
            RichTextBox2.Text = responseDoc.ToString();

            earAPI.ManageDeclarationUploadResponse mResponse;
            var manageDeclarationUploadResponseSerializer =
                new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageDeclarationUploadResponse));

            using (System.IO.StringReader responseReader = new System.IO.StringReader(request.response))
            {
                mResponse = (earAPI.ManageDeclarationUploadResponse)manageDeclarationUploadResponseSerializer.Deserialize(responseReader);
            }

            declarationIDTextBox.Text = mResponse.declarationUploadId;
            mdutolDateTimePicker.Value = mResponse.declarationUploadValidFrom;
            mduigDateTimePicker.Value = mResponse.declarationUploadValidTo;
            cancelIDTextBox.Text = mResponse.cancelledDeclarationUploadId;

            if (string.IsNullOrWhiteSpace(mResponse.declarationUploadId))
            {
                throw new System.Exception("A manageDeclarationUpload válasz nem tartalmaz declarationUploadId értéket.");
            }

            for (int i = 0; i < partitionFiles.Length; i++)
            {
                int partitionNumber = i + 1;
                byte[] partitionBytes = System.IO.File.ReadAllBytes(partitionFiles[i]);

                earAPI.ManageDeclarationPartitionRequest partitionRequest = new earAPI.ManageDeclarationPartitionRequest();
                partitionRequest.declarationUploadId = mResponse.declarationUploadId;
                partitionRequest.partition = partitionNumber.ToString();
                partitionRequest.CompressedDeclaration = compressedDeclaration;

                var partitionXml = partitionRequest.GenXML("ManageDeclarationPartitionRequest");
                doc = System.Xml.Linq.XDocument.Parse(partitionXml);
                RichTextBox1.Text = doc.ToString();
                partitionRequest.SendMultipart(partitionXml, partitionBytes, "declaration.xml.gz");

                if (string.IsNullOrEmpty(partitionRequest.response))
                {
                    if (!string.IsNullOrEmpty(partitionRequest.errorresponse))
                    {
                        var xmlerr = System.Xml.Linq.XDocument.Parse(partitionRequest.errorresponse);
                        RichTextBox2.Text = xmlerr.ToString();
                    }

                    return;
                }

                var partitionResponseDoc = System.Xml.Linq.XDocument.Parse(partitionRequest.response);
                RichTextBox2.Text = partitionResponseDoc.ToString();

                earAPI.ManageDeclarationPartitionResponse mPartitionResponse;
                var partitionRootAttribute = new System.Xml.Serialization.XmlRootAttribute()
                {
                    ElementName = "ManageDeclarationPartitionResponse",
                    Namespace = "http://schemas.nav.gov.hu/EAR/2.0/api",
                    IsNullable = false
                };

                var partitionSerializer =
                    new System.Xml.Serialization.XmlSerializer(typeof(earAPI.ManageDeclarationPartitionResponse), partitionRootAttribute);

                using (System.IO.StringReader partitionReader = new System.IO.StringReader(partitionRequest.response))
                {
                    mPartitionResponse = (earAPI.ManageDeclarationPartitionResponse)partitionSerializer.Deserialize(partitionReader);
                }

                declarationUploadIDTextBox.Text = mPartitionResponse.declarationUploadId;
                partitionTextBox.Text = mPartitionResponse.partition.ToString();
            }
            SaveState();
        }

        private void XSDButton_Click(object sender, EventArgs e)
        { // Handles XSDButton.Click
            UIUtils.ShowViewer("");
        }

        private void XMLButton_Click(object sender, EventArgs e)
        { // Handles XMLButton.Click
            if (!System.IO.File.Exists(xmlFileTextBox.Text))
            {
                throw new System.IO.FileNotFoundException("A feltöltendő melléklet nem található.", xmlFileTextBox.Text);
            }
            string xmlFile = System.IO.File.ReadAllText(xmlFileTextBox.Text, System.Text.Encoding.UTF8);
            using (var viewer = new frmFileViewer())
            {
                viewer.XMLencoding = System.Text.Encoding.UTF8;
                viewer.XMLString = xmlFile;
                viewer.ShowDialog();
            }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.manageAttachmentUploadButton = new System.Windows.Forms.Button();
            this.queryDocumentListResultButton = new System.Windows.Forms.Button();
            this.manageDeclarationUploadButton = new System.Windows.Forms.Button();
            this.manageDeclarationPartitionButton = new System.Windows.Forms.Button();
            this.manageDeclarationFinalizeButton = new System.Windows.Forms.Button();
            this.manageDeclarationSubmissionButton = new System.Windows.Forms.Button();
            this.queryCustomsDeclarationTaxCodeButton = new System.Windows.Forms.Button();
            this.queryInvoiceTaxCodeButton = new System.Windows.Forms.Button();
            this.queryCustomsDeclarationDigestButton = new System.Windows.Forms.Button();
            this.queryDeclarationProcessingStatusButton = new System.Windows.Forms.Button();
            this.queryAttachmentListButton = new System.Windows.Forms.Button();
            this.queryVatDeclarationDataButton = new System.Windows.Forms.Button();
            this.queryTaxCodeCatalogButton = new System.Windows.Forms.Button();
            this.queryDeclarationDataButton = new System.Windows.Forms.Button();
            this.purgeAttachmentButton = new System.Windows.Forms.Button();
            this.settingsButton = new System.Windows.Forms.Button();
            this.RichTextBox1 = new System.Windows.Forms.RichTextBox();
            this.RichTextBox2 = new System.Windows.Forms.RichTextBox();
            this.SplitContainer1 = new System.Windows.Forms.SplitContainer();
            this.TabControl1 = new System.Windows.Forms.TabControl();
            this.TabPage1 = new System.Windows.Forms.TabPage();
            this.TabPage2 = new System.Windows.Forms.TabPage();
            this.DataGridView1 = new System.Windows.Forms.DataGridView();
            this.TabPage3 = new System.Windows.Forms.TabPage();
            this.DataGridView2 = new System.Windows.Forms.DataGridView();
            this.TabPage4 = new System.Windows.Forms.TabPage();
            this.DataGridView3 = new System.Windows.Forms.DataGridView();
            this.qDPresponseTextBox = new System.Windows.Forms.TextBox();
            this.TabControl2 = new System.Windows.Forms.TabControl();
            this.TabPage5 = new System.Windows.Forms.TabPage();
            this.purgeClaimIDTextBox = new System.Windows.Forms.TextBox();
            this.claimCheckIDTextBox = new System.Windows.Forms.TextBox();
            this.Button2 = new System.Windows.Forms.Button();
            this.attachmentTextBox = new System.Windows.Forms.TextBox();
            this.TabPage6 = new System.Windows.Forms.TabPage();
            this.XMLButton = new System.Windows.Forms.Button();
            this.XSDButton = new System.Windows.Forms.Button();
            this.m2mUploadButton = new System.Windows.Forms.Button();
            this.navCorrectionCheckBox = new System.Windows.Forms.CheckBox();
            this.versionTextBox = new System.Windows.Forms.TextBox();
            this.Label7 = new System.Windows.Forms.Label();
            this.declarationMethodTextBox = new System.Windows.Forms.TextBox();
            this.declarationFrequencyTextBox = new System.Windows.Forms.TextBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label6 = new System.Windows.Forms.Label();
            this.declarationKindTextBox = new System.Windows.Forms.TextBox();
            this.declarationTypeTextBox = new System.Windows.Forms.TextBox();
            this.Label4 = new System.Windows.Forms.Label();
            this.Label3 = new System.Windows.Forms.Label();
            this.betoltesCheckBox = new System.Windows.Forms.CheckBox();
            this.schemaEllenorCheckBox = new System.Windows.Forms.CheckBox();
            this.igDateTimePicker = new System.Windows.Forms.DateTimePicker();
            this.tolDateTimePicker = new System.Windows.Forms.DateTimePicker();
            this.declarationProcessingIdTextBox = new System.Windows.Forms.TextBox();
            this.partitionTextBox = new System.Windows.Forms.TextBox();
            this.declarationUploadIDTextBox = new System.Windows.Forms.TextBox();
            this.Button1 = new System.Windows.Forms.Button();
            this.xmlFileTextBox = new System.Windows.Forms.TextBox();
            this.mduigDateTimePicker = new System.Windows.Forms.DateTimePicker();
            this.mdutolDateTimePicker = new System.Windows.Forms.DateTimePicker();
            this.Label2 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.cancelIDTextBox = new System.Windows.Forms.TextBox();
            this.declarationIDTextBox = new System.Windows.Forms.TextBox();
            this.TabPage7 = new System.Windows.Forms.TabPage();
            this.queryDeclarationListButton = new System.Windows.Forms.Button();
            this.TabPage8 = new System.Windows.Forms.TabPage();
            this.qDLTextBox = new System.Windows.Forms.TextBox();
            this.queryDocumentListButton = new System.Windows.Forms.Button();
            this.TabPage9 = new System.Windows.Forms.TabPage();
            this.SplitContainer2 = new System.Windows.Forms.SplitContainer();
            this.tabPage10 = new System.Windows.Forms.TabPage();
            this.dataGridView4 = new System.Windows.Forms.DataGridView();
            ((System.ComponentModel.ISupportInitialize)(this.SplitContainer1)).BeginInit();
            this.SplitContainer1.Panel1.SuspendLayout();
            this.SplitContainer1.Panel2.SuspendLayout();
            this.SplitContainer1.SuspendLayout();
            this.TabControl1.SuspendLayout();
            this.TabPage1.SuspendLayout();
            this.TabPage2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DataGridView1)).BeginInit();
            this.TabPage3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DataGridView2)).BeginInit();
            this.TabPage4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DataGridView3)).BeginInit();
            this.TabControl2.SuspendLayout();
            this.TabPage5.SuspendLayout();
            this.TabPage6.SuspendLayout();
            this.TabPage7.SuspendLayout();
            this.TabPage8.SuspendLayout();
            this.TabPage9.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.SplitContainer2)).BeginInit();
            this.SplitContainer2.Panel1.SuspendLayout();
            this.SplitContainer2.Panel2.SuspendLayout();
            this.SplitContainer2.SuspendLayout();
            this.tabPage10.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView4)).BeginInit();
            this.SuspendLayout();

            this.manageAttachmentUploadButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.manageAttachmentUploadButton.Location = new System.Drawing.Point(18, 45);
            this.manageAttachmentUploadButton.Name = "manageAttachmentUploadButton";
            this.manageAttachmentUploadButton.Size = new System.Drawing.Size(173, 31);
            this.manageAttachmentUploadButton.TabIndex = 0;
            this.manageAttachmentUploadButton.Text = "manageAttachmentUpload";
            this.manageAttachmentUploadButton.UseVisualStyleBackColor = true;

            this.queryDocumentListResultButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryDocumentListResultButton.Location = new System.Drawing.Point(417, 35);
            this.queryDocumentListResultButton.Name = "queryDocumentListResultButton";
            this.queryDocumentListResultButton.Size = new System.Drawing.Size(183, 31);
            this.queryDocumentListResultButton.TabIndex = 1;
            this.queryDocumentListResultButton.Text = "queryDocumentListResult";
            this.queryDocumentListResultButton.UseVisualStyleBackColor = true;

            this.manageDeclarationUploadButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.manageDeclarationUploadButton.Location = new System.Drawing.Point(14, 76);
            this.manageDeclarationUploadButton.Name = "manageDeclarationUploadButton";
            this.manageDeclarationUploadButton.Size = new System.Drawing.Size(173, 31);
            this.manageDeclarationUploadButton.TabIndex = 2;
            this.manageDeclarationUploadButton.Text = "manageDeclarationUpload";
            this.manageDeclarationUploadButton.UseVisualStyleBackColor = true;

            this.manageDeclarationPartitionButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.manageDeclarationPartitionButton.Location = new System.Drawing.Point(202, 76);
            this.manageDeclarationPartitionButton.Name = "manageDeclarationPartitionButton";
            this.manageDeclarationPartitionButton.Size = new System.Drawing.Size(173, 31);
            this.manageDeclarationPartitionButton.TabIndex = 3;
            this.manageDeclarationPartitionButton.Text = "manageDeclarationPartition";
            this.manageDeclarationPartitionButton.UseVisualStyleBackColor = true;

            this.manageDeclarationFinalizeButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.manageDeclarationFinalizeButton.Location = new System.Drawing.Point(390, 76);
            this.manageDeclarationFinalizeButton.Name = "manageDeclarationFinalizeButton";
            this.manageDeclarationFinalizeButton.Size = new System.Drawing.Size(173, 31);
            this.manageDeclarationFinalizeButton.TabIndex = 4;
            this.manageDeclarationFinalizeButton.Text = "manageDeclarationFinalize";
            this.manageDeclarationFinalizeButton.UseVisualStyleBackColor = true;

            this.manageDeclarationSubmissionButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.manageDeclarationSubmissionButton.Location = new System.Drawing.Point(578, 76);
            this.manageDeclarationSubmissionButton.Name = "manageDeclarationSubmissionButton";
            this.manageDeclarationSubmissionButton.Size = new System.Drawing.Size(193, 31);
            this.manageDeclarationSubmissionButton.TabIndex = 5;
            this.manageDeclarationSubmissionButton.Text = "manageDeclarationSubmission";
            this.manageDeclarationSubmissionButton.UseVisualStyleBackColor = true;

            this.queryCustomsDeclarationTaxCodeButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryCustomsDeclarationTaxCodeButton.Location = new System.Drawing.Point(22, 175);
            this.queryCustomsDeclarationTaxCodeButton.Name = "queryCustomsDeclarationTaxCodeButton";
            this.queryCustomsDeclarationTaxCodeButton.Size = new System.Drawing.Size(212, 31);
            this.queryCustomsDeclarationTaxCodeButton.TabIndex = 9;
            this.queryCustomsDeclarationTaxCodeButton.Text = "queryCustomsDeclarationTaxCode";
            this.queryCustomsDeclarationTaxCodeButton.UseVisualStyleBackColor = true;

            this.queryInvoiceTaxCodeButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryInvoiceTaxCodeButton.Location = new System.Drawing.Point(22, 101);
            this.queryInvoiceTaxCodeButton.Name = "queryInvoiceTaxCodeButton";
            this.queryInvoiceTaxCodeButton.Size = new System.Drawing.Size(212, 31);
            this.queryInvoiceTaxCodeButton.TabIndex = 8;
            this.queryInvoiceTaxCodeButton.Text = "queryInvoiceTaxCode";
            this.queryInvoiceTaxCodeButton.UseVisualStyleBackColor = true;

            this.queryCustomsDeclarationDigestButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryCustomsDeclarationDigestButton.Location = new System.Drawing.Point(22, 138);
            this.queryCustomsDeclarationDigestButton.Name = "queryCustomsDeclarationDigestButton";
            this.queryCustomsDeclarationDigestButton.Size = new System.Drawing.Size(212, 31);
            this.queryCustomsDeclarationDigestButton.TabIndex = 7;
            this.queryCustomsDeclarationDigestButton.Text = "queryCustomsDeclarationDigest";
            this.queryCustomsDeclarationDigestButton.UseVisualStyleBackColor = true;

            this.queryDeclarationProcessingStatusButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryDeclarationProcessingStatusButton.Location = new System.Drawing.Point(22, 26);
            this.queryDeclarationProcessingStatusButton.Name = "queryDeclarationProcessingStatusButton";
            this.queryDeclarationProcessingStatusButton.Size = new System.Drawing.Size(212, 31);
            this.queryDeclarationProcessingStatusButton.TabIndex = 6;
            this.queryDeclarationProcessingStatusButton.Text = "queryDeclarationProcessingStatus";
            this.queryDeclarationProcessingStatusButton.UseVisualStyleBackColor = true;

            this.queryAttachmentListButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryAttachmentListButton.Location = new System.Drawing.Point(18, 80);
            this.queryAttachmentListButton.Name = "queryAttachmentListButton";
            this.queryAttachmentListButton.Size = new System.Drawing.Size(173, 31);
            this.queryAttachmentListButton.TabIndex = 16;
            this.queryAttachmentListButton.Text = "queryAttachmentList";
            this.queryAttachmentListButton.UseVisualStyleBackColor = true;

            this.queryVatDeclarationDataButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryVatDeclarationDataButton.Location = new System.Drawing.Point(25, 187);
            this.queryVatDeclarationDataButton.Name = "queryVatDeclarationDataButton";
            this.queryVatDeclarationDataButton.Size = new System.Drawing.Size(183, 31);
            this.queryVatDeclarationDataButton.TabIndex = 15;
            this.queryVatDeclarationDataButton.Text = "queryVatDeclarationData";
            this.queryVatDeclarationDataButton.UseVisualStyleBackColor = true;

            this.queryTaxCodeCatalogButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryTaxCodeCatalogButton.Location = new System.Drawing.Point(25, 147);
            this.queryTaxCodeCatalogButton.Name = "queryTaxCodeCatalogButton";
            this.queryTaxCodeCatalogButton.Size = new System.Drawing.Size(183, 31);
            this.queryTaxCodeCatalogButton.TabIndex = 14;
            this.queryTaxCodeCatalogButton.Text = "queryTaxCodeCatalog";
            this.queryTaxCodeCatalogButton.UseVisualStyleBackColor = true;

            this.queryDeclarationDataButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryDeclarationDataButton.Location = new System.Drawing.Point(25, 110);
            this.queryDeclarationDataButton.Name = "queryDeclarationDataButton";
            this.queryDeclarationDataButton.Size = new System.Drawing.Size(183, 31);
            this.queryDeclarationDataButton.TabIndex = 13;
            this.queryDeclarationDataButton.Text = "queryDeclarationData";
            this.queryDeclarationDataButton.UseVisualStyleBackColor = true;

            this.purgeAttachmentButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.purgeAttachmentButton.Location = new System.Drawing.Point(18, 115);
            this.purgeAttachmentButton.Name = "purgeAttachmentButton";
            this.purgeAttachmentButton.Size = new System.Drawing.Size(173, 31);
            this.purgeAttachmentButton.TabIndex = 17;
            this.purgeAttachmentButton.Text = "purgeAttachment";
            this.purgeAttachmentButton.UseVisualStyleBackColor = true;

            this.settingsButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.settingsButton.Location = new System.Drawing.Point(30, 18);
            this.settingsButton.Name = "settingsButton";
            this.settingsButton.Size = new System.Drawing.Size(86, 31);
            this.settingsButton.TabIndex = 18;
            this.settingsButton.Text = "settings";
            this.settingsButton.UseVisualStyleBackColor = true;

            this.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.RichTextBox1.Location = new System.Drawing.Point(0, 0);
            this.RichTextBox1.Name = "RichTextBox1";
            this.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical;
            this.RichTextBox1.Size = new System.Drawing.Size(449, 194);
            this.RichTextBox1.TabIndex = 19;
            this.RichTextBox1.Text = "";

            this.RichTextBox2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.RichTextBox2.Location = new System.Drawing.Point(0, 0);
            this.RichTextBox2.Name = "RichTextBox2";
            this.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical;
            this.RichTextBox2.Size = new System.Drawing.Size(523, 194);
            this.RichTextBox2.TabIndex = 20;
            this.RichTextBox2.Text = "";

            this.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.SplitContainer1.Location = new System.Drawing.Point(3, 3);
            this.SplitContainer1.Name = "SplitContainer1";
            this.SplitContainer1.Panel1.Controls.Add(this.RichTextBox1);
            this.SplitContainer1.Panel2.Controls.Add(this.RichTextBox2);
            this.SplitContainer1.Size = new System.Drawing.Size(976, 194);
            this.SplitContainer1.SplitterDistance = 449;
            this.SplitContainer1.TabIndex = 21;

            this.TabControl1.Controls.Add(this.TabPage1);
            this.TabControl1.Controls.Add(this.TabPage2);
            this.TabControl1.Controls.Add(this.TabPage3);
            this.TabControl1.Controls.Add(this.TabPage4);
            this.TabControl1.Controls.Add(this.tabPage10);
            this.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControl1.Location = new System.Drawing.Point(0, 0);
            this.TabControl1.Name = "TabControl1";
            this.TabControl1.SelectedIndex = 0;
            this.TabControl1.Size = new System.Drawing.Size(990, 226);
            this.TabControl1.TabIndex = 22;

            this.TabPage1.Controls.Add(this.SplitContainer1);
            this.TabPage1.Location = new System.Drawing.Point(4, 22);
            this.TabPage1.Name = "TabPage1";
            this.TabPage1.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage1.Size = new System.Drawing.Size(982, 200);
            this.TabPage1.TabIndex = 0;
            this.TabPage1.Text = "Kommunikáció";
            this.TabPage1.UseVisualStyleBackColor = true;

            this.TabPage2.Controls.Add(this.DataGridView1);
            this.TabPage2.Location = new System.Drawing.Point(4, 22);
            this.TabPage2.Name = "TabPage2";
            this.TabPage2.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage2.Size = new System.Drawing.Size(982, 200);
            this.TabPage2.TabIndex = 1;
            this.TabPage2.Text = "Onlineszámla";
            this.TabPage2.UseVisualStyleBackColor = true;

            this.DataGridView1.AllowUserToAddRows = false;
            this.DataGridView1.AllowUserToDeleteRows = false;
            this.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DataGridView1.Location = new System.Drawing.Point(3, 3);
            this.DataGridView1.Name = "DataGridView1";
            this.DataGridView1.ReadOnly = true;
            this.DataGridView1.Size = new System.Drawing.Size(976, 194);
            this.DataGridView1.TabIndex = 0;

            this.TabPage3.Controls.Add(this.DataGridView2);
            this.TabPage3.Location = new System.Drawing.Point(4, 22);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage3.Size = new System.Drawing.Size(982, 200);
            this.TabPage3.TabIndex = 2;
            this.TabPage3.Text = "Pénztárgép";
            this.TabPage3.UseVisualStyleBackColor = true;

            this.DataGridView2.AllowUserToAddRows = false;
            this.DataGridView2.AllowUserToDeleteRows = false;
            this.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DataGridView2.Location = new System.Drawing.Point(3, 3);
            this.DataGridView2.Name = "DataGridView2";
            this.DataGridView2.ReadOnly = true;
            this.DataGridView2.Size = new System.Drawing.Size(976, 194);
            this.DataGridView2.TabIndex = 0;

            this.TabPage4.Controls.Add(this.DataGridView3);
            this.TabPage4.Location = new System.Drawing.Point(4, 22);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage4.Size = new System.Drawing.Size(982, 200);
            this.TabPage4.TabIndex = 3;
            this.TabPage4.Text = "VÁM";
            this.TabPage4.UseVisualStyleBackColor = true;

            this.DataGridView3.AllowUserToAddRows = false;
            this.DataGridView3.AllowUserToDeleteRows = false;
            this.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DataGridView3.Location = new System.Drawing.Point(3, 3);
            this.DataGridView3.Name = "DataGridView3";
            this.DataGridView3.ReadOnly = true;
            this.DataGridView3.Size = new System.Drawing.Size(976, 194);
            this.DataGridView3.TabIndex = 0;

            this.qDPresponseTextBox.Location = new System.Drawing.Point(245, 32);
            this.qDPresponseTextBox.Name = "qDPresponseTextBox";
            this.qDPresponseTextBox.Size = new System.Drawing.Size(702, 20);
            this.qDPresponseTextBox.TabIndex = 23;

            this.TabControl2.Controls.Add(this.TabPage5);
            this.TabControl2.Controls.Add(this.TabPage6);
            this.TabControl2.Controls.Add(this.TabPage7);
            this.TabControl2.Controls.Add(this.TabPage8);
            this.TabControl2.Controls.Add(this.TabPage9);
            this.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TabControl2.Location = new System.Drawing.Point(0, 0);
            this.TabControl2.Name = "TabControl2";
            this.TabControl2.SelectedIndex = 0;
            this.TabControl2.Size = new System.Drawing.Size(990, 278);
            this.TabControl2.TabIndex = 24;

            this.TabPage5.Controls.Add(this.purgeClaimIDTextBox);
            this.TabPage5.Controls.Add(this.claimCheckIDTextBox);
            this.TabPage5.Controls.Add(this.Button2);
            this.TabPage5.Controls.Add(this.attachmentTextBox);
            this.TabPage5.Controls.Add(this.manageAttachmentUploadButton);
            this.TabPage5.Controls.Add(this.queryAttachmentListButton);
            this.TabPage5.Controls.Add(this.purgeAttachmentButton);
            this.TabPage5.Location = new System.Drawing.Point(4, 22);
            this.TabPage5.Name = "TabPage5";
            this.TabPage5.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage5.Size = new System.Drawing.Size(982, 252);
            this.TabPage5.TabIndex = 0;
            this.TabPage5.Text = "Attachment műveletek";
            this.TabPage5.UseVisualStyleBackColor = true;

            this.purgeClaimIDTextBox.Location = new System.Drawing.Point(206, 121);
            this.purgeClaimIDTextBox.Name = "purgeClaimIDTextBox";
            this.purgeClaimIDTextBox.Size = new System.Drawing.Size(158, 20);
            this.purgeClaimIDTextBox.TabIndex = 21;
            this.purgeClaimIDTextBox.Tag = "declarationIDTextBox";

            this.claimCheckIDTextBox.Location = new System.Drawing.Point(206, 51);
            this.claimCheckIDTextBox.Name = "claimCheckIDTextBox";
            this.claimCheckIDTextBox.ReadOnly = true;
            this.claimCheckIDTextBox.Size = new System.Drawing.Size(158, 20);
            this.claimCheckIDTextBox.TabIndex = 20;
            this.claimCheckIDTextBox.Tag = "declarationIDTextBox";

            this.Button2.Location = new System.Drawing.Point(20, 11);
            this.Button2.Name = "Button2";
            this.Button2.Size = new System.Drawing.Size(27, 23);
            this.Button2.TabIndex = 19;
            this.Button2.Text = "...";
            this.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.Button2.UseVisualStyleBackColor = true;

            this.attachmentTextBox.Location = new System.Drawing.Point(59, 14);
            this.attachmentTextBox.Name = "attachmentTextBox";
            this.attachmentTextBox.ReadOnly = true;
            this.attachmentTextBox.Size = new System.Drawing.Size(564, 20);
            this.attachmentTextBox.TabIndex = 18;
            this.attachmentTextBox.Tag = "xmlFileTextBox";

            this.TabPage6.Controls.Add(this.XMLButton);
            this.TabPage6.Controls.Add(this.XSDButton);
            this.TabPage6.Controls.Add(this.m2mUploadButton);
            this.TabPage6.Controls.Add(this.navCorrectionCheckBox);
            this.TabPage6.Controls.Add(this.versionTextBox);
            this.TabPage6.Controls.Add(this.Label7);
            this.TabPage6.Controls.Add(this.declarationMethodTextBox);
            this.TabPage6.Controls.Add(this.declarationFrequencyTextBox);
            this.TabPage6.Controls.Add(this.Label5);
            this.TabPage6.Controls.Add(this.Label6);
            this.TabPage6.Controls.Add(this.declarationKindTextBox);
            this.TabPage6.Controls.Add(this.declarationTypeTextBox);
            this.TabPage6.Controls.Add(this.Label4);
            this.TabPage6.Controls.Add(this.Label3);
            this.TabPage6.Controls.Add(this.betoltesCheckBox);
            this.TabPage6.Controls.Add(this.schemaEllenorCheckBox);
            this.TabPage6.Controls.Add(this.igDateTimePicker);
            this.TabPage6.Controls.Add(this.tolDateTimePicker);
            this.TabPage6.Controls.Add(this.declarationProcessingIdTextBox);
            this.TabPage6.Controls.Add(this.partitionTextBox);
            this.TabPage6.Controls.Add(this.declarationUploadIDTextBox);
            this.TabPage6.Controls.Add(this.Button1);
            this.TabPage6.Controls.Add(this.xmlFileTextBox);
            this.TabPage6.Controls.Add(this.mduigDateTimePicker);
            this.TabPage6.Controls.Add(this.mdutolDateTimePicker);
            this.TabPage6.Controls.Add(this.Label2);
            this.TabPage6.Controls.Add(this.Label1);
            this.TabPage6.Controls.Add(this.cancelIDTextBox);
            this.TabPage6.Controls.Add(this.declarationIDTextBox);
            this.TabPage6.Controls.Add(this.manageDeclarationPartitionButton);
            this.TabPage6.Controls.Add(this.manageDeclarationUploadButton);
            this.TabPage6.Controls.Add(this.manageDeclarationFinalizeButton);
            this.TabPage6.Controls.Add(this.manageDeclarationSubmissionButton);
            this.TabPage6.Location = new System.Drawing.Point(4, 22);
            this.TabPage6.Name = "TabPage6";
            this.TabPage6.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage6.Size = new System.Drawing.Size(982, 252);
            this.TabPage6.TabIndex = 1;
            this.TabPage6.Text = "Declaration műveletek";
            this.TabPage6.UseVisualStyleBackColor = true;

            this.XMLButton.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.XMLButton.Image = Resources.xml_4;
            this.XMLButton.Location = new System.Drawing.Point(908, 179);
            this.XMLButton.Name = "XMLButton";
            this.XMLButton.Size = new System.Drawing.Size(62, 62);
            this.XMLButton.TabIndex = 36;
            this.XMLButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.XMLButton.UseVisualStyleBackColor = true;
            this.XMLButton.Click += new System.EventHandler(this.XMLButton_Click);

            this.XSDButton.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right;
            this.XSDButton.Image = Resources.xsd;
            this.XSDButton.Location = new System.Drawing.Point(840, 179);
            this.XSDButton.Name = "XSDButton";
            this.XSDButton.Size = new System.Drawing.Size(62, 62);
            this.XSDButton.TabIndex = 35;
            this.XSDButton.UseVisualStyleBackColor = true;
            this.XSDButton.Click += new System.EventHandler(this.XSDButton_Click);

            this.m2mUploadButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.m2mUploadButton.ForeColor = System.Drawing.SystemColors.ButtonShadow;
            this.m2mUploadButton.Location = new System.Drawing.Point(777, 76);
            this.m2mUploadButton.Name = "m2mUploadButton";
            this.m2mUploadButton.Size = new System.Drawing.Size(193, 31);
            this.m2mUploadButton.TabIndex = 32;
            this.m2mUploadButton.Text = "M2MUpload - E-VAT tool";
            this.m2mUploadButton.UseVisualStyleBackColor = true;

            this.navCorrectionCheckBox.AutoSize = true;
            this.navCorrectionCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.navCorrectionCheckBox.Enabled = false;
            this.navCorrectionCheckBox.Location = new System.Drawing.Point(851, 48);
            this.navCorrectionCheckBox.Name = "navCorrectionCheckBox";
            this.navCorrectionCheckBox.Size = new System.Drawing.Size(71, 17);
            this.navCorrectionCheckBox.TabIndex = 31;
            this.navCorrectionCheckBox.Text = "Korrekció";
            this.navCorrectionCheckBox.UseVisualStyleBackColor = true;

            this.versionTextBox.Location = new System.Drawing.Point(891, 18);
            this.versionTextBox.Name = "versionTextBox";
            this.versionTextBox.ReadOnly = true;
            this.versionTextBox.Size = new System.Drawing.Size(32, 20);
            this.versionTextBox.TabIndex = 30;
            this.versionTextBox.Tag = "";

            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(849, 21);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(36, 13);
            this.Label7.TabIndex = 29;
            this.Label7.Text = "Verzió";

            this.declarationMethodTextBox.Location = new System.Drawing.Point(750, 46);
            this.declarationMethodTextBox.Name = "declarationMethodTextBox";
            this.declarationMethodTextBox.ReadOnly = true;
            this.declarationMethodTextBox.Size = new System.Drawing.Size(79, 20);
            this.declarationMethodTextBox.TabIndex = 28;
            this.declarationMethodTextBox.Tag = "";

            this.declarationFrequencyTextBox.Location = new System.Drawing.Point(750, 14);
            this.declarationFrequencyTextBox.Name = "declarationFrequencyTextBox";
            this.declarationFrequencyTextBox.ReadOnly = true;
            this.declarationFrequencyTextBox.Size = new System.Drawing.Size(79, 20);
            this.declarationFrequencyTextBox.TabIndex = 27;
            this.declarationFrequencyTextBox.Tag = "";

            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(683, 46);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(51, 13);
            this.Label5.TabIndex = 26;
            this.Label5.Text = "Metódus:";

            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(681, 15);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(63, 13);
            this.Label6.TabIndex = 25;
            this.Label6.Text = "Gyakoriság:";

            this.declarationKindTextBox.Location = new System.Drawing.Point(586, 44);
            this.declarationKindTextBox.Name = "declarationKindTextBox";
            this.declarationKindTextBox.ReadOnly = true;
            this.declarationKindTextBox.Size = new System.Drawing.Size(79, 20);
            this.declarationKindTextBox.TabIndex = 24;
            this.declarationKindTextBox.Tag = "";

            this.declarationTypeTextBox.Location = new System.Drawing.Point(586, 12);
            this.declarationTypeTextBox.Name = "declarationTypeTextBox";
            this.declarationTypeTextBox.ReadOnly = true;
            this.declarationTypeTextBox.Size = new System.Drawing.Size(79, 20);
            this.declarationTypeTextBox.TabIndex = 23;
            this.declarationTypeTextBox.Tag = "";

            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(544, 47);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(33, 13);
            this.Label4.TabIndex = 22;
            this.Label4.Text = "Fajta:";

            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(542, 16);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(38, 13);
            this.Label3.TabIndex = 21;
            this.Label3.Text = "Típus:";

            this.betoltesCheckBox.AutoSize = true;
            this.betoltesCheckBox.Checked = true;
            this.betoltesCheckBox.CheckState = System.Windows.Forms.CheckState.Checked;
            this.betoltesCheckBox.Location = new System.Drawing.Point(185, 43);
            this.betoltesCheckBox.Name = "betoltesCheckBox";
            this.betoltesCheckBox.Size = new System.Drawing.Size(119, 17);
            this.betoltesCheckBox.TabIndex = 20;
            this.betoltesCheckBox.Text = "Fejadatok betöltése";
            this.betoltesCheckBox.UseVisualStyleBackColor = true;

            this.schemaEllenorCheckBox.AutoSize = true;
            this.schemaEllenorCheckBox.Checked = true;
            this.schemaEllenorCheckBox.CheckState = System.Windows.Forms.CheckState.Checked;
            this.schemaEllenorCheckBox.Location = new System.Drawing.Point(59, 43);
            this.schemaEllenorCheckBox.Name = "schemaEllenorCheckBox";
            this.schemaEllenorCheckBox.Size = new System.Drawing.Size(109, 17);
            this.schemaEllenorCheckBox.TabIndex = 19;
            this.schemaEllenorCheckBox.Text = "Séma ellenőrzése";
            this.schemaEllenorCheckBox.UseVisualStyleBackColor = true;

            this.igDateTimePicker.Enabled = false;
            this.igDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.igDateTimePicker.Location = new System.Drawing.Point(419, 41);
            this.igDateTimePicker.Name = "igDateTimePicker";
            this.igDateTimePicker.Size = new System.Drawing.Size(102, 20);
            this.igDateTimePicker.TabIndex = 18;

            this.tolDateTimePicker.Enabled = false;
            this.tolDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.tolDateTimePicker.Location = new System.Drawing.Point(311, 41);
            this.tolDateTimePicker.Name = "tolDateTimePicker";
            this.tolDateTimePicker.Size = new System.Drawing.Size(102, 20);
            this.tolDateTimePicker.TabIndex = 17;

            this.declarationProcessingIdTextBox.Location = new System.Drawing.Point(395, 127);
            this.declarationProcessingIdTextBox.Name = "declarationProcessingIdTextBox";
            this.declarationProcessingIdTextBox.ReadOnly = true;
            this.declarationProcessingIdTextBox.Size = new System.Drawing.Size(158, 20);
            this.declarationProcessingIdTextBox.TabIndex = 16;
            this.declarationProcessingIdTextBox.Tag = "declarationProcessingIdTextBox";

            this.partitionTextBox.Location = new System.Drawing.Point(208, 182);
            this.partitionTextBox.Name = "partitionTextBox";
            this.partitionTextBox.ReadOnly = true;
            this.partitionTextBox.Size = new System.Drawing.Size(158, 20);
            this.partitionTextBox.TabIndex = 15;
            this.partitionTextBox.Tag = "partitionTextBox";

            this.declarationUploadIDTextBox.Location = new System.Drawing.Point(208, 127);
            this.declarationUploadIDTextBox.Name = "declarationUploadIDTextBox";
            this.declarationUploadIDTextBox.ReadOnly = true;
            this.declarationUploadIDTextBox.Size = new System.Drawing.Size(158, 20);
            this.declarationUploadIDTextBox.TabIndex = 14;
            this.declarationUploadIDTextBox.Tag = "declarationUploadIDTextBox";

            this.Button1.Location = new System.Drawing.Point(14, 11);
            this.Button1.Name = "Button1";
            this.Button1.Size = new System.Drawing.Size(27, 23);
            this.Button1.TabIndex = 13;
            this.Button1.Text = "...";
            this.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.Button1.UseVisualStyleBackColor = true;

            this.xmlFileTextBox.Location = new System.Drawing.Point(53, 12);
            this.xmlFileTextBox.Name = "xmlFileTextBox";
            this.xmlFileTextBox.ReadOnly = true;
            this.xmlFileTextBox.Size = new System.Drawing.Size(472, 20);
            this.xmlFileTextBox.TabIndex = 12;
            this.xmlFileTextBox.Tag = "xmlFileTextBox";

            this.mduigDateTimePicker.CustomFormat = "yyyy-MM-dd HH:mm:ss";
            this.mduigDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.mduigDateTimePicker.Location = new System.Drawing.Point(20, 182);
            this.mduigDateTimePicker.Name = "mduigDateTimePicker";
            this.mduigDateTimePicker.Size = new System.Drawing.Size(158, 20);
            this.mduigDateTimePicker.TabIndex = 11;

            this.mdutolDateTimePicker.CustomFormat = "yyyy-MM-dd HH:mm:ss";
            this.mdutolDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom;
            this.mdutolDateTimePicker.Location = new System.Drawing.Point(20, 153);
            this.mdutolDateTimePicker.Name = "mdutolDateTimePicker";
            this.mdutolDateTimePicker.Size = new System.Drawing.Size(158, 20);
            this.mdutolDateTimePicker.TabIndex = 10;

            this.Label2.AutoSize = true;
            this.Label2.Location = new System.Drawing.Point(27, 205);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(54, 13);
            this.Label2.TabIndex = 9;
            this.Label2.Text = "CancelID:";

            this.Label1.AutoSize = true;
            this.Label1.Location = new System.Drawing.Point(29, 111);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(21, 13);
            this.Label1.TabIndex = 8;
            this.Label1.Text = "ID:";

            this.cancelIDTextBox.Location = new System.Drawing.Point(20, 221);
            this.cancelIDTextBox.Name = "cancelIDTextBox";
            this.cancelIDTextBox.ReadOnly = true;
            this.cancelIDTextBox.Size = new System.Drawing.Size(158, 20);
            this.cancelIDTextBox.TabIndex = 7;
            this.cancelIDTextBox.Tag = "cancelIDTextBox";

            this.declarationIDTextBox.Location = new System.Drawing.Point(20, 127);
            this.declarationIDTextBox.Name = "declarationIDTextBox";
            this.declarationIDTextBox.ReadOnly = true;
            this.declarationIDTextBox.Size = new System.Drawing.Size(158, 20);
            this.declarationIDTextBox.TabIndex = 6;
            this.declarationIDTextBox.Tag = "declarationIDTextBox";

            this.TabPage7.Controls.Add(this.queryDeclarationListButton);
            this.TabPage7.Controls.Add(this.queryDeclarationProcessingStatusButton);
            this.TabPage7.Controls.Add(this.qDPresponseTextBox);
            this.TabPage7.Controls.Add(this.queryCustomsDeclarationDigestButton);
            this.TabPage7.Controls.Add(this.queryInvoiceTaxCodeButton);
            this.TabPage7.Controls.Add(this.queryCustomsDeclarationTaxCodeButton);
            this.TabPage7.Location = new System.Drawing.Point(4, 22);
            this.TabPage7.Name = "TabPage7";
            this.TabPage7.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage7.Size = new System.Drawing.Size(982, 252);
            this.TabPage7.TabIndex = 2;
            this.TabPage7.Text = "Lekérdezések";
            this.TabPage7.UseVisualStyleBackColor = true;

            this.queryDeclarationListButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryDeclarationListButton.Location = new System.Drawing.Point(22, 63);
            this.queryDeclarationListButton.Name = "queryDeclarationListButton";
            this.queryDeclarationListButton.Size = new System.Drawing.Size(212, 31);
            this.queryDeclarationListButton.TabIndex = 24;
            this.queryDeclarationListButton.Text = "queryDeclarationList";
            this.queryDeclarationListButton.UseVisualStyleBackColor = true;

            this.TabPage8.Controls.Add(this.qDLTextBox);
            this.TabPage8.Controls.Add(this.queryDocumentListButton);
            this.TabPage8.Controls.Add(this.queryDocumentListResultButton);
            this.TabPage8.Controls.Add(this.queryDeclarationDataButton);
            this.TabPage8.Controls.Add(this.queryVatDeclarationDataButton);
            this.TabPage8.Controls.Add(this.queryTaxCodeCatalogButton);
            this.TabPage8.Location = new System.Drawing.Point(4, 22);
            this.TabPage8.Name = "TabPage8";
            this.TabPage8.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage8.Size = new System.Drawing.Size(982, 252);
            this.TabPage8.TabIndex = 3;
            this.TabPage8.Text = "Letöltések";
            this.TabPage8.UseVisualStyleBackColor = true;

            this.qDLTextBox.Location = new System.Drawing.Point(247, 41);
            this.qDLTextBox.Name = "qDLTextBox";
            this.qDLTextBox.ReadOnly = true;
            this.qDLTextBox.Size = new System.Drawing.Size(151, 20);
            this.qDLTextBox.TabIndex = 17;

            this.queryDocumentListButton.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.queryDocumentListButton.Location = new System.Drawing.Point(25, 35);
            this.queryDocumentListButton.Name = "queryDocumentListButton";
            this.queryDocumentListButton.Size = new System.Drawing.Size(183, 31);
            this.queryDocumentListButton.TabIndex = 16;
            this.queryDocumentListButton.Text = "queryDocumentList";
            this.queryDocumentListButton.UseVisualStyleBackColor = true;

            this.TabPage9.Controls.Add(this.settingsButton);
            this.TabPage9.Location = new System.Drawing.Point(4, 22);
            this.TabPage9.Name = "TabPage9";
            this.TabPage9.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage9.Size = new System.Drawing.Size(982, 252);
            this.TabPage9.TabIndex = 4;
            this.TabPage9.Text = "Settings";
            this.TabPage9.UseVisualStyleBackColor = true;

            this.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.SplitContainer2.Location = new System.Drawing.Point(0, 0);
            this.SplitContainer2.Name = "SplitContainer2";
            this.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal;
            this.SplitContainer2.Panel1.Controls.Add(this.TabControl2);
            this.SplitContainer2.Panel2.Controls.Add(this.TabControl1);
            this.SplitContainer2.Size = new System.Drawing.Size(992, 512);
            this.SplitContainer2.SplitterDistance = 280;
            this.SplitContainer2.TabIndex = 25;

            this.tabPage10.Controls.Add(this.dataGridView4);
            this.tabPage10.Location = new System.Drawing.Point(4, 22);
            this.tabPage10.Name = "tabPage10";
            this.tabPage10.Padding = new System.Windows.Forms.Padding(3);
            this.tabPage10.Size = new System.Drawing.Size(982, 200);
            this.tabPage10.TabIndex = 4;
            this.tabPage10.Text = "Adókódok";
            this.tabPage10.UseVisualStyleBackColor = true;

            this.dataGridView4.AllowUserToAddRows = false;
            this.dataGridView4.AllowUserToDeleteRows = false;
            this.dataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dataGridView4.Location = new System.Drawing.Point(3, 3);
            this.dataGridView4.Name = "dataGridView4";
            this.dataGridView4.ReadOnly = true;
            this.dataGridView4.Size = new System.Drawing.Size(976, 194);
            this.dataGridView4.TabIndex = 0;

            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(992, 512);
            this.Controls.Add(this.SplitContainer2);
            this.Name = "Form1";
            this.Text = "eVAT teszt felület - C#";
            this.SplitContainer1.Panel1.ResumeLayout(false);
            this.SplitContainer1.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.SplitContainer1)).EndInit();
            this.SplitContainer1.ResumeLayout(false);
            this.TabControl1.ResumeLayout(false);
            this.TabPage1.ResumeLayout(false);
            this.TabPage2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DataGridView1)).EndInit();
            this.TabPage3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DataGridView2)).EndInit();
            this.TabPage4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DataGridView3)).EndInit();
            this.TabControl2.ResumeLayout(false);
            this.TabPage5.ResumeLayout(false);
            this.TabPage5.PerformLayout();
            this.TabPage6.ResumeLayout(false);
            this.TabPage6.PerformLayout();
            this.TabPage7.ResumeLayout(false);
            this.TabPage7.PerformLayout();
            this.TabPage8.ResumeLayout(false);
            this.TabPage8.PerformLayout();
            this.TabPage9.ResumeLayout(false);
            this.SplitContainer2.Panel1.ResumeLayout(false);
            this.SplitContainer2.Panel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.SplitContainer2)).EndInit();
            this.SplitContainer2.ResumeLayout(false);
            this.tabPage10.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView4)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
