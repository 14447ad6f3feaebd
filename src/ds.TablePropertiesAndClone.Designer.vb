Partial Public Class ds
    Inherits Global.System.Data.DataSet

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnBrokers_Select() As cmnBrokers_SelectDataTable
        Get
            Return Me.tablecmnBrokers_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtInvestmentTypes_Select() As prtInvestmentTypes_SelectDataTable
        Get
            Return Me.tableprtInvestmentTypes_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnBonds_select() As cmnBonds_selectDataTable
        Get
            Return Me.tablecmnBonds_select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnFunds_Select() As cmnFunds_SelectDataTable
        Get
            Return Me.tablecmnFunds_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnCurrencies_select() As cmnCurrencies_selectDataTable
        Get
            Return Me.tablecmnCurrencies_select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransactionDeposition_Select() As accTransactionDeposition_SelectDataTable
        Get
            Return Me.tableaccTransactionDeposition_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanksCashes_select() As accBanksCashes_selectDataTable
        Get
            Return Me.tableaccBanksCashes_select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property accBanksCachesTypes() As accBanksCachesTypesDataTable
        Get
            Return Me.tableaccBanksCachesTypes
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanksCaches_select() As accBanksCaches_selectDataTable
        Get
            Return Me.tableaccBanksCaches_select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanks_select() As accBanks_selectDataTable
        Get
            Return Me.tableaccBanks_select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accCachs_select() As accCachs_selectDataTable
        Get
            Return Me.tableaccCachs_select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accSubCaches_select() As accSubCaches_selectDataTable
        Get
            Return Me.tableaccSubCaches_select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanks() As accBanksDataTable
        Get
            Return Me.tableaccBanks
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnDayofWeek() As cmnDayofWeekDataTable
        Get
            Return Me.tablecmnDayofWeek
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnHolidays_Select() As cmnHolidays_SelectDataTable
        Get
            Return Me.tablecmnHolidays_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnBanks_select() As cmnBanks_selectDataTable
        Get
            Return Me.tablecmnBanks_select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnBranches_select() As cmnBranches_selectDataTable
        Get
            Return Me.tablecmnBranches_select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnNationalities_select() As cmnNationalities_selectDataTable
        Get
            Return Me.tablecmnNationalities_select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property brkInternalBrokersUsers_Select() As brkInternalBrokersUsers_SelectDataTable
        Get
            Return Me.tablebrkInternalBrokersUsers_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtMarkets() As prtMarketsDataTable
        Get
            Return Me.tableprtMarkets
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkInternalBrokers_Select() As brkInternalBrokers_SelectDataTable
        Get
            Return Me.tablebrkInternalBrokers_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnProfitabilitySetup_Select() As cmnProfitabilitySetup_SelectDataTable
        Get
            Return Me.tablecmnProfitabilitySetup_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalBrokers_Select() As cmnInternationalBrokers_SelectDataTable
        Get
            Return Me.tablecmnInternationalBrokers_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnInternationalMarkets() As cmnInternationalMarketsDataTable
        Get
            Return Me.tablecmnInternationalMarkets
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalAccountTypes_Select() As cmnInternationalAccountTypes_SelectDataTable
        Get
            Return Me.tablecmnInternationalAccountTypes_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalCustomerCommissionRanges() As cmnInternationalCustomerCommissionRangesDataTable
        Get
            Return Me.tablecmnInternationalCustomerCommissionRanges
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalUSBrokerCommissionRanges() As cmnInternationalUSBrokerCommissionRangesDataTable
        Get
            Return Me.tablecmnInternationalUSBrokerCommissionRanges
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnGetInternationalInvoices_Regional() As cmnGetInternationalInvoices_RegionalDataTable
        Get
            Return Me.tablecmnGetInternationalInvoices_Regional
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnInternationalMarketsPosting() As cmnInternationalMarketsPostingDataTable
        Get
            Return Me.tablecmnInternationalMarketsPosting
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnInternationalMarkets_Select() As cmnInternationalMarkets_SelectDataTable
        Get
            Return Me.tablecmnInternationalMarkets_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalCompanyPortfolioAccounts_Select() As cmnInternationalCompanyPortfolioAccounts_SelectDataTable
        Get
            Return Me.tablecmnInternationalCompanyPortfolioAccounts_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnInternationalMarketCustomers_Select() As cmnInternationalMarketCustomers_SelectDataTable
        Get
            Return Me.tablecmnInternationalMarketCustomers_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalMarketCustomersDetails() As cmnInternationalMarketCustomersDetailsDataTable
        Get
            Return Me.tablecmnInternationalMarketCustomersDetails
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalMarketFundCustomersDetails() As cmnInternationalMarketFundCustomersDetailsDataTable
        Get
            Return Me.tablecmnInternationalMarketFundCustomersDetails
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalMarketsFundsDetails() As cmnInternationalMarketsFundsDetailsDataTable
        Get
            Return Me.tablecmnInternationalMarketsFundsDetails
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnOptions_Select() As cmnOptions_SelectDataTable
        Get
            Return Me.tablecmnOptions_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnOptionsDealsHeader_Select() As cmnOptionsDealsHeader_SelectDataTable
        Get
            Return Me.tablecmnOptionsDealsHeader_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnOptionsDealsDetails() As cmnOptionsDealsDetailsDataTable
        Get
            Return Me.tablecmnOptionsDealsDetails
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnGetInternationalInvoices_Options() As cmnGetInternationalInvoices_OptionsDataTable
        Get
            Return Me.tablecmnGetInternationalInvoices_Options
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioTypes() As prtPortfolioTypesDataTable
        Get
            Return Me.tableprtPortfolioTypes
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnMarginCustomers_Select() As cmnMarginCustomers_SelectDataTable
        Get
            Return Me.tablecmnMarginCustomers_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtOptionsClosingPrices_Select() As prtOptionsClosingPrices_SelectDataTable
        Get
            Return Me.tableprtOptionsClosingPrices_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInterantionalMarketsBrokers_Select() As cmnInterantionalMarketsBrokers_SelectDataTable
        Get
            Return Me.tablecmnInterantionalMarketsBrokers_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnInternationalDealsHeader_Select() As cmnInternationalDealsHeader_SelectDataTable
        Get
            Return Me.tablecmnInternationalDealsHeader_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnInternationalDealsDetails() As cmnInternationalDealsDetailsDataTable
        Get
            Return Me.tablecmnInternationalDealsDetails
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnSecurities_Select() As cmnSecurities_SelectDataTable
        Get
            Return Me.tablecmnSecurities_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property accCashDeposition_Select() As accCashDeposition_SelectDataTable
        Get
            Return Me.tableaccCashDeposition_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property accChequeDeposition_Select() As accChequeDeposition_SelectDataTable
        Get
            Return Me.tableaccChequeDeposition_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accTransfersDeposition_Select() As accTransfersDeposition_SelectDataTable
        Get
            Return Me.tableaccTransfersDeposition_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkCustomersCheques_Select() As brkCustomersCheques_SelectDataTable
        Get
            Return Me.tablebrkCustomersCheques_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomersInterestFacilities_Select() As cmnCustomersInterestFacilities_SelectDataTable
        Get
            Return Me.tablecmnCustomersInterestFacilities_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property cmnCustomersInterest_SelectInterest() As cmnCustomersInterest_SelectInterestDataTable
        Get
            Return Me.tablecmnCustomersInterest_SelectInterest
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomersInterestNodes_Select() As cmnCustomersInterestNodes_SelectDataTable
        Get
            Return Me.tablecmnCustomersInterestNodes_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomersInterest_Select() As cmnCustomersInterest_SelectDataTable
        Get
            Return Me.tablecmnCustomersInterest_Select
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomerInterestAccountTypes_Select() As cmnCustomerInterestAccountTypes_SelectDataTable
        Get
            Return Me.tablecmnCustomerInterestAccountTypes_Select
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(False)>  _
    Public ReadOnly Property dtEditREbates() As dtEditREbatesDataTable
        Get
            Return Me.tabledtEditREbates
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtInterestEditREbates() As dtInterestEditREbatesDataTable
        Get
            Return Me.tabledtInterestEditREbates
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ds = CType(MyBase.Clone, ds)
        cln.InitVars()
        Return cln
    End Function

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

End Class
