Option Strict Off
Option Explicit On

Partial Public Class dsReports
    Inherits Global.System.Data.DataSet
    
    Private tablerptMarginCustomerPositionTotal As rptMarginCustomerPositionTotalDataTable
    
    Private tablerptMarginSecurities As rptMarginSecuritiesDataTable
    
    Private tablerptUnSafeMarginCustomers As rptUnSafeMarginCustomersDataTable
    
    Private tablerptInitialMargin As rptInitialMarginDataTable
    
    Private tableStatementOfAccountsWithInterest As StatementOfAccountsWithInterestDataTable
    
    Private tableGetChartsOfAccounts As GetChartsOfAccountsDataTable
    
    Private tablerptInternationalUndefinedCustomerCommission As rptInternationalUndefinedCustomerCommissionDataTable
    
    Private tablecmnInternationalDealsHeader As cmnInternationalDealsHeaderDataTable
    
    Private tablecmnInternationalMArketsSummary As cmnInternationalMArketsSummaryDataTable
    
    Private tablerptInternationalBrokersCommissiom_US As rptInternationalBrokersCommissiom_USDataTable
    
    Private tablerptInternationalBrokersCommissiom As rptInternationalBrokersCommissiomDataTable
    
    Private tablerptInternationalCustomersCommission_US As rptInternationalCustomersCommission_USDataTable
    
    Private tablerptInternationalCustomersCommission As rptInternationalCustomersCommissionDataTable
    
    Private tablecmnGetInternationalVolume As cmnGetInternationalVolumeDataTable
    
    Private tablecmnInternationalInvoicesPrint_Options As cmnInternationalInvoicesPrint_OptionsDataTable
    
    Private tablecmnInternationalMArketsSummary_Options As cmnInternationalMArketsSummary_OptionsDataTable
    
    Private tablecmnOptionsDealsHeader As cmnOptionsDealsHeaderDataTable
    
    Private tablerptOptionsRep As rptOptionsRepDataTable
    
    Private tablerptOptionsPortfolioSchema As rptOptionsPortfolioSchemaDataTable
    
    Private tablerptPortfolioOptionsSchema As rptPortfolioOptionsSchemaDataTable
    
    Private tablerptOpionBrokerPortfolioSchema As rptOpionBrokerPortfolioSchemaDataTable
    
    Private tablecmnOptions As cmnOptionsDataTable
    
    Private tablerptOptions_Report As rptOptions_ReportDataTable
    
    Private tablecmnInternationalInvoicesPrint As cmnInternationalInvoicesPrintDataTable
    
    Private tablecmnCustomerInterestAccountForCorrection As cmnCustomerInterestAccountForCorrectionDataTable
    
    Private tablerptCustomersInterestReport As rptCustomersInterestReportDataTable
    
    Private tablerptTotalCustomersInterestReport As rptTotalCustomersInterestReportDataTable
    
    Private tablecmnCustomersInterest As cmnCustomersInterestDataTable
    
    Private tablecmnCustomersInterest_Facilities As cmnCustomersInterest_FacilitiesDataTable
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptMarginCustomerPositionTotal() As rptMarginCustomerPositionTotalDataTable
        Get
            Return Me.tablerptMarginCustomerPositionTotal
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptMarginSecurities() As rptMarginSecuritiesDataTable
        Get
            Return Me.tablerptMarginSecurities
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptUnSafeMarginCustomers() As rptUnSafeMarginCustomersDataTable
        Get
            Return Me.tablerptUnSafeMarginCustomers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptInitialMargin() As rptInitialMarginDataTable
        Get
            Return Me.tablerptInitialMargin
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property StatementOfAccountsWithInterest() As StatementOfAccountsWithInterestDataTable
        Get
            Return Me.tableStatementOfAccountsWithInterest
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GetChartsOfAccounts() As GetChartsOfAccountsDataTable
        Get
            Return Me.tableGetChartsOfAccounts
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptInternationalUndefinedCustomerCommission() As rptInternationalUndefinedCustomerCommissionDataTable
        Get
            Return Me.tablerptInternationalUndefinedCustomerCommission
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnInternationalDealsHeader() As cmnInternationalDealsHeaderDataTable
        Get
            Return Me.tablecmnInternationalDealsHeader
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnInternationalMArketsSummary() As cmnInternationalMArketsSummaryDataTable
        Get
            Return Me.tablecmnInternationalMArketsSummary
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptInternationalBrokersCommissiom_US() As rptInternationalBrokersCommissiom_USDataTable
        Get
            Return Me.tablerptInternationalBrokersCommissiom_US
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptInternationalBrokersCommissiom() As rptInternationalBrokersCommissiomDataTable
        Get
            Return Me.tablerptInternationalBrokersCommissiom
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptInternationalCustomersCommission_US() As rptInternationalCustomersCommission_USDataTable
        Get
            Return Me.tablerptInternationalCustomersCommission_US
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptInternationalCustomersCommission() As rptInternationalCustomersCommissionDataTable
        Get
            Return Me.tablerptInternationalCustomersCommission
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnGetInternationalVolume() As cmnGetInternationalVolumeDataTable
        Get
            Return Me.tablecmnGetInternationalVolume
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnInternationalInvoicesPrint_Options() As cmnInternationalInvoicesPrint_OptionsDataTable
        Get
            Return Me.tablecmnInternationalInvoicesPrint_Options
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnInternationalMArketsSummary_Options() As cmnInternationalMArketsSummary_OptionsDataTable
        Get
            Return Me.tablecmnInternationalMArketsSummary_Options
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnOptionsDealsHeader() As cmnOptionsDealsHeaderDataTable
        Get
            Return Me.tablecmnOptionsDealsHeader
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptOptionsRep() As rptOptionsRepDataTable
        Get
            Return Me.tablerptOptionsRep
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptOptionsPortfolioSchema() As rptOptionsPortfolioSchemaDataTable
        Get
            Return Me.tablerptOptionsPortfolioSchema
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptPortfolioOptionsSchema() As rptPortfolioOptionsSchemaDataTable
        Get
            Return Me.tablerptPortfolioOptionsSchema
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptOpionBrokerPortfolioSchema() As rptOpionBrokerPortfolioSchemaDataTable
        Get
            Return Me.tablerptOpionBrokerPortfolioSchema
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnOptions() As cmnOptionsDataTable
        Get
            Return Me.tablecmnOptions
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptOptions_Report() As rptOptions_ReportDataTable
        Get
            Return Me.tablerptOptions_Report
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnInternationalInvoicesPrint() As cmnInternationalInvoicesPrintDataTable
        Get
            Return Me.tablecmnInternationalInvoicesPrint
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnCustomerInterestAccountForCorrection() As cmnCustomerInterestAccountForCorrectionDataTable
        Get
            Return Me.tablecmnCustomerInterestAccountForCorrection
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptCustomersInterestReport() As rptCustomersInterestReportDataTable
        Get
            Return Me.tablerptCustomersInterestReport
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property rptTotalCustomersInterestReport() As rptTotalCustomersInterestReportDataTable
        Get
            Return Me.tablerptTotalCustomersInterestReport
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnCustomersInterest() As cmnCustomersInterestDataTable
        Get
            Return Me.tablecmnCustomersInterest
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnCustomersInterest_Facilities() As cmnCustomersInterest_FacilitiesDataTable
        Get
            Return Me.tablecmnCustomersInterest_Facilities
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsReports = CType(MyBase.Clone,dsReports)
        cln.InitVars
        Return cln
    End Function
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
        ds.ReadXml(reader)
        If (Not (ds.Tables("rptDefiningTable")) Is Nothing) Then
            Me.Tables.Add(New rptDefiningTableDataTable(ds.Tables("rptDefiningTable")))
        End If
        If (Not (ds.Tables("rptBrokerageTransactions")) Is Nothing) Then
            Me.Tables.Add(New rptBrokerageTransactionsDataTable(ds.Tables("rptBrokerageTransactions")))
        End If
        If (Not (ds.Tables("brkBrokersDailyTsc")) Is Nothing) Then
            Me.Tables.Add(New brkBrokersDailyTscDataTable(ds.Tables("brkBrokersDailyTsc")))
        End If
        If (Not (ds.Tables("rptTotalBrokerageTcs")) Is Nothing) Then
            Me.Tables.Add(New rptTotalBrokerageTcsDataTable(ds.Tables("rptTotalBrokerageTcs")))
        End If
        If (Not (ds.Tables("rptDailyTransactionsSummary")) Is Nothing) Then
            Me.Tables.Add(New rptDailyTransactionsSummaryDataTable(ds.Tables("rptDailyTransactionsSummary")))
        End If
        If (Not (ds.Tables("rptInvoicesPeport")) Is Nothing) Then
            Me.Tables.Add(New rptInvoicesPeportDataTable(ds.Tables("rptInvoicesPeport")))
        End If
        If (Not (ds.Tables("cmnGender")) Is Nothing) Then
            Me.Tables.Add(New cmnGenderDataTable(ds.Tables("cmnGender")))
        End If
        If (Not (ds.Tables("GetAccountingTransaction")) Is Nothing) Then
            Me.Tables.Add(New GetAccountingTransactionDataTable(ds.Tables("GetAccountingTransaction")))
        End If
        If (Not (ds.Tables("brkCustomers")) Is Nothing) Then
            Me.Tables.Add(New brkCustomersDataTable(ds.Tables("brkCustomers")))
        End If
        If (Not (ds.Tables("brkCustomers_Expired")) Is Nothing) Then
            Me.Tables.Add(New brkCustomers_ExpiredDataTable(ds.Tables("brkCustomers_Expired")))
        End If
        If (Not (ds.Tables("brkCustomerDealsSummary")) Is Nothing) Then
            Me.Tables.Add(New brkCustomerDealsSummaryDataTable(ds.Tables("brkCustomerDealsSummary")))
        End If
        If (Not (ds.Tables("brkAmmanSuspendedContracts")) Is Nothing) Then
            Me.Tables.Add(New brkAmmanSuspendedContractsDataTable(ds.Tables("brkAmmanSuspendedContracts")))
        End If
        If (Not (ds.Tables("rptBrokersStatisticsReport")) Is Nothing) Then
            Me.Tables.Add(New rptBrokersStatisticsReportDataTable(ds.Tables("rptBrokersStatisticsReport")))
        End If
        If (Not (ds.Tables("cmnMarketClassification")) Is Nothing) Then
            Me.Tables.Add(New cmnMarketClassificationDataTable(ds.Tables("cmnMarketClassification")))
        End If
        If (Not (ds.Tables("prtSectors")) Is Nothing) Then
            Me.Tables.Add(New prtSectorsDataTable(ds.Tables("prtSectors")))
        End If
        If (Not (ds.Tables("rptCommissionReport")) Is Nothing) Then
            Me.Tables.Add(New rptCommissionReportDataTable(ds.Tables("rptCommissionReport")))
        End If
        If (Not (ds.Tables("rptCommissionForSecuritiesReport")) Is Nothing) Then
            Me.Tables.Add(New rptCommissionForSecuritiesReportDataTable(ds.Tables("rptCommissionForSecuritiesReport")))
        End If
        If (Not (ds.Tables("rptSecurityStatisticsReport")) Is Nothing) Then
            Me.Tables.Add(New rptSecurityStatisticsReportDataTable(ds.Tables("rptSecurityStatisticsReport")))
        End If
        If (Not (ds.Tables("rptCotractsReports")) Is Nothing) Then
            Me.Tables.Add(New rptCotractsReportsDataTable(ds.Tables("rptCotractsReports")))
        End If
        If (Not (ds.Tables("rptDailyVoucherReport")) Is Nothing) Then
            Me.Tables.Add(New rptDailyVoucherReportDataTable(ds.Tables("rptDailyVoucherReport")))
        End If
        If (Not (ds.Tables("brkCustomersCheques")) Is Nothing) Then
            Me.Tables.Add(New brkCustomersChequesDataTable(ds.Tables("brkCustomersCheques")))
        End If
        If (Not (ds.Tables("brkPortfoliosExpressionReport")) Is Nothing) Then
            Me.Tables.Add(New brkPortfoliosExpressionReportDataTable(ds.Tables("brkPortfoliosExpressionReport")))
        End If
        If (Not (ds.Tables("accCashDeposition")) Is Nothing) Then
            Me.Tables.Add(New accCashDepositionDataTable(ds.Tables("accCashDeposition")))
        End If
        If (Not (ds.Tables("accChequeDeposition")) Is Nothing) Then
            Me.Tables.Add(New accChequeDepositionDataTable(ds.Tables("accChequeDeposition")))
        End If
        If (Not (ds.Tables("accTransfersDeposition")) Is Nothing) Then
            Me.Tables.Add(New accTransfersDepositionDataTable(ds.Tables("accTransfersDeposition")))
        End If
        If (Not (ds.Tables("rptSharesPortfolioSchema")) Is Nothing) Then
            Me.Tables.Add(New rptSharesPortfolioSchemaDataTable(ds.Tables("rptSharesPortfolioSchema")))
        End If
        If (Not (ds.Tables("rptInvoiceProfitability")) Is Nothing) Then
            Me.Tables.Add(New rptInvoiceProfitabilityDataTable(ds.Tables("rptInvoiceProfitability")))
        End If
        If (Not (ds.Tables("cmnSecurities")) Is Nothing) Then
            Me.Tables.Add(New cmnSecuritiesDataTable(ds.Tables("cmnSecurities")))
        End If
        If (Not (ds.Tables("rptTotProfitability")) Is Nothing) Then
            Me.Tables.Add(New rptTotProfitabilityDataTable(ds.Tables("rptTotProfitability")))
        End If
        If (Not (ds.Tables("rptMarginInterest")) Is Nothing) Then
            Me.Tables.Add(New rptMarginInterestDataTable(ds.Tables("rptMarginInterest")))
        End If
        If (Not (ds.Tables("rptMarginCustomerPosition")) Is Nothing) Then
            Me.Tables.Add(New rptMarginCustomerPositionDataTable(ds.Tables("rptMarginCustomerPosition")))
        End If
        If (Not (ds.Tables("rptMarginCustomerPositionTotal")) Is Nothing) Then
            Me.Tables.Add(New rptMarginCustomerPositionTotalDataTable(ds.Tables("rptMarginCustomerPositionTotal")))
        End If
        If (Not (ds.Tables("rptMarginSecurities")) Is Nothing) Then
            Me.Tables.Add(New rptMarginSecuritiesDataTable(ds.Tables("rptMarginSecurities")))
        End If
        If (Not (ds.Tables("rptUnSafeMarginCustomers")) Is Nothing) Then
            Me.Tables.Add(New rptUnSafeMarginCustomersDataTable(ds.Tables("rptUnSafeMarginCustomers")))
        End If
        If (Not (ds.Tables("rptInitialMargin")) Is Nothing) Then
            Me.Tables.Add(New rptInitialMarginDataTable(ds.Tables("rptInitialMargin")))
        End If
        If (Not (ds.Tables("StatementOfAccountsWithInterest")) Is Nothing) Then
            Me.Tables.Add(New StatementOfAccountsWithInterestDataTable(ds.Tables("StatementOfAccountsWithInterest")))
        End If
        If (Not (ds.Tables("GetChartsOfAccounts")) Is Nothing) Then
            Me.Tables.Add(New GetChartsOfAccountsDataTable(ds.Tables("GetChartsOfAccounts")))
        End If
        If (Not (ds.Tables("rptInternationalUndefinedCustomerCommission")) Is Nothing) Then
            Me.Tables.Add(New rptInternationalUndefinedCustomerCommissionDataTable(ds.Tables("rptInternationalUndefinedCustomerCommission")))
        End If
        If (Not (ds.Tables("cmnInternationalDealsHeader")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalDealsHeaderDataTable(ds.Tables("cmnInternationalDealsHeader")))
        End If
        If (Not (ds.Tables("cmnInternationalMArketsSummary")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMArketsSummaryDataTable(ds.Tables("cmnInternationalMArketsSummary")))
        End If
        If (Not (ds.Tables("rptInternationalBrokersCommissiom_US")) Is Nothing) Then
            Me.Tables.Add(New rptInternationalBrokersCommissiom_USDataTable(ds.Tables("rptInternationalBrokersCommissiom_US")))
        End If
        If (Not (ds.Tables("rptInternationalBrokersCommissiom")) Is Nothing) Then
            Me.Tables.Add(New rptInternationalBrokersCommissiomDataTable(ds.Tables("rptInternationalBrokersCommissiom")))
        End If
        If (Not (ds.Tables("rptInternationalCustomersCommission_US")) Is Nothing) Then
            Me.Tables.Add(New rptInternationalCustomersCommission_USDataTable(ds.Tables("rptInternationalCustomersCommission_US")))
        End If
        If (Not (ds.Tables("rptInternationalCustomersCommission")) Is Nothing) Then
            Me.Tables.Add(New rptInternationalCustomersCommissionDataTable(ds.Tables("rptInternationalCustomersCommission")))
        End If
        If (Not (ds.Tables("cmnGetInternationalVolume")) Is Nothing) Then
            Me.Tables.Add(New cmnGetInternationalVolumeDataTable(ds.Tables("cmnGetInternationalVolume")))
        End If
        If (Not (ds.Tables("cmnInternationalInvoicesPrint_Options")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalInvoicesPrint_OptionsDataTable(ds.Tables("cmnInternationalInvoicesPrint_Options")))
        End If
        If (Not (ds.Tables("cmnInternationalMArketsSummary_Options")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMArketsSummary_OptionsDataTable(ds.Tables("cmnInternationalMArketsSummary_Options")))
        End If
        If (Not (ds.Tables("cmnOptionsDealsHeader")) Is Nothing) Then
            Me.Tables.Add(New cmnOptionsDealsHeaderDataTable(ds.Tables("cmnOptionsDealsHeader")))
        End If
        If (Not (ds.Tables("rptOptionsRep")) Is Nothing) Then
            Me.Tables.Add(New rptOptionsRepDataTable(ds.Tables("rptOptionsRep")))
        End If
        If (Not (ds.Tables("rptOptionsPortfolioSchema")) Is Nothing) Then
            Me.Tables.Add(New rptOptionsPortfolioSchemaDataTable(ds.Tables("rptOptionsPortfolioSchema")))
        End If
        If (Not (ds.Tables("rptPortfolioOptionsSchema")) Is Nothing) Then
            Me.Tables.Add(New rptPortfolioOptionsSchemaDataTable(ds.Tables("rptPortfolioOptionsSchema")))
        End If
        If (Not (ds.Tables("rptOpionBrokerPortfolioSchema")) Is Nothing) Then
            Me.Tables.Add(New rptOpionBrokerPortfolioSchemaDataTable(ds.Tables("rptOpionBrokerPortfolioSchema")))
        End If
        If (Not (ds.Tables("cmnOptions")) Is Nothing) Then
            Me.Tables.Add(New cmnOptionsDataTable(ds.Tables("cmnOptions")))
        End If
        If (Not (ds.Tables("rptOptions_Report")) Is Nothing) Then
            Me.Tables.Add(New rptOptions_ReportDataTable(ds.Tables("rptOptions_Report")))
        End If
        If (Not (ds.Tables("cmnInternationalInvoicesPrint")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalInvoicesPrintDataTable(ds.Tables("cmnInternationalInvoicesPrint")))
        End If
        If (Not (ds.Tables("cmnCustomerInterestAccountForCorrection")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomerInterestAccountForCorrectionDataTable(ds.Tables("cmnCustomerInterestAccountForCorrection")))
        End If
        If (Not (ds.Tables("rptCustomersInterestReport")) Is Nothing) Then
            Me.Tables.Add(New rptCustomersInterestReportDataTable(ds.Tables("rptCustomersInterestReport")))
        End If
        If (Not (ds.Tables("rptTotalCustomersInterestReport")) Is Nothing) Then
            Me.Tables.Add(New rptTotalCustomersInterestReportDataTable(ds.Tables("rptTotalCustomersInterestReport")))
        End If
        If (Not (ds.Tables("cmnCustomersInterest")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomersInterestDataTable(ds.Tables("cmnCustomersInterest")))
        End If
        If (Not (ds.Tables("cmnCustomersInterest_Facilities")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomersInterest_FacilitiesDataTable(ds.Tables("cmnCustomersInterest_Facilities")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars
    End Sub
    
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
End Class
