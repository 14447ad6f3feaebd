Option Strict Off
Option Explicit On

Partial Public Class dsReports
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.tablerptDefiningTable = CType(MyBase.Tables("rptDefiningTable"), rptDefiningTableDataTable)
        If (Not (Me.tablerptDefiningTable) Is Nothing) Then
            Me.tablerptDefiningTable.InitVars()
        End If
        Me.tablerptBrokerageTransactions = CType(MyBase.Tables("rptBrokerageTransactions"), rptBrokerageTransactionsDataTable)
        If (Not (Me.tablerptBrokerageTransactions) Is Nothing) Then
            Me.tablerptBrokerageTransactions.InitVars()
        End If
        Me.tablebrkBrokersDailyTsc = CType(MyBase.Tables("brkBrokersDailyTsc"), brkBrokersDailyTscDataTable)
        If (Not (Me.tablebrkBrokersDailyTsc) Is Nothing) Then
            Me.tablebrkBrokersDailyTsc.InitVars()
        End If
        Me.tablerptTotalBrokerageTcs = CType(MyBase.Tables("rptTotalBrokerageTcs"), rptTotalBrokerageTcsDataTable)
        If (Not (Me.tablerptTotalBrokerageTcs) Is Nothing) Then
            Me.tablerptTotalBrokerageTcs.InitVars()
        End If
        Me.tablerptDailyTransactionsSummary = CType(MyBase.Tables("rptDailyTransactionsSummary"), rptDailyTransactionsSummaryDataTable)
        If (Not (Me.tablerptDailyTransactionsSummary) Is Nothing) Then
            Me.tablerptDailyTransactionsSummary.InitVars()
        End If
        Me.tablerptInvoicesPeport = CType(MyBase.Tables("rptInvoicesPeport"), rptInvoicesPeportDataTable)
        If (Not (Me.tablerptInvoicesPeport) Is Nothing) Then
            Me.tablerptInvoicesPeport.InitVars()
        End If
        Me.tablecmnGender = CType(MyBase.Tables("cmnGender"), cmnGenderDataTable)
        If (Not (Me.tablecmnGender) Is Nothing) Then
            Me.tablecmnGender.InitVars()
        End If
        Me.tableGetAccountingTransaction = CType(MyBase.Tables("GetAccountingTransaction"), GetAccountingTransactionDataTable)
        If (Not (Me.tableGetAccountingTransaction) Is Nothing) Then
            Me.tableGetAccountingTransaction.InitVars()
        End If
        Me.tablebrkCustomers = CType(MyBase.Tables("brkCustomers"), brkCustomersDataTable)
        If (Not (Me.tablebrkCustomers) Is Nothing) Then
            Me.tablebrkCustomers.InitVars()
        End If
        Me.tablebrkCustomers_Expired = CType(MyBase.Tables("brkCustomers_Expired"), brkCustomers_ExpiredDataTable)
        If (Not (Me.tablebrkCustomers_Expired) Is Nothing) Then
            Me.tablebrkCustomers_Expired.InitVars()
        End If
        Me.tablebrkCustomerDealsSummary = CType(MyBase.Tables("brkCustomerDealsSummary"), brkCustomerDealsSummaryDataTable)
        If (Not (Me.tablebrkCustomerDealsSummary) Is Nothing) Then
            Me.tablebrkCustomerDealsSummary.InitVars()
        End If
        Me.tablebrkAmmanSuspendedContracts = CType(MyBase.Tables("brkAmmanSuspendedContracts"), brkAmmanSuspendedContractsDataTable)
        If (Not (Me.tablebrkAmmanSuspendedContracts) Is Nothing) Then
            Me.tablebrkAmmanSuspendedContracts.InitVars()
        End If
        Me.tablerptBrokersStatisticsReport = CType(MyBase.Tables("rptBrokersStatisticsReport"), rptBrokersStatisticsReportDataTable)
        If (Not (Me.tablerptBrokersStatisticsReport) Is Nothing) Then
            Me.tablerptBrokersStatisticsReport.InitVars()
        End If
        Me.tablecmnMarketClassification = CType(MyBase.Tables("cmnMarketClassification"), cmnMarketClassificationDataTable)
        If (Not (Me.tablecmnMarketClassification) Is Nothing) Then
            Me.tablecmnMarketClassification.InitVars()
        End If
        Me.tableprtSectors = CType(MyBase.Tables("prtSectors"), prtSectorsDataTable)
        If (Not (Me.tableprtSectors) Is Nothing) Then
            Me.tableprtSectors.InitVars()
        End If
        Me.tablerptCommissionReport = CType(MyBase.Tables("rptCommissionReport"), rptCommissionReportDataTable)
        If (Not (Me.tablerptCommissionReport) Is Nothing) Then
            Me.tablerptCommissionReport.InitVars()
        End If
        Me.tablerptCommissionForSecuritiesReport = CType(MyBase.Tables("rptCommissionForSecuritiesReport"), rptCommissionForSecuritiesReportDataTable)
        If (Not (Me.tablerptCommissionForSecuritiesReport) Is Nothing) Then
            Me.tablerptCommissionForSecuritiesReport.InitVars()
        End If
        Me.tablerptSecurityStatisticsReport = CType(MyBase.Tables("rptSecurityStatisticsReport"), rptSecurityStatisticsReportDataTable)
        If (Not (Me.tablerptSecurityStatisticsReport) Is Nothing) Then
            Me.tablerptSecurityStatisticsReport.InitVars()
        End If
        Me.tablerptCotractsReports = CType(MyBase.Tables("rptCotractsReports"), rptCotractsReportsDataTable)
        If (Not (Me.tablerptCotractsReports) Is Nothing) Then
            Me.tablerptCotractsReports.InitVars()
        End If
        Me.tablerptDailyVoucherReport = CType(MyBase.Tables("rptDailyVoucherReport"), rptDailyVoucherReportDataTable)
        If (Not (Me.tablerptDailyVoucherReport) Is Nothing) Then
            Me.tablerptDailyVoucherReport.InitVars()
        End If
        Me.tablebrkCustomersCheques = CType(MyBase.Tables("brkCustomersCheques"), brkCustomersChequesDataTable)
        If (Not (Me.tablebrkCustomersCheques) Is Nothing) Then
            Me.tablebrkCustomersCheques.InitVars()
        End If
        Me.tablebrkPortfoliosExpressionReport = CType(MyBase.Tables("brkPortfoliosExpressionReport"), brkPortfoliosExpressionReportDataTable)
        If (Not (Me.tablebrkPortfoliosExpressionReport) Is Nothing) Then
            Me.tablebrkPortfoliosExpressionReport.InitVars()
        End If
        Me.tableaccCashDeposition = CType(MyBase.Tables("accCashDeposition"), accCashDepositionDataTable)
        If (Not (Me.tableaccCashDeposition) Is Nothing) Then
            Me.tableaccCashDeposition.InitVars()
        End If
        Me.tableaccChequeDeposition = CType(MyBase.Tables("accChequeDeposition"), accChequeDepositionDataTable)
        If (Not (Me.tableaccChequeDeposition) Is Nothing) Then
            Me.tableaccChequeDeposition.InitVars()
        End If
        Me.tableaccTransfersDeposition = CType(MyBase.Tables("accTransfersDeposition"), accTransfersDepositionDataTable)
        If (Not (Me.tableaccTransfersDeposition) Is Nothing) Then
            Me.tableaccTransfersDeposition.InitVars()
        End If
        Me.tablerptSharesPortfolioSchema = CType(MyBase.Tables("rptSharesPortfolioSchema"), rptSharesPortfolioSchemaDataTable)
        If (Not (Me.tablerptSharesPortfolioSchema) Is Nothing) Then
            Me.tablerptSharesPortfolioSchema.InitVars()
        End If
        Me.tablerptInvoiceProfitability = CType(MyBase.Tables("rptInvoiceProfitability"), rptInvoiceProfitabilityDataTable)
        If (Not (Me.tablerptInvoiceProfitability) Is Nothing) Then
            Me.tablerptInvoiceProfitability.InitVars()
        End If
        Me.tablecmnSecurities = CType(MyBase.Tables("cmnSecurities"), cmnSecuritiesDataTable)
        If (Not (Me.tablecmnSecurities) Is Nothing) Then
            Me.tablecmnSecurities.InitVars()
        End If
        Me.tablerptTotProfitability = CType(MyBase.Tables("rptTotProfitability"), rptTotProfitabilityDataTable)
        If (Not (Me.tablerptTotProfitability) Is Nothing) Then
            Me.tablerptTotProfitability.InitVars()
        End If
        Me.tablerptMarginInterest = CType(MyBase.Tables("rptMarginInterest"), rptMarginInterestDataTable)
        If (Not (Me.tablerptMarginInterest) Is Nothing) Then
            Me.tablerptMarginInterest.InitVars()
        End If
        Me.tablerptMarginCustomerPosition = CType(MyBase.Tables("rptMarginCustomerPosition"), rptMarginCustomerPositionDataTable)
        If (Not (Me.tablerptMarginCustomerPosition) Is Nothing) Then
            Me.tablerptMarginCustomerPosition.InitVars()
        End If
        Me.tablerptMarginCustomerPositionTotal = CType(MyBase.Tables("rptMarginCustomerPositionTotal"), rptMarginCustomerPositionTotalDataTable)
        If (Not (Me.tablerptMarginCustomerPositionTotal) Is Nothing) Then
            Me.tablerptMarginCustomerPositionTotal.InitVars()
        End If
        Me.tablerptMarginSecurities = CType(MyBase.Tables("rptMarginSecurities"), rptMarginSecuritiesDataTable)
        If (Not (Me.tablerptMarginSecurities) Is Nothing) Then
            Me.tablerptMarginSecurities.InitVars()
        End If
        Me.tablerptUnSafeMarginCustomers = CType(MyBase.Tables("rptUnSafeMarginCustomers"), rptUnSafeMarginCustomersDataTable)
        If (Not (Me.tablerptUnSafeMarginCustomers) Is Nothing) Then
            Me.tablerptUnSafeMarginCustomers.InitVars()
        End If
        Me.tablerptInitialMargin = CType(MyBase.Tables("rptInitialMargin"), rptInitialMarginDataTable)
        If (Not (Me.tablerptInitialMargin) Is Nothing) Then
            Me.tablerptInitialMargin.InitVars()
        End If
        Me.tableStatementOfAccountsWithInterest = CType(MyBase.Tables("StatementOfAccountsWithInterest"), StatementOfAccountsWithInterestDataTable)
        If (Not (Me.tableStatementOfAccountsWithInterest) Is Nothing) Then
            Me.tableStatementOfAccountsWithInterest.InitVars()
        End If
        Me.tableGetChartsOfAccounts = CType(MyBase.Tables("GetChartsOfAccounts"), GetChartsOfAccountsDataTable)
        If (Not (Me.tableGetChartsOfAccounts) Is Nothing) Then
            Me.tableGetChartsOfAccounts.InitVars()
        End If
        Me.tablerptInternationalUndefinedCustomerCommission = CType(MyBase.Tables("rptInternationalUndefinedCustomerCommission"), rptInternationalUndefinedCustomerCommissionDataTable)
        If (Not (Me.tablerptInternationalUndefinedCustomerCommission) Is Nothing) Then
            Me.tablerptInternationalUndefinedCustomerCommission.InitVars()
        End If
        Me.tablecmnInternationalDealsHeader = CType(MyBase.Tables("cmnInternationalDealsHeader"), cmnInternationalDealsHeaderDataTable)
        If (Not (Me.tablecmnInternationalDealsHeader) Is Nothing) Then
            Me.tablecmnInternationalDealsHeader.InitVars()
        End If
        Me.tablecmnInternationalMArketsSummary = CType(MyBase.Tables("cmnInternationalMArketsSummary"), cmnInternationalMArketsSummaryDataTable)
        If (Not (Me.tablecmnInternationalMArketsSummary) Is Nothing) Then
            Me.tablecmnInternationalMArketsSummary.InitVars()
        End If
        Me.tablerptInternationalBrokersCommissiom_US = CType(MyBase.Tables("rptInternationalBrokersCommissiom_US"), rptInternationalBrokersCommissiom_USDataTable)
        If (Not (Me.tablerptInternationalBrokersCommissiom_US) Is Nothing) Then
            Me.tablerptInternationalBrokersCommissiom_US.InitVars()
        End If
        Me.tablerptInternationalBrokersCommissiom = CType(MyBase.Tables("rptInternationalBrokersCommissiom"), rptInternationalBrokersCommissiomDataTable)
        If (Not (Me.tablerptInternationalBrokersCommissiom) Is Nothing) Then
            Me.tablerptInternationalBrokersCommissiom.InitVars()
        End If
        Me.tablerptInternationalCustomersCommission_US = CType(MyBase.Tables("rptInternationalCustomersCommission_US"), rptInternationalCustomersCommission_USDataTable)
        If (Not (Me.tablerptInternationalCustomersCommission_US) Is Nothing) Then
            Me.tablerptInternationalCustomersCommission_US.InitVars()
        End If
        Me.tablerptInternationalCustomersCommission = CType(MyBase.Tables("rptInternationalCustomersCommission"), rptInternationalCustomersCommissionDataTable)
        If (Not (Me.tablerptInternationalCustomersCommission) Is Nothing) Then
            Me.tablerptInternationalCustomersCommission.InitVars()
        End If
        Me.tablecmnGetInternationalVolume = CType(MyBase.Tables("cmnGetInternationalVolume"), cmnGetInternationalVolumeDataTable)
        If (Not (Me.tablecmnGetInternationalVolume) Is Nothing) Then
            Me.tablecmnGetInternationalVolume.InitVars()
        End If
        Me.tablecmnInternationalInvoicesPrint_Options = CType(MyBase.Tables("cmnInternationalInvoicesPrint_Options"), cmnInternationalInvoicesPrint_OptionsDataTable)
        If (Not (Me.tablecmnInternationalInvoicesPrint_Options) Is Nothing) Then
            Me.tablecmnInternationalInvoicesPrint_Options.InitVars()
        End If
        Me.tablecmnInternationalMArketsSummary_Options = CType(MyBase.Tables("cmnInternationalMArketsSummary_Options"), cmnInternationalMArketsSummary_OptionsDataTable)
        If (Not (Me.tablecmnInternationalMArketsSummary_Options) Is Nothing) Then
            Me.tablecmnInternationalMArketsSummary_Options.InitVars()
        End If
        Me.tablecmnOptionsDealsHeader = CType(MyBase.Tables("cmnOptionsDealsHeader"), cmnOptionsDealsHeaderDataTable)
        If (Not (Me.tablecmnOptionsDealsHeader) Is Nothing) Then
            Me.tablecmnOptionsDealsHeader.InitVars()
        End If
        Me.tablerptOptionsRep = CType(MyBase.Tables("rptOptionsRep"), rptOptionsRepDataTable)
        If (Not (Me.tablerptOptionsRep) Is Nothing) Then
            Me.tablerptOptionsRep.InitVars()
        End If
        Me.tablerptOptionsPortfolioSchema = CType(MyBase.Tables("rptOptionsPortfolioSchema"), rptOptionsPortfolioSchemaDataTable)
        If (Not (Me.tablerptOptionsPortfolioSchema) Is Nothing) Then
            Me.tablerptOptionsPortfolioSchema.InitVars()
        End If
        Me.tablerptPortfolioOptionsSchema = CType(MyBase.Tables("rptPortfolioOptionsSchema"), rptPortfolioOptionsSchemaDataTable)
        If (Not (Me.tablerptPortfolioOptionsSchema) Is Nothing) Then
            Me.tablerptPortfolioOptionsSchema.InitVars()
        End If
        Me.tablerptOpionBrokerPortfolioSchema = CType(MyBase.Tables("rptOpionBrokerPortfolioSchema"), rptOpionBrokerPortfolioSchemaDataTable)
        If (Not (Me.tablerptOpionBrokerPortfolioSchema) Is Nothing) Then
            Me.tablerptOpionBrokerPortfolioSchema.InitVars()
        End If
        Me.tablecmnOptions = CType(MyBase.Tables("cmnOptions"), cmnOptionsDataTable)
        If (Not (Me.tablecmnOptions) Is Nothing) Then
            Me.tablecmnOptions.InitVars()
        End If
        Me.tablerptOptions_Report = CType(MyBase.Tables("rptOptions_Report"), rptOptions_ReportDataTable)
        If (Not (Me.tablerptOptions_Report) Is Nothing) Then
            Me.tablerptOptions_Report.InitVars()
        End If
        Me.tablecmnInternationalInvoicesPrint = CType(MyBase.Tables("cmnInternationalInvoicesPrint"), cmnInternationalInvoicesPrintDataTable)
        If (Not (Me.tablecmnInternationalInvoicesPrint) Is Nothing) Then
            Me.tablecmnInternationalInvoicesPrint.InitVars()
        End If
        Me.tablecmnCustomerInterestAccountForCorrection = CType(MyBase.Tables("cmnCustomerInterestAccountForCorrection"), cmnCustomerInterestAccountForCorrectionDataTable)
        If (Not (Me.tablecmnCustomerInterestAccountForCorrection) Is Nothing) Then
            Me.tablecmnCustomerInterestAccountForCorrection.InitVars()
        End If
        Me.tablerptCustomersInterestReport = CType(MyBase.Tables("rptCustomersInterestReport"), rptCustomersInterestReportDataTable)
        If (Not (Me.tablerptCustomersInterestReport) Is Nothing) Then
            Me.tablerptCustomersInterestReport.InitVars()
        End If
        Me.tablerptTotalCustomersInterestReport = CType(MyBase.Tables("rptTotalCustomersInterestReport"), rptTotalCustomersInterestReportDataTable)
        If (Not (Me.tablerptTotalCustomersInterestReport) Is Nothing) Then
            Me.tablerptTotalCustomersInterestReport.InitVars()
        End If
        Me.tablecmnCustomersInterest = CType(MyBase.Tables("cmnCustomersInterest"), cmnCustomersInterestDataTable)
        If (Not (Me.tablecmnCustomersInterest) Is Nothing) Then
            Me.tablecmnCustomersInterest.InitVars()
        End If
        Me.tablecmnCustomersInterest_Facilities = CType(MyBase.Tables("cmnCustomersInterest_Facilities"), cmnCustomersInterest_FacilitiesDataTable)
        If (Not (Me.tablecmnCustomersInterest_Facilities) Is Nothing) Then
            Me.tablecmnCustomersInterest_Facilities.InitVars()
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsReports"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsReports.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = false
        Me.EnforceConstraints = true
        Me.tablerptDefiningTable = New rptDefiningTableDataTable()
        MyBase.Tables.Add(Me.tablerptDefiningTable)
        Me.tablerptBrokerageTransactions = New rptBrokerageTransactionsDataTable()
        MyBase.Tables.Add(Me.tablerptBrokerageTransactions)
        Me.tablebrkBrokersDailyTsc = New brkBrokersDailyTscDataTable()
        MyBase.Tables.Add(Me.tablebrkBrokersDailyTsc)
        Me.tablerptTotalBrokerageTcs = New rptTotalBrokerageTcsDataTable()
        MyBase.Tables.Add(Me.tablerptTotalBrokerageTcs)
        Me.tablerptDailyTransactionsSummary = New rptDailyTransactionsSummaryDataTable()
        MyBase.Tables.Add(Me.tablerptDailyTransactionsSummary)
        Me.tablerptInvoicesPeport = New rptInvoicesPeportDataTable()
        MyBase.Tables.Add(Me.tablerptInvoicesPeport)
        Me.tablecmnGender = New cmnGenderDataTable()
        MyBase.Tables.Add(Me.tablecmnGender)
        Me.tableGetAccountingTransaction = New GetAccountingTransactionDataTable()
        MyBase.Tables.Add(Me.tableGetAccountingTransaction)
        Me.tablebrkCustomers = New brkCustomersDataTable()
        MyBase.Tables.Add(Me.tablebrkCustomers)
        Me.tablebrkCustomers_Expired = New brkCustomers_ExpiredDataTable()
        MyBase.Tables.Add(Me.tablebrkCustomers_Expired)
        Me.tablebrkCustomerDealsSummary = New brkCustomerDealsSummaryDataTable()
        MyBase.Tables.Add(Me.tablebrkCustomerDealsSummary)
        Me.tablebrkAmmanSuspendedContracts = New brkAmmanSuspendedContractsDataTable()
        MyBase.Tables.Add(Me.tablebrkAmmanSuspendedContracts)
        Me.tablerptBrokersStatisticsReport = New rptBrokersStatisticsReportDataTable()
        MyBase.Tables.Add(Me.tablerptBrokersStatisticsReport)
        Me.tablecmnMarketClassification = New cmnMarketClassificationDataTable()
        MyBase.Tables.Add(Me.tablecmnMarketClassification)
        Me.tableprtSectors = New prtSectorsDataTable()
        MyBase.Tables.Add(Me.tableprtSectors)
        Me.tablerptCommissionReport = New rptCommissionReportDataTable()
        MyBase.Tables.Add(Me.tablerptCommissionReport)
        Me.tablerptCommissionForSecuritiesReport = New rptCommissionForSecuritiesReportDataTable()
        MyBase.Tables.Add(Me.tablerptCommissionForSecuritiesReport)
        Me.tablerptSecurityStatisticsReport = New rptSecurityStatisticsReportDataTable()
        MyBase.Tables.Add(Me.tablerptSecurityStatisticsReport)
        Me.tablerptCotractsReports = New rptCotractsReportsDataTable()
        MyBase.Tables.Add(Me.tablerptCotractsReports)
        Me.tablerptDailyVoucherReport = New rptDailyVoucherReportDataTable()
        MyBase.Tables.Add(Me.tablerptDailyVoucherReport)
        Me.tablebrkCustomersCheques = New brkCustomersChequesDataTable()
        MyBase.Tables.Add(Me.tablebrkCustomersCheques)
        Me.tablebrkPortfoliosExpressionReport = New brkPortfoliosExpressionReportDataTable()
        MyBase.Tables.Add(Me.tablebrkPortfoliosExpressionReport)
        Me.tableaccCashDeposition = New accCashDepositionDataTable()
        MyBase.Tables.Add(Me.tableaccCashDeposition)
        Me.tableaccChequeDeposition = New accChequeDepositionDataTable()
        MyBase.Tables.Add(Me.tableaccChequeDeposition)
        Me.tableaccTransfersDeposition = New accTransfersDepositionDataTable()
        MyBase.Tables.Add(Me.tableaccTransfersDeposition)
        Me.tablerptSharesPortfolioSchema = New rptSharesPortfolioSchemaDataTable()
        MyBase.Tables.Add(Me.tablerptSharesPortfolioSchema)
        Me.tablerptInvoiceProfitability = New rptInvoiceProfitabilityDataTable()
        MyBase.Tables.Add(Me.tablerptInvoiceProfitability)
        Me.tablecmnSecurities = New cmnSecuritiesDataTable()
        MyBase.Tables.Add(Me.tablecmnSecurities)
        Me.tablerptTotProfitability = New rptTotProfitabilityDataTable()
        MyBase.Tables.Add(Me.tablerptTotProfitability)
        Me.tablerptMarginInterest = New rptMarginInterestDataTable()
        MyBase.Tables.Add(Me.tablerptMarginInterest)
        Me.tablerptMarginCustomerPosition = New rptMarginCustomerPositionDataTable()
        MyBase.Tables.Add(Me.tablerptMarginCustomerPosition)
        Me.tablerptMarginCustomerPositionTotal = New rptMarginCustomerPositionTotalDataTable()
        MyBase.Tables.Add(Me.tablerptMarginCustomerPositionTotal)
        Me.tablerptMarginSecurities = New rptMarginSecuritiesDataTable()
        MyBase.Tables.Add(Me.tablerptMarginSecurities)
        Me.tablerptUnSafeMarginCustomers = New rptUnSafeMarginCustomersDataTable()
        MyBase.Tables.Add(Me.tablerptUnSafeMarginCustomers)
        Me.tablerptInitialMargin = New rptInitialMarginDataTable()
        MyBase.Tables.Add(Me.tablerptInitialMargin)
        Me.tableStatementOfAccountsWithInterest = New StatementOfAccountsWithInterestDataTable()
        MyBase.Tables.Add(Me.tableStatementOfAccountsWithInterest)
        Me.tableGetChartsOfAccounts = New GetChartsOfAccountsDataTable()
        MyBase.Tables.Add(Me.tableGetChartsOfAccounts)
        Me.tablerptInternationalUndefinedCustomerCommission = New rptInternationalUndefinedCustomerCommissionDataTable()
        MyBase.Tables.Add(Me.tablerptInternationalUndefinedCustomerCommission)
        Me.tablecmnInternationalDealsHeader = New cmnInternationalDealsHeaderDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalDealsHeader)
        Me.tablecmnInternationalMArketsSummary = New cmnInternationalMArketsSummaryDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMArketsSummary)
        Me.tablerptInternationalBrokersCommissiom_US = New rptInternationalBrokersCommissiom_USDataTable()
        MyBase.Tables.Add(Me.tablerptInternationalBrokersCommissiom_US)
        Me.tablerptInternationalBrokersCommissiom = New rptInternationalBrokersCommissiomDataTable()
        MyBase.Tables.Add(Me.tablerptInternationalBrokersCommissiom)
        Me.tablerptInternationalCustomersCommission_US = New rptInternationalCustomersCommission_USDataTable()
        MyBase.Tables.Add(Me.tablerptInternationalCustomersCommission_US)
        Me.tablerptInternationalCustomersCommission = New rptInternationalCustomersCommissionDataTable()
        MyBase.Tables.Add(Me.tablerptInternationalCustomersCommission)
        Me.tablecmnGetInternationalVolume = New cmnGetInternationalVolumeDataTable()
        MyBase.Tables.Add(Me.tablecmnGetInternationalVolume)
        Me.tablecmnInternationalInvoicesPrint_Options = New cmnInternationalInvoicesPrint_OptionsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalInvoicesPrint_Options)
        Me.tablecmnInternationalMArketsSummary_Options = New cmnInternationalMArketsSummary_OptionsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMArketsSummary_Options)
        Me.tablecmnOptionsDealsHeader = New cmnOptionsDealsHeaderDataTable()
        MyBase.Tables.Add(Me.tablecmnOptionsDealsHeader)
        Me.tablerptOptionsRep = New rptOptionsRepDataTable()
        MyBase.Tables.Add(Me.tablerptOptionsRep)
        Me.tablerptOptionsPortfolioSchema = New rptOptionsPortfolioSchemaDataTable()
        MyBase.Tables.Add(Me.tablerptOptionsPortfolioSchema)
        Me.tablerptPortfolioOptionsSchema = New rptPortfolioOptionsSchemaDataTable()
        MyBase.Tables.Add(Me.tablerptPortfolioOptionsSchema)
        Me.tablerptOpionBrokerPortfolioSchema = New rptOpionBrokerPortfolioSchemaDataTable()
        MyBase.Tables.Add(Me.tablerptOpionBrokerPortfolioSchema)
        Me.tablecmnOptions = New cmnOptionsDataTable()
        MyBase.Tables.Add(Me.tablecmnOptions)
        Me.tablerptOptions_Report = New rptOptions_ReportDataTable()
        MyBase.Tables.Add(Me.tablerptOptions_Report)
        Me.tablecmnInternationalInvoicesPrint = New cmnInternationalInvoicesPrintDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalInvoicesPrint)
        Me.tablecmnCustomerInterestAccountForCorrection = New cmnCustomerInterestAccountForCorrectionDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomerInterestAccountForCorrection)
        Me.tablerptCustomersInterestReport = New rptCustomersInterestReportDataTable()
        MyBase.Tables.Add(Me.tablerptCustomersInterestReport)
        Me.tablerptTotalCustomersInterestReport = New rptTotalCustomersInterestReportDataTable()
        MyBase.Tables.Add(Me.tablerptTotalCustomersInterestReport)
        Me.tablecmnCustomersInterest = New cmnCustomersInterestDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterest)
        Me.tablecmnCustomersInterest_Facilities = New cmnCustomersInterest_FacilitiesDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterest_Facilities)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptDefiningTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptBrokerageTransactions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkBrokersDailyTsc() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptTotalBrokerageTcs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptDailyTransactionsSummary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInvoicesPeport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnGender() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeGetAccountingTransaction() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkCustomers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkCustomers_Expired() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkCustomerDealsSummary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkAmmanSuspendedContracts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptBrokersStatisticsReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnMarketClassification() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeprtSectors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptCommissionReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptCommissionForSecuritiesReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptSecurityStatisticsReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptCotractsReports() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptDailyVoucherReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkCustomersCheques() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializebrkPortfoliosExpressionReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeaccCashDeposition() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeaccChequeDeposition() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeaccTransfersDeposition() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptSharesPortfolioSchema() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInvoiceProfitability() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnSecurities() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptTotProfitability() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptMarginInterest() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptMarginCustomerPosition() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptMarginCustomerPositionTotal() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptMarginSecurities() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptUnSafeMarginCustomers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInitialMargin() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeStatementOfAccountsWithInterest() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeGetChartsOfAccounts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInternationalUndefinedCustomerCommission() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnInternationalDealsHeader() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnInternationalMArketsSummary() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInternationalBrokersCommissiom_US() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInternationalBrokersCommissiom() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInternationalCustomersCommission_US() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptInternationalCustomersCommission() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnGetInternationalVolume() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnInternationalInvoicesPrint_Options() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnInternationalMArketsSummary_Options() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnOptionsDealsHeader() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptOptionsRep() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptOptionsPortfolioSchema() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptPortfolioOptionsSchema() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptOpionBrokerPortfolioSchema() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnOptions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptOptions_Report() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnInternationalInvoicesPrint() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnCustomerInterestAccountForCorrection() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptCustomersInterestReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializerptTotalCustomersInterestReport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializecmnCustomersInterest() As Boolean
        Return false
    End Function
    
End Class
