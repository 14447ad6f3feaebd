Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
        ds.ReadXml(reader)
        If (Not (ds.Tables("prtSharesPortfolioTransactions")) Is Nothing) Then
            Me.Tables.Add(New prtSharesPortfolioTransactionsDataTable(ds.Tables("prtSharesPortfolioTransactions")))
        End If
        If (Not (ds.Tables("cmnSecurities")) Is Nothing) Then
            Me.Tables.Add(New cmnSecuritiesDataTable(ds.Tables("cmnSecurities")))
        End If
        If (Not (ds.Tables("prtBondPortfolioTransactions_select")) Is Nothing) Then
            Me.Tables.Add(New prtBondPortfolioTransactions_selectDataTable(ds.Tables("prtBondPortfolioTransactions_select")))
        End If
        If (Not (ds.Tables("prtFundsPortfolioTransactions_select")) Is Nothing) Then
            Me.Tables.Add(New prtFundsPortfolioTransactions_selectDataTable(ds.Tables("prtFundsPortfolioTransactions_select")))
        End If
        If (Not (ds.Tables("prtSharesPortfolioTransactions_Select")) Is Nothing) Then
            Me.Tables.Add(New prtSharesPortfolioTransactions_SelectDataTable(ds.Tables("prtSharesPortfolioTransactions_Select")))
        End If
        If (Not (ds.Tables("accTransactionHeader_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeader_SelectAllDataTable(ds.Tables("accTransactionHeader_SelectAll")))
        End If
        If (Not (ds.Tables("accTransactionHeader_SelectUnchecked")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeader_SelectUncheckedDataTable(ds.Tables("accTransactionHeader_SelectUnchecked")))
        End If
        If (Not (ds.Tables("accTransactionHeader_Select")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeader_SelectDataTable(ds.Tables("accTransactionHeader_Select")))
        End If
        If (Not (ds.Tables("prtFundsPortfolioTransactions_SelectUnChecked")) Is Nothing) Then
            Me.Tables.Add(New prtFundsPortfolioTransactions_SelectUnCheckedDataTable(ds.Tables("prtFundsPortfolioTransactions_SelectUnChecked")))
        End If
        If (Not (ds.Tables("prtFundsPortfolioTransactions_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtFundsPortfolioTransactions_SelectAllDataTable(ds.Tables("prtFundsPortfolioTransactions_SelectAll")))
        End If
        If (Not (ds.Tables("prtBondPortfolioTransactions_selectUnChecked")) Is Nothing) Then
            Me.Tables.Add(New prtBondPortfolioTransactions_selectUnCheckedDataTable(ds.Tables("prtBondPortfolioTransactions_selectUnChecked")))
        End If
        If (Not (ds.Tables("prtBondPortfolioTransactions_selectAll")) Is Nothing) Then
            Me.Tables.Add(New prtBondPortfolioTransactions_selectAllDataTable(ds.Tables("prtBondPortfolioTransactions_selectAll")))
        End If
        If (Not (ds.Tables("accTransactionDetails_Select")) Is Nothing) Then
            Me.Tables.Add(New accTransactionDetails_SelectDataTable(ds.Tables("accTransactionDetails_Select")))
        End If
        If (Not (ds.Tables("rptSharesPortfolioRep_WithDate")) Is Nothing) Then
            Me.Tables.Add(New rptSharesPortfolioRep_WithDateDataTable(ds.Tables("rptSharesPortfolioRep_WithDate")))
        End If
        If (Not (ds.Tables("rptSharesPortfolioEvaluation")) Is Nothing) Then
            Me.Tables.Add(New rptSharesPortfolioEvaluationDataTable(ds.Tables("rptSharesPortfolioEvaluation")))
        End If
        If (Not (ds.Tables("prtPortfolioAssetAccounts_SelectToUpdate")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioAssetAccounts_SelectToUpdateDataTable(ds.Tables("prtPortfolioAssetAccounts_SelectToUpdate")))
        End If
        If (Not (ds.Tables("prtPortfolioAst")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioAstDataTable(ds.Tables("prtPortfolioAst")))
        End If
        If (Not (ds.Tables("prtPortfolios_Select")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolios_SelectDataTable(ds.Tables("prtPortfolios_Select")))
        End If
        If (Not (ds.Tables("cmnCountries_select")) Is Nothing) Then
            Me.Tables.Add(New cmnCountries_selectDataTable(ds.Tables("cmnCountries_select")))
        End If
        If (Not (ds.Tables("cmnCities_select")) Is Nothing) Then
            Me.Tables.Add(New cmnCities_selectDataTable(ds.Tables("cmnCities_select")))
        End If
        If (Not (ds.Tables("prtPortfolioBondAccounts_Select")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioBondAccounts_SelectDataTable(ds.Tables("prtPortfolioBondAccounts_Select")))
        End If
        If (Not (ds.Tables("prtPortfolioShareAccounts_Select")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioShareAccounts_SelectDataTable(ds.Tables("prtPortfolioShareAccounts_Select")))
        End If
        If (Not (ds.Tables("prtPortfolioFundAccounts_Select")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioFundAccounts_SelectDataTable(ds.Tables("prtPortfolioFundAccounts_Select")))
        End If
        If (Not (ds.Tables("cmnTransactionTypes")) Is Nothing) Then
            Me.Tables.Add(New cmnTransactionTypesDataTable(ds.Tables("cmnTransactionTypes")))
        End If
        If (Not (ds.Tables("prtSubSectors")) Is Nothing) Then
            Me.Tables.Add(New prtSubSectorsDataTable(ds.Tables("prtSubSectors")))
        End If
        If (Not (ds.Tables("prtSectors")) Is Nothing) Then
            Me.Tables.Add(New prtSectorsDataTable(ds.Tables("prtSectors")))
        End If
        If (Not (ds.Tables("prtInvestmentTypes")) Is Nothing) Then
            Me.Tables.Add(New prtInvestmentTypesDataTable(ds.Tables("prtInvestmentTypes")))
        End If
        If (Not (ds.Tables("cmnCurrencies")) Is Nothing) Then
            Me.Tables.Add(New cmnCurrenciesDataTable(ds.Tables("cmnCurrencies")))
        End If
        If (Not (ds.Tables("cmnCountries")) Is Nothing) Then
            Me.Tables.Add(New cmnCountriesDataTable(ds.Tables("cmnCountries")))
        End If
        If (Not (ds.Tables("accTransactionHeader")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeaderDataTable(ds.Tables("accTransactionHeader")))
        End If
        If (Not (ds.Tables("cmnFundTransTypes")) Is Nothing) Then
            Me.Tables.Add(New cmnFundTransTypesDataTable(ds.Tables("cmnFundTransTypes")))
        End If
        If (Not (ds.Tables("prtPortfolios")) Is Nothing) Then
            Me.Tables.Add(New prtPortfoliosDataTable(ds.Tables("prtPortfolios")))
        End If
        If (Not (ds.Tables("prtBondsClosingPrices_Select")) Is Nothing) Then
            Me.Tables.Add(New prtBondsClosingPrices_SelectDataTable(ds.Tables("prtBondsClosingPrices_Select")))
        End If
        If (Not (ds.Tables("cmnBonds")) Is Nothing) Then
            Me.Tables.Add(New cmnBondsDataTable(ds.Tables("cmnBonds")))
        End If
        If (Not (ds.Tables("prtMarkets_select")) Is Nothing) Then
            Me.Tables.Add(New prtMarkets_selectDataTable(ds.Tables("prtMarkets_select")))
        End If
        If (Not (ds.Tables("SelectVoucherTypes")) Is Nothing) Then
            Me.Tables.Add(New SelectVoucherTypesDataTable(ds.Tables("SelectVoucherTypes")))
        End If
        If (Not (ds.Tables("prtSharesPortfolioTransactions_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtSharesPortfolioTransactions_SelectAllDataTable(ds.Tables("prtSharesPortfolioTransactions_SelectAll")))
        End If
        If (Not (ds.Tables("prtFundsClosingPrices")) Is Nothing) Then
            Me.Tables.Add(New prtFundsClosingPricesDataTable(ds.Tables("prtFundsClosingPrices")))
        End If
        If (Not (ds.Tables("prtSharesPortfolioTransactions_selectUnChecked")) Is Nothing) Then
            Me.Tables.Add(New prtSharesPortfolioTransactions_selectUnCheckedDataTable(ds.Tables("prtSharesPortfolioTransactions_selectUnChecked")))
        End If
        If (Not (ds.Tables("cmnBondsInterest_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnBondsInterest_SelectDataTable(ds.Tables("cmnBondsInterest_Select")))
        End If
        If (Not (ds.Tables("accNodes_Select")) Is Nothing) Then
            Me.Tables.Add(New accNodes_SelectDataTable(ds.Tables("accNodes_Select")))
        End If
        If (Not (ds.Tables("accMemos")) Is Nothing) Then
            Me.Tables.Add(New accMemosDataTable(ds.Tables("accMemos")))
        End If
        If (Not (ds.Tables("accAccounts_Select")) Is Nothing) Then
            Me.Tables.Add(New accAccounts_SelectDataTable(ds.Tables("accAccounts_Select")))
        End If
        If (Not (ds.Tables("accMemos_Select")) Is Nothing) Then
            Me.Tables.Add(New accMemos_SelectDataTable(ds.Tables("accMemos_Select")))
        End If
        If (Not (ds.Tables("prtFundsClosingPrices_Select")) Is Nothing) Then
            Me.Tables.Add(New prtFundsClosingPrices_SelectDataTable(ds.Tables("prtFundsClosingPrices_Select")))
        End If
        If (Not (ds.Tables("cmnFunds")) Is Nothing) Then
            Me.Tables.Add(New cmnFundsDataTable(ds.Tables("cmnFunds")))
        End If
        If (Not (ds.Tables("rptBondsPortfolio")) Is Nothing) Then
            Me.Tables.Add(New rptBondsPortfolioDataTable(ds.Tables("rptBondsPortfolio")))
        End If
        If (Not (ds.Tables("cmnTitles_select")) Is Nothing) Then
            Me.Tables.Add(New cmnTitles_selectDataTable(ds.Tables("cmnTitles_select")))
        End If
        If (Not (ds.Tables("prtSubSectors_select")) Is Nothing) Then
            Me.Tables.Add(New prtSubSectors_selectDataTable(ds.Tables("prtSubSectors_select")))
        End If
        If (Not (ds.Tables("cmnShortcuts_select")) Is Nothing) Then
            Me.Tables.Add(New cmnShortcuts_selectDataTable(ds.Tables("cmnShortcuts_select")))
        End If
        If (Not (ds.Tables("cmnBroker")) Is Nothing) Then
            Me.Tables.Add(New cmnBrokerDataTable(ds.Tables("cmnBroker")))
        End If
        If (Not (ds.Tables("rptSharesPortfolio")) Is Nothing) Then
            Me.Tables.Add(New rptSharesPortfolioDataTable(ds.Tables("rptSharesPortfolio")))
        End If
        If (Not (ds.Tables("prtSectors_select")) Is Nothing) Then
            Me.Tables.Add(New prtSectors_selectDataTable(ds.Tables("prtSectors_select")))
        End If
        If (Not (ds.Tables("cmnRegions_select")) Is Nothing) Then
            Me.Tables.Add(New cmnRegions_selectDataTable(ds.Tables("cmnRegions_select")))
        End If
        If (Not (ds.Tables("prtSharesClosingPrices_Select")) Is Nothing) Then
            Me.Tables.Add(New prtSharesClosingPrices_SelectDataTable(ds.Tables("prtSharesClosingPrices_Select")))
        End If
        If (Not (ds.Tables("prtPortfolioTypes_Select")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioTypes_SelectDataTable(ds.Tables("prtPortfolioTypes_Select")))
        End If
        If (Not (ds.Tables("prtFundsPortfolioTransactions")) Is Nothing) Then
            Me.Tables.Add(New prtFundsPortfolioTransactionsDataTable(ds.Tables("prtFundsPortfolioTransactions")))
        End If
        If (Not (ds.Tables("rptFundsPortfolio")) Is Nothing) Then
            Me.Tables.Add(New rptFundsPortfolioDataTable(ds.Tables("rptFundsPortfolio")))
        End If
        If (Not (ds.Tables("cmnDocumentTypes_select")) Is Nothing) Then
            Me.Tables.Add(New cmnDocumentTypes_selectDataTable(ds.Tables("cmnDocumentTypes_select")))
        End If
        If (Not (ds.Tables("cmnDeposits")) Is Nothing) Then
            Me.Tables.Add(New cmnDepositsDataTable(ds.Tables("cmnDeposits")))
        End If
        If (Not (ds.Tables("cmnBroker_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnBroker_SelectDataTable(ds.Tables("cmnBroker_Select")))
        End If
        If (Not (ds.Tables("cmnBanks")) Is Nothing) Then
            Me.Tables.Add(New cmnBanksDataTable(ds.Tables("cmnBanks")))
        End If
        If (Not (ds.Tables("prtBondsClosingPrices")) Is Nothing) Then
            Me.Tables.Add(New prtBondsClosingPricesDataTable(ds.Tables("prtBondsClosingPrices")))
        End If
        If (Not (ds.Tables("cmnBrokers")) Is Nothing) Then
            Me.Tables.Add(New cmnBrokersDataTable(ds.Tables("cmnBrokers")))
        End If
        If (Not (ds.Tables("prtsplitPortfolio_select")) Is Nothing) Then
            Me.Tables.Add(New prtsplitPortfolio_selectDataTable(ds.Tables("prtsplitPortfolio_select")))
        End If
        If (Not (ds.Tables("prtSharesDividends_SelectUnChekced")) Is Nothing) Then
            Me.Tables.Add(New prtSharesDividends_SelectUnChekcedDataTable(ds.Tables("prtSharesDividends_SelectUnChekced")))
        End If
        If (Not (ds.Tables("prtSharesDividendsDetails_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtSharesDividendsDetails_SelectAllDataTable(ds.Tables("prtSharesDividendsDetails_SelectAll")))
        End If
        If (Not (ds.Tables("accTransactionHeaderDividends_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeaderDividends_SelectAllDataTable(ds.Tables("accTransactionHeaderDividends_SelectAll")))
        End If
        If (Not (ds.Tables("prtShareFragmentation_SelectUnChekced")) Is Nothing) Then
            Me.Tables.Add(New prtShareFragmentation_SelectUnChekcedDataTable(ds.Tables("prtShareFragmentation_SelectUnChekced")))
        End If
        If (Not (ds.Tables("prtShareFragmentationDetails_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtShareFragmentationDetails_SelectAllDataTable(ds.Tables("prtShareFragmentationDetails_SelectAll")))
        End If
        If (Not (ds.Tables("prtSharesPortfolioTransactions_SelectAsIdFrg")) Is Nothing) Then
            Me.Tables.Add(New prtSharesPortfolioTransactions_SelectAsIdFrgDataTable(ds.Tables("prtSharesPortfolioTransactions_SelectAsIdFrg")))
        End If
        If (Not (ds.Tables("prtBondsInterest_selectAll")) Is Nothing) Then
            Me.Tables.Add(New prtBondsInterest_selectAllDataTable(ds.Tables("prtBondsInterest_selectAll")))
        End If
        If (Not (ds.Tables("prtBondInterestDetails_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtBondInterestDetails_SelectAllDataTable(ds.Tables("prtBondInterestDetails_SelectAll")))
        End If
        If (Not (ds.Tables("accTransactionHeaderInterest_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeaderInterest_SelectAllDataTable(ds.Tables("accTransactionHeaderInterest_SelectAll")))
        End If
        If (Not (ds.Tables("prtBondsRedemption_SelectUnChekced")) Is Nothing) Then
            Me.Tables.Add(New prtBondsRedemption_SelectUnChekcedDataTable(ds.Tables("prtBondsRedemption_SelectUnChekced")))
        End If
        If (Not (ds.Tables("prtBondRedemptionDetails_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtBondRedemptionDetails_SelectAllDataTable(ds.Tables("prtBondRedemptionDetails_SelectAll")))
        End If
        If (Not (ds.Tables("prtBondPortfolioTransactions_selectAllRed")) Is Nothing) Then
            Me.Tables.Add(New prtBondPortfolioTransactions_selectAllRedDataTable(ds.Tables("prtBondPortfolioTransactions_selectAllRed")))
        End If
        If (Not (ds.Tables("accTransactionDetails_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New accTransactionDetails_SelectAllDataTable(ds.Tables("accTransactionDetails_SelectAll")))
        End If
        If (Not (ds.Tables("accTransactionHeaderRedemtion_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New accTransactionHeaderRedemtion_SelectAllDataTable(ds.Tables("accTransactionHeaderRedemtion_SelectAll")))
        End If
        If (Not (ds.Tables("prtSplits_SelectUnChekced")) Is Nothing) Then
            Me.Tables.Add(New prtSplits_SelectUnChekcedDataTable(ds.Tables("prtSplits_SelectUnChekced")))
        End If
        If (Not (ds.Tables("prtSplitsDetails_SelectAll")) Is Nothing) Then
            Me.Tables.Add(New prtSplitsDetails_SelectAllDataTable(ds.Tables("prtSplitsDetails_SelectAll")))
        End If
        If (Not (ds.Tables("prtSharesPortfolioTransactions_SelectAsId")) Is Nothing) Then
            Me.Tables.Add(New prtSharesPortfolioTransactions_SelectAsIdDataTable(ds.Tables("prtSharesPortfolioTransactions_SelectAsId")))
        End If
        If (Not (ds.Tables("prtSplits_Select")) Is Nothing) Then
            Me.Tables.Add(New prtSplits_SelectDataTable(ds.Tables("prtSplits_Select")))
        End If
        If (Not (ds.Tables("prtSharesDividends_Select")) Is Nothing) Then
            Me.Tables.Add(New prtSharesDividends_SelectDataTable(ds.Tables("prtSharesDividends_Select")))
        End If
        If (Not (ds.Tables("prtBondsInterest_Select")) Is Nothing) Then
            Me.Tables.Add(New prtBondsInterest_SelectDataTable(ds.Tables("prtBondsInterest_Select")))
        End If
        If (Not (ds.Tables("prtBondsRedemption_Select")) Is Nothing) Then
            Me.Tables.Add(New prtBondsRedemption_SelectDataTable(ds.Tables("prtBondsRedemption_Select")))
        End If
        If (Not (ds.Tables("prtSplitsDetails_Select")) Is Nothing) Then
            Me.Tables.Add(New prtSplitsDetails_SelectDataTable(ds.Tables("prtSplitsDetails_Select")))
        End If
        If (Not (ds.Tables("prtBondInterestDetails_Select")) Is Nothing) Then
            Me.Tables.Add(New prtBondInterestDetails_SelectDataTable(ds.Tables("prtBondInterestDetails_Select")))
        End If
        If (Not (ds.Tables("prtBondRedemptionDetails_Select")) Is Nothing) Then
            Me.Tables.Add(New prtBondRedemptionDetails_SelectDataTable(ds.Tables("prtBondRedemptionDetails_Select")))
        End If
        If (Not (ds.Tables("prtShareDividendsDetails_Select")) Is Nothing) Then
            Me.Tables.Add(New prtShareDividendsDetails_SelectDataTable(ds.Tables("prtShareDividendsDetails_Select")))
        End If
        If (Not (ds.Tables("cmnBrokers_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnBrokers_SelectDataTable(ds.Tables("cmnBrokers_Select")))
        End If
        If (Not (ds.Tables("prtInvestmentTypes_Select")) Is Nothing) Then
            Me.Tables.Add(New prtInvestmentTypes_SelectDataTable(ds.Tables("prtInvestmentTypes_Select")))
        End If
        If (Not (ds.Tables("cmnBonds_select")) Is Nothing) Then
            Me.Tables.Add(New cmnBonds_selectDataTable(ds.Tables("cmnBonds_select")))
        End If
        If (Not (ds.Tables("cmnFunds_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnFunds_SelectDataTable(ds.Tables("cmnFunds_Select")))
        End If
        If (Not (ds.Tables("cmnCurrencies_select")) Is Nothing) Then
            Me.Tables.Add(New cmnCurrencies_selectDataTable(ds.Tables("cmnCurrencies_select")))
        End If
        If (Not (ds.Tables("accTransactionDeposition_Select")) Is Nothing) Then
            Me.Tables.Add(New accTransactionDeposition_SelectDataTable(ds.Tables("accTransactionDeposition_Select")))
        End If
        If (Not (ds.Tables("accBanksCashes_select")) Is Nothing) Then
            Me.Tables.Add(New accBanksCashes_selectDataTable(ds.Tables("accBanksCashes_select")))
        End If
        If (Not (ds.Tables("accBanksCachesTypes")) Is Nothing) Then
            Me.Tables.Add(New accBanksCachesTypesDataTable(ds.Tables("accBanksCachesTypes")))
        End If
        If (Not (ds.Tables("accBanksCaches_select")) Is Nothing) Then
            Me.Tables.Add(New accBanksCaches_selectDataTable(ds.Tables("accBanksCaches_select")))
        End If
        If (Not (ds.Tables("accBanks_select")) Is Nothing) Then
            Me.Tables.Add(New accBanks_selectDataTable(ds.Tables("accBanks_select")))
        End If
        If (Not (ds.Tables("accCachs_select")) Is Nothing) Then
            Me.Tables.Add(New accCachs_selectDataTable(ds.Tables("accCachs_select")))
        End If
        If (Not (ds.Tables("accSubCaches_select")) Is Nothing) Then
            Me.Tables.Add(New accSubCaches_selectDataTable(ds.Tables("accSubCaches_select")))
        End If
        If (Not (ds.Tables("accBanks")) Is Nothing) Then
            Me.Tables.Add(New accBanksDataTable(ds.Tables("accBanks")))
        End If
        If (Not (ds.Tables("cmnDayofWeek")) Is Nothing) Then
            Me.Tables.Add(New cmnDayofWeekDataTable(ds.Tables("cmnDayofWeek")))
        End If
        If (Not (ds.Tables("cmnHolidays_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnHolidays_SelectDataTable(ds.Tables("cmnHolidays_Select")))
        End If
        If (Not (ds.Tables("cmnBanks_select")) Is Nothing) Then
            Me.Tables.Add(New cmnBanks_selectDataTable(ds.Tables("cmnBanks_select")))
        End If
        If (Not (ds.Tables("cmnBranches_select")) Is Nothing) Then
            Me.Tables.Add(New cmnBranches_selectDataTable(ds.Tables("cmnBranches_select")))
        End If
        If (Not (ds.Tables("cmnNationalities_select")) Is Nothing) Then
            Me.Tables.Add(New cmnNationalities_selectDataTable(ds.Tables("cmnNationalities_select")))
        End If
        If (Not (ds.Tables("brkInternalBrokersUsers_Select")) Is Nothing) Then
            Me.Tables.Add(New brkInternalBrokersUsers_SelectDataTable(ds.Tables("brkInternalBrokersUsers_Select")))
        End If
        If (Not (ds.Tables("prtMarkets")) Is Nothing) Then
            Me.Tables.Add(New prtMarketsDataTable(ds.Tables("prtMarkets")))
        End If
        If (Not (ds.Tables("brkInternalBrokers_Select")) Is Nothing) Then
            Me.Tables.Add(New brkInternalBrokers_SelectDataTable(ds.Tables("brkInternalBrokers_Select")))
        End If
        If (Not (ds.Tables("cmnProfitabilitySetup_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnProfitabilitySetup_SelectDataTable(ds.Tables("cmnProfitabilitySetup_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalBrokers_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalBrokers_SelectDataTable(ds.Tables("cmnInternationalBrokers_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalMarkets")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarketsDataTable(ds.Tables("cmnInternationalMarkets")))
        End If
        If (Not (ds.Tables("cmnInternationalAccountTypes_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalAccountTypes_SelectDataTable(ds.Tables("cmnInternationalAccountTypes_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalCustomerCommissionRanges")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalCustomerCommissionRangesDataTable(ds.Tables("cmnInternationalCustomerCommissionRanges")))
        End If
        If (Not (ds.Tables("cmnInternationalUSBrokerCommissionRanges")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalUSBrokerCommissionRangesDataTable(ds.Tables("cmnInternationalUSBrokerCommissionRanges")))
        End If
        If (Not (ds.Tables("cmnGetInternationalInvoices_Regional")) Is Nothing) Then
            Me.Tables.Add(New cmnGetInternationalInvoices_RegionalDataTable(ds.Tables("cmnGetInternationalInvoices_Regional")))
        End If
        If (Not (ds.Tables("cmnInternationalMarketsPosting")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarketsPostingDataTable(ds.Tables("cmnInternationalMarketsPosting")))
        End If
        If (Not (ds.Tables("cmnInternationalMarkets_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarkets_SelectDataTable(ds.Tables("cmnInternationalMarkets_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalCompanyPortfolioAccounts_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalCompanyPortfolioAccounts_SelectDataTable(ds.Tables("cmnInternationalCompanyPortfolioAccounts_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalMarketCustomers_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarketCustomers_SelectDataTable(ds.Tables("cmnInternationalMarketCustomers_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalMarketCustomersDetails")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarketCustomersDetailsDataTable(ds.Tables("cmnInternationalMarketCustomersDetails")))
        End If
        If (Not (ds.Tables("cmnInternationalMarketFundCustomersDetails")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarketFundCustomersDetailsDataTable(ds.Tables("cmnInternationalMarketFundCustomersDetails")))
        End If
        If (Not (ds.Tables("cmnInternationalMarketsFundsDetails")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalMarketsFundsDetailsDataTable(ds.Tables("cmnInternationalMarketsFundsDetails")))
        End If
        If (Not (ds.Tables("cmnOptions_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnOptions_SelectDataTable(ds.Tables("cmnOptions_Select")))
        End If
        If (Not (ds.Tables("cmnOptionsDealsHeader_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnOptionsDealsHeader_SelectDataTable(ds.Tables("cmnOptionsDealsHeader_Select")))
        End If
        If (Not (ds.Tables("cmnOptionsDealsDetails")) Is Nothing) Then
            Me.Tables.Add(New cmnOptionsDealsDetailsDataTable(ds.Tables("cmnOptionsDealsDetails")))
        End If
        If (Not (ds.Tables("cmnGetInternationalInvoices_Options")) Is Nothing) Then
            Me.Tables.Add(New cmnGetInternationalInvoices_OptionsDataTable(ds.Tables("cmnGetInternationalInvoices_Options")))
        End If
        If (Not (ds.Tables("prtPortfolioTypes")) Is Nothing) Then
            Me.Tables.Add(New prtPortfolioTypesDataTable(ds.Tables("prtPortfolioTypes")))
        End If
        If (Not (ds.Tables("cmnMarginCustomers_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnMarginCustomers_SelectDataTable(ds.Tables("cmnMarginCustomers_Select")))
        End If
        If (Not (ds.Tables("prtOptionsClosingPrices_Select")) Is Nothing) Then
            Me.Tables.Add(New prtOptionsClosingPrices_SelectDataTable(ds.Tables("prtOptionsClosingPrices_Select")))
        End If
        If (Not (ds.Tables("cmnInterantionalMarketsBrokers_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInterantionalMarketsBrokers_SelectDataTable(ds.Tables("cmnInterantionalMarketsBrokers_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalDealsHeader_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalDealsHeader_SelectDataTable(ds.Tables("cmnInternationalDealsHeader_Select")))
        End If
        If (Not (ds.Tables("cmnInternationalDealsDetails")) Is Nothing) Then
            Me.Tables.Add(New cmnInternationalDealsDetailsDataTable(ds.Tables("cmnInternationalDealsDetails")))
        End If
        If (Not (ds.Tables("cmnSecurities_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnSecurities_SelectDataTable(ds.Tables("cmnSecurities_Select")))
        End If
        If (Not (ds.Tables("accCashDeposition_Select")) Is Nothing) Then
            Me.Tables.Add(New accCashDeposition_SelectDataTable(ds.Tables("accCashDeposition_Select")))
        End If
        If (Not (ds.Tables("accChequeDeposition_Select")) Is Nothing) Then
            Me.Tables.Add(New accChequeDeposition_SelectDataTable(ds.Tables("accChequeDeposition_Select")))
        End If
        If (Not (ds.Tables("accTransfersDeposition_Select")) Is Nothing) Then
            Me.Tables.Add(New accTransfersDeposition_SelectDataTable(ds.Tables("accTransfersDeposition_Select")))
        End If
        If (Not (ds.Tables("brkCustomersCheques_Select")) Is Nothing) Then
            Me.Tables.Add(New brkCustomersCheques_SelectDataTable(ds.Tables("brkCustomersCheques_Select")))
        End If
        If (Not (ds.Tables("cmnCustomersInterestFacilities_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomersInterestFacilities_SelectDataTable(ds.Tables("cmnCustomersInterestFacilities_Select")))
        End If
        If (Not (ds.Tables("cmnCustomersInterest_SelectInterest")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomersInterest_SelectInterestDataTable(ds.Tables("cmnCustomersInterest_SelectInterest")))
        End If
        If (Not (ds.Tables("cmnCustomersInterestNodes_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomersInterestNodes_SelectDataTable(ds.Tables("cmnCustomersInterestNodes_Select")))
        End If
        If (Not (ds.Tables("cmnCustomersInterest_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomersInterest_SelectDataTable(ds.Tables("cmnCustomersInterest_Select")))
        End If
        If (Not (ds.Tables("cmnCustomerInterestAccountTypes_Select")) Is Nothing) Then
            Me.Tables.Add(New cmnCustomerInterestAccountTypes_SelectDataTable(ds.Tables("cmnCustomerInterestAccountTypes_Select")))
        End If
        If (Not (ds.Tables("dtEditREbates")) Is Nothing) Then
            Me.Tables.Add(New dtEditREbatesDataTable(ds.Tables("dtEditREbates")))
        End If
        If (Not (ds.Tables("dtInterestEditREbates")) Is Nothing) Then
            Me.Tables.Add(New dtInterestEditREbatesDataTable(ds.Tables("dtInterestEditREbates")))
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
    
End Class
