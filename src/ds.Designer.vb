Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    Private tableprtSharesPortfolioTransactions As prtSharesPortfolioTransactionsDataTable
    
    Private tablecmnSecurities As cmnSecuritiesDataTable
    
    Private tableprtBondPortfolioTransactions_select As prtBondPortfolioTransactions_selectDataTable
    
    Private tableprtFundsPortfolioTransactions_select As prtFundsPortfolioTransactions_selectDataTable
    
    Private tableprtSharesPortfolioTransactions_Select As prtSharesPortfolioTransactions_SelectDataTable
    
    Private tableaccTransactionHeader_SelectAll As accTransactionHeader_SelectAllDataTable
    
    Private tableaccTransactionHeader_SelectUnchecked As accTransactionHeader_SelectUncheckedDataTable
    
    Private tableaccTransactionHeader_Select As accTransactionHeader_SelectDataTable
    
    Private tableprtFundsPortfolioTransactions_SelectUnChecked As prtFundsPortfolioTransactions_SelectUnCheckedDataTable
    
    Private tableprtFundsPortfolioTransactions_SelectAll As prtFundsPortfolioTransactions_SelectAllDataTable
    
    Private tableprtBondPortfolioTransactions_selectUnChecked As prtBondPortfolioTransactions_selectUnCheckedDataTable
    
    Private tableprtBondPortfolioTransactions_selectAll As prtBondPortfolioTransactions_selectAllDataTable
    
    Private tableaccTransactionDetails_Select As accTransactionDetails_SelectDataTable
    
    Private tablerptSharesPortfolioRep_WithDate As rptSharesPortfolioRep_WithDateDataTable
    
    Private tablerptSharesPortfolioEvaluation As rptSharesPortfolioEvaluationDataTable
    
    Private tableprtPortfolioAssetAccounts_SelectToUpdate As prtPortfolioAssetAccounts_SelectToUpdateDataTable
    
    Private tableprtPortfolioAst As prtPortfolioAstDataTable
    
    Private tableprtPortfolios_Select As prtPortfolios_SelectDataTable
    
    Private tablecmnCountries_select As cmnCountries_selectDataTable
    
    Private tablecmnCities_select As cmnCities_selectDataTable
    
    Private tableprtPortfolioBondAccounts_Select As prtPortfolioBondAccounts_SelectDataTable
    
    Private tableprtPortfolioShareAccounts_Select As prtPortfolioShareAccounts_SelectDataTable
    
    Private tableprtPortfolioFundAccounts_Select As prtPortfolioFundAccounts_SelectDataTable
    
    Private tablecmnTransactionTypes As cmnTransactionTypesDataTable
    
    Private tableprtSubSectors As prtSubSectorsDataTable
    
    Private tableprtSectors As prtSectorsDataTable
    
    Private tableprtInvestmentTypes As prtInvestmentTypesDataTable
    
    Private tablecmnCurrencies As cmnCurrenciesDataTable
    
    Private tablecmnCountries As cmnCountriesDataTable
    
    Private tableaccTransactionHeader As accTransactionHeaderDataTable
    
    Private tablecmnFundTransTypes As cmnFundTransTypesDataTable
    
    Private tableprtPortfolios As prtPortfoliosDataTable
    
    Private tableprtBondsClosingPrices_Select As prtBondsClosingPrices_SelectDataTable
    
    Private tablecmnBonds As cmnBondsDataTable
    
    Private tableprtMarkets_select As prtMarkets_selectDataTable
    
    Private tableSelectVoucherTypes As SelectVoucherTypesDataTable
    
    Private tableprtSharesPortfolioTransactions_SelectAll As prtSharesPortfolioTransactions_SelectAllDataTable
    
    Private tableprtFundsClosingPrices As prtFundsClosingPricesDataTable
    
    Private tableprtSharesPortfolioTransactions_selectUnChecked As prtSharesPortfolioTransactions_selectUnCheckedDataTable
    
    Private tablecmnBondsInterest_Select As cmnBondsInterest_SelectDataTable
    
    Private tableaccNodes_Select As accNodes_SelectDataTable
    
    Private tableaccMemos As accMemosDataTable
    
    Private tableaccAccounts_Select As accAccounts_SelectDataTable
    
    Private tableaccMemos_Select As accMemos_SelectDataTable
    
    Private tableprtFundsClosingPrices_Select As prtFundsClosingPrices_SelectDataTable
    
    Private tablecmnFunds As cmnFundsDataTable
    
    Private tablerptBondsPortfolio As rptBondsPortfolioDataTable
    
    Private tablecmnTitles_select As cmnTitles_selectDataTable
    
    Private tableprtSubSectors_select As prtSubSectors_selectDataTable
    
    Private tablecmnShortcuts_select As cmnShortcuts_selectDataTable
    
    Private tablecmnBroker As cmnBrokerDataTable
    
    Private tablerptSharesPortfolio As rptSharesPortfolioDataTable
    
    Private tableprtSectors_select As prtSectors_selectDataTable
    
    Private tablecmnRegions_select As cmnRegions_selectDataTable
    
    Private tableprtSharesClosingPrices_Select As prtSharesClosingPrices_SelectDataTable
    
    Private tableprtPortfolioTypes_Select As prtPortfolioTypes_SelectDataTable
    
    Private tableprtFundsPortfolioTransactions As prtFundsPortfolioTransactionsDataTable
    
    Private tablerptFundsPortfolio As rptFundsPortfolioDataTable
    
    Private tablecmnDocumentTypes_select As cmnDocumentTypes_selectDataTable
    
    Private tablecmnDeposits As cmnDepositsDataTable
    
    Private tablecmnBroker_Select As cmnBroker_SelectDataTable
    
    Private tablecmnBanks As cmnBanksDataTable
    
    Private tableprtBondsClosingPrices As prtBondsClosingPricesDataTable
    
    Private tablecmnBrokers As cmnBrokersDataTable
    
    Private tableprtsplitPortfolio_select As prtsplitPortfolio_selectDataTable
    
    Private tableprtSharesDividends_SelectUnChekced As prtSharesDividends_SelectUnChekcedDataTable
    
    Private tableprtSharesDividendsDetails_SelectAll As prtSharesDividendsDetails_SelectAllDataTable
    
    Private tableaccTransactionHeaderDividends_SelectAll As accTransactionHeaderDividends_SelectAllDataTable
    
    Private tableprtShareFragmentation_SelectUnChekced As prtShareFragmentation_SelectUnChekcedDataTable
    
    Private tableprtShareFragmentationDetails_SelectAll As prtShareFragmentationDetails_SelectAllDataTable
    
    Private tableprtSharesPortfolioTransactions_SelectAsIdFrg As prtSharesPortfolioTransactions_SelectAsIdFrgDataTable
    
    Private tableprtBondsInterest_selectAll As prtBondsInterest_selectAllDataTable
    
    Private tableprtBondInterestDetails_SelectAll As prtBondInterestDetails_SelectAllDataTable
    
    Private tableaccTransactionHeaderInterest_SelectAll As accTransactionHeaderInterest_SelectAllDataTable
    
    Private tableprtBondsRedemption_SelectUnChekced As prtBondsRedemption_SelectUnChekcedDataTable
    
    Private tableprtBondRedemptionDetails_SelectAll As prtBondRedemptionDetails_SelectAllDataTable
    
    Private tableprtBondPortfolioTransactions_selectAllRed As prtBondPortfolioTransactions_selectAllRedDataTable
    
    Private tableaccTransactionDetails_SelectAll As accTransactionDetails_SelectAllDataTable
    
    Private tableaccTransactionHeaderRedemtion_SelectAll As accTransactionHeaderRedemtion_SelectAllDataTable
    
    Private tableprtSplits_SelectUnChekced As prtSplits_SelectUnChekcedDataTable
    
    Private tableprtSplitsDetails_SelectAll As prtSplitsDetails_SelectAllDataTable
    
    Private tableprtSharesPortfolioTransactions_SelectAsId As prtSharesPortfolioTransactions_SelectAsIdDataTable
    
    Private tableprtSplits_Select As prtSplits_SelectDataTable
    
    Private tableprtSharesDividends_Select As prtSharesDividends_SelectDataTable
    
    Private tableprtBondsInterest_Select As prtBondsInterest_SelectDataTable
    
    Private tableprtBondsRedemption_Select As prtBondsRedemption_SelectDataTable
    
    Private tableprtSplitsDetails_Select As prtSplitsDetails_SelectDataTable
    
    Private tableprtBondInterestDetails_Select As prtBondInterestDetails_SelectDataTable
    
    Private tableprtBondRedemptionDetails_Select As prtBondRedemptionDetails_SelectDataTable
    
    Private tableprtShareDividendsDetails_Select As prtShareDividendsDetails_SelectDataTable
    
    Private tablecmnBrokers_Select As cmnBrokers_SelectDataTable
    
    Private tableprtInvestmentTypes_Select As prtInvestmentTypes_SelectDataTable
    
    Private tablecmnBonds_select As cmnBonds_selectDataTable
    
    Private tablecmnFunds_Select As cmnFunds_SelectDataTable
    
    Private tablecmnCurrencies_select As cmnCurrencies_selectDataTable
    
    Private tableaccTransactionDeposition_Select As accTransactionDeposition_SelectDataTable
    
    Private tableaccBanksCashes_select As accBanksCashes_selectDataTable
    
    Private tableaccBanksCachesTypes As accBanksCachesTypesDataTable
    
    Private tableaccBanksCaches_select As accBanksCaches_selectDataTable
    
    Private tableaccBanks_select As accBanks_selectDataTable
    
    Private tableaccCachs_select As accCachs_selectDataTable
    
    Private tableaccSubCaches_select As accSubCaches_selectDataTable
    
    Private tableaccBanks As accBanksDataTable
    
    Private tablecmnDayofWeek As cmnDayofWeekDataTable
    
    Private tablecmnHolidays_Select As cmnHolidays_SelectDataTable
    
    Private tablecmnBanks_select As cmnBanks_selectDataTable
    
    Private tablecmnBranches_select As cmnBranches_selectDataTable
    
    Private tablecmnNationalities_select As cmnNationalities_selectDataTable
    
    Private tablebrkInternalBrokersUsers_Select As brkInternalBrokersUsers_SelectDataTable
    
    Private tableprtMarkets As prtMarketsDataTable
    
    Private tablebrkInternalBrokers_Select As brkInternalBrokers_SelectDataTable
    
    Private tablecmnProfitabilitySetup_Select As cmnProfitabilitySetup_SelectDataTable
    
    Private tablecmnInternationalBrokers_Select As cmnInternationalBrokers_SelectDataTable
    
    Private tablecmnInternationalMarkets As cmnInternationalMarketsDataTable
    
    Private tablecmnInternationalAccountTypes_Select As cmnInternationalAccountTypes_SelectDataTable
    
    Private tablecmnInternationalCustomerCommissionRanges As cmnInternationalCustomerCommissionRangesDataTable
    
    Private tablecmnInternationalUSBrokerCommissionRanges As cmnInternationalUSBrokerCommissionRangesDataTable
    
    Private tablecmnGetInternationalInvoices_Regional As cmnGetInternationalInvoices_RegionalDataTable
    
    Private tablecmnInternationalMarketsPosting As cmnInternationalMarketsPostingDataTable
    
    Private tablecmnInternationalMarkets_Select As cmnInternationalMarkets_SelectDataTable
    
    Private tablecmnInternationalCompanyPortfolioAccounts_Select As cmnInternationalCompanyPortfolioAccounts_SelectDataTable
    
    Private tablecmnInternationalMarketCustomers_Select As cmnInternationalMarketCustomers_SelectDataTable
    
    Private tablecmnInternationalMarketCustomersDetails As cmnInternationalMarketCustomersDetailsDataTable
    
    Private tablecmnInternationalMarketFundCustomersDetails As cmnInternationalMarketFundCustomersDetailsDataTable
    
    Private tablecmnInternationalMarketsFundsDetails As cmnInternationalMarketsFundsDetailsDataTable
    
    Private tablecmnOptions_Select As cmnOptions_SelectDataTable
    
    Private tablecmnOptionsDealsHeader_Select As cmnOptionsDealsHeader_SelectDataTable
    
    Private tablecmnOptionsDealsDetails As cmnOptionsDealsDetailsDataTable
    
    Private tablecmnGetInternationalInvoices_Options As cmnGetInternationalInvoices_OptionsDataTable
    
    Private tableprtPortfolioTypes As prtPortfolioTypesDataTable
    
    Private tablecmnMarginCustomers_Select As cmnMarginCustomers_SelectDataTable
    
    Private tableprtOptionsClosingPrices_Select As prtOptionsClosingPrices_SelectDataTable
    
    Private tablecmnInterantionalMarketsBrokers_Select As cmnInterantionalMarketsBrokers_SelectDataTable
    
    Private tablecmnInternationalDealsHeader_Select As cmnInternationalDealsHeader_SelectDataTable
    
    Private tablecmnInternationalDealsDetails As cmnInternationalDealsDetailsDataTable
    
    Private tablecmnSecurities_Select As cmnSecurities_SelectDataTable
    
    Private tableaccCashDeposition_Select As accCashDeposition_SelectDataTable
    
    Private tableaccChequeDeposition_Select As accChequeDeposition_SelectDataTable
    
    Private tableaccTransfersDeposition_Select As accTransfersDeposition_SelectDataTable
    
    Private tablebrkCustomersCheques_Select As brkCustomersCheques_SelectDataTable
    
    Private tablecmnCustomersInterestFacilities_Select As cmnCustomersInterestFacilities_SelectDataTable
    
    Private tablecmnCustomersInterest_SelectInterest As cmnCustomersInterest_SelectInterestDataTable
    
    Private tablecmnCustomersInterestNodes_Select As cmnCustomersInterestNodes_SelectDataTable
    
    Private tablecmnCustomersInterest_Select As cmnCustomersInterest_SelectDataTable
    
    Private tablecmnCustomerInterestAccountTypes_Select As cmnCustomerInterestAccountTypes_SelectDataTable
    
    Private tabledtEditREbates As dtEditREbatesDataTable
    
    Private tabledtInterestEditREbates As dtInterestEditREbatesDataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
End Class
