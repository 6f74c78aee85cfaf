<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.manageAttachmentUploadButton = New System.Windows.Forms.Button()
        Me.queryDocumentListResultButton = New System.Windows.Forms.Button()
        Me.manageDeclarationUploadButton = New System.Windows.Forms.Button()
        Me.manageDeclarationPartitionButton = New System.Windows.Forms.Button()
        Me.manageDeclarationFinalizeButton = New System.Windows.Forms.Button()
        Me.manageDeclarationSubmissionButton = New System.Windows.Forms.Button()
        Me.queryCustomsDeclarationTaxCodeButton = New System.Windows.Forms.Button()
        Me.queryInvoiceTaxCodeButton = New System.Windows.Forms.Button()
        Me.queryCustomsDeclarationDigestButton = New System.Windows.Forms.Button()
        Me.queryDeclarationProcessingStatusButton = New System.Windows.Forms.Button()
        Me.queryAttachmentListButton = New System.Windows.Forms.Button()
        Me.queryVatDeclarationDataButton = New System.Windows.Forms.Button()
        Me.queryTaxCodeCatalogButton = New System.Windows.Forms.Button()
        Me.queryDeclarationDataButton = New System.Windows.Forms.Button()
        Me.purgeAttachmentButton = New System.Windows.Forms.Button()
        Me.settingsButton = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.qDPresponseTextBox = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.purgeClaimIDTextBox = New System.Windows.Forms.TextBox()
        Me.claimCheckIDTextBox = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.attachmentTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.XMLButton = New System.Windows.Forms.Button()
        Me.XSDButton = New System.Windows.Forms.Button()
        Me.m2mUploadButton = New System.Windows.Forms.Button()
        Me.navCorrectionCheckBox = New System.Windows.Forms.CheckBox()
        Me.versionTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.declarationMethodTextBox = New System.Windows.Forms.TextBox()
        Me.declarationFrequencyTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.declarationKindTextBox = New System.Windows.Forms.TextBox()
        Me.declarationTypeTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.betoltesCheckBox = New System.Windows.Forms.CheckBox()
        Me.schemaEllenorCheckBox = New System.Windows.Forms.CheckBox()
        Me.igDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.tolDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.declarationProcessingIdTextBox = New System.Windows.Forms.TextBox()
        Me.partitionTextBox = New System.Windows.Forms.TextBox()
        Me.declarationUploadIDTextBox = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.xmlFileTextBox = New System.Windows.Forms.TextBox()
        Me.mduigDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.mdutolDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cancelIDTextBox = New System.Windows.Forms.TextBox()
        Me.declarationIDTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.queryDeclarationListButton = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.qDLTextBox = New System.Windows.Forms.TextBox()
        Me.queryDocumentListButton = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'manageAttachmentUploadButton
        '
        Me.manageAttachmentUploadButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.manageAttachmentUploadButton.Location = New System.Drawing.Point(18, 45)
        Me.manageAttachmentUploadButton.Name = "manageAttachmentUploadButton"
        Me.manageAttachmentUploadButton.Size = New System.Drawing.Size(173, 31)
        Me.manageAttachmentUploadButton.TabIndex = 0
        Me.manageAttachmentUploadButton.Text = "manageAttachmentUpload"
        Me.manageAttachmentUploadButton.UseVisualStyleBackColor = True
        '
        'queryDocumentListResultButton
        '
        Me.queryDocumentListResultButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryDocumentListResultButton.Location = New System.Drawing.Point(417, 35)
        Me.queryDocumentListResultButton.Name = "queryDocumentListResultButton"
        Me.queryDocumentListResultButton.Size = New System.Drawing.Size(183, 31)
        Me.queryDocumentListResultButton.TabIndex = 1
        Me.queryDocumentListResultButton.Text = "queryDocumentListResult"
        Me.queryDocumentListResultButton.UseVisualStyleBackColor = True
        '
        'manageDeclarationUploadButton
        '
        Me.manageDeclarationUploadButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.manageDeclarationUploadButton.Location = New System.Drawing.Point(14, 76)
        Me.manageDeclarationUploadButton.Name = "manageDeclarationUploadButton"
        Me.manageDeclarationUploadButton.Size = New System.Drawing.Size(173, 31)
        Me.manageDeclarationUploadButton.TabIndex = 2
        Me.manageDeclarationUploadButton.Text = "manageDeclarationUpload"
        Me.manageDeclarationUploadButton.UseVisualStyleBackColor = True
        '
        'manageDeclarationPartitionButton
        '
        Me.manageDeclarationPartitionButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.manageDeclarationPartitionButton.Location = New System.Drawing.Point(202, 76)
        Me.manageDeclarationPartitionButton.Name = "manageDeclarationPartitionButton"
        Me.manageDeclarationPartitionButton.Size = New System.Drawing.Size(173, 31)
        Me.manageDeclarationPartitionButton.TabIndex = 3
        Me.manageDeclarationPartitionButton.Text = "manageDeclarationPartition"
        Me.manageDeclarationPartitionButton.UseVisualStyleBackColor = True
        '
        'manageDeclarationFinalizeButton
        '
        Me.manageDeclarationFinalizeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.manageDeclarationFinalizeButton.Location = New System.Drawing.Point(390, 76)
        Me.manageDeclarationFinalizeButton.Name = "manageDeclarationFinalizeButton"
        Me.manageDeclarationFinalizeButton.Size = New System.Drawing.Size(173, 31)
        Me.manageDeclarationFinalizeButton.TabIndex = 4
        Me.manageDeclarationFinalizeButton.Text = "manageDeclarationFinalize"
        Me.manageDeclarationFinalizeButton.UseVisualStyleBackColor = True
        '
        'manageDeclarationSubmissionButton
        '
        Me.manageDeclarationSubmissionButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.manageDeclarationSubmissionButton.Location = New System.Drawing.Point(578, 76)
        Me.manageDeclarationSubmissionButton.Name = "manageDeclarationSubmissionButton"
        Me.manageDeclarationSubmissionButton.Size = New System.Drawing.Size(193, 31)
        Me.manageDeclarationSubmissionButton.TabIndex = 5
        Me.manageDeclarationSubmissionButton.Text = "manageDeclarationSubmission"
        Me.manageDeclarationSubmissionButton.UseVisualStyleBackColor = True
        '
        'queryCustomsDeclarationTaxCodeButton
        '
        Me.queryCustomsDeclarationTaxCodeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryCustomsDeclarationTaxCodeButton.Location = New System.Drawing.Point(22, 175)
        Me.queryCustomsDeclarationTaxCodeButton.Name = "queryCustomsDeclarationTaxCodeButton"
        Me.queryCustomsDeclarationTaxCodeButton.Size = New System.Drawing.Size(212, 31)
        Me.queryCustomsDeclarationTaxCodeButton.TabIndex = 9
        Me.queryCustomsDeclarationTaxCodeButton.Text = "queryCustomsDeclarationTaxCode"
        Me.queryCustomsDeclarationTaxCodeButton.UseVisualStyleBackColor = True
        '
        'queryInvoiceTaxCodeButton
        '
        Me.queryInvoiceTaxCodeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryInvoiceTaxCodeButton.Location = New System.Drawing.Point(22, 101)
        Me.queryInvoiceTaxCodeButton.Name = "queryInvoiceTaxCodeButton"
        Me.queryInvoiceTaxCodeButton.Size = New System.Drawing.Size(212, 31)
        Me.queryInvoiceTaxCodeButton.TabIndex = 8
        Me.queryInvoiceTaxCodeButton.Text = "queryInvoiceTaxCode"
        Me.queryInvoiceTaxCodeButton.UseVisualStyleBackColor = True
        '
        'queryCustomsDeclarationDigestButton
        '
        Me.queryCustomsDeclarationDigestButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryCustomsDeclarationDigestButton.Location = New System.Drawing.Point(22, 138)
        Me.queryCustomsDeclarationDigestButton.Name = "queryCustomsDeclarationDigestButton"
        Me.queryCustomsDeclarationDigestButton.Size = New System.Drawing.Size(212, 31)
        Me.queryCustomsDeclarationDigestButton.TabIndex = 7
        Me.queryCustomsDeclarationDigestButton.Text = "queryCustomsDeclarationDigest"
        Me.queryCustomsDeclarationDigestButton.UseVisualStyleBackColor = True
        '
        'queryDeclarationProcessingStatusButton
        '
        Me.queryDeclarationProcessingStatusButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryDeclarationProcessingStatusButton.Location = New System.Drawing.Point(22, 26)
        Me.queryDeclarationProcessingStatusButton.Name = "queryDeclarationProcessingStatusButton"
        Me.queryDeclarationProcessingStatusButton.Size = New System.Drawing.Size(212, 31)
        Me.queryDeclarationProcessingStatusButton.TabIndex = 6
        Me.queryDeclarationProcessingStatusButton.Text = "queryDeclarationProcessingStatus"
        Me.queryDeclarationProcessingStatusButton.UseVisualStyleBackColor = True
        '
        'queryAttachmentListButton
        '
        Me.queryAttachmentListButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryAttachmentListButton.Location = New System.Drawing.Point(18, 80)
        Me.queryAttachmentListButton.Name = "queryAttachmentListButton"
        Me.queryAttachmentListButton.Size = New System.Drawing.Size(173, 31)
        Me.queryAttachmentListButton.TabIndex = 16
        Me.queryAttachmentListButton.Text = "queryAttachmentList"
        Me.queryAttachmentListButton.UseVisualStyleBackColor = True
        '
        'queryVatDeclarationDataButton
        '
        Me.queryVatDeclarationDataButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryVatDeclarationDataButton.Location = New System.Drawing.Point(25, 187)
        Me.queryVatDeclarationDataButton.Name = "queryVatDeclarationDataButton"
        Me.queryVatDeclarationDataButton.Size = New System.Drawing.Size(183, 31)
        Me.queryVatDeclarationDataButton.TabIndex = 15
        Me.queryVatDeclarationDataButton.Text = "queryVatDeclarationData"
        Me.queryVatDeclarationDataButton.UseVisualStyleBackColor = True
        '
        'queryTaxCodeCatalogButton
        '
        Me.queryTaxCodeCatalogButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryTaxCodeCatalogButton.Location = New System.Drawing.Point(25, 147)
        Me.queryTaxCodeCatalogButton.Name = "queryTaxCodeCatalogButton"
        Me.queryTaxCodeCatalogButton.Size = New System.Drawing.Size(183, 31)
        Me.queryTaxCodeCatalogButton.TabIndex = 14
        Me.queryTaxCodeCatalogButton.Text = "queryTaxCodeCatalog"
        Me.queryTaxCodeCatalogButton.UseVisualStyleBackColor = True
        '
        'queryDeclarationDataButton
        '
        Me.queryDeclarationDataButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryDeclarationDataButton.Location = New System.Drawing.Point(25, 110)
        Me.queryDeclarationDataButton.Name = "queryDeclarationDataButton"
        Me.queryDeclarationDataButton.Size = New System.Drawing.Size(183, 31)
        Me.queryDeclarationDataButton.TabIndex = 13
        Me.queryDeclarationDataButton.Text = "queryDeclarationData"
        Me.queryDeclarationDataButton.UseVisualStyleBackColor = True
        '
        'purgeAttachmentButton
        '
        Me.purgeAttachmentButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.purgeAttachmentButton.Location = New System.Drawing.Point(18, 115)
        Me.purgeAttachmentButton.Name = "purgeAttachmentButton"
        Me.purgeAttachmentButton.Size = New System.Drawing.Size(173, 31)
        Me.purgeAttachmentButton.TabIndex = 17
        Me.purgeAttachmentButton.Text = "purgeAttachment"
        Me.purgeAttachmentButton.UseVisualStyleBackColor = True
        '
        'settingsButton
        '
        Me.settingsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.settingsButton.Location = New System.Drawing.Point(30, 18)
        Me.settingsButton.Name = "settingsButton"
        Me.settingsButton.Size = New System.Drawing.Size(86, 31)
        Me.settingsButton.TabIndex = 18
        Me.settingsButton.Text = "settings"
        Me.settingsButton.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(449, 194)
        Me.RichTextBox1.TabIndex = 19
        Me.RichTextBox1.Text = ""
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox2.Location = New System.Drawing.Point(0, 0)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox2.Size = New System.Drawing.Size(523, 194)
        Me.RichTextBox2.TabIndex = 20
        Me.RichTextBox2.Text = ""
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.RichTextBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.RichTextBox2)
        Me.SplitContainer1.Size = New System.Drawing.Size(976, 194)
        Me.SplitContainer1.SplitterDistance = 449
        Me.SplitContainer1.TabIndex = 21
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(990, 226)
        Me.TabControl1.TabIndex = 22
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(982, 200)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Kommunikáció"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(982, 200)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Onlineszámla"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(976, 194)
        Me.DataGridView1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataGridView2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(982, 200)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Pénztárgép"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Size = New System.Drawing.Size(976, 194)
        Me.DataGridView2.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(982, 200)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "VÁM"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.Size = New System.Drawing.Size(976, 194)
        Me.DataGridView3.TabIndex = 0
        '
        'qDPresponseTextBox
        '
        Me.qDPresponseTextBox.Location = New System.Drawing.Point(245, 32)
        Me.qDPresponseTextBox.Name = "qDPresponseTextBox"
        Me.qDPresponseTextBox.Size = New System.Drawing.Size(702, 20)
        Me.qDPresponseTextBox.TabIndex = 23
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(990, 278)
        Me.TabControl2.TabIndex = 24
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.purgeClaimIDTextBox)
        Me.TabPage5.Controls.Add(Me.claimCheckIDTextBox)
        Me.TabPage5.Controls.Add(Me.Button2)
        Me.TabPage5.Controls.Add(Me.attachmentTextBox)
        Me.TabPage5.Controls.Add(Me.manageAttachmentUploadButton)
        Me.TabPage5.Controls.Add(Me.queryAttachmentListButton)
        Me.TabPage5.Controls.Add(Me.purgeAttachmentButton)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(982, 252)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Attachment műveletek"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'purgeClaimIDTextBox
        '
        Me.purgeClaimIDTextBox.Location = New System.Drawing.Point(206, 121)
        Me.purgeClaimIDTextBox.Name = "purgeClaimIDTextBox"
        Me.purgeClaimIDTextBox.Size = New System.Drawing.Size(158, 20)
        Me.purgeClaimIDTextBox.TabIndex = 21
        Me.purgeClaimIDTextBox.Tag = "declarationIDTextBox"
        '
        'claimCheckIDTextBox
        '
        Me.claimCheckIDTextBox.Location = New System.Drawing.Point(206, 51)
        Me.claimCheckIDTextBox.Name = "claimCheckIDTextBox"
        Me.claimCheckIDTextBox.ReadOnly = True
        Me.claimCheckIDTextBox.Size = New System.Drawing.Size(158, 20)
        Me.claimCheckIDTextBox.TabIndex = 20
        Me.claimCheckIDTextBox.Tag = "declarationIDTextBox"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(20, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 23)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "..."
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'attachmentTextBox
        '
        Me.attachmentTextBox.Location = New System.Drawing.Point(59, 14)
        Me.attachmentTextBox.Name = "attachmentTextBox"
        Me.attachmentTextBox.ReadOnly = True
        Me.attachmentTextBox.Size = New System.Drawing.Size(564, 20)
        Me.attachmentTextBox.TabIndex = 18
        Me.attachmentTextBox.Tag = "xmlFileTextBox"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.XMLButton)
        Me.TabPage6.Controls.Add(Me.XSDButton)
        Me.TabPage6.Controls.Add(Me.m2mUploadButton)
        Me.TabPage6.Controls.Add(Me.navCorrectionCheckBox)
        Me.TabPage6.Controls.Add(Me.versionTextBox)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.declarationMethodTextBox)
        Me.TabPage6.Controls.Add(Me.declarationFrequencyTextBox)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.declarationKindTextBox)
        Me.TabPage6.Controls.Add(Me.declarationTypeTextBox)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.betoltesCheckBox)
        Me.TabPage6.Controls.Add(Me.schemaEllenorCheckBox)
        Me.TabPage6.Controls.Add(Me.igDateTimePicker)
        Me.TabPage6.Controls.Add(Me.tolDateTimePicker)
        Me.TabPage6.Controls.Add(Me.declarationProcessingIdTextBox)
        Me.TabPage6.Controls.Add(Me.partitionTextBox)
        Me.TabPage6.Controls.Add(Me.declarationUploadIDTextBox)
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Controls.Add(Me.xmlFileTextBox)
        Me.TabPage6.Controls.Add(Me.mduigDateTimePicker)
        Me.TabPage6.Controls.Add(Me.mdutolDateTimePicker)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.cancelIDTextBox)
        Me.TabPage6.Controls.Add(Me.declarationIDTextBox)
        Me.TabPage6.Controls.Add(Me.manageDeclarationPartitionButton)
        Me.TabPage6.Controls.Add(Me.manageDeclarationUploadButton)
        Me.TabPage6.Controls.Add(Me.manageDeclarationFinalizeButton)
        Me.TabPage6.Controls.Add(Me.manageDeclarationSubmissionButton)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(982, 252)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Declaration műveletek"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'XMLButton
        '
        Me.XMLButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XMLButton.Image = My.Resources.Resources.xml_4
        Me.XMLButton.Location = New System.Drawing.Point(908, 179)
        Me.XMLButton.Name = "XMLButton"
        Me.XMLButton.Size = New System.Drawing.Size(62, 62)
        Me.XMLButton.TabIndex = 34
        Me.XMLButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.XMLButton.UseVisualStyleBackColor = True
        '
        'XSDButton
        '
        Me.XSDButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XSDButton.Image = My.Resources.Resources.xsd
        Me.XSDButton.Location = New System.Drawing.Point(840, 179)
        Me.XSDButton.Name = "XSDButton"
        Me.XSDButton.Size = New System.Drawing.Size(62, 62)
        Me.XSDButton.TabIndex = 33
        Me.XSDButton.UseVisualStyleBackColor = True
        '
        'm2mUploadButton
        '
        Me.m2mUploadButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.m2mUploadButton.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.m2mUploadButton.Location = New System.Drawing.Point(777, 76)
        Me.m2mUploadButton.Name = "m2mUploadButton"
        Me.m2mUploadButton.Size = New System.Drawing.Size(193, 31)
        Me.m2mUploadButton.TabIndex = 32
        Me.m2mUploadButton.Text = "M2MUpload - E-VAT tool"
        Me.m2mUploadButton.UseVisualStyleBackColor = True
        '
        'navCorrectionCheckBox
        '
        Me.navCorrectionCheckBox.AutoSize = True
        Me.navCorrectionCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.navCorrectionCheckBox.Enabled = False
        Me.navCorrectionCheckBox.Location = New System.Drawing.Point(851, 48)
        Me.navCorrectionCheckBox.Name = "navCorrectionCheckBox"
        Me.navCorrectionCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.navCorrectionCheckBox.TabIndex = 31
        Me.navCorrectionCheckBox.Text = "Korrekció"
        Me.navCorrectionCheckBox.UseVisualStyleBackColor = True
        '
        'versionTextBox
        '
        Me.versionTextBox.Location = New System.Drawing.Point(891, 18)
        Me.versionTextBox.Name = "versionTextBox"
        Me.versionTextBox.ReadOnly = True
        Me.versionTextBox.Size = New System.Drawing.Size(32, 20)
        Me.versionTextBox.TabIndex = 30
        Me.versionTextBox.Tag = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(849, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Verzió"
        '
        'declarationMethodTextBox
        '
        Me.declarationMethodTextBox.Location = New System.Drawing.Point(750, 46)
        Me.declarationMethodTextBox.Name = "declarationMethodTextBox"
        Me.declarationMethodTextBox.ReadOnly = True
        Me.declarationMethodTextBox.Size = New System.Drawing.Size(79, 20)
        Me.declarationMethodTextBox.TabIndex = 28
        Me.declarationMethodTextBox.Tag = ""
        '
        'declarationFrequencyTextBox
        '
        Me.declarationFrequencyTextBox.Location = New System.Drawing.Point(750, 14)
        Me.declarationFrequencyTextBox.Name = "declarationFrequencyTextBox"
        Me.declarationFrequencyTextBox.ReadOnly = True
        Me.declarationFrequencyTextBox.Size = New System.Drawing.Size(79, 20)
        Me.declarationFrequencyTextBox.TabIndex = 27
        Me.declarationFrequencyTextBox.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(683, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Metódus:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(681, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Gyakoriság:"
        '
        'declarationKindTextBox
        '
        Me.declarationKindTextBox.Location = New System.Drawing.Point(586, 44)
        Me.declarationKindTextBox.Name = "declarationKindTextBox"
        Me.declarationKindTextBox.ReadOnly = True
        Me.declarationKindTextBox.Size = New System.Drawing.Size(79, 20)
        Me.declarationKindTextBox.TabIndex = 24
        Me.declarationKindTextBox.Tag = ""
        '
        'declarationTypeTextBox
        '
        Me.declarationTypeTextBox.Location = New System.Drawing.Point(586, 12)
        Me.declarationTypeTextBox.Name = "declarationTypeTextBox"
        Me.declarationTypeTextBox.ReadOnly = True
        Me.declarationTypeTextBox.Size = New System.Drawing.Size(79, 20)
        Me.declarationTypeTextBox.TabIndex = 23
        Me.declarationTypeTextBox.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(544, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Fajta:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(542, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Típus:"
        '
        'betoltesCheckBox
        '
        Me.betoltesCheckBox.AutoSize = True
        Me.betoltesCheckBox.Checked = True
        Me.betoltesCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.betoltesCheckBox.Location = New System.Drawing.Point(185, 43)
        Me.betoltesCheckBox.Name = "betoltesCheckBox"
        Me.betoltesCheckBox.Size = New System.Drawing.Size(119, 17)
        Me.betoltesCheckBox.TabIndex = 20
        Me.betoltesCheckBox.Text = "Fejadatok betöltése"
        Me.betoltesCheckBox.UseVisualStyleBackColor = True
        '
        'schemaEllenorCheckBox
        '
        Me.schemaEllenorCheckBox.AutoSize = True
        Me.schemaEllenorCheckBox.Checked = True
        Me.schemaEllenorCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.schemaEllenorCheckBox.Location = New System.Drawing.Point(59, 43)
        Me.schemaEllenorCheckBox.Name = "schemaEllenorCheckBox"
        Me.schemaEllenorCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.schemaEllenorCheckBox.TabIndex = 19
        Me.schemaEllenorCheckBox.Text = "Séma ellenőrzése"
        Me.schemaEllenorCheckBox.UseVisualStyleBackColor = True
        '
        'igDateTimePicker
        '
        Me.igDateTimePicker.Enabled = False
        Me.igDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.igDateTimePicker.Location = New System.Drawing.Point(419, 41)
        Me.igDateTimePicker.Name = "igDateTimePicker"
        Me.igDateTimePicker.Size = New System.Drawing.Size(102, 20)
        Me.igDateTimePicker.TabIndex = 18
        '
        'tolDateTimePicker
        '
        Me.tolDateTimePicker.Enabled = False
        Me.tolDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tolDateTimePicker.Location = New System.Drawing.Point(311, 41)
        Me.tolDateTimePicker.Name = "tolDateTimePicker"
        Me.tolDateTimePicker.Size = New System.Drawing.Size(102, 20)
        Me.tolDateTimePicker.TabIndex = 17
        '
        'declarationProcessingIdTextBox
        '
        Me.declarationProcessingIdTextBox.Location = New System.Drawing.Point(395, 127)
        Me.declarationProcessingIdTextBox.Name = "declarationProcessingIdTextBox"
        Me.declarationProcessingIdTextBox.ReadOnly = True
        Me.declarationProcessingIdTextBox.Size = New System.Drawing.Size(158, 20)
        Me.declarationProcessingIdTextBox.TabIndex = 16
        Me.declarationProcessingIdTextBox.Tag = "declarationProcessingIdTextBox"
        '
        'partitionTextBox
        '
        Me.partitionTextBox.Location = New System.Drawing.Point(208, 182)
        Me.partitionTextBox.Name = "partitionTextBox"
        Me.partitionTextBox.ReadOnly = True
        Me.partitionTextBox.Size = New System.Drawing.Size(158, 20)
        Me.partitionTextBox.TabIndex = 15
        Me.partitionTextBox.Tag = "partitionTextBox"
        '
        'declarationUploadIDTextBox
        '
        Me.declarationUploadIDTextBox.Location = New System.Drawing.Point(208, 127)
        Me.declarationUploadIDTextBox.Name = "declarationUploadIDTextBox"
        Me.declarationUploadIDTextBox.ReadOnly = True
        Me.declarationUploadIDTextBox.Size = New System.Drawing.Size(158, 20)
        Me.declarationUploadIDTextBox.TabIndex = 14
        Me.declarationUploadIDTextBox.Tag = "declarationUploadIDTextBox"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(14, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "..."
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'xmlFileTextBox
        '
        Me.xmlFileTextBox.Location = New System.Drawing.Point(53, 12)
        Me.xmlFileTextBox.Name = "xmlFileTextBox"
        Me.xmlFileTextBox.ReadOnly = True
        Me.xmlFileTextBox.Size = New System.Drawing.Size(472, 20)
        Me.xmlFileTextBox.TabIndex = 12
        Me.xmlFileTextBox.Tag = "xmlFileTextBox"
        '
        'mduigDateTimePicker
        '
        Me.mduigDateTimePicker.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.mduigDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.mduigDateTimePicker.Location = New System.Drawing.Point(20, 182)
        Me.mduigDateTimePicker.Name = "mduigDateTimePicker"
        Me.mduigDateTimePicker.Size = New System.Drawing.Size(158, 20)
        Me.mduigDateTimePicker.TabIndex = 11
        '
        'mdutolDateTimePicker
        '
        Me.mdutolDateTimePicker.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.mdutolDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.mdutolDateTimePicker.Location = New System.Drawing.Point(20, 153)
        Me.mdutolDateTimePicker.Name = "mdutolDateTimePicker"
        Me.mdutolDateTimePicker.Size = New System.Drawing.Size(158, 20)
        Me.mdutolDateTimePicker.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "CancelID:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "ID:"
        '
        'cancelIDTextBox
        '
        Me.cancelIDTextBox.Location = New System.Drawing.Point(20, 221)
        Me.cancelIDTextBox.Name = "cancelIDTextBox"
        Me.cancelIDTextBox.ReadOnly = True
        Me.cancelIDTextBox.Size = New System.Drawing.Size(158, 20)
        Me.cancelIDTextBox.TabIndex = 7
        Me.cancelIDTextBox.Tag = "cancelIDTextBox"
        '
        'declarationIDTextBox
        '
        Me.declarationIDTextBox.Location = New System.Drawing.Point(20, 127)
        Me.declarationIDTextBox.Name = "declarationIDTextBox"
        Me.declarationIDTextBox.ReadOnly = True
        Me.declarationIDTextBox.Size = New System.Drawing.Size(158, 20)
        Me.declarationIDTextBox.TabIndex = 6
        Me.declarationIDTextBox.Tag = "declarationIDTextBox"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.queryDeclarationListButton)
        Me.TabPage7.Controls.Add(Me.queryDeclarationProcessingStatusButton)
        Me.TabPage7.Controls.Add(Me.qDPresponseTextBox)
        Me.TabPage7.Controls.Add(Me.queryCustomsDeclarationDigestButton)
        Me.TabPage7.Controls.Add(Me.queryInvoiceTaxCodeButton)
        Me.TabPage7.Controls.Add(Me.queryCustomsDeclarationTaxCodeButton)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(982, 252)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Lekérdezések"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'queryDeclarationListButton
        '
        Me.queryDeclarationListButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryDeclarationListButton.Location = New System.Drawing.Point(22, 63)
        Me.queryDeclarationListButton.Name = "queryDeclarationListButton"
        Me.queryDeclarationListButton.Size = New System.Drawing.Size(212, 31)
        Me.queryDeclarationListButton.TabIndex = 24
        Me.queryDeclarationListButton.Text = "queryDeclarationList"
        Me.queryDeclarationListButton.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.qDLTextBox)
        Me.TabPage8.Controls.Add(Me.queryDocumentListButton)
        Me.TabPage8.Controls.Add(Me.queryDocumentListResultButton)
        Me.TabPage8.Controls.Add(Me.queryDeclarationDataButton)
        Me.TabPage8.Controls.Add(Me.queryVatDeclarationDataButton)
        Me.TabPage8.Controls.Add(Me.queryTaxCodeCatalogButton)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(982, 252)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Letöltések"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'qDLTextBox
        '
        Me.qDLTextBox.Location = New System.Drawing.Point(247, 41)
        Me.qDLTextBox.Name = "qDLTextBox"
        Me.qDLTextBox.ReadOnly = True
        Me.qDLTextBox.Size = New System.Drawing.Size(151, 20)
        Me.qDLTextBox.TabIndex = 17
        '
        'queryDocumentListButton
        '
        Me.queryDocumentListButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.queryDocumentListButton.Location = New System.Drawing.Point(25, 35)
        Me.queryDocumentListButton.Name = "queryDocumentListButton"
        Me.queryDocumentListButton.Size = New System.Drawing.Size(183, 31)
        Me.queryDocumentListButton.TabIndex = 16
        Me.queryDocumentListButton.Text = "queryDocumentList"
        Me.queryDocumentListButton.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.settingsButton)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(982, 252)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Settings"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TabControl2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Size = New System.Drawing.Size(992, 512)
        Me.SplitContainer2.SplitterDistance = 280
        Me.SplitContainer2.TabIndex = 25
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.DataGridView4)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(982, 200)
        Me.TabPage10.TabIndex = 4
        Me.TabPage10.Text = "Adókódok"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView4.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.Size = New System.Drawing.Size(976, 194)
        Me.DataGridView4.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 512)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Name = "Form1"
        Me.Text = "eVAT teszt felület - VB .NET"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents manageAttachmentUploadButton As System.Windows.Forms.Button
    Friend WithEvents queryDocumentListResultButton As System.Windows.Forms.Button
    Friend WithEvents manageDeclarationUploadButton As System.Windows.Forms.Button
    Friend WithEvents manageDeclarationPartitionButton As System.Windows.Forms.Button
    Friend WithEvents manageDeclarationFinalizeButton As System.Windows.Forms.Button
    Friend WithEvents manageDeclarationSubmissionButton As System.Windows.Forms.Button
    Friend WithEvents queryCustomsDeclarationTaxCodeButton As System.Windows.Forms.Button
    Friend WithEvents queryInvoiceTaxCodeButton As System.Windows.Forms.Button
    Friend WithEvents queryCustomsDeclarationDigestButton As System.Windows.Forms.Button
    Friend WithEvents queryDeclarationProcessingStatusButton As System.Windows.Forms.Button
    Friend WithEvents queryAttachmentListButton As System.Windows.Forms.Button
    Friend WithEvents queryVatDeclarationDataButton As System.Windows.Forms.Button
    Friend WithEvents queryTaxCodeCatalogButton As System.Windows.Forms.Button
    Friend WithEvents queryDeclarationDataButton As System.Windows.Forms.Button
    Friend WithEvents purgeAttachmentButton As System.Windows.Forms.Button
    Friend WithEvents settingsButton As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents qDPresponseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents declarationIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cancelIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents mduigDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents mdutolDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents xmlFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents declarationUploadIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents partitionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents declarationProcessingIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents queryDocumentListButton As System.Windows.Forms.Button
    Friend WithEvents qDLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents queryDeclarationListButton As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents attachmentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents claimCheckIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents purgeClaimIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents schemaEllenorCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents igDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents tolDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents betoltesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents declarationKindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents declarationTypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents declarationMethodTextBox As System.Windows.Forms.TextBox
    Friend WithEvents declarationFrequencyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents navCorrectionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents versionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m2mUploadButton As System.Windows.Forms.Button
    Friend WithEvents XMLButton As System.Windows.Forms.Button
    Friend WithEvents XSDButton As System.Windows.Forms.Button
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView

End Class
