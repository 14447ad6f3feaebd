Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    Private Sub InitClass()
        Me.DataSetName = "ds"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/ds.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = false
        Me.EnforceConstraints = true
        Me.tableprtSharesPortfolioTransactions = New prtSharesPortfolioTransactionsDataTable()
        MyBase.Tables.Add(Me.tableprtSharesPortfolioTransactions)
        Me.tablecmnSecurities = New cmnSecuritiesDataTable()
        MyBase.Tables.Add(Me.tablecmnSecurities)
        Me.tableprtBondPortfolioTransactions_select = New prtBondPortfolioTransactions_selectDataTable()
        MyBase.Tables.Add(Me.tableprtBondPortfolioTransactions_select)
        Me.tableprtFundsPortfolioTransactions_select = New prtFundsPortfolioTransactions_selectDataTable()
        MyBase.Tables.Add(Me.tableprtFundsPortfolioTransactions_select)
        Me.tableprtSharesPortfolioTransactions_Select = New prtSharesPortfolioTransactions_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtSharesPortfolioTransactions_Select)
        Me.tableaccTransactionHeader_SelectAll = New accTransactionHeader_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeader_SelectAll)
        Me.tableaccTransactionHeader_SelectUnchecked = New accTransactionHeader_SelectUncheckedDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeader_SelectUnchecked)
        Me.tableaccTransactionHeader_Select = New accTransactionHeader_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeader_Select)
        Me.tableprtFundsPortfolioTransactions_SelectUnChecked = New prtFundsPortfolioTransactions_SelectUnCheckedDataTable()
        MyBase.Tables.Add(Me.tableprtFundsPortfolioTransactions_SelectUnChecked)
        Me.tableprtFundsPortfolioTransactions_SelectAll = New prtFundsPortfolioTransactions_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtFundsPortfolioTransactions_SelectAll)
        Me.tableprtBondPortfolioTransactions_selectUnChecked = New prtBondPortfolioTransactions_selectUnCheckedDataTable()
        MyBase.Tables.Add(Me.tableprtBondPortfolioTransactions_selectUnChecked)
        Me.tableprtBondPortfolioTransactions_selectAll = New prtBondPortfolioTransactions_selectAllDataTable()
        MyBase.Tables.Add(Me.tableprtBondPortfolioTransactions_selectAll)
        Me.tableaccTransactionDetails_Select = New accTransactionDetails_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionDetails_Select)
        Me.tablerptSharesPortfolioRep_WithDate = New rptSharesPortfolioRep_WithDateDataTable()
        MyBase.Tables.Add(Me.tablerptSharesPortfolioRep_WithDate)
        Me.tablerptSharesPortfolioEvaluation = New rptSharesPortfolioEvaluationDataTable()
        MyBase.Tables.Add(Me.tablerptSharesPortfolioEvaluation)
        Me.tableprtPortfolioAssetAccounts_SelectToUpdate = New prtPortfolioAssetAccounts_SelectToUpdateDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioAssetAccounts_SelectToUpdate)
        Me.tableprtPortfolioAst = New prtPortfolioAstDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioAst)
        Me.tableprtPortfolios_Select = New prtPortfolios_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolios_Select)
        Me.tablecmnCountries_select = New cmnCountries_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnCountries_select)
        Me.tablecmnCities_select = New cmnCities_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnCities_select)
        Me.tableprtPortfolioBondAccounts_Select = New prtPortfolioBondAccounts_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioBondAccounts_Select)
        Me.tableprtPortfolioShareAccounts_Select = New prtPortfolioShareAccounts_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioShareAccounts_Select)
        Me.tableprtPortfolioFundAccounts_Select = New prtPortfolioFundAccounts_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioFundAccounts_Select)
        Me.tablecmnTransactionTypes = New cmnTransactionTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnTransactionTypes)
        Me.tableprtSubSectors = New prtSubSectorsDataTable()
        MyBase.Tables.Add(Me.tableprtSubSectors)
        Me.tableprtSectors = New prtSectorsDataTable()
        MyBase.Tables.Add(Me.tableprtSectors)
        Me.tableprtInvestmentTypes = New prtInvestmentTypesDataTable()
        MyBase.Tables.Add(Me.tableprtInvestmentTypes)
        Me.tablecmnCurrencies = New cmnCurrenciesDataTable()
        MyBase.Tables.Add(Me.tablecmnCurrencies)
        Me.tablecmnCountries = New cmnCountriesDataTable()
        MyBase.Tables.Add(Me.tablecmnCountries)
        Me.tableaccTransactionHeader = New accTransactionHeaderDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeader)
        Me.tablecmnFundTransTypes = New cmnFundTransTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnFundTransTypes)
        Me.tableprtPortfolios = New prtPortfoliosDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolios)
        Me.tableprtBondsClosingPrices_Select = New prtBondsClosingPrices_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtBondsClosingPrices_Select)
        Me.tablecmnBonds = New cmnBondsDataTable()
        MyBase.Tables.Add(Me.tablecmnBonds)
        Me.tableprtMarkets_select = New prtMarkets_selectDataTable()
        MyBase.Tables.Add(Me.tableprtMarkets_select)
        Me.tableSelectVoucherTypes = New SelectVoucherTypesDataTable()
        MyBase.Tables.Add(Me.tableSelectVoucherTypes)
        Me.tableprtSharesPortfolioTransactions_SelectAll = New prtSharesPortfolioTransactions_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtSharesPortfolioTransactions_SelectAll)
        Me.tableprtFundsClosingPrices = New prtFundsClosingPricesDataTable()
        MyBase.Tables.Add(Me.tableprtFundsClosingPrices)
        Me.tableprtSharesPortfolioTransactions_selectUnChecked = New prtSharesPortfolioTransactions_selectUnCheckedDataTable()
        MyBase.Tables.Add(Me.tableprtSharesPortfolioTransactions_selectUnChecked)
        Me.tablecmnBondsInterest_Select = New cmnBondsInterest_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnBondsInterest_Select)
        Me.tableaccNodes_Select = New accNodes_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccNodes_Select)
        Me.tableaccMemos = New accMemosDataTable()
        MyBase.Tables.Add(Me.tableaccMemos)
        Me.tableaccAccounts_Select = New accAccounts_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccAccounts_Select)
        Me.tableaccMemos_Select = New accMemos_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccMemos_Select)
        Me.tableprtFundsClosingPrices_Select = New prtFundsClosingPrices_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtFundsClosingPrices_Select)
        Me.tablecmnFunds = New cmnFundsDataTable()
        MyBase.Tables.Add(Me.tablecmnFunds)
        Me.tablerptBondsPortfolio = New rptBondsPortfolioDataTable()
        MyBase.Tables.Add(Me.tablerptBondsPortfolio)
        Me.tablecmnTitles_select = New cmnTitles_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnTitles_select)
        Me.tableprtSubSectors_select = New prtSubSectors_selectDataTable()
        MyBase.Tables.Add(Me.tableprtSubSectors_select)
        Me.tablecmnShortcuts_select = New cmnShortcuts_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnShortcuts_select)
        Me.tablecmnBroker = New cmnBrokerDataTable()
        MyBase.Tables.Add(Me.tablecmnBroker)
        Me.tablerptSharesPortfolio = New rptSharesPortfolioDataTable()
        MyBase.Tables.Add(Me.tablerptSharesPortfolio)
        Me.tableprtSectors_select = New prtSectors_selectDataTable()
        MyBase.Tables.Add(Me.tableprtSectors_select)
        Me.tablecmnRegions_select = New cmnRegions_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnRegions_select)
        Me.tableprtSharesClosingPrices_Select = New prtSharesClosingPrices_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtSharesClosingPrices_Select)
        Me.tableprtPortfolioTypes_Select = New prtPortfolioTypes_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioTypes_Select)
        Me.tableprtFundsPortfolioTransactions = New prtFundsPortfolioTransactionsDataTable()
        MyBase.Tables.Add(Me.tableprtFundsPortfolioTransactions)
        Me.tablerptFundsPortfolio = New rptFundsPortfolioDataTable()
        MyBase.Tables.Add(Me.tablerptFundsPortfolio)
        Me.tablecmnDocumentTypes_select = New cmnDocumentTypes_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnDocumentTypes_select)
        Me.tablecmnDeposits = New cmnDepositsDataTable()
        MyBase.Tables.Add(Me.tablecmnDeposits)
        Me.tablecmnBroker_Select = New cmnBroker_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnBroker_Select)
        Me.tablecmnBanks = New cmnBanksDataTable()
        MyBase.Tables.Add(Me.tablecmnBanks)
        Me.tableprtBondsClosingPrices = New prtBondsClosingPricesDataTable()
        MyBase.Tables.Add(Me.tableprtBondsClosingPrices)
        Me.tablecmnBrokers = New cmnBrokersDataTable()
        MyBase.Tables.Add(Me.tablecmnBrokers)
        Me.tableprtsplitPortfolio_select = New prtsplitPortfolio_selectDataTable()
        MyBase.Tables.Add(Me.tableprtsplitPortfolio_select)
        Me.tableprtSharesDividends_SelectUnChekced = New prtSharesDividends_SelectUnChekcedDataTable()
        MyBase.Tables.Add(Me.tableprtSharesDividends_SelectUnChekced)
        Me.tableprtSharesDividendsDetails_SelectAll = New prtSharesDividendsDetails_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtSharesDividendsDetails_SelectAll)
        Me.tableaccTransactionHeaderDividends_SelectAll = New accTransactionHeaderDividends_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeaderDividends_SelectAll)
        Me.tableprtShareFragmentation_SelectUnChekced = New prtShareFragmentation_SelectUnChekcedDataTable()
        MyBase.Tables.Add(Me.tableprtShareFragmentation_SelectUnChekced)
        Me.tableprtShareFragmentationDetails_SelectAll = New prtShareFragmentationDetails_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtShareFragmentationDetails_SelectAll)
        Me.tableprtSharesPortfolioTransactions_SelectAsIdFrg = New prtSharesPortfolioTransactions_SelectAsIdFrgDataTable()
        MyBase.Tables.Add(Me.tableprtSharesPortfolioTransactions_SelectAsIdFrg)
        Me.tableprtBondsInterest_selectAll = New prtBondsInterest_selectAllDataTable()
        MyBase.Tables.Add(Me.tableprtBondsInterest_selectAll)
        Me.tableprtBondInterestDetails_SelectAll = New prtBondInterestDetails_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtBondInterestDetails_SelectAll)
        Me.tableaccTransactionHeaderInterest_SelectAll = New accTransactionHeaderInterest_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeaderInterest_SelectAll)
        Me.tableprtBondsRedemption_SelectUnChekced = New prtBondsRedemption_SelectUnChekcedDataTable()
        MyBase.Tables.Add(Me.tableprtBondsRedemption_SelectUnChekced)
        Me.tableprtBondRedemptionDetails_SelectAll = New prtBondRedemptionDetails_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtBondRedemptionDetails_SelectAll)
        Me.tableprtBondPortfolioTransactions_selectAllRed = New prtBondPortfolioTransactions_selectAllRedDataTable()
        MyBase.Tables.Add(Me.tableprtBondPortfolioTransactions_selectAllRed)
        Me.tableaccTransactionDetails_SelectAll = New accTransactionDetails_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionDetails_SelectAll)
        Me.tableaccTransactionHeaderRedemtion_SelectAll = New accTransactionHeaderRedemtion_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionHeaderRedemtion_SelectAll)
        Me.tableprtSplits_SelectUnChekced = New prtSplits_SelectUnChekcedDataTable()
        MyBase.Tables.Add(Me.tableprtSplits_SelectUnChekced)
        Me.tableprtSplitsDetails_SelectAll = New prtSplitsDetails_SelectAllDataTable()
        MyBase.Tables.Add(Me.tableprtSplitsDetails_SelectAll)
        Me.tableprtSharesPortfolioTransactions_SelectAsId = New prtSharesPortfolioTransactions_SelectAsIdDataTable()
        MyBase.Tables.Add(Me.tableprtSharesPortfolioTransactions_SelectAsId)
        Me.tableprtSplits_Select = New prtSplits_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtSplits_Select)
        Me.tableprtSharesDividends_Select = New prtSharesDividends_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtSharesDividends_Select)
        Me.tableprtBondsInterest_Select = New prtBondsInterest_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtBondsInterest_Select)
        Me.tableprtBondsRedemption_Select = New prtBondsRedemption_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtBondsRedemption_Select)
        Me.tableprtSplitsDetails_Select = New prtSplitsDetails_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtSplitsDetails_Select)
        Me.tableprtBondInterestDetails_Select = New prtBondInterestDetails_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtBondInterestDetails_Select)
        Me.tableprtBondRedemptionDetails_Select = New prtBondRedemptionDetails_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtBondRedemptionDetails_Select)
        Me.tableprtShareDividendsDetails_Select = New prtShareDividendsDetails_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtShareDividendsDetails_Select)
        Me.tablecmnBrokers_Select = New cmnBrokers_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnBrokers_Select)
        Me.tableprtInvestmentTypes_Select = New prtInvestmentTypes_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtInvestmentTypes_Select)
        Me.tablecmnBonds_select = New cmnBonds_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnBonds_select)
        Me.tablecmnFunds_Select = New cmnFunds_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnFunds_Select)
        Me.tablecmnCurrencies_select = New cmnCurrencies_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnCurrencies_select)
        Me.tableaccTransactionDeposition_Select = New accTransactionDeposition_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccTransactionDeposition_Select)
        Me.tableaccBanksCashes_select = New accBanksCashes_selectDataTable()
        MyBase.Tables.Add(Me.tableaccBanksCashes_select)
        Me.tableaccBanksCachesTypes = New accBanksCachesTypesDataTable()
        MyBase.Tables.Add(Me.tableaccBanksCachesTypes)
        Me.tableaccBanksCaches_select = New accBanksCaches_selectDataTable()
        MyBase.Tables.Add(Me.tableaccBanksCaches_select)
        Me.tableaccBanks_select = New accBanks_selectDataTable()
        MyBase.Tables.Add(Me.tableaccBanks_select)
        Me.tableaccCachs_select = New accCachs_selectDataTable()
        MyBase.Tables.Add(Me.tableaccCachs_select)
        Me.tableaccSubCaches_select = New accSubCaches_selectDataTable()
        MyBase.Tables.Add(Me.tableaccSubCaches_select)
        Me.tableaccBanks = New accBanksDataTable()
        MyBase.Tables.Add(Me.tableaccBanks)
        Me.tablecmnDayofWeek = New cmnDayofWeekDataTable()
        MyBase.Tables.Add(Me.tablecmnDayofWeek)
        Me.tablecmnHolidays_Select = New cmnHolidays_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnHolidays_Select)
        Me.tablecmnBanks_select = New cmnBanks_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnBanks_select)
        Me.tablecmnBranches_select = New cmnBranches_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnBranches_select)
        Me.tablecmnNationalities_select = New cmnNationalities_selectDataTable()
        MyBase.Tables.Add(Me.tablecmnNationalities_select)
        Me.tablebrkInternalBrokersUsers_Select = New brkInternalBrokersUsers_SelectDataTable()
        MyBase.Tables.Add(Me.tablebrkInternalBrokersUsers_Select)
        Me.tableprtMarkets = New prtMarketsDataTable()
        MyBase.Tables.Add(Me.tableprtMarkets)
        Me.tablebrkInternalBrokers_Select = New brkInternalBrokers_SelectDataTable()
        MyBase.Tables.Add(Me.tablebrkInternalBrokers_Select)
        Me.tablecmnProfitabilitySetup_Select = New cmnProfitabilitySetup_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnProfitabilitySetup_Select)
        Me.tablecmnInternationalBrokers_Select = New cmnInternationalBrokers_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalBrokers_Select)
        Me.tablecmnInternationalMarkets = New cmnInternationalMarketsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarkets)
        Me.tablecmnInternationalAccountTypes_Select = New cmnInternationalAccountTypes_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalAccountTypes_Select)
        Me.tablecmnInternationalCustomerCommissionRanges = New cmnInternationalCustomerCommissionRangesDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalCustomerCommissionRanges)
        Me.tablecmnInternationalUSBrokerCommissionRanges = New cmnInternationalUSBrokerCommissionRangesDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalUSBrokerCommissionRanges)
        Me.tablecmnGetInternationalInvoices_Regional = New cmnGetInternationalInvoices_RegionalDataTable()
        MyBase.Tables.Add(Me.tablecmnGetInternationalInvoices_Regional)
        Me.tablecmnInternationalMarketsPosting = New cmnInternationalMarketsPostingDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarketsPosting)
        Me.tablecmnInternationalMarkets_Select = New cmnInternationalMarkets_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarkets_Select)
        Me.tablecmnInternationalCompanyPortfolioAccounts_Select = New cmnInternationalCompanyPortfolioAccounts_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalCompanyPortfolioAccounts_Select)
        Me.tablecmnInternationalMarketCustomers_Select = New cmnInternationalMarketCustomers_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarketCustomers_Select)
        Me.tablecmnInternationalMarketCustomersDetails = New cmnInternationalMarketCustomersDetailsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarketCustomersDetails)
        Me.tablecmnInternationalMarketFundCustomersDetails = New cmnInternationalMarketFundCustomersDetailsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarketFundCustomersDetails)
        Me.tablecmnInternationalMarketsFundsDetails = New cmnInternationalMarketsFundsDetailsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarketsFundsDetails)
        Me.tablecmnOptions_Select = New cmnOptions_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnOptions_Select)
        Me.tablecmnOptionsDealsHeader_Select = New cmnOptionsDealsHeader_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnOptionsDealsHeader_Select)
        Me.tablecmnOptionsDealsDetails = New cmnOptionsDealsDetailsDataTable()
        MyBase.Tables.Add(Me.tablecmnOptionsDealsDetails)
        Me.tablecmnGetInternationalInvoices_Options = New cmnGetInternationalInvoices_OptionsDataTable()
        MyBase.Tables.Add(Me.tablecmnGetInternationalInvoices_Options)
        Me.tableprtPortfolioTypes = New prtPortfolioTypesDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioTypes)
        Me.tablecmnMarginCustomers_Select = New cmnMarginCustomers_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnMarginCustomers_Select)
        Me.tableprtOptionsClosingPrices_Select = New prtOptionsClosingPrices_SelectDataTable()
        MyBase.Tables.Add(Me.tableprtOptionsClosingPrices_Select)
        Me.tablecmnInterantionalMarketsBrokers_Select = New cmnInterantionalMarketsBrokers_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInterantionalMarketsBrokers_Select)
        Me.tablecmnInternationalDealsHeader_Select = New cmnInternationalDealsHeader_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalDealsHeader_Select)
        Me.tablecmnInternationalDealsDetails = New cmnInternationalDealsDetailsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalDealsDetails)
        Me.tablecmnSecurities_Select = New cmnSecurities_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnSecurities_Select)
        Me.tableaccCashDeposition_Select = New accCashDeposition_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccCashDeposition_Select)
        Me.tableaccChequeDeposition_Select = New accChequeDeposition_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccChequeDeposition_Select)
        Me.tableaccTransfersDeposition_Select = New accTransfersDeposition_SelectDataTable()
        MyBase.Tables.Add(Me.tableaccTransfersDeposition_Select)
        Me.tablebrkCustomersCheques_Select = New brkCustomersCheques_SelectDataTable()
        MyBase.Tables.Add(Me.tablebrkCustomersCheques_Select)
        Me.tablecmnCustomersInterestFacilities_Select = New cmnCustomersInterestFacilities_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterestFacilities_Select)
        Me.tablecmnCustomersInterest_SelectInterest = New cmnCustomersInterest_SelectInterestDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterest_SelectInterest)
        Me.tablecmnCustomersInterestNodes_Select = New cmnCustomersInterestNodes_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterestNodes_Select)
        Me.tablecmnCustomersInterest_Select = New cmnCustomersInterest_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterest_Select)
        Me.tablecmnCustomerInterestAccountTypes_Select = New cmnCustomerInterestAccountTypes_SelectDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomerInterestAccountTypes_Select)
        Me.tabledtEditREbates = New dtEditREbatesDataTable()
        MyBase.Tables.Add(Me.tabledtEditREbates)
        Me.tabledtInterestEditREbates = New dtInterestEditREbatesDataTable()
        MyBase.Tables.Add(Me.tabledtInterestEditREbates)
    End Sub
    
    Private Function ShouldSerializeprtSharesPortfolioTransactions() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnSecurities() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtBondPortfolioTransactions_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtFundsPortfolioTransactions_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSharesPortfolioTransactions_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccTransactionHeader_SelectAll() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccTransactionHeader_SelectUnchecked() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccTransactionHeader_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtFundsPortfolioTransactions_SelectUnChecked() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtFundsPortfolioTransactions_SelectAll() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtBondPortfolioTransactions_selectUnChecked() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtBondPortfolioTransactions_selectAll() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccTransactionDetails_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializerptSharesPortfolioRep_WithDate() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializerptSharesPortfolioEvaluation() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolioAssetAccounts_SelectToUpdate() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolioAst() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolios_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnCountries_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnCities_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolioBondAccounts_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolioShareAccounts_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolioFundAccounts_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnTransactionTypes() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSubSectors() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSectors() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtInvestmentTypes() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnCurrencies() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnCountries() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccTransactionHeader() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnFundTransTypes() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolios() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtBondsClosingPrices_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnBonds() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtMarkets_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSelectVoucherTypes() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSharesPortfolioTransactions_SelectAll() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtFundsClosingPrices() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSharesPortfolioTransactions_selectUnChecked() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnBondsInterest_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccNodes_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccMemos() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccAccounts_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeaccMemos_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtFundsClosingPrices_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnFunds() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializerptBondsPortfolio() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnTitles_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSubSectors_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnShortcuts_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnBroker() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializerptSharesPortfolio() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSectors_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnRegions_select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtSharesClosingPrices_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtPortfolioTypes_Select() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeprtFundsPortfolioTransactions() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializerptFundsPortfolio() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecmnDocumentTypes_select() As Boolean
        Return false
    End Function
    
End Class
