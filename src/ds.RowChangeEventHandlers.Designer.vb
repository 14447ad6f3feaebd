Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub SelectVoucherTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As SelectVoucherTypesRowChangeEvent)
    
    Public Delegate Sub accAccounts_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accAccounts_SelectRowChangeEvent)
    
    Public Delegate Sub accBanksCachesTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksCachesTypesRowChangeEvent)
    
    Public Delegate Sub accBanksCaches_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksCaches_selectRowChangeEvent)
    
    Public Delegate Sub accBanksCashes_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksCashes_selectRowChangeEvent)
    
    Public Delegate Sub accBanksRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksRowChangeEvent)
    
    Public Delegate Sub accBanks_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanks_selectRowChangeEvent)
    
    Public Delegate Sub accCachs_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As accCachs_selectRowChangeEvent)
    
    Public Delegate Sub accCashDeposition_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accCashDeposition_SelectRowChangeEvent)
    
    Public Delegate Sub accChequeDeposition_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accChequeDeposition_SelectRowChangeEvent)
    
    Public Delegate Sub accMemosRowChangeEventHandler(ByVal sender As Object, ByVal e As accMemosRowChangeEvent)
    
    Public Delegate Sub accMemos_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accMemos_SelectRowChangeEvent)
    
    Public Delegate Sub accNodes_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accNodes_SelectRowChangeEvent)
    
    Public Delegate Sub accSubCaches_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As accSubCaches_selectRowChangeEvent)
    
    Public Delegate Sub accTransactionDeposition_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionDeposition_SelectRowChangeEvent)
    
    Public Delegate Sub accTransactionDetails_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionDetails_SelectAllRowChangeEvent)
    
    Public Delegate Sub accTransactionDetails_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionDetails_SelectRowChangeEvent)
    
    Public Delegate Sub accTransactionHeaderDividends_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeaderDividends_SelectAllRowChangeEvent)
    
    Public Delegate Sub accTransactionHeaderInterest_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeaderInterest_SelectAllRowChangeEvent)
    
    Public Delegate Sub accTransactionHeaderRedemtion_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeaderRedemtion_SelectAllRowChangeEvent)
    
    Public Delegate Sub accTransactionHeaderRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeaderRowChangeEvent)
    
    Public Delegate Sub accTransactionHeader_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeader_SelectAllRowChangeEvent)
    
    Public Delegate Sub accTransactionHeader_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeader_SelectRowChangeEvent)
    
    Public Delegate Sub accTransactionHeader_SelectUncheckedRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransactionHeader_SelectUncheckedRowChangeEvent)
    
    Public Delegate Sub accTransfersDeposition_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransfersDeposition_SelectRowChangeEvent)
    
    Public Delegate Sub brkCustomersCheques_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As brkCustomersCheques_SelectRowChangeEvent)
    
    Public Delegate Sub brkInternalBrokersUsers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As brkInternalBrokersUsers_SelectRowChangeEvent)
    
    Public Delegate Sub brkInternalBrokers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As brkInternalBrokers_SelectRowChangeEvent)
    
    Public Delegate Sub cmnBanksRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBanksRowChangeEvent)
    
    Public Delegate Sub cmnBanks_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBanks_selectRowChangeEvent)
    
    Public Delegate Sub cmnBondsInterest_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBondsInterest_SelectRowChangeEvent)
    
    Public Delegate Sub cmnBondsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBondsRowChangeEvent)
    
    Public Delegate Sub cmnBonds_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBonds_selectRowChangeEvent)
    
    Public Delegate Sub cmnBranches_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBranches_selectRowChangeEvent)
    
    Public Delegate Sub cmnBrokerRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBrokerRowChangeEvent)
    
    Public Delegate Sub cmnBroker_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBroker_SelectRowChangeEvent)
    
    Public Delegate Sub cmnBrokersRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBrokersRowChangeEvent)
    
    Public Delegate Sub cmnBrokers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBrokers_SelectRowChangeEvent)
    
    Public Delegate Sub cmnCities_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCities_selectRowChangeEvent)
    
    Public Delegate Sub cmnCountriesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCountriesRowChangeEvent)
    
    Public Delegate Sub cmnCountries_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCountries_selectRowChangeEvent)
    
    Public Delegate Sub cmnCurrenciesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCurrenciesRowChangeEvent)
    
    Public Delegate Sub cmnCurrencies_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCurrencies_selectRowChangeEvent)
    
    Public Delegate Sub cmnCustomerInterestAccountTypes_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomerInterestAccountTypes_SelectRowChangeEvent)
    
    Public Delegate Sub cmnCustomersInterestFacilities_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterestFacilities_SelectRowChangeEvent)
    
    Public Delegate Sub cmnCustomersInterestNodes_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterestNodes_SelectRowChangeEvent)
    
    Public Delegate Sub cmnCustomersInterest_SelectInterestRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterest_SelectInterestRowChangeEvent)
    
    Public Delegate Sub cmnCustomersInterest_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterest_SelectRowChangeEvent)
    
    Public Delegate Sub cmnDayofWeekRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnDayofWeekRowChangeEvent)
    
    Public Delegate Sub cmnDepositsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnDepositsRowChangeEvent)
    
    Public Delegate Sub cmnDocumentTypes_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnDocumentTypes_selectRowChangeEvent)
    
    Public Delegate Sub cmnFundTransTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnFundTransTypesRowChangeEvent)
    
    Public Delegate Sub cmnFundsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnFundsRowChangeEvent)
    
    Public Delegate Sub cmnFunds_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnFunds_SelectRowChangeEvent)
    
    Public Delegate Sub cmnGetInternationalInvoices_OptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnGetInternationalInvoices_OptionsRowChangeEvent)
    
    Public Delegate Sub cmnGetInternationalInvoices_RegionalRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnGetInternationalInvoices_RegionalRowChangeEvent)
    
    Public Delegate Sub cmnHolidays_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnHolidays_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInterantionalMarketsBrokers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInterantionalMarketsBrokers_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalAccountTypes_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalAccountTypes_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalBrokers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalBrokers_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalCompanyPortfolioAccounts_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalCompanyPortfolioAccounts_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalCustomerCommissionRangesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalCustomerCommissionRangesRowChangeEvent)
    
    Public Delegate Sub cmnInternationalDealsDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalDealsDetailsRowChangeEvent)
    
    Public Delegate Sub cmnInternationalDealsHeader_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalDealsHeader_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarketCustomersDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketCustomersDetailsRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarketCustomers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketCustomers_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarketFundCustomersDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketFundCustomersDetailsRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarketsFundsDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketsFundsDetailsRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarketsPostingRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketsPostingRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarketsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketsRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMarkets_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarkets_SelectRowChangeEvent)
    
    Public Delegate Sub cmnInternationalUSBrokerCommissionRangesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalUSBrokerCommissionRangesRowChangeEvent)
    
    Public Delegate Sub cmnMarginCustomers_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnMarginCustomers_SelectRowChangeEvent)
    
    Public Delegate Sub cmnNationalities_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnNationalities_selectRowChangeEvent)
    
    Public Delegate Sub cmnOptionsDealsDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsDealsDetailsRowChangeEvent)
    
    Public Delegate Sub cmnOptionsDealsHeader_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsDealsHeader_SelectRowChangeEvent)
    
    Public Delegate Sub cmnOptions_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptions_SelectRowChangeEvent)
    
    Public Delegate Sub cmnProfitabilitySetup_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnProfitabilitySetup_SelectRowChangeEvent)
    
    Public Delegate Sub cmnRegions_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnRegions_selectRowChangeEvent)
    
    Public Delegate Sub cmnSecuritiesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnSecuritiesRowChangeEvent)
    
    Public Delegate Sub cmnSecurities_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnSecurities_SelectRowChangeEvent)
    
    Public Delegate Sub cmnShortcuts_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnShortcuts_selectRowChangeEvent)
    
    Public Delegate Sub cmnTitles_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnTitles_selectRowChangeEvent)
    
    Public Delegate Sub cmnTransactionTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnTransactionTypesRowChangeEvent)
    
    Public Delegate Sub dtEditREbatesRowChangeEventHandler(ByVal sender As Object, ByVal e As dtEditREbatesRowChangeEvent)
    
    Public Delegate Sub dtInterestEditREbatesRowChangeEventHandler(ByVal sender As Object, ByVal e As dtInterestEditREbatesRowChangeEvent)
    
    Public Delegate Sub prtBondInterestDetails_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondInterestDetails_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtBondInterestDetails_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondInterestDetails_SelectRowChangeEvent)
    
    Public Delegate Sub prtBondPortfolioTransactions_selectAllRedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondPortfolioTransactions_selectAllRedRowChangeEvent)
    
    Public Delegate Sub prtBondPortfolioTransactions_selectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondPortfolioTransactions_selectAllRowChangeEvent)
    
    Public Delegate Sub prtBondPortfolioTransactions_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondPortfolioTransactions_selectRowChangeEvent)
    
    Public Delegate Sub prtBondPortfolioTransactions_selectUnCheckedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondPortfolioTransactions_selectUnCheckedRowChangeEvent)
    
    Public Delegate Sub prtBondRedemptionDetails_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondRedemptionDetails_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtBondRedemptionDetails_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondRedemptionDetails_SelectRowChangeEvent)
    
    Public Delegate Sub prtBondsClosingPricesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondsClosingPricesRowChangeEvent)
    
    Public Delegate Sub prtBondsClosingPrices_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondsClosingPrices_SelectRowChangeEvent)
    
    Public Delegate Sub prtBondsInterest_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondsInterest_SelectRowChangeEvent)
    
    Public Delegate Sub prtBondsInterest_selectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondsInterest_selectAllRowChangeEvent)
    
    Public Delegate Sub prtBondsRedemption_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondsRedemption_SelectRowChangeEvent)
    
    Public Delegate Sub prtBondsRedemption_SelectUnChekcedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtBondsRedemption_SelectUnChekcedRowChangeEvent)
    
    Public Delegate Sub prtFundsClosingPricesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtFundsClosingPricesRowChangeEvent)
    
    Public Delegate Sub prtFundsClosingPrices_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtFundsClosingPrices_SelectRowChangeEvent)
    
    Public Delegate Sub prtFundsPortfolioTransactionsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtFundsPortfolioTransactionsRowChangeEvent)
    
    Public Delegate Sub prtFundsPortfolioTransactions_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtFundsPortfolioTransactions_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtFundsPortfolioTransactions_SelectUnCheckedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtFundsPortfolioTransactions_SelectUnCheckedRowChangeEvent)
    
    Public Delegate Sub prtFundsPortfolioTransactions_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtFundsPortfolioTransactions_selectRowChangeEvent)
    
    Public Delegate Sub prtInvestmentTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtInvestmentTypesRowChangeEvent)
    
    Public Delegate Sub prtInvestmentTypes_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtInvestmentTypes_SelectRowChangeEvent)
    
    Public Delegate Sub prtMarketsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtMarketsRowChangeEvent)
    
    Public Delegate Sub prtMarkets_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtMarkets_selectRowChangeEvent)
    
    Public Delegate Sub prtOptionsClosingPrices_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtOptionsClosingPrices_SelectRowChangeEvent)
    
    Public Delegate Sub prtPortfolioAssetAccounts_SelectToUpdateRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioAssetAccounts_SelectToUpdateRowChangeEvent)
    
    Public Delegate Sub prtPortfolioAstRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioAstRowChangeEvent)
    
    Public Delegate Sub prtPortfolioBondAccounts_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioBondAccounts_SelectRowChangeEvent)
    
    Public Delegate Sub prtPortfolioFundAccounts_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioFundAccounts_SelectRowChangeEvent)
    
    Public Delegate Sub prtPortfolioShareAccounts_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioShareAccounts_SelectRowChangeEvent)
    
    Public Delegate Sub prtPortfolioTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioTypesRowChangeEvent)
    
    Public Delegate Sub prtPortfolioTypes_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioTypes_SelectRowChangeEvent)
    
    Public Delegate Sub prtPortfoliosRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfoliosRowChangeEvent)
    
    Public Delegate Sub prtPortfolios_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolios_SelectRowChangeEvent)
    
    Public Delegate Sub prtSectorsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSectorsRowChangeEvent)
    
    Public Delegate Sub prtSectors_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSectors_selectRowChangeEvent)
    
    Public Delegate Sub prtShareDividendsDetails_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtShareDividendsDetails_SelectRowChangeEvent)
    
    Public Delegate Sub prtShareFragmentationDetails_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtShareFragmentationDetails_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtShareFragmentation_SelectUnChekcedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtShareFragmentation_SelectUnChekcedRowChangeEvent)
    
    Public Delegate Sub prtSharesClosingPrices_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesClosingPrices_SelectRowChangeEvent)
    
    Public Delegate Sub prtSharesDividendsDetails_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesDividendsDetails_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtSharesDividends_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesDividends_SelectRowChangeEvent)
    
    Public Delegate Sub prtSharesDividends_SelectUnChekcedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesDividends_SelectUnChekcedRowChangeEvent)
    
    Public Delegate Sub prtSharesPortfolioTransactionsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesPortfolioTransactionsRowChangeEvent)
    
    Public Delegate Sub prtSharesPortfolioTransactions_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesPortfolioTransactions_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtSharesPortfolioTransactions_SelectAsIdFrgRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesPortfolioTransactions_SelectAsIdFrgRowChangeEvent)
    
    Public Delegate Sub prtSharesPortfolioTransactions_SelectAsIdRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesPortfolioTransactions_SelectAsIdRowChangeEvent)
    
    Public Delegate Sub prtSharesPortfolioTransactions_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesPortfolioTransactions_SelectRowChangeEvent)
    
    Public Delegate Sub prtSharesPortfolioTransactions_selectUnCheckedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSharesPortfolioTransactions_selectUnCheckedRowChangeEvent)
    
    Public Delegate Sub prtSplitsDetails_SelectAllRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSplitsDetails_SelectAllRowChangeEvent)
    
    Public Delegate Sub prtSplitsDetails_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSplitsDetails_SelectRowChangeEvent)
    
    Public Delegate Sub prtSplits_SelectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSplits_SelectRowChangeEvent)
    
    Public Delegate Sub prtSplits_SelectUnChekcedRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSplits_SelectUnChekcedRowChangeEvent)
    
    Public Delegate Sub prtSubSectorsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSubSectorsRowChangeEvent)
    
    Public Delegate Sub prtSubSectors_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSubSectors_selectRowChangeEvent)
    
    Public Delegate Sub prtsplitPortfolio_selectRowChangeEventHandler(ByVal sender As Object, ByVal e As prtsplitPortfolio_selectRowChangeEvent)
    
    Public Delegate Sub rptBondsPortfolioRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBondsPortfolioRowChangeEvent)
    
    Public Delegate Sub rptFundsPortfolioRowChangeEventHandler(ByVal sender As Object, ByVal e As rptFundsPortfolioRowChangeEvent)
    
    Public Delegate Sub rptSharesPortfolioEvaluationRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSharesPortfolioEvaluationRowChangeEvent)
    
    Public Delegate Sub rptSharesPortfolioRep_WithDateRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSharesPortfolioRep_WithDateRowChangeEvent)
    
    Public Delegate Sub rptSharesPortfolioRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSharesPortfolioRowChangeEvent)
    
    Partial Public Class dtInterestEditREbatesRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtInterestEditREbates As dtInterestEditREbatesDataTable
        
        Public Function IsFinalAmountNull() As Boolean
            Return Me.IsNull(Me.tabledtInterestEditREbates.FinalAmountColumn)
        End Function
        
        Public Sub SetFinalAmountNull()
            Me(Me.tabledtInterestEditREbates.FinalAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabledtInterestEditREbates.IDColumn)
        End Function
        
        Public Sub SetIDNull()
            Me(Me.tabledtInterestEditREbates.IDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class dtInterestEditREbatesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtInterestEditREbatesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As dtInterestEditREbatesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As dtInterestEditREbatesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
