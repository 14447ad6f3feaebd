Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesPortfolioTransactions() As prtSharesPortfolioTransactionsDataTable
        Get
            Return Me.tableprtSharesPortfolioTransactions
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnSecurities() As cmnSecuritiesDataTable
        Get
            Return Me.tablecmnSecurities
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondPortfolioTransactions_select() As prtBondPortfolioTransactions_selectDataTable
        Get
            Return Me.tableprtBondPortfolioTransactions_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtFundsPortfolioTransactions_select() As prtFundsPortfolioTransactions_selectDataTable
        Get
            Return Me.tableprtFundsPortfolioTransactions_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesPortfolioTransactions_Select() As prtSharesPortfolioTransactions_SelectDataTable
        Get
            Return Me.tableprtSharesPortfolioTransactions_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeader_SelectAll() As accTransactionHeader_SelectAllDataTable
        Get
            Return Me.tableaccTransactionHeader_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeader_SelectUnchecked() As accTransactionHeader_SelectUncheckedDataTable
        Get
            Return Me.tableaccTransactionHeader_SelectUnchecked
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeader_Select() As accTransactionHeader_SelectDataTable
        Get
            Return Me.tableaccTransactionHeader_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtFundsPortfolioTransactions_SelectUnChecked() As prtFundsPortfolioTransactions_SelectUnCheckedDataTable
        Get
            Return Me.tableprtFundsPortfolioTransactions_SelectUnChecked
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtFundsPortfolioTransactions_SelectAll() As prtFundsPortfolioTransactions_SelectAllDataTable
        Get
            Return Me.tableprtFundsPortfolioTransactions_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondPortfolioTransactions_selectUnChecked() As prtBondPortfolioTransactions_selectUnCheckedDataTable
        Get
            Return Me.tableprtBondPortfolioTransactions_selectUnChecked
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondPortfolioTransactions_selectAll() As prtBondPortfolioTransactions_selectAllDataTable
        Get
            Return Me.tableprtBondPortfolioTransactions_selectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionDetails_Select() As accTransactionDetails_SelectDataTable
        Get
            Return Me.tableaccTransactionDetails_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSharesPortfolioRep_WithDate() As rptSharesPortfolioRep_WithDateDataTable
        Get
            Return Me.tablerptSharesPortfolioRep_WithDate
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSharesPortfolioEvaluation() As rptSharesPortfolioEvaluationDataTable
        Get
            Return Me.tablerptSharesPortfolioEvaluation
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioAssetAccounts_SelectToUpdate() As prtPortfolioAssetAccounts_SelectToUpdateDataTable
        Get
            Return Me.tableprtPortfolioAssetAccounts_SelectToUpdate
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioAst() As prtPortfolioAstDataTable
        Get
            Return Me.tableprtPortfolioAst
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolios_Select() As prtPortfolios_SelectDataTable
        Get
            Return Me.tableprtPortfolios_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCountries_select() As cmnCountries_selectDataTable
        Get
            Return Me.tablecmnCountries_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCities_select() As cmnCities_selectDataTable
        Get
            Return Me.tablecmnCities_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioBondAccounts_Select() As prtPortfolioBondAccounts_SelectDataTable
        Get
            Return Me.tableprtPortfolioBondAccounts_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioShareAccounts_Select() As prtPortfolioShareAccounts_SelectDataTable
        Get
            Return Me.tableprtPortfolioShareAccounts_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioFundAccounts_Select() As prtPortfolioFundAccounts_SelectDataTable
        Get
            Return Me.tableprtPortfolioFundAccounts_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnTransactionTypes() As cmnTransactionTypesDataTable
        Get
            Return Me.tablecmnTransactionTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSubSectors() As prtSubSectorsDataTable
        Get
            Return Me.tableprtSubSectors
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSectors() As prtSectorsDataTable
        Get
            Return Me.tableprtSectors
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtInvestmentTypes() As prtInvestmentTypesDataTable
        Get
            Return Me.tableprtInvestmentTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCurrencies() As cmnCurrenciesDataTable
        Get
            Return Me.tablecmnCurrencies
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCountries() As cmnCountriesDataTable
        Get
            Return Me.tablecmnCountries
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeader() As accTransactionHeaderDataTable
        Get
            Return Me.tableaccTransactionHeader
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnFundTransTypes() As cmnFundTransTypesDataTable
        Get
            Return Me.tablecmnFundTransTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolios() As prtPortfoliosDataTable
        Get
            Return Me.tableprtPortfolios
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondsClosingPrices_Select() As prtBondsClosingPrices_SelectDataTable
        Get
            Return Me.tableprtBondsClosingPrices_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBonds() As cmnBondsDataTable
        Get
            Return Me.tablecmnBonds
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtMarkets_select() As prtMarkets_selectDataTable
        Get
            Return Me.tableprtMarkets_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SelectVoucherTypes() As SelectVoucherTypesDataTable
        Get
            Return Me.tableSelectVoucherTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesPortfolioTransactions_SelectAll() As prtSharesPortfolioTransactions_SelectAllDataTable
        Get
            Return Me.tableprtSharesPortfolioTransactions_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtFundsClosingPrices() As prtFundsClosingPricesDataTable
        Get
            Return Me.tableprtFundsClosingPrices
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesPortfolioTransactions_selectUnChecked() As prtSharesPortfolioTransactions_selectUnCheckedDataTable
        Get
            Return Me.tableprtSharesPortfolioTransactions_selectUnChecked
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBondsInterest_Select() As cmnBondsInterest_SelectDataTable
        Get
            Return Me.tablecmnBondsInterest_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accNodes_Select() As accNodes_SelectDataTable
        Get
            Return Me.tableaccNodes_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accMemos() As accMemosDataTable
        Get
            Return Me.tableaccMemos
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accAccounts_Select() As accAccounts_SelectDataTable
        Get
            Return Me.tableaccAccounts_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accMemos_Select() As accMemos_SelectDataTable
        Get
            Return Me.tableaccMemos_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtFundsClosingPrices_Select() As prtFundsClosingPrices_SelectDataTable
        Get
            Return Me.tableprtFundsClosingPrices_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnFunds() As cmnFundsDataTable
        Get
            Return Me.tablecmnFunds
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptBondsPortfolio() As rptBondsPortfolioDataTable
        Get
            Return Me.tablerptBondsPortfolio
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnTitles_select() As cmnTitles_selectDataTable
        Get
            Return Me.tablecmnTitles_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSubSectors_select() As prtSubSectors_selectDataTable
        Get
            Return Me.tableprtSubSectors_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnShortcuts_select() As cmnShortcuts_selectDataTable
        Get
            Return Me.tablecmnShortcuts_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBroker() As cmnBrokerDataTable
        Get
            Return Me.tablecmnBroker
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSharesPortfolio() As rptSharesPortfolioDataTable
        Get
            Return Me.tablerptSharesPortfolio
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSectors_select() As prtSectors_selectDataTable
        Get
            Return Me.tableprtSectors_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnRegions_select() As cmnRegions_selectDataTable
        Get
            Return Me.tablecmnRegions_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesClosingPrices_Select() As prtSharesClosingPrices_SelectDataTable
        Get
            Return Me.tableprtSharesClosingPrices_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioTypes_Select() As prtPortfolioTypes_SelectDataTable
        Get
            Return Me.tableprtPortfolioTypes_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtFundsPortfolioTransactions() As prtFundsPortfolioTransactionsDataTable
        Get
            Return Me.tableprtFundsPortfolioTransactions
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptFundsPortfolio() As rptFundsPortfolioDataTable
        Get
            Return Me.tablerptFundsPortfolio
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnDocumentTypes_select() As cmnDocumentTypes_selectDataTable
        Get
            Return Me.tablecmnDocumentTypes_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnDeposits() As cmnDepositsDataTable
        Get
            Return Me.tablecmnDeposits
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBroker_Select() As cmnBroker_SelectDataTable
        Get
            Return Me.tablecmnBroker_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBanks() As cmnBanksDataTable
        Get
            Return Me.tablecmnBanks
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondsClosingPrices() As prtBondsClosingPricesDataTable
        Get
            Return Me.tableprtBondsClosingPrices
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBrokers() As cmnBrokersDataTable
        Get
            Return Me.tablecmnBrokers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtsplitPortfolio_select() As prtsplitPortfolio_selectDataTable
        Get
            Return Me.tableprtsplitPortfolio_select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesDividends_SelectUnChekced() As prtSharesDividends_SelectUnChekcedDataTable
        Get
            Return Me.tableprtSharesDividends_SelectUnChekced
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesDividendsDetails_SelectAll() As prtSharesDividendsDetails_SelectAllDataTable
        Get
            Return Me.tableprtSharesDividendsDetails_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeaderDividends_SelectAll() As accTransactionHeaderDividends_SelectAllDataTable
        Get
            Return Me.tableaccTransactionHeaderDividends_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtShareFragmentation_SelectUnChekced() As prtShareFragmentation_SelectUnChekcedDataTable
        Get
            Return Me.tableprtShareFragmentation_SelectUnChekced
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtShareFragmentationDetails_SelectAll() As prtShareFragmentationDetails_SelectAllDataTable
        Get
            Return Me.tableprtShareFragmentationDetails_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesPortfolioTransactions_SelectAsIdFrg() As prtSharesPortfolioTransactions_SelectAsIdFrgDataTable
        Get
            Return Me.tableprtSharesPortfolioTransactions_SelectAsIdFrg
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondsInterest_selectAll() As prtBondsInterest_selectAllDataTable
        Get
            Return Me.tableprtBondsInterest_selectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondInterestDetails_SelectAll() As prtBondInterestDetails_SelectAllDataTable
        Get
            Return Me.tableprtBondInterestDetails_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeaderInterest_SelectAll() As accTransactionHeaderInterest_SelectAllDataTable
        Get
            Return Me.tableaccTransactionHeaderInterest_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondsRedemption_SelectUnChekced() As prtBondsRedemption_SelectUnChekcedDataTable
        Get
            Return Me.tableprtBondsRedemption_SelectUnChekced
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondRedemptionDetails_SelectAll() As prtBondRedemptionDetails_SelectAllDataTable
        Get
            Return Me.tableprtBondRedemptionDetails_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondPortfolioTransactions_selectAllRed() As prtBondPortfolioTransactions_selectAllRedDataTable
        Get
            Return Me.tableprtBondPortfolioTransactions_selectAllRed
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionDetails_SelectAll() As accTransactionDetails_SelectAllDataTable
        Get
            Return Me.tableaccTransactionDetails_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionHeaderRedemtion_SelectAll() As accTransactionHeaderRedemtion_SelectAllDataTable
        Get
            Return Me.tableaccTransactionHeaderRedemtion_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSplits_SelectUnChekced() As prtSplits_SelectUnChekcedDataTable
        Get
            Return Me.tableprtSplits_SelectUnChekced
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSplitsDetails_SelectAll() As prtSplitsDetails_SelectAllDataTable
        Get
            Return Me.tableprtSplitsDetails_SelectAll
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesPortfolioTransactions_SelectAsId() As prtSharesPortfolioTransactions_SelectAsIdDataTable
        Get
            Return Me.tableprtSharesPortfolioTransactions_SelectAsId
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSplits_Select() As prtSplits_SelectDataTable
        Get
            Return Me.tableprtSplits_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSharesDividends_Select() As prtSharesDividends_SelectDataTable
        Get
            Return Me.tableprtSharesDividends_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondsInterest_Select() As prtBondsInterest_SelectDataTable
        Get
            Return Me.tableprtBondsInterest_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondsRedemption_Select() As prtBondsRedemption_SelectDataTable
        Get
            Return Me.tableprtBondsRedemption_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtSplitsDetails_Select() As prtSplitsDetails_SelectDataTable
        Get
            Return Me.tableprtSplitsDetails_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondInterestDetails_Select() As prtBondInterestDetails_SelectDataTable
        Get
            Return Me.tableprtBondInterestDetails_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtBondRedemptionDetails_Select() As prtBondRedemptionDetails_SelectDataTable
        Get
            Return Me.tableprtBondRedemptionDetails_Select
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtShareDividendsDetails_Select() As prtShareDividendsDetails_SelectDataTable
        Get
            Return Me.tableprtShareDividendsDetails_Select
        End Get
    End Property
    
End Class
