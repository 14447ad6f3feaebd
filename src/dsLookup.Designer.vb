'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class dsLookup
    Inherits Global.System.Data.DataSet
    
    Private tableSelectVoucherTypes As SelectVoucherTypesDataTable
    
    Private tableaccNodes As accNodesDataTable
    
    Private tablecmnRegions As cmnRegionsDataTable
    
    Private tableprtPortfolioTamplates As prtPortfolioTamplatesDataTable
    
    Private tablecmnCountries As cmnCountriesDataTable
    
    Private tableprtSectors As prtSectorsDataTable
    
    Private tableprtSubSectors As prtSubSectorsDataTable
    
    Private tablecmnFunds As cmnFundsDataTable
    
    Private tablecmnFundTransTypes As cmnFundTransTypesDataTable
    
    Private tableprtInvestmentTypes As prtInvestmentTypesDataTable
    
    Private tableprtAssetTypes As prtAssetTypesDataTable
    
    Private tableaccVoucherTypes As accVoucherTypesDataTable
    
    Private tablecmnBrokers As cmnBrokersDataTable
    
    Private tablecmnBonds As cmnBondsDataTable
    
    Private tablecmnSecurities As cmnSecuritiesDataTable
    
    Private tablecmnMarketClassification As cmnMarketClassificationDataTable
    
    Private tablecmnCurrencies As cmnCurrenciesDataTable
    
    Private tableaccBanksCashesTypes As accBanksCashesTypesDataTable
    
    Private tableaccBanksCachesTypes As accBanksCachesTypesDataTable
    
    Private tableaccBanksCaches As accBanksCachesDataTable
    
    Private tableaccBanks As accBanksDataTable
    
    Private tablecmnHolidaysTypes As cmnHolidaysTypesDataTable
    
    Private tablecmnMarkets As cmnMarketsDataTable
    
    Private tablecmnBanks As cmnBanksDataTable
    
    Private tablebrkAccountTypes As brkAccountTypesDataTable
    
    Private tablebrkVoucherTypes As brkVoucherTypesDataTable
    
    Private tablebrkCustomersClassification As brkCustomersClassificationDataTable
    
    Private tableMarginDepType As MarginDepTypeDataTable
    
    Private tablecmnInternationalMarkets As cmnInternationalMarketsDataTable
    
    Private tableprtMarkets As prtMarketsDataTable
    
    Private tablecmnInternationalMarketCustomers As cmnInternationalMarketCustomersDataTable
    
    Private tablecmnInternationalAccountTypes As cmnInternationalAccountTypesDataTable
    
    Private tablecmnInternational_Markets As cmnInternational_MarketsDataTable
    
    Private tablecmnInternationalAccount_Types As cmnInternationalAccount_TypesDataTable
    
    Private tablecmnMonthCalendar As cmnMonthCalendarDataTable
    
    Private tablecmnOptionsType As cmnOptionsTypeDataTable
    
    Private tablecmnTransactionTypes As cmnTransactionTypesDataTable
    
    Private tablecmnOptionsPositionTypes As cmnOptionsPositionTypesDataTable
    
    Private tableprtPortfolioTypes As prtPortfolioTypesDataTable
    
    Private tablecmnOptions As cmnOptionsDataTable
    
    Private tableaccCachs As accCachsDataTable
    
    Private tableGetChartsOfAccounts As GetChartsOfAccountsDataTable
    
    Private tablecmnCustomerInterestAccountTypes As cmnCustomerInterestAccountTypesDataTable
    
    Private tablecmnCustomerInterestAccountTypes_All As cmnCustomerInterestAccountTypes_AllDataTable
    
    Private tablecmnCustomersInterestDetails_list As cmnCustomersInterestDetails_listDataTable
    
    Private tablecmnCustomerInterestAccountTypes_Customers As cmnCustomerInterestAccountTypes_CustomersDataTable
    
    Private tablecmnInterestPeriods As cmnInterestPeriodsDataTable
    
    Private tablecmnCustomerInterestCorrectionPosting As cmnCustomerInterestCorrectionPostingDataTable
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("SelectVoucherTypes")) Is Nothing) Then
                Me.Tables.Add(New SelectVoucherTypesDataTable(ds.Tables("SelectVoucherTypes")))
            End If
            If (Not (ds.Tables("accNodes")) Is Nothing) Then
                Me.Tables.Add(New accNodesDataTable(ds.Tables("accNodes")))
            End If
            If (Not (ds.Tables("cmnRegions")) Is Nothing) Then
                Me.Tables.Add(New cmnRegionsDataTable(ds.Tables("cmnRegions")))
            End If
            If (Not (ds.Tables("prtPortfolioTamplates")) Is Nothing) Then
                Me.Tables.Add(New prtPortfolioTamplatesDataTable(ds.Tables("prtPortfolioTamplates")))
            End If
            If (Not (ds.Tables("cmnCountries")) Is Nothing) Then
                Me.Tables.Add(New cmnCountriesDataTable(ds.Tables("cmnCountries")))
            End If
            If (Not (ds.Tables("prtSectors")) Is Nothing) Then
                Me.Tables.Add(New prtSectorsDataTable(ds.Tables("prtSectors")))
            End If
            If (Not (ds.Tables("prtSubSectors")) Is Nothing) Then
                Me.Tables.Add(New prtSubSectorsDataTable(ds.Tables("prtSubSectors")))
            End If
            If (Not (ds.Tables("cmnFunds")) Is Nothing) Then
                Me.Tables.Add(New cmnFundsDataTable(ds.Tables("cmnFunds")))
            End If
            If (Not (ds.Tables("cmnFundTransTypes")) Is Nothing) Then
                Me.Tables.Add(New cmnFundTransTypesDataTable(ds.Tables("cmnFundTransTypes")))
            End If
            If (Not (ds.Tables("prtInvestmentTypes")) Is Nothing) Then
                Me.Tables.Add(New prtInvestmentTypesDataTable(ds.Tables("prtInvestmentTypes")))
            End If
            If (Not (ds.Tables("prtAssetTypes")) Is Nothing) Then
                Me.Tables.Add(New prtAssetTypesDataTable(ds.Tables("prtAssetTypes")))
            End If
            If (Not (ds.Tables("accVoucherTypes")) Is Nothing) Then
                Me.Tables.Add(New accVoucherTypesDataTable(ds.Tables("accVoucherTypes")))
            End If
            If (Not (ds.Tables("cmnBrokers")) Is Nothing) Then
                Me.Tables.Add(New cmnBrokersDataTable(ds.Tables("cmnBrokers")))
            End If
            If (Not (ds.Tables("cmnBonds")) Is Nothing) Then
                Me.Tables.Add(New cmnBondsDataTable(ds.Tables("cmnBonds")))
            End If
            If (Not (ds.Tables("cmnSecurities")) Is Nothing) Then
                Me.Tables.Add(New cmnSecuritiesDataTable(ds.Tables("cmnSecurities")))
            End If
            If (Not (ds.Tables("cmnMarketClassification")) Is Nothing) Then
                Me.Tables.Add(New cmnMarketClassificationDataTable(ds.Tables("cmnMarketClassification")))
            End If
            If (Not (ds.Tables("cmnCurrencies")) Is Nothing) Then
                Me.Tables.Add(New cmnCurrenciesDataTable(ds.Tables("cmnCurrencies")))
            End If
            If (Not (ds.Tables("accBanksCashesTypes")) Is Nothing) Then
                Me.Tables.Add(New accBanksCashesTypesDataTable(ds.Tables("accBanksCashesTypes")))
            End If
            If (Not (ds.Tables("accBanksCachesTypes")) Is Nothing) Then
                Me.Tables.Add(New accBanksCachesTypesDataTable(ds.Tables("accBanksCachesTypes")))
            End If
            If (Not (ds.Tables("accBanksCaches")) Is Nothing) Then
                Me.Tables.Add(New accBanksCachesDataTable(ds.Tables("accBanksCaches")))
            End If
            If (Not (ds.Tables("accBanks")) Is Nothing) Then
                Me.Tables.Add(New accBanksDataTable(ds.Tables("accBanks")))
            End If
            If (Not (ds.Tables("cmnHolidaysTypes")) Is Nothing) Then
                Me.Tables.Add(New cmnHolidaysTypesDataTable(ds.Tables("cmnHolidaysTypes")))
            End If
            If (Not (ds.Tables("cmnMarkets")) Is Nothing) Then
                Me.Tables.Add(New cmnMarketsDataTable(ds.Tables("cmnMarkets")))
            End If
            If (Not (ds.Tables("cmnBanks")) Is Nothing) Then
                Me.Tables.Add(New cmnBanksDataTable(ds.Tables("cmnBanks")))
            End If
            If (Not (ds.Tables("brkAccountTypes")) Is Nothing) Then
                Me.Tables.Add(New brkAccountTypesDataTable(ds.Tables("brkAccountTypes")))
            End If
            If (Not (ds.Tables("brkVoucherTypes")) Is Nothing) Then
                Me.Tables.Add(New brkVoucherTypesDataTable(ds.Tables("brkVoucherTypes")))
            End If
            If (Not (ds.Tables("brkCustomersClassification")) Is Nothing) Then
                Me.Tables.Add(New brkCustomersClassificationDataTable(ds.Tables("brkCustomersClassification")))
            End If
            If (Not (ds.Tables("MarginDepType")) Is Nothing) Then
                Me.Tables.Add(New MarginDepTypeDataTable(ds.Tables("MarginDepType")))
            End If
            If (Not (ds.Tables("cmnInternationalMarkets")) Is Nothing) Then
                Me.Tables.Add(New cmnInternationalMarketsDataTable(ds.Tables("cmnInternationalMarkets")))
            End If
            If (Not (ds.Tables("prtMarkets")) Is Nothing) Then
                Me.Tables.Add(New prtMarketsDataTable(ds.Tables("prtMarkets")))
            End If
            If (Not (ds.Tables("cmnInternationalMarketCustomers")) Is Nothing) Then
                Me.Tables.Add(New cmnInternationalMarketCustomersDataTable(ds.Tables("cmnInternationalMarketCustomers")))
            End If
            If (Not (ds.Tables("cmnInternationalAccountTypes")) Is Nothing) Then
                Me.Tables.Add(New cmnInternationalAccountTypesDataTable(ds.Tables("cmnInternationalAccountTypes")))
            End If
            If (Not (ds.Tables("cmnInternational_Markets")) Is Nothing) Then
                Me.Tables.Add(New cmnInternational_MarketsDataTable(ds.Tables("cmnInternational_Markets")))
            End If
            If (Not (ds.Tables("cmnInternationalAccount_Types")) Is Nothing) Then
                Me.Tables.Add(New cmnInternationalAccount_TypesDataTable(ds.Tables("cmnInternationalAccount_Types")))
            End If
            If (Not (ds.Tables("cmnMonthCalendar")) Is Nothing) Then
                Me.Tables.Add(New cmnMonthCalendarDataTable(ds.Tables("cmnMonthCalendar")))
            End If
            If (Not (ds.Tables("cmnOptionsType")) Is Nothing) Then
                Me.Tables.Add(New cmnOptionsTypeDataTable(ds.Tables("cmnOptionsType")))
            End If
            If (Not (ds.Tables("cmnTransactionTypes")) Is Nothing) Then
                Me.Tables.Add(New cmnTransactionTypesDataTable(ds.Tables("cmnTransactionTypes")))
            End If
            If (Not (ds.Tables("cmnOptionsPositionTypes")) Is Nothing) Then
                Me.Tables.Add(New cmnOptionsPositionTypesDataTable(ds.Tables("cmnOptionsPositionTypes")))
            End If
            If (Not (ds.Tables("prtPortfolioTypes")) Is Nothing) Then
                Me.Tables.Add(New prtPortfolioTypesDataTable(ds.Tables("prtPortfolioTypes")))
            End If
            If (Not (ds.Tables("cmnOptions")) Is Nothing) Then
                Me.Tables.Add(New cmnOptionsDataTable(ds.Tables("cmnOptions")))
            End If
            If (Not (ds.Tables("accCachs")) Is Nothing) Then
                Me.Tables.Add(New accCachsDataTable(ds.Tables("accCachs")))
            End If
            If (Not (ds.Tables("GetChartsOfAccounts")) Is Nothing) Then
                Me.Tables.Add(New GetChartsOfAccountsDataTable(ds.Tables("GetChartsOfAccounts")))
            End If
            If (Not (ds.Tables("cmnCustomerInterestAccountTypes")) Is Nothing) Then
                Me.Tables.Add(New cmnCustomerInterestAccountTypesDataTable(ds.Tables("cmnCustomerInterestAccountTypes")))
            End If
            If (Not (ds.Tables("cmnCustomerInterestAccountTypes_All")) Is Nothing) Then
                Me.Tables.Add(New cmnCustomerInterestAccountTypes_AllDataTable(ds.Tables("cmnCustomerInterestAccountTypes_All")))
            End If
            If (Not (ds.Tables("cmnCustomersInterestDetails_list")) Is Nothing) Then
                Me.Tables.Add(New cmnCustomersInterestDetails_listDataTable(ds.Tables("cmnCustomersInterestDetails_list")))
            End If
            If (Not (ds.Tables("cmnCustomerInterestAccountTypes_Customers")) Is Nothing) Then
                Me.Tables.Add(New cmnCustomerInterestAccountTypes_CustomersDataTable(ds.Tables("cmnCustomerInterestAccountTypes_Customers")))
            End If
            If (Not (ds.Tables("cmnInterestPeriods")) Is Nothing) Then
                Me.Tables.Add(New cmnInterestPeriodsDataTable(ds.Tables("cmnInterestPeriods")))
            End If
            If (Not (ds.Tables("cmnCustomerInterestCorrectionPosting")) Is Nothing) Then
                Me.Tables.Add(New cmnCustomerInterestCorrectionPostingDataTable(ds.Tables("cmnCustomerInterestCorrectionPosting")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SelectVoucherTypes() As SelectVoucherTypesDataTable
        Get
            Return Me.tableSelectVoucherTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accNodes() As accNodesDataTable
        Get
            Return Me.tableaccNodes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnRegions() As cmnRegionsDataTable
        Get
            Return Me.tablecmnRegions
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioTamplates() As prtPortfolioTamplatesDataTable
        Get
            Return Me.tableprtPortfolioTamplates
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
    Public ReadOnly Property prtSectors() As prtSectorsDataTable
        Get
            Return Me.tableprtSectors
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
    Public ReadOnly Property cmnFunds() As cmnFundsDataTable
        Get
            Return Me.tablecmnFunds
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
    Public ReadOnly Property prtInvestmentTypes() As prtInvestmentTypesDataTable
        Get
            Return Me.tableprtInvestmentTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtAssetTypes() As prtAssetTypesDataTable
        Get
            Return Me.tableprtAssetTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accVoucherTypes() As accVoucherTypesDataTable
        Get
            Return Me.tableaccVoucherTypes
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
    Public ReadOnly Property cmnBonds() As cmnBondsDataTable
        Get
            Return Me.tablecmnBonds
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
    Public ReadOnly Property cmnMarketClassification() As cmnMarketClassificationDataTable
        Get
            Return Me.tablecmnMarketClassification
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
    Public ReadOnly Property accBanksCashesTypes() As accBanksCashesTypesDataTable
        Get
            Return Me.tableaccBanksCashesTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanksCachesTypes() As accBanksCachesTypesDataTable
        Get
            Return Me.tableaccBanksCachesTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanksCaches() As accBanksCachesDataTable
        Get
            Return Me.tableaccBanksCaches
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accBanks() As accBanksDataTable
        Get
            Return Me.tableaccBanks
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnHolidaysTypes() As cmnHolidaysTypesDataTable
        Get
            Return Me.tablecmnHolidaysTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnMarkets() As cmnMarketsDataTable
        Get
            Return Me.tablecmnMarkets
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
    Public ReadOnly Property brkAccountTypes() As brkAccountTypesDataTable
        Get
            Return Me.tablebrkAccountTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkVoucherTypes() As brkVoucherTypesDataTable
        Get
            Return Me.tablebrkVoucherTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkCustomersClassification() As brkCustomersClassificationDataTable
        Get
            Return Me.tablebrkCustomersClassification
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MarginDepType() As MarginDepTypeDataTable
        Get
            Return Me.tableMarginDepType
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalMarkets() As cmnInternationalMarketsDataTable
        Get
            Return Me.tablecmnInternationalMarkets
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtMarkets() As prtMarketsDataTable
        Get
            Return Me.tableprtMarkets
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalMarketCustomers() As cmnInternationalMarketCustomersDataTable
        Get
            Return Me.tablecmnInternationalMarketCustomers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalAccountTypes() As cmnInternationalAccountTypesDataTable
        Get
            Return Me.tablecmnInternationalAccountTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternational_Markets() As cmnInternational_MarketsDataTable
        Get
            Return Me.tablecmnInternational_Markets
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInternationalAccount_Types() As cmnInternationalAccount_TypesDataTable
        Get
            Return Me.tablecmnInternationalAccount_Types
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnMonthCalendar() As cmnMonthCalendarDataTable
        Get
            Return Me.tablecmnMonthCalendar
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnOptionsType() As cmnOptionsTypeDataTable
        Get
            Return Me.tablecmnOptionsType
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
    Public ReadOnly Property cmnOptionsPositionTypes() As cmnOptionsPositionTypesDataTable
        Get
            Return Me.tablecmnOptionsPositionTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property prtPortfolioTypes() As prtPortfolioTypesDataTable
        Get
            Return Me.tableprtPortfolioTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnOptions() As cmnOptionsDataTable
        Get
            Return Me.tablecmnOptions
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property accCachs() As accCachsDataTable
        Get
            Return Me.tableaccCachs
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GetChartsOfAccounts() As GetChartsOfAccountsDataTable
        Get
            Return Me.tableGetChartsOfAccounts
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomerInterestAccountTypes() As cmnCustomerInterestAccountTypesDataTable
        Get
            Return Me.tablecmnCustomerInterestAccountTypes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomerInterestAccountTypes_All() As cmnCustomerInterestAccountTypes_AllDataTable
        Get
            Return Me.tablecmnCustomerInterestAccountTypes_All
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomersInterestDetails_list() As cmnCustomersInterestDetails_listDataTable
        Get
            Return Me.tablecmnCustomersInterestDetails_list
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnCustomerInterestAccountTypes_Customers() As cmnCustomerInterestAccountTypes_CustomersDataTable
        Get
            Return Me.tablecmnCustomerInterestAccountTypes_Customers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property cmnInterestPeriods() As cmnInterestPeriodsDataTable
        Get
            Return Me.tablecmnInterestPeriods
        End Get
    End Property
    
End Class
