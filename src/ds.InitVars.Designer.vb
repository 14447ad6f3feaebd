Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    Friend Overloads Sub InitVars()
        Me.tableprtSharesPortfolioTransactions = CType(MyBase.Tables("prtSharesPortfolioTransactions"),prtSharesPortfolioTransactionsDataTable)
        If (Not (Me.tableprtSharesPortfolioTransactions) Is Nothing) Then
            Me.tableprtSharesPortfolioTransactions.InitVars
        End If
        Me.tablecmnSecurities = CType(MyBase.Tables("cmnSecurities"),cmnSecuritiesDataTable)
        If (Not (Me.tablecmnSecurities) Is Nothing) Then
            Me.tablecmnSecurities.InitVars
        End If
        Me.tableprtBondPortfolioTransactions_select = CType(MyBase.Tables("prtBondPortfolioTransactions_select"),prtBondPortfolioTransactions_selectDataTable)
        If (Not (Me.tableprtBondPortfolioTransactions_select) Is Nothing) Then
            Me.tableprtBondPortfolioTransactions_select.InitVars
        End If
        Me.tableprtFundsPortfolioTransactions_select = CType(MyBase.Tables("prtFundsPortfolioTransactions_select"),prtFundsPortfolioTransactions_selectDataTable)
        If (Not (Me.tableprtFundsPortfolioTransactions_select) Is Nothing) Then
            Me.tableprtFundsPortfolioTransactions_select.InitVars
        End If
        Me.tableprtSharesPortfolioTransactions_Select = CType(MyBase.Tables("prtSharesPortfolioTransactions_Select"),prtSharesPortfolioTransactions_SelectDataTable)
        If (Not (Me.tableprtSharesPortfolioTransactions_Select) Is Nothing) Then
            Me.tableprtSharesPortfolioTransactions_Select.InitVars
        End If
        Me.tableaccTransactionHeader_SelectAll = CType(MyBase.Tables("accTransactionHeader_SelectAll"),accTransactionHeader_SelectAllDataTable)
        If (Not (Me.tableaccTransactionHeader_SelectAll) Is Nothing) Then
            Me.tableaccTransactionHeader_SelectAll.InitVars
        End If
        Me.tableaccTransactionHeader_SelectUnchecked = CType(MyBase.Tables("accTransactionHeader_SelectUnchecked"),accTransactionHeader_SelectUncheckedDataTable)
        If (Not (Me.tableaccTransactionHeader_SelectUnchecked) Is Nothing) Then
            Me.tableaccTransactionHeader_SelectUnchecked.InitVars
        End If
        Me.tableaccTransactionHeader_Select = CType(MyBase.Tables("accTransactionHeader_Select"),accTransactionHeader_SelectDataTable)
        If (Not (Me.tableaccTransactionHeader_Select) Is Nothing) Then
            Me.tableaccTransactionHeader_Select.InitVars
        End If
        Me.tableprtFundsPortfolioTransactions_SelectUnChecked = CType(MyBase.Tables("prtFundsPortfolioTransactions_SelectUnChecked"),prtFundsPortfolioTransactions_SelectUnCheckedDataTable)
        If (Not (Me.tableprtFundsPortfolioTransactions_SelectUnChecked) Is Nothing) Then
            Me.tableprtFundsPortfolioTransactions_SelectUnChecked.InitVars
        End If
        Me.tableprtFundsPortfolioTransactions_SelectAll = CType(MyBase.Tables("prtFundsPortfolioTransactions_SelectAll"),prtFundsPortfolioTransactions_SelectAllDataTable)
        If (Not (Me.tableprtFundsPortfolioTransactions_SelectAll) Is Nothing) Then
            Me.tableprtFundsPortfolioTransactions_SelectAll.InitVars
        End If
        Me.tableprtBondPortfolioTransactions_selectUnChecked = CType(MyBase.Tables("prtBondPortfolioTransactions_selectUnChecked"),prtBondPortfolioTransactions_selectUnCheckedDataTable)
        If (Not (Me.tableprtBondPortfolioTransactions_selectUnChecked) Is Nothing) Then
            Me.tableprtBondPortfolioTransactions_selectUnChecked.InitVars
        End If
        Me.tableprtBondPortfolioTransactions_selectAll = CType(MyBase.Tables("prtBondPortfolioTransactions_selectAll"),prtBondPortfolioTransactions_selectAllDataTable)
        If (Not (Me.tableprtBondPortfolioTransactions_selectAll) Is Nothing) Then
            Me.tableprtBondPortfolioTransactions_selectAll.InitVars
        End If
        Me.tableaccTransactionDetails_Select = CType(MyBase.Tables("accTransactionDetails_Select"),accTransactionDetails_SelectDataTable)
        If (Not (Me.tableaccTransactionDetails_Select) Is Nothing) Then
            Me.tableaccTransactionDetails_Select.InitVars
        End If
        Me.tablerptSharesPortfolioRep_WithDate = CType(MyBase.Tables("rptSharesPortfolioRep_WithDate"),rptSharesPortfolioRep_WithDateDataTable)
        If (Not (Me.tablerptSharesPortfolioRep_WithDate) Is Nothing) Then
            Me.tablerptSharesPortfolioRep_WithDate.InitVars
        End If
        Me.tablerptSharesPortfolioEvaluation = CType(MyBase.Tables("rptSharesPortfolioEvaluation"),rptSharesPortfolioEvaluationDataTable)
        If (Not (Me.tablerptSharesPortfolioEvaluation) Is Nothing) Then
            Me.tablerptSharesPortfolioEvaluation.InitVars
        End If
        Me.tableprtPortfolioAssetAccounts_SelectToUpdate = CType(MyBase.Tables("prtPortfolioAssetAccounts_SelectToUpdate"),prtPortfolioAssetAccounts_SelectToUpdateDataTable)
        If (Not (Me.tableprtPortfolioAssetAccounts_SelectToUpdate) Is Nothing) Then
            Me.tableprtPortfolioAssetAccounts_SelectToUpdate.InitVars
        End If
        Me.tableprtPortfolioAst = CType(MyBase.Tables("prtPortfolioAst"),prtPortfolioAstDataTable)
        If (Not (Me.tableprtPortfolioAst) Is Nothing) Then
            Me.tableprtPortfolioAst.InitVars
        End If
        Me.tableprtPortfolios_Select = CType(MyBase.Tables("prtPortfolios_Select"),prtPortfolios_SelectDataTable)
        If (Not (Me.tableprtPortfolios_Select) Is Nothing) Then
            Me.tableprtPortfolios_Select.InitVars
        End If
        Me.tablecmnCountries_select = CType(MyBase.Tables("cmnCountries_select"),cmnCountries_selectDataTable)
        If (Not (Me.tablecmnCountries_select) Is Nothing) Then
            Me.tablecmnCountries_select.InitVars
        End If
        Me.tablecmnCities_select = CType(MyBase.Tables("cmnCities_select"),cmnCities_selectDataTable)
        If (Not (Me.tablecmnCities_select) Is Nothing) Then
            Me.tablecmnCities_select.InitVars
        End If
        Me.tableprtPortfolioBondAccounts_Select = CType(MyBase.Tables("prtPortfolioBondAccounts_Select"),prtPortfolioBondAccounts_SelectDataTable)
        If (Not (Me.tableprtPortfolioBondAccounts_Select) Is Nothing) Then
            Me.tableprtPortfolioBondAccounts_Select.InitVars
        End If
        Me.tableprtPortfolioShareAccounts_Select = CType(MyBase.Tables("prtPortfolioShareAccounts_Select"),prtPortfolioShareAccounts_SelectDataTable)
        If (Not (Me.tableprtPortfolioShareAccounts_Select) Is Nothing) Then
            Me.tableprtPortfolioShareAccounts_Select.InitVars
        End If
        Me.tableprtPortfolioFundAccounts_Select = CType(MyBase.Tables("prtPortfolioFundAccounts_Select"),prtPortfolioFundAccounts_SelectDataTable)
        If (Not (Me.tableprtPortfolioFundAccounts_Select) Is Nothing) Then
            Me.tableprtPortfolioFundAccounts_Select.InitVars
        End If
        Me.tablecmnTransactionTypes = CType(MyBase.Tables("cmnTransactionTypes"),cmnTransactionTypesDataTable)
        If (Not (Me.tablecmnTransactionTypes) Is Nothing) Then
            Me.tablecmnTransactionTypes.InitVars
        End If
        Me.tableprtSubSectors = CType(MyBase.Tables("prtSubSectors"),prtSubSectorsDataTable)
        If (Not (Me.tableprtSubSectors) Is Nothing) Then
            Me.tableprtSubSectors.InitVars
        End If
        Me.tableprtSectors = CType(MyBase.Tables("prtSectors"),prtSectorsDataTable)
        If (Not (Me.tableprtSectors) Is Nothing) Then
            Me.tableprtSectors.InitVars
        End If
        Me.tableprtInvestmentTypes = CType(MyBase.Tables("prtInvestmentTypes"),prtInvestmentTypesDataTable)
        If (Not (Me.tableprtInvestmentTypes) Is Nothing) Then
            Me.tableprtInvestmentTypes.InitVars
        End If
        Me.tablecmnCurrencies = CType(MyBase.Tables("cmnCurrencies"),cmnCurrenciesDataTable)
        If (Not (Me.tablecmnCurrencies) Is Nothing) Then
            Me.tablecmnCurrencies.InitVars
        End If
        Me.tablecmnCountries = CType(MyBase.Tables("cmnCountries"),cmnCountriesDataTable)
        If (Not (Me.tablecmnCountries) Is Nothing) Then
            Me.tablecmnCountries.InitVars
        End If
        Me.tableaccTransactionHeader = CType(MyBase.Tables("accTransactionHeader"),accTransactionHeaderDataTable)
        If (Not (Me.tableaccTransactionHeader) Is Nothing) Then
            Me.tableaccTransactionHeader.InitVars
        End If
        Me.tablecmnFundTransTypes = CType(MyBase.Tables("cmnFundTransTypes"),cmnFundTransTypesDataTable)
        If (Not (Me.tablecmnFundTransTypes) Is Nothing) Then
            Me.tablecmnFundTransTypes.InitVars
        End If
        Me.tableprtPortfolios = CType(MyBase.Tables("prtPortfolios"),prtPortfoliosDataTable)
        If (Not (Me.tableprtPortfolios) Is Nothing) Then
            Me.tableprtPortfolios.InitVars
        End If
        Me.tableprtBondsClosingPrices_Select = CType(MyBase.Tables("prtBondsClosingPrices_Select"),prtBondsClosingPrices_SelectDataTable)
        If (Not (Me.tableprtBondsClosingPrices_Select) Is Nothing) Then
            Me.tableprtBondsClosingPrices_Select.InitVars
        End If
        Me.tablecmnBonds = CType(MyBase.Tables("cmnBonds"),cmnBondsDataTable)
        If (Not (Me.tablecmnBonds) Is Nothing) Then
            Me.tablecmnBonds.InitVars
        End If
        Me.tableprtMarkets_select = CType(MyBase.Tables("prtMarkets_select"),prtMarkets_selectDataTable)
        If (Not (Me.tableprtMarkets_select) Is Nothing) Then
            Me.tableprtMarkets_select.InitVars
        End If
        Me.tableSelectVoucherTypes = CType(MyBase.Tables("SelectVoucherTypes"),SelectVoucherTypesDataTable)
        If (Not (Me.tableSelectVoucherTypes) Is Nothing) Then
            Me.tableSelectVoucherTypes.InitVars
        End If
        Me.tableprtSharesPortfolioTransactions_SelectAll = CType(MyBase.Tables("prtSharesPortfolioTransactions_SelectAll"),prtSharesPortfolioTransactions_SelectAllDataTable)
        If (Not (Me.tableprtSharesPortfolioTransactions_SelectAll) Is Nothing) Then
            Me.tableprtSharesPortfolioTransactions_SelectAll.InitVars
        End If
        Me.tableprtFundsClosingPrices = CType(MyBase.Tables("prtFundsClosingPrices"),prtFundsClosingPricesDataTable)
        If (Not (Me.tableprtFundsClosingPrices) Is Nothing) Then
            Me.tableprtFundsClosingPrices.InitVars
        End If
        Me.tableprtSharesPortfolioTransactions_selectUnChecked = CType(MyBase.Tables("prtSharesPortfolioTransactions_selectUnChecked"),prtSharesPortfolioTransactions_selectUnCheckedDataTable)
        If (Not (Me.tableprtSharesPortfolioTransactions_selectUnChecked) Is Nothing) Then
            Me.tableprtSharesPortfolioTransactions_selectUnChecked.InitVars
        End If
        Me.tablecmnBondsInterest_Select = CType(MyBase.Tables("cmnBondsInterest_Select"),cmnBondsInterest_SelectDataTable)
        If (Not (Me.tablecmnBondsInterest_Select) Is Nothing) Then
            Me.tablecmnBondsInterest_Select.InitVars
        End If
        Me.tableaccNodes_Select = CType(MyBase.Tables("accNodes_Select"),accNodes_SelectDataTable)
        If (Not (Me.tableaccNodes_Select) Is Nothing) Then
            Me.tableaccNodes_Select.InitVars
        End If
        Me.tableaccMemos = CType(MyBase.Tables("accMemos"),accMemosDataTable)
        If (Not (Me.tableaccMemos) Is Nothing) Then
            Me.tableaccMemos.InitVars
        End If
        Me.tableaccAccounts_Select = CType(MyBase.Tables("accAccounts_Select"),accAccounts_SelectDataTable)
        If (Not (Me.tableaccAccounts_Select) Is Nothing) Then
            Me.tableaccAccounts_Select.InitVars
        End If
        Me.tableaccMemos_Select = CType(MyBase.Tables("accMemos_Select"),accMemos_SelectDataTable)
        If (Not (Me.tableaccMemos_Select) Is Nothing) Then
            Me.tableaccMemos_Select.InitVars
        End If
        Me.tableprtFundsClosingPrices_Select = CType(MyBase.Tables("prtFundsClosingPrices_Select"),prtFundsClosingPrices_SelectDataTable)
        If (Not (Me.tableprtFundsClosingPrices_Select) Is Nothing) Then
            Me.tableprtFundsClosingPrices_Select.InitVars
        End If
        Me.tablecmnFunds = CType(MyBase.Tables("cmnFunds"),cmnFundsDataTable)
        If (Not (Me.tablecmnFunds) Is Nothing) Then
            Me.tablecmnFunds.InitVars
        End If
        Me.tablerptBondsPortfolio = CType(MyBase.Tables("rptBondsPortfolio"),rptBondsPortfolioDataTable)
        If (Not (Me.tablerptBondsPortfolio) Is Nothing) Then
            Me.tablerptBondsPortfolio.InitVars
        End If
        Me.tablecmnTitles_select = CType(MyBase.Tables("cmnTitles_select"),cmnTitles_selectDataTable)
        If (Not (Me.tablecmnTitles_select) Is Nothing) Then
            Me.tablecmnTitles_select.InitVars
        End If
        Me.tableprtSubSectors_select = CType(MyBase.Tables("prtSubSectors_select"),prtSubSectors_selectDataTable)
        If (Not (Me.tableprtSubSectors_select) Is Nothing) Then
            Me.tableprtSubSectors_select.InitVars
        End If
        Me.tablecmnShortcuts_select = CType(MyBase.Tables("cmnShortcuts_select"),cmnShortcuts_selectDataTable)
        If (Not (Me.tablecmnShortcuts_select) Is Nothing) Then
            Me.tablecmnShortcuts_select.InitVars
        End If
        Me.tablecmnBroker = CType(MyBase.Tables("cmnBroker"),cmnBrokerDataTable)
        If (Not (Me.tablecmnBroker) Is Nothing) Then
            Me.tablecmnBroker.InitVars
        End If
        Me.tablerptSharesPortfolio = CType(MyBase.Tables("rptSharesPortfolio"),rptSharesPortfolioDataTable)
        If (Not (Me.tablerptSharesPortfolio) Is Nothing) Then
            Me.tablerptSharesPortfolio.InitVars
        End If
        Me.tableprtSectors_select = CType(MyBase.Tables("prtSectors_select"),prtSectors_selectDataTable)
        If (Not (Me.tableprtSectors_select) Is Nothing) Then
            Me.tableprtSectors_select.InitVars
        End If
        Me.tablecmnRegions_select = CType(MyBase.Tables("cmnRegions_select"),cmnRegions_selectDataTable)
        If (Not (Me.tablecmnRegions_select) Is Nothing) Then
            Me.tablecmnRegions_select.InitVars
        End If
        Me.tableprtSharesClosingPrices_Select = CType(MyBase.Tables("prtSharesClosingPrices_Select"),prtSharesClosingPrices_SelectDataTable)
        If (Not (Me.tableprtSharesClosingPrices_Select) Is Nothing) Then
            Me.tableprtSharesClosingPrices_Select.InitVars
        End If
        Me.tableprtPortfolioTypes_Select = CType(MyBase.Tables("prtPortfolioTypes_Select"),prtPortfolioTypes_SelectDataTable)
        If (Not (Me.tableprtPortfolioTypes_Select) Is Nothing) Then
            Me.tableprtPortfolioTypes_Select.InitVars
        End If
        Me.tableprtFundsPortfolioTransactions = CType(MyBase.Tables("prtFundsPortfolioTransactions"),prtFundsPortfolioTransactionsDataTable)
        If (Not (Me.tableprtFundsPortfolioTransactions) Is Nothing) Then
            Me.tableprtFundsPortfolioTransactions.InitVars
        End If
        Me.tablerptFundsPortfolio = CType(MyBase.Tables("rptFundsPortfolio"),rptFundsPortfolioDataTable)
        If (Not (Me.tablerptFundsPortfolio) Is Nothing) Then
            Me.tablerptFundsPortfolio.InitVars
        End If
        Me.tablecmnDocumentTypes_select = CType(MyBase.Tables("cmnDocumentTypes_select"),cmnDocumentTypes_selectDataTable)
        If (Not (Me.tablecmnDocumentTypes_select) Is Nothing) Then
            Me.tablecmnDocumentTypes_select.InitVars
        End If
        Me.tablecmnDeposits = CType(MyBase.Tables("cmnDeposits"),cmnDepositsDataTable)
        If (Not (Me.tablecmnDeposits) Is Nothing) Then
            Me.tablecmnDeposits.InitVars
        End If
        Me.tablecmnBroker_Select = CType(MyBase.Tables("cmnBroker_Select"),cmnBroker_SelectDataTable)
        If (Not (Me.tablecmnBroker_Select) Is Nothing) Then
            Me.tablecmnBroker_Select.InitVars
        End If
        Me.tablecmnBanks = CType(MyBase.Tables("cmnBanks"),cmnBanksDataTable)
        If (Not (Me.tablecmnBanks) Is Nothing) Then
            Me.tablecmnBanks.InitVars
        End If
        Me.tableprtBondsClosingPrices = CType(MyBase.Tables("prtBondsClosingPrices"),prtBondsClosingPricesDataTable)
        If (Not (Me.tableprtBondsClosingPrices) Is Nothing) Then
            Me.tableprtBondsClosingPrices.InitVars
        End If
        Me.tablecmnBrokers = CType(MyBase.Tables("cmnBrokers"),cmnBrokersDataTable)
        If (Not (Me.tablecmnBrokers) Is Nothing) Then
            Me.tablecmnBrokers.InitVars
        End If
        Me.tableprtsplitPortfolio_select = CType(MyBase.Tables("prtsplitPortfolio_select"),prtsplitPortfolio_selectDataTable)
        If (Not (Me.tableprtsplitPortfolio_select) Is Nothing) Then
            Me.tableprtsplitPortfolio_select.InitVars
        End If
        Me.tableprtSharesDividends_SelectUnChekced = CType(MyBase.Tables("prtSharesDividends_SelectUnChekced"),prtSharesDividends_SelectUnChekcedDataTable)
        If (Not (Me.tableprtSharesDividends_SelectUnChekced) Is Nothing) Then
            Me.tableprtSharesDividends_SelectUnChekced.InitVars
        End If
        Me.tableprtSharesDividendsDetails_SelectAll = CType(MyBase.Tables("prtSharesDividendsDetails_SelectAll"),prtSharesDividendsDetails_SelectAllDataTable)
        If (Not (Me.tableprtSharesDividendsDetails_SelectAll) Is Nothing) Then
            Me.tableprtSharesDividendsDetails_SelectAll.InitVars
        End If
        Me.tableaccTransactionHeaderDividends_SelectAll = CType(MyBase.Tables("accTransactionHeaderDividends_SelectAll"),accTransactionHeaderDividends_SelectAllDataTable)
        If (Not (Me.tableaccTransactionHeaderDividends_SelectAll) Is Nothing) Then
            Me.tableaccTransactionHeaderDividends_SelectAll.InitVars
        End If
        Me.tableprtShareFragmentation_SelectUnChekced = CType(MyBase.Tables("prtShareFragmentation_SelectUnChekced"),prtShareFragmentation_SelectUnChekcedDataTable)
        If (Not (Me.tableprtShareFragmentation_SelectUnChekced) Is Nothing) Then
            Me.tableprtShareFragmentation_SelectUnChekced.InitVars
        End If
        Me.tableprtShareFragmentationDetails_SelectAll = CType(MyBase.Tables("prtShareFragmentationDetails_SelectAll"),prtShareFragmentationDetails_SelectAllDataTable)
        If (Not (Me.tableprtShareFragmentationDetails_SelectAll) Is Nothing) Then
            Me.tableprtShareFragmentationDetails_SelectAll.InitVars
        End If
        Me.tableprtSharesPortfolioTransactions_SelectAsIdFrg = CType(MyBase.Tables("prtSharesPortfolioTransactions_SelectAsIdFrg"),prtSharesPortfolioTransactions_SelectAsIdFrgDataTable)
        If (Not (Me.tableprtSharesPortfolioTransactions_SelectAsIdFrg) Is Nothing) Then
            Me.tableprtSharesPortfolioTransactions_SelectAsIdFrg.InitVars
        End If
        Me.tableprtBondsInterest_selectAll = CType(MyBase.Tables("prtBondsInterest_selectAll"),prtBondsInterest_selectAllDataTable)
        If (Not (Me.tableprtBondsInterest_selectAll) Is Nothing) Then
            Me.tableprtBondsInterest_selectAll.InitVars
        End If
        Me.tableprtBondInterestDetails_SelectAll = CType(MyBase.Tables("prtBondInterestDetails_SelectAll"),prtBondInterestDetails_SelectAllDataTable)
        If (Not (Me.tableprtBondInterestDetails_SelectAll) Is Nothing) Then
            Me.tableprtBondInterestDetails_SelectAll.InitVars
        End If
        Me.tableaccTransactionHeaderInterest_SelectAll = CType(MyBase.Tables("accTransactionHeaderInterest_SelectAll"),accTransactionHeaderInterest_SelectAllDataTable)
        If (Not (Me.tableaccTransactionHeaderInterest_SelectAll) Is Nothing) Then
            Me.tableaccTransactionHeaderInterest_SelectAll.InitVars
        End If
        Me.tableprtBondsRedemption_SelectUnChekced = CType(MyBase.Tables("prtBondsRedemption_SelectUnChekced"),prtBondsRedemption_SelectUnChekcedDataTable)
        If (Not (Me.tableprtBondsRedemption_SelectUnChekced) Is Nothing) Then
            Me.tableprtBondsRedemption_SelectUnChekced.InitVars
        End If
        Me.tableprtBondRedemptionDetails_SelectAll = CType(MyBase.Tables("prtBondRedemptionDetails_SelectAll"),prtBondRedemptionDetails_SelectAllDataTable)
        If (Not (Me.tableprtBondRedemptionDetails_SelectAll) Is Nothing) Then
            Me.tableprtBondRedemptionDetails_SelectAll.InitVars
        End If
        Me.tableprtBondPortfolioTransactions_selectAllRed = CType(MyBase.Tables("prtBondPortfolioTransactions_selectAllRed"),prtBondPortfolioTransactions_selectAllRedDataTable)
        If (Not (Me.tableprtBondPortfolioTransactions_selectAllRed) Is Nothing) Then
            Me.tableprtBondPortfolioTransactions_selectAllRed.InitVars
        End If
        Me.tableaccTransactionDetails_SelectAll = CType(MyBase.Tables("accTransactionDetails_SelectAll"),accTransactionDetails_SelectAllDataTable)
        If (Not (Me.tableaccTransactionDetails_SelectAll) Is Nothing) Then
            Me.tableaccTransactionDetails_SelectAll.InitVars
        End If
        Me.tableaccTransactionHeaderRedemtion_SelectAll = CType(MyBase.Tables("accTransactionHeaderRedemtion_SelectAll"),accTransactionHeaderRedemtion_SelectAllDataTable)
        If (Not (Me.tableaccTransactionHeaderRedemtion_SelectAll) Is Nothing) Then
            Me.tableaccTransactionHeaderRedemtion_SelectAll.InitVars
        End If
        Me.tableprtSplits_SelectUnChekced = CType(MyBase.Tables("prtSplits_SelectUnChekced"),prtSplits_SelectUnChekcedDataTable)
        If (Not (Me.tableprtSplits_SelectUnChekced) Is Nothing) Then
            Me.tableprtSplits_SelectUnChekced.InitVars
        End If
        Me.tableprtSplitsDetails_SelectAll = CType(MyBase.Tables("prtSplitsDetails_SelectAll"),prtSplitsDetails_SelectAllDataTable)
        If (Not (Me.tableprtSplitsDetails_SelectAll) Is Nothing) Then
            Me.tableprtSplitsDetails_SelectAll.InitVars
        End If
        Me.tableprtSharesPortfolioTransactions_SelectAsId = CType(MyBase.Tables("prtSharesPortfolioTransactions_SelectAsId"),prtSharesPortfolioTransactions_SelectAsIdDataTable)
        If (Not (Me.tableprtSharesPortfolioTransactions_SelectAsId) Is Nothing) Then
            Me.tableprtSharesPortfolioTransactions_SelectAsId.InitVars
        End If
        Me.tableprtSplits_Select = CType(MyBase.Tables("prtSplits_Select"),prtSplits_SelectDataTable)
        If (Not (Me.tableprtSplits_Select) Is Nothing) Then
            Me.tableprtSplits_Select.InitVars
        End If
        Me.tableprtSharesDividends_Select = CType(MyBase.Tables("prtSharesDividends_Select"),prtSharesDividends_SelectDataTable)
        If (Not (Me.tableprtSharesDividends_Select) Is Nothing) Then
            Me.tableprtSharesDividends_Select.InitVars
        End If
        Me.tableprtBondsInterest_Select = CType(MyBase.Tables("prtBondsInterest_Select"),prtBondsInterest_SelectDataTable)
        If (Not (Me.tableprtBondsInterest_Select) Is Nothing) Then
            Me.tableprtBondsInterest_Select.InitVars
        End If
        Me.tableprtBondsRedemption_Select = CType(MyBase.Tables("prtBondsRedemption_Select"),prtBondsRedemption_SelectDataTable)
        If (Not (Me.tableprtBondsRedemption_Select) Is Nothing) Then
            Me.tableprtBondsRedemption_Select.InitVars
        End If
        Me.tableprtSplitsDetails_Select = CType(MyBase.Tables("prtSplitsDetails_Select"),prtSplitsDetails_SelectDataTable)
        If (Not (Me.tableprtSplitsDetails_Select) Is Nothing) Then
            Me.tableprtSplitsDetails_Select.InitVars
        End If
        Me.tableprtBondInterestDetails_Select = CType(MyBase.Tables("prtBondInterestDetails_Select"),prtBondInterestDetails_SelectDataTable)
        If (Not (Me.tableprtBondInterestDetails_Select) Is Nothing) Then
            Me.tableprtBondInterestDetails_Select.InitVars
        End If
        Me.tableprtBondRedemptionDetails_Select = CType(MyBase.Tables("prtBondRedemptionDetails_Select"),prtBondRedemptionDetails_SelectDataTable)
        If (Not (Me.tableprtBondRedemptionDetails_Select) Is Nothing) Then
            Me.tableprtBondRedemptionDetails_Select.InitVars
        End If
        Me.tableprtShareDividendsDetails_Select = CType(MyBase.Tables("prtShareDividendsDetails_Select"),prtShareDividendsDetails_SelectDataTable)
        If (Not (Me.tableprtShareDividendsDetails_Select) Is Nothing) Then
            Me.tableprtShareDividendsDetails_Select.InitVars
        End If
        Me.tablecmnBrokers_Select = CType(MyBase.Tables("cmnBrokers_Select"),cmnBrokers_SelectDataTable)
        If (Not (Me.tablecmnBrokers_Select) Is Nothing) Then
            Me.tablecmnBrokers_Select.InitVars
        End If
        Me.tableprtInvestmentTypes_Select = CType(MyBase.Tables("prtInvestmentTypes_Select"),prtInvestmentTypes_SelectDataTable)
        If (Not (Me.tableprtInvestmentTypes_Select) Is Nothing) Then
            Me.tableprtInvestmentTypes_Select.InitVars
        End If
        Me.tablecmnBonds_select = CType(MyBase.Tables("cmnBonds_select"),cmnBonds_selectDataTable)
        If (Not (Me.tablecmnBonds_select) Is Nothing) Then
            Me.tablecmnBonds_select.InitVars
        End If
        Me.tablecmnFunds_Select = CType(MyBase.Tables("cmnFunds_Select"),cmnFunds_SelectDataTable)
        If (Not (Me.tablecmnFunds_Select) Is Nothing) Then
            Me.tablecmnFunds_Select.InitVars
        End If
        Me.tablecmnCurrencies_select = CType(MyBase.Tables("cmnCurrencies_select"),cmnCurrencies_selectDataTable)
        If (Not (Me.tablecmnCurrencies_select) Is Nothing) Then
            Me.tablecmnCurrencies_select.InitVars
        End If
        Me.tableaccTransactionDeposition_Select = CType(MyBase.Tables("accTransactionDeposition_Select"),accTransactionDeposition_SelectDataTable)
        If (Not (Me.tableaccTransactionDeposition_Select) Is Nothing) Then
            Me.tableaccTransactionDeposition_Select.InitVars
        End If
        Me.tableaccBanksCashes_select = CType(MyBase.Tables("accBanksCashes_select"),accBanksCashes_selectDataTable)
        If (Not (Me.tableaccBanksCashes_select) Is Nothing) Then
            Me.tableaccBanksCashes_select.InitVars
        End If
        Me.tableaccBanksCachesTypes = CType(MyBase.Tables("accBanksCachesTypes"),accBanksCachesTypesDataTable)
        If (Not (Me.tableaccBanksCachesTypes) Is Nothing) Then
            Me.tableaccBanksCachesTypes.InitVars
        End If
        Me.tableaccBanksCaches_select = CType(MyBase.Tables("accBanksCaches_select"),accBanksCaches_selectDataTable)
        If (Not (Me.tableaccBanksCaches_select) Is Nothing) Then
            Me.tableaccBanksCaches_select.InitVars
        End If
        Me.tableaccBanks_select = CType(MyBase.Tables("accBanks_select"),accBanks_selectDataTable)
        If (Not (Me.tableaccBanks_select) Is Nothing) Then
            Me.tableaccBanks_select.InitVars
        End If
        Me.tableaccCachs_select = CType(MyBase.Tables("accCachs_select"),accCachs_selectDataTable)
        If (Not (Me.tableaccCachs_select) Is Nothing) Then
            Me.tableaccCachs_select.InitVars
        End If
        Me.tableaccSubCaches_select = CType(MyBase.Tables("accSubCaches_select"),accSubCaches_selectDataTable)
        If (Not (Me.tableaccSubCaches_select) Is Nothing) Then
            Me.tableaccSubCaches_select.InitVars
        End If
        Me.tableaccBanks = CType(MyBase.Tables("accBanks"),accBanksDataTable)
        If (Not (Me.tableaccBanks) Is Nothing) Then
            Me.tableaccBanks.InitVars
        End If
        Me.tablecmnDayofWeek = CType(MyBase.Tables("cmnDayofWeek"),cmnDayofWeekDataTable)
        If (Not (Me.tablecmnDayofWeek) Is Nothing) Then
            Me.tablecmnDayofWeek.InitVars
        End If
        Me.tablecmnHolidays_Select = CType(MyBase.Tables("cmnHolidays_Select"),cmnHolidays_SelectDataTable)
        If (Not (Me.tablecmnHolidays_Select) Is Nothing) Then
            Me.tablecmnHolidays_Select.InitVars
        End If
        Me.tablecmnBanks_select = CType(MyBase.Tables("cmnBanks_select"),cmnBanks_selectDataTable)
        If (Not (Me.tablecmnBanks_select) Is Nothing) Then
            Me.tablecmnBanks_select.InitVars
        End If
        Me.tablecmnBranches_select = CType(MyBase.Tables("cmnBranches_select"),cmnBranches_selectDataTable)
        If (Not (Me.tablecmnBranches_select) Is Nothing) Then
            Me.tablecmnBranches_select.InitVars
        End If
        Me.tablecmnNationalities_select = CType(MyBase.Tables("cmnNationalities_select"),cmnNationalities_selectDataTable)
        If (Not (Me.tablecmnNationalities_select) Is Nothing) Then
            Me.tablecmnNationalities_select.InitVars
        End If
        Me.tablebrkInternalBrokersUsers_Select = CType(MyBase.Tables("brkInternalBrokersUsers_Select"),brkInternalBrokersUsers_SelectDataTable)
        If (Not (Me.tablebrkInternalBrokersUsers_Select) Is Nothing) Then
            Me.tablebrkInternalBrokersUsers_Select.InitVars
        End If
        Me.tableprtMarkets = CType(MyBase.Tables("prtMarkets"),prtMarketsDataTable)
        If (Not (Me.tableprtMarkets) Is Nothing) Then
            Me.tableprtMarkets.InitVars
        End If
        Me.tablebrkInternalBrokers_Select = CType(MyBase.Tables("brkInternalBrokers_Select"),brkInternalBrokers_SelectDataTable)
        If (Not (Me.tablebrkInternalBrokers_Select) Is Nothing) Then
            Me.tablebrkInternalBrokers_Select.InitVars
        End If
        Me.tablecmnProfitabilitySetup_Select = CType(MyBase.Tables("cmnProfitabilitySetup_Select"),cmnProfitabilitySetup_SelectDataTable)
        If (Not (Me.tablecmnProfitabilitySetup_Select) Is Nothing) Then
            Me.tablecmnProfitabilitySetup_Select.InitVars
        End If
        Me.tablecmnInternationalBrokers_Select = CType(MyBase.Tables("cmnInternationalBrokers_Select"),cmnInternationalBrokers_SelectDataTable)
        If (Not (Me.tablecmnInternationalBrokers_Select) Is Nothing) Then
            Me.tablecmnInternationalBrokers_Select.InitVars
        End If
        Me.tablecmnInternationalMarkets = CType(MyBase.Tables("cmnInternationalMarkets"),cmnInternationalMarketsDataTable)
        If (Not (Me.tablecmnInternationalMarkets) Is Nothing) Then
            Me.tablecmnInternationalMarkets.InitVars
        End If
        Me.tablecmnInternationalAccountTypes_Select = CType(MyBase.Tables("cmnInternationalAccountTypes_Select"),cmnInternationalAccountTypes_SelectDataTable)
        If (Not (Me.tablecmnInternationalAccountTypes_Select) Is Nothing) Then
            Me.tablecmnInternationalAccountTypes_Select.InitVars
        End If
        Me.tablecmnInternationalCustomerCommissionRanges = CType(MyBase.Tables("cmnInternationalCustomerCommissionRanges"),cmnInternationalCustomerCommissionRangesDataTable)
        If (Not (Me.tablecmnInternationalCustomerCommissionRanges) Is Nothing) Then
            Me.tablecmnInternationalCustomerCommissionRanges.InitVars
        End If
        Me.tablecmnInternationalUSBrokerCommissionRanges = CType(MyBase.Tables("cmnInternationalUSBrokerCommissionRanges"),cmnInternationalUSBrokerCommissionRangesDataTable)
        If (Not (Me.tablecmnInternationalUSBrokerCommissionRanges) Is Nothing) Then
            Me.tablecmnInternationalUSBrokerCommissionRanges.InitVars
        End If
        Me.tablecmnGetInternationalInvoices_Regional = CType(MyBase.Tables("cmnGetInternationalInvoices_Regional"),cmnGetInternationalInvoices_RegionalDataTable)
        If (Not (Me.tablecmnGetInternationalInvoices_Regional) Is Nothing) Then
            Me.tablecmnGetInternationalInvoices_Regional.InitVars
        End If
        Me.tablecmnInternationalMarketsPosting = CType(MyBase.Tables("cmnInternationalMarketsPosting"),cmnInternationalMarketsPostingDataTable)
        If (Not (Me.tablecmnInternationalMarketsPosting) Is Nothing) Then
            Me.tablecmnInternationalMarketsPosting.InitVars
        End If
        Me.tablecmnInternationalMarkets_Select = CType(MyBase.Tables("cmnInternationalMarkets_Select"),cmnInternationalMarkets_SelectDataTable)
        If (Not (Me.tablecmnInternationalMarkets_Select) Is Nothing) Then
            Me.tablecmnInternationalMarkets_Select.InitVars
        End If
        Me.tablecmnInternationalCompanyPortfolioAccounts_Select = CType(MyBase.Tables("cmnInternationalCompanyPortfolioAccounts_Select"),cmnInternationalCompanyPortfolioAccounts_SelectDataTable)
        If (Not (Me.tablecmnInternationalCompanyPortfolioAccounts_Select) Is Nothing) Then
            Me.tablecmnInternationalCompanyPortfolioAccounts_Select.InitVars
        End If
        Me.tablecmnInternationalMarketCustomers_Select = CType(MyBase.Tables("cmnInternationalMarketCustomers_Select"),cmnInternationalMarketCustomers_SelectDataTable)
        If (Not (Me.tablecmnInternationalMarketCustomers_Select) Is Nothing) Then
            Me.tablecmnInternationalMarketCustomers_Select.InitVars
        End If
        Me.tablecmnInternationalMarketCustomersDetails = CType(MyBase.Tables("cmnInternationalMarketCustomersDetails"),cmnInternationalMarketCustomersDetailsDataTable)
        If (Not (Me.tablecmnInternationalMarketCustomersDetails) Is Nothing) Then
            Me.tablecmnInternationalMarketCustomersDetails.InitVars
        End If
        Me.tablecmnInternationalMarketFundCustomersDetails = CType(MyBase.Tables("cmnInternationalMarketFundCustomersDetails"),cmnInternationalMarketFundCustomersDetailsDataTable)
        If (Not (Me.tablecmnInternationalMarketFundCustomersDetails) Is Nothing) Then
            Me.tablecmnInternationalMarketFundCustomersDetails.InitVars
        End If
        Me.tablecmnInternationalMarketsFundsDetails = CType(MyBase.Tables("cmnInternationalMarketsFundsDetails"),cmnInternationalMarketsFundsDetailsDataTable)
        If (Not (Me.tablecmnInternationalMarketsFundsDetails) Is Nothing) Then
            Me.tablecmnInternationalMarketsFundsDetails.InitVars
        End If
        Me.tablecmnOptions_Select = CType(MyBase.Tables("cmnOptions_Select"),cmnOptions_SelectDataTable)
        If (Not (Me.tablecmnOptions_Select) Is Nothing) Then
            Me.tablecmnOptions_Select.InitVars
        End If
        Me.tablecmnOptionsDealsHeader_Select = CType(MyBase.Tables("cmnOptionsDealsHeader_Select"),cmnOptionsDealsHeader_SelectDataTable)
        If (Not (Me.tablecmnOptionsDealsHeader_Select) Is Nothing) Then
            Me.tablecmnOptionsDealsHeader_Select.InitVars
        End If
        Me.tablecmnOptionsDealsDetails = CType(MyBase.Tables("cmnOptionsDealsDetails"),cmnOptionsDealsDetailsDataTable)
        If (Not (Me.tablecmnOptionsDealsDetails) Is Nothing) Then
            Me.tablecmnOptionsDealsDetails.InitVars
        End If
        Me.tablecmnGetInternationalInvoices_Options = CType(MyBase.Tables("cmnGetInternationalInvoices_Options"),cmnGetInternationalInvoices_OptionsDataTable)
        If (Not (Me.tablecmnGetInternationalInvoices_Options) Is Nothing) Then
            Me.tablecmnGetInternationalInvoices_Options.InitVars
        End If
        Me.tableprtPortfolioTypes = CType(MyBase.Tables("prtPortfolioTypes"),prtPortfolioTypesDataTable)
        If (Not (Me.tableprtPortfolioTypes) Is Nothing) Then
            Me.tableprtPortfolioTypes.InitVars
        End If
        Me.tablecmnMarginCustomers_Select = CType(MyBase.Tables("cmnMarginCustomers_Select"),cmnMarginCustomers_SelectDataTable)
        If (Not (Me.tablecmnMarginCustomers_Select) Is Nothing) Then
            Me.tablecmnMarginCustomers_Select.InitVars
        End If
        Me.tableprtOptionsClosingPrices_Select = CType(MyBase.Tables("prtOptionsClosingPrices_Select"),prtOptionsClosingPrices_SelectDataTable)
        If (Not (Me.tableprtOptionsClosingPrices_Select) Is Nothing) Then
            Me.tableprtOptionsClosingPrices_Select.InitVars
        End If
        Me.tablecmnInterantionalMarketsBrokers_Select = CType(MyBase.Tables("cmnInterantionalMarketsBrokers_Select"),cmnInterantionalMarketsBrokers_SelectDataTable)
        If (Not (Me.tablecmnInterantionalMarketsBrokers_Select) Is Nothing) Then
            Me.tablecmnInterantionalMarketsBrokers_Select.InitVars
        End If
        Me.tablecmnInternationalDealsHeader_Select = CType(MyBase.Tables("cmnInternationalDealsHeader_Select"),cmnInternationalDealsHeader_SelectDataTable)
        If (Not (Me.tablecmnInternationalDealsHeader_Select) Is Nothing) Then
            Me.tablecmnInternationalDealsHeader_Select.InitVars
        End If
        Me.tablecmnInternationalDealsDetails = CType(MyBase.Tables("cmnInternationalDealsDetails"),cmnInternationalDealsDetailsDataTable)
        If (Not (Me.tablecmnInternationalDealsDetails) Is Nothing) Then
            Me.tablecmnInternationalDealsDetails.InitVars
        End If
        Me.tablecmnSecurities_Select = CType(MyBase.Tables("cmnSecurities_Select"),cmnSecurities_SelectDataTable)
        If (Not (Me.tablecmnSecurities_Select) Is Nothing) Then
            Me.tablecmnSecurities_Select.InitVars
        End If
        Me.tableaccCashDeposition_Select = CType(MyBase.Tables("accCashDeposition_Select"),accCashDeposition_SelectDataTable)
        If (Not (Me.tableaccCashDeposition_Select) Is Nothing) Then
            Me.tableaccCashDeposition_Select.InitVars
        End If
        Me.tableaccChequeDeposition_Select = CType(MyBase.Tables("accChequeDeposition_Select"),accChequeDeposition_SelectDataTable)
        If (Not (Me.tableaccChequeDeposition_Select) Is Nothing) Then
            Me.tableaccChequeDeposition_Select.InitVars
        End If
        Me.tableaccTransfersDeposition_Select = CType(MyBase.Tables("accTransfersDeposition_Select"),accTransfersDeposition_SelectDataTable)
        If (Not (Me.tableaccTransfersDeposition_Select) Is Nothing) Then
            Me.tableaccTransfersDeposition_Select.InitVars
        End If
        Me.tablebrkCustomersCheques_Select = CType(MyBase.Tables("brkCustomersCheques_Select"),brkCustomersCheques_SelectDataTable)
        If (Not (Me.tablebrkCustomersCheques_Select) Is Nothing) Then
            Me.tablebrkCustomersCheques_Select.InitVars
        End If
        Me.tablecmnCustomersInterestFacilities_Select = CType(MyBase.Tables("cmnCustomersInterestFacilities_Select"),cmnCustomersInterestFacilities_SelectDataTable)
        If (Not (Me.tablecmnCustomersInterestFacilities_Select) Is Nothing) Then
            Me.tablecmnCustomersInterestFacilities_Select.InitVars
        End If
        Me.tablecmnCustomersInterest_SelectInterest = CType(MyBase.Tables("cmnCustomersInterest_SelectInterest"),cmnCustomersInterest_SelectInterestDataTable)
        If (Not (Me.tablecmnCustomersInterest_SelectInterest) Is Nothing) Then
            Me.tablecmnCustomersInterest_SelectInterest.InitVars
        End If
        Me.tablecmnCustomersInterestNodes_Select = CType(MyBase.Tables("cmnCustomersInterestNodes_Select"),cmnCustomersInterestNodes_SelectDataTable)
        If (Not (Me.tablecmnCustomersInterestNodes_Select) Is Nothing) Then
            Me.tablecmnCustomersInterestNodes_Select.InitVars
        End If
        Me.tablecmnCustomersInterest_Select = CType(MyBase.Tables("cmnCustomersInterest_Select"),cmnCustomersInterest_SelectDataTable)
        If (Not (Me.tablecmnCustomersInterest_Select) Is Nothing) Then
            Me.tablecmnCustomersInterest_Select.InitVars
        End If
        Me.tablecmnCustomerInterestAccountTypes_Select = CType(MyBase.Tables("cmnCustomerInterestAccountTypes_Select"),cmnCustomerInterestAccountTypes_SelectDataTable)
        If (Not (Me.tablecmnCustomerInterestAccountTypes_Select) Is Nothing) Then
            Me.tablecmnCustomerInterestAccountTypes_Select.InitVars
        End If
        Me.tabledtEditREbates = CType(MyBase.Tables("dtEditREbates"),dtEditREbatesDataTable)
        If (Not (Me.tabledtEditREbates) Is Nothing) Then
            Me.tabledtEditREbates.InitVars
        End If
        Me.tabledtInterestEditREbates = CType(MyBase.Tables("dtInterestEditREbates"),dtInterestEditREbatesDataTable)
        If (Not (Me.tabledtInterestEditREbates) Is Nothing) Then
            Me.tabledtInterestEditREbates.InitVars
        End If
    End Sub
    
End Class
