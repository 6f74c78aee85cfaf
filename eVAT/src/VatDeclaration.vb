''' <summary>
''' Creates one instance of each declaration data class in earData, from the VatDeclarationData root
''' down through analytics items, partners, tax positions, summary and attachments to the two kinds
''' of payment service provider, and gives every member an empty or starting value. Each block works
''' on its own object and does not read any other block's result, so the blocks can be reordered
''' freely. None of the objects is assigned into another's property here, and the method is private
''' and returns nothing.
''' </summary>
Public Class VatDeclaration

    ' Define the Declaration method
    Private Sub Declaration()

        'Declare an variable with the VatDeclaration class
        Dim VatDeclaration As New earData.VatDeclarationData
        ' When an XmlSerializer writes the root, a class-typed part left as Nothing produces no
        ' element, so declarationInfo here adds nothing to the output.
        VatDeclaration.declarationInfo = Nothing
        VatDeclaration.declarationStatements = Nothing
        VatDeclaration.vatAnalytics = Nothing
        VatDeclaration.declarationSummary = Nothing
        VatDeclaration.sheetList = Nothing
        ' attachment is a List written as repeated elements with no wrapper, so Nothing and an
        ' empty list both give zero attachment elements. Code that adds entries must assign a new
        ' List first, because calling Add on Nothing throws NullReferenceException.
        VatDeclaration.attachment = Nothing

        'Declare an variable with the DeclarationInfoType class
        Dim DeclarationInfoType As New earData.DeclarationInfoType
        DeclarationInfoType.taxNumber = Nothing
        ' These three properties are enums and cannot hold Nothing, so a named member stands in as
        ' the starting value. NONE and ANNUAL are ordinary members and are treated like any real
        ' choice.
        DeclarationInfoType.declarationType = earData.DeclarationTypeType.NONE
        DeclarationInfoType.declarationKind = earData.DeclarationKindType.NONE
        DeclarationInfoType.declarationFrequency = earData.DeclarationFrequencyType.ANNUAL
        ' A Date field in a new object already holds DateTime.MinValue, so these two assignments
        ' leave the period where it was. Both bounds are written as calendar days only.
        DeclarationInfoType.declarationPeriodStart = DateTime.MinValue
        DeclarationInfoType.declarationPeriodEnd = DateTime.MinValue
        ' version is a String that carries an xs:integer, so Nothing omits the element rather than
        ' writing zero.
        DeclarationInfoType.version = Nothing
        DeclarationInfoType.modificationReference = Nothing

        'Declare an variable with the DeclarationStatementsType class
        Dim DeclarationStatementsType As New earData.DeclarationStatementsType
        DeclarationStatementsType.returnDecision = earData.ReturnDecisionType.NO_RETURN
        DeclarationStatementsType.taxpayerStatusCode = earData.TaxpayerStatusCodeType.CODE_1
        DeclarationStatementsType.procedureStatements = Nothing
        DeclarationStatementsType.returnStatements = Nothing

        'Declare an variable with the VatAnalyticsType class
        Dim VatAnalyticsType As New earData.VatAnalyticsType
        VatAnalyticsType.totalRowCount = Nothing
        VatAnalyticsType.agriculturalCompensationPremium = Nothing
        VatAnalyticsType.vatAnalyticsItem = Nothing

        'Declare an variable with the VatAnalyticsItemType class
        Dim VatAnalyticsItemType As New earData.VatAnalyticsItemType
        VatAnalyticsItemType.lineNumber = Nothing
        VatAnalyticsItemType.generalLedgerInformation = Nothing
        VatAnalyticsItemType.sourceDocumentId = Nothing
        ' The issue date and the tax point date get the same Date minimum placeholder as the
        ' declaration period. sourceDocumentType, being an enum, is given INVOICE because it
        ' cannot be empty.
        VatAnalyticsItemType.sourceDocumentIssueDate = DateTime.MinValue
        VatAnalyticsItemType.sourceDocumentType = earData.SourceDocumentTypeType.INVOICE
        VatAnalyticsItemType.taxpointDate = DateTime.MinValue
        VatAnalyticsItemType.partnerInfo = Nothing
        VatAnalyticsItemType.taxInformation = Nothing

        'Declare an variable with the GeneralLedgerInformationType class
        Dim GeneralLedgerInformationType As New earData.GeneralLedgerInformationType
        GeneralLedgerInformationType.glAccountId = Nothing
        GeneralLedgerInformationType.glPostingDate = DateTime.MinValue
        GeneralLedgerInformationType.glTransactionId = Nothing

        'Declare an variable with the PartnerInfoType class
        Dim PartnerInfoType As New earData.PartnerInfoType
        PartnerInfoType.partnerStatus = earData.PartnerStatusType.NOT_AVAILABLE
        PartnerInfoType.partnerTaxData = Nothing
        PartnerInfoType.partnerName = Nothing
        PartnerInfoType.partnerAddress = Nothing

        'Declare an variable with the PartnerTaxDataType class
        Dim PartnerTaxDataType As New earData.PartnerTaxDataType
        PartnerTaxDataType.Item = Nothing
        ' ItemElementName is an enum, so it keeps communityVatNumber even while Item is Nothing.
        ' Filling in a partner's tax data means looking at both properties.
        PartnerTaxDataType.ItemElementName = earData.ItemChoiceType.communityVatNumber

        'Declare an variable with the DomesticTaxDataType class
        Dim DomesticTaxDataType As New earData.DomesticTaxDataType
        DomesticTaxDataType.taxNumber = Nothing
        DomesticTaxDataType.groupMemberTaxNumber = Nothing

        'Declare an variable with the TaxInformationType class
        Dim TaxInformationType As New earData.TaxInformationType
        TaxInformationType.standardTaxCode = Nothing
        TaxInformationType.ownTaxCode = Nothing
        TaxInformationType.taxPosition = Nothing

        'Declare an variable with the TaxPositionType class
        Dim TaxPositionType As New earData.TaxPositionType
        TaxPositionType.taxBase = Nothing
        TaxPositionType.taxAmount = Nothing
        TaxPositionType.deductionOptions = Nothing

        'Declare an variable with the DeductionOptionsType class
        Dim DeductionOptionsType As New earData.DeductionOptionsType
        DeductionOptionsType.deductionRate = Nothing
        DeductionOptionsType.deductionAmount = Nothing

        'Declare an variable with the DeclarationSummaryType class
        Dim DeclarationSummaryType As New earData.DeclarationSummaryType
        DeclarationSummaryType.sumPayableTax = Nothing
        DeclarationSummaryType.sumDeductibleTax = Nothing
        DeclarationSummaryType.sumAccountedTax = Nothing
        DeclarationSummaryType.sumResidualTax = Nothing
        DeclarationSummaryType.lapsedResidualTaxIndicator = Nothing
        DeclarationSummaryType.sumTransferableTax = Nothing

        'Declare an variable with the AttachmentType class
        Dim AttachmentType As New earData.AttachmentType
        AttachmentType.claimCheckId = Nothing
        ' attachmentCategory is an enum and always holds a member. additionalAttachmentInfo, once
        ' set, wraps a FactoringContractDataType as its Item, which is the type built in the next
        ' block.
        AttachmentType.attachmentCategory = earData.AttachmentCategoryType.FACTORING_CONTRACT
        AttachmentType.additionalAttachmentInfo = Nothing

        'Declare an variable with the FactoringContractDataType class
        Dim FactoringContractDataType As New earData.FactoringContractDataType
        FactoringContractDataType.factoringContractNumber = Nothing
        FactoringContractDataType.factoringContractDate = DateTime.MinValue
        FactoringContractDataType.factoringTaxCode = earData.FactoringTaxCodeType.VAT_104
        ' factoringAmount is a Decimal, so assigning Nothing stores 0. A zero amount therefore
        ' cannot be told apart from an amount that was never set.
        FactoringContractDataType.factoringAmount = Nothing
        ' Item is typed Object, but the serializer accepts only the two provider types built
        ' below. Nothing writes neither provider element.
        FactoringContractDataType.Item = Nothing

        'Declare an variable with the DomesticPaymentServiceProviderType class
        Dim DomesticPaymentServiceProviderType As New earData.DomesticPaymentServiceProviderType
        DomesticPaymentServiceProviderType.domesticProviderName = Nothing
        DomesticPaymentServiceProviderType.domesticBankAccountNumber = Nothing

        'Declare an variable with the ForeignPaymentServiceProviderType class
        Dim ForeignPaymentServiceProviderType As New earData.ForeignPaymentServiceProviderType
        ForeignPaymentServiceProviderType.foreignProviderName = Nothing
        ForeignPaymentServiceProviderType.foreignProviderAddress = Nothing
        ForeignPaymentServiceProviderType.foreignBankAccountOwnerName = Nothing
        ForeignPaymentServiceProviderType.foreignBankAccountNumber = Nothing
        ' ibanIndicator is a Boolean, so Nothing stores False.
        ForeignPaymentServiceProviderType.ibanIndicator = Nothing
        ForeignPaymentServiceProviderType.swiftCode = Nothing
        ForeignPaymentServiceProviderType.countryCode = Nothing
        ForeignPaymentServiceProviderType.currencyCode = Nothing

    End Sub

End Class
