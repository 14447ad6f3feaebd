Partial Public Class dsLookup
    Inherits Global.System.Data.DataSet
    
    <Global.System.ComponentModel.BrowsableAttribute(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property cmnCustomerInterestCorrectionPosting() As cmnCustomerInterestCorrectionPostingDataTable
        Get
            Return Me.tablecmnCustomerInterestCorrectionPosting
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsLookup = CType(MyBase.Clone,dsLookup)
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
        If (Not (ds.Tables("SelectVoucherTypes")) Is Nothing) Then
            MyBase.Tables.Add(New SelectVoucherTypesDataTable(ds.Tables("SelectVoucherTypes")))
        End If
        If (Not (ds.Tables("accNodes")) Is Nothing) Then
            MyBase.Tables.Add(New accNodesDataTable(ds.Tables("accNodes")))
        End If
        If (Not (ds.Tables("cmnRegions")) Is Nothing) Then
            MyBase.Tables.Add(New cmnRegionsDataTable(ds.Tables("cmnRegions")))
        End If
        If (Not (ds.Tables("prtPortfolioTamplates")) Is Nothing) Then
            MyBase.Tables.Add(New prtPortfolioTamplatesDataTable(ds.Tables("prtPortfolioTamplates")))
        End If
        If (Not (ds.Tables("cmnCountries")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCountriesDataTable(ds.Tables("cmnCountries")))
        End If
        If (Not (ds.Tables("prtSectors")) Is Nothing) Then
            MyBase.Tables.Add(New prtSectorsDataTable(ds.Tables("prtSectors")))
        End If
        If (Not (ds.Tables("prtSubSectors")) Is Nothing) Then
            MyBase.Tables.Add(New prtSubSectorsDataTable(ds.Tables("prtSubSectors")))
        End If
        If (Not (ds.Tables("cmnFunds")) Is Nothing) Then
            MyBase.Tables.Add(New cmnFundsDataTable(ds.Tables("cmnFunds")))
        End If
        If (Not (ds.Tables("cmnFundTransTypes")) Is Nothing) Then
            MyBase.Tables.Add(New cmnFundTransTypesDataTable(ds.Tables("cmnFundTransTypes")))
        End If
        If (Not (ds.Tables("prtInvestmentTypes")) Is Nothing) Then
            MyBase.Tables.Add(New prtInvestmentTypesDataTable(ds.Tables("prtInvestmentTypes")))
        End If
        If (Not (ds.Tables("prtAssetTypes")) Is Nothing) Then
            MyBase.Tables.Add(New prtAssetTypesDataTable(ds.Tables("prtAssetTypes")))
        End If
        If (Not (ds.Tables("accVoucherTypes")) Is Nothing) Then
            MyBase.Tables.Add(New accVoucherTypesDataTable(ds.Tables("accVoucherTypes")))
        End If
        If (Not (ds.Tables("cmnBrokers")) Is Nothing) Then
            MyBase.Tables.Add(New cmnBrokersDataTable(ds.Tables("cmnBrokers")))
        End If
        If (Not (ds.Tables("cmnBonds")) Is Nothing) Then
            MyBase.Tables.Add(New cmnBondsDataTable(ds.Tables("cmnBonds")))
        End If
        If (Not (ds.Tables("cmnSecurities")) Is Nothing) Then
            MyBase.Tables.Add(New cmnSecuritiesDataTable(ds.Tables("cmnSecurities")))
        End If
        If (Not (ds.Tables("cmnMarketClassification")) Is Nothing) Then
            MyBase.Tables.Add(New cmnMarketClassificationDataTable(ds.Tables("cmnMarketClassification")))
        End If
        If (Not (ds.Tables("cmnCurrencies")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCurrenciesDataTable(ds.Tables("cmnCurrencies")))
        End If
        If (Not (ds.Tables("accBanksCashesTypes")) Is Nothing) Then
            MyBase.Tables.Add(New accBanksCashesTypesDataTable(ds.Tables("accBanksCashesTypes")))
        End If
        If (Not (ds.Tables("accBanksCachesTypes")) Is Nothing) Then
            MyBase.Tables.Add(New accBanksCachesTypesDataTable(ds.Tables("accBanksCachesTypes")))
        End If
        If (Not (ds.Tables("accBanksCaches")) Is Nothing) Then
            MyBase.Tables.Add(New accBanksCachesDataTable(ds.Tables("accBanksCaches")))
        End If
        If (Not (ds.Tables("accBanks")) Is Nothing) Then
            MyBase.Tables.Add(New accBanksDataTable(ds.Tables("accBanks")))
        End If
        If (Not (ds.Tables("cmnHolidaysTypes")) Is Nothing) Then
            MyBase.Tables.Add(New cmnHolidaysTypesDataTable(ds.Tables("cmnHolidaysTypes")))
        End If
        If (Not (ds.Tables("cmnMarkets")) Is Nothing) Then
            MyBase.Tables.Add(New cmnMarketsDataTable(ds.Tables("cmnMarkets")))
        End If
        If (Not (ds.Tables("cmnBanks")) Is Nothing) Then
            MyBase.Tables.Add(New cmnBanksDataTable(ds.Tables("cmnBanks")))
        End If
        If (Not (ds.Tables("brkAccountTypes")) Is Nothing) Then
            MyBase.Tables.Add(New brkAccountTypesDataTable(ds.Tables("brkAccountTypes")))
        End If
        If (Not (ds.Tables("brkVoucherTypes")) Is Nothing) Then
            MyBase.Tables.Add(New brkVoucherTypesDataTable(ds.Tables("brkVoucherTypes")))
        End If
        If (Not (ds.Tables("brkCustomersClassification")) Is Nothing) Then
            MyBase.Tables.Add(New brkCustomersClassificationDataTable(ds.Tables("brkCustomersClassification")))
        End If
        If (Not (ds.Tables("MarginDepType")) Is Nothing) Then
            MyBase.Tables.Add(New MarginDepTypeDataTable(ds.Tables("MarginDepType")))
        End If
        If (Not (ds.Tables("cmnInternationalMarkets")) Is Nothing) Then
            MyBase.Tables.Add(New cmnInternationalMarketsDataTable(ds.Tables("cmnInternationalMarkets")))
        End If
        If (Not (ds.Tables("prtMarkets")) Is Nothing) Then
            MyBase.Tables.Add(New prtMarketsDataTable(ds.Tables("prtMarkets")))
        End If
        If (Not (ds.Tables("cmnInternationalMarketCustomers")) Is Nothing) Then
            MyBase.Tables.Add(New cmnInternationalMarketCustomersDataTable(ds.Tables("cmnInternationalMarketCustomers")))
        End If
        If (Not (ds.Tables("cmnInternationalAccountTypes")) Is Nothing) Then
            MyBase.Tables.Add(New cmnInternationalAccountTypesDataTable(ds.Tables("cmnInternationalAccountTypes")))
        End If
        If (Not (ds.Tables("cmnInternational_Markets")) Is Nothing) Then
            MyBase.Tables.Add(New cmnInternational_MarketsDataTable(ds.Tables("cmnInternational_Markets")))
        End If
        If (Not (ds.Tables("cmnInternationalAccount_Types")) Is Nothing) Then
            MyBase.Tables.Add(New cmnInternationalAccount_TypesDataTable(ds.Tables("cmnInternationalAccount_Types")))
        End If
        If (Not (ds.Tables("cmnMonthCalendar")) Is Nothing) Then
            MyBase.Tables.Add(New cmnMonthCalendarDataTable(ds.Tables("cmnMonthCalendar")))
        End If
        If (Not (ds.Tables("cmnOptionsType")) Is Nothing) Then
            MyBase.Tables.Add(New cmnOptionsTypeDataTable(ds.Tables("cmnOptionsType")))
        End If
        If (Not (ds.Tables("cmnTransactionTypes")) Is Nothing) Then
            MyBase.Tables.Add(New cmnTransactionTypesDataTable(ds.Tables("cmnTransactionTypes")))
        End If
        If (Not (ds.Tables("cmnOptionsPositionTypes")) Is Nothing) Then
            MyBase.Tables.Add(New cmnOptionsPositionTypesDataTable(ds.Tables("cmnOptionsPositionTypes")))
        End If
        If (Not (ds.Tables("prtPortfolioTypes")) Is Nothing) Then
            MyBase.Tables.Add(New prtPortfolioTypesDataTable(ds.Tables("prtPortfolioTypes")))
        End If
        If (Not (ds.Tables("cmnOptions")) Is Nothing) Then
            MyBase.Tables.Add(New cmnOptionsDataTable(ds.Tables("cmnOptions")))
        End If
        If (Not (ds.Tables("accCachs")) Is Nothing) Then
            MyBase.Tables.Add(New accCachsDataTable(ds.Tables("accCachs")))
        End If
        If (Not (ds.Tables("GetChartsOfAccounts")) Is Nothing) Then
            MyBase.Tables.Add(New GetChartsOfAccountsDataTable(ds.Tables("GetChartsOfAccounts")))
        End If
        If (Not (ds.Tables("cmnCustomerInterestAccountTypes")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCustomerInterestAccountTypesDataTable(ds.Tables("cmnCustomerInterestAccountTypes")))
        End If
        If (Not (ds.Tables("cmnCustomerInterestAccountTypes_All")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCustomerInterestAccountTypes_AllDataTable(ds.Tables("cmnCustomerInterestAccountTypes_All")))
        End If
        If (Not (ds.Tables("cmnCustomersInterestDetails_list")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCustomersInterestDetails_listDataTable(ds.Tables("cmnCustomersInterestDetails_list")))
        End If
        If (Not (ds.Tables("cmnCustomerInterestAccountTypes_Customers")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCustomerInterestAccountTypes_CustomersDataTable(ds.Tables("cmnCustomerInterestAccountTypes_Customers")))
        End If
        If (Not (ds.Tables("cmnInterestPeriods")) Is Nothing) Then
            MyBase.Tables.Add(New cmnInterestPeriodsDataTable(ds.Tables("cmnInterestPeriods")))
        End If
        If (Not (ds.Tables("cmnCustomerInterestCorrectionPosting")) Is Nothing) Then
            MyBase.Tables.Add(New cmnCustomerInterestCorrectionPostingDataTable(ds.Tables("cmnCustomerInterestCorrectionPosting")))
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
    
    Friend Sub InitVars()
        Me.tableSelectVoucherTypes = CType(MyBase.Tables("SelectVoucherTypes"),SelectVoucherTypesDataTable)
        If (Not (Me.tableSelectVoucherTypes) Is Nothing) Then
            Me.tableSelectVoucherTypes.InitVars
        End If
        Me.tableaccNodes = CType(MyBase.Tables("accNodes"),accNodesDataTable)
        If (Not (Me.tableaccNodes) Is Nothing) Then
            Me.tableaccNodes.InitVars
        End If
        Me.tablecmnRegions = CType(MyBase.Tables("cmnRegions"),cmnRegionsDataTable)
        If (Not (Me.tablecmnRegions) Is Nothing) Then
            Me.tablecmnRegions.InitVars
        End If
        Me.tableprtPortfolioTamplates = CType(MyBase.Tables("prtPortfolioTamplates"),prtPortfolioTamplatesDataTable)
        If (Not (Me.tableprtPortfolioTamplates) Is Nothing) Then
            Me.tableprtPortfolioTamplates.InitVars
        End If
        Me.tablecmnCountries = CType(MyBase.Tables("cmnCountries"),cmnCountriesDataTable)
        If (Not (Me.tablecmnCountries) Is Nothing) Then
            Me.tablecmnCountries.InitVars
        End If
        Me.tableprtSectors = CType(MyBase.Tables("prtSectors"),prtSectorsDataTable)
        If (Not (Me.tableprtSectors) Is Nothing) Then
            Me.tableprtSectors.InitVars
        End If
        Me.tableprtSubSectors = CType(MyBase.Tables("prtSubSectors"),prtSubSectorsDataTable)
        If (Not (Me.tableprtSubSectors) Is Nothing) Then
            Me.tableprtSubSectors.InitVars
        End If
        Me.tablecmnFunds = CType(MyBase.Tables("cmnFunds"),cmnFundsDataTable)
        If (Not (Me.tablecmnFunds) Is Nothing) Then
            Me.tablecmnFunds.InitVars
        End If
        Me.tablecmnFundTransTypes = CType(MyBase.Tables("cmnFundTransTypes"),cmnFundTransTypesDataTable)
        If (Not (Me.tablecmnFundTransTypes) Is Nothing) Then
            Me.tablecmnFundTransTypes.InitVars
        End If
        Me.tableprtInvestmentTypes = CType(MyBase.Tables("prtInvestmentTypes"),prtInvestmentTypesDataTable)
        If (Not (Me.tableprtInvestmentTypes) Is Nothing) Then
            Me.tableprtInvestmentTypes.InitVars
        End If
        Me.tableprtAssetTypes = CType(MyBase.Tables("prtAssetTypes"),prtAssetTypesDataTable)
        If (Not (Me.tableprtAssetTypes) Is Nothing) Then
            Me.tableprtAssetTypes.InitVars
        End If
        Me.tableaccVoucherTypes = CType(MyBase.Tables("accVoucherTypes"),accVoucherTypesDataTable)
        If (Not (Me.tableaccVoucherTypes) Is Nothing) Then
            Me.tableaccVoucherTypes.InitVars
        End If
        Me.tablecmnBrokers = CType(MyBase.Tables("cmnBrokers"),cmnBrokersDataTable)
        If (Not (Me.tablecmnBrokers) Is Nothing) Then
            Me.tablecmnBrokers.InitVars
        End If
        Me.tablecmnBonds = CType(MyBase.Tables("cmnBonds"),cmnBondsDataTable)
        If (Not (Me.tablecmnBonds) Is Nothing) Then
            Me.tablecmnBonds.InitVars
        End If
        Me.tablecmnSecurities = CType(MyBase.Tables("cmnSecurities"),cmnSecuritiesDataTable)
        If (Not (Me.tablecmnSecurities) Is Nothing) Then
            Me.tablecmnSecurities.InitVars
        End If
        Me.tablecmnMarketClassification = CType(MyBase.Tables("cmnMarketClassification"),cmnMarketClassificationDataTable)
        If (Not (Me.tablecmnMarketClassification) Is Nothing) Then
            Me.tablecmnMarketClassification.InitVars
        End If
        Me.tablecmnCurrencies = CType(MyBase.Tables("cmnCurrencies"),cmnCurrenciesDataTable)
        If (Not (Me.tablecmnCurrencies) Is Nothing) Then
            Me.tablecmnCurrencies.InitVars
        End If
        Me.tableaccBanksCashesTypes = CType(MyBase.Tables("accBanksCashesTypes"),accBanksCashesTypesDataTable)
        If (Not (Me.tableaccBanksCashesTypes) Is Nothing) Then
            Me.tableaccBanksCashesTypes.InitVars
        End If
        Me.tableaccBanksCachesTypes = CType(MyBase.Tables("accBanksCachesTypes"),accBanksCachesTypesDataTable)
        If (Not (Me.tableaccBanksCachesTypes) Is Nothing) Then
            Me.tableaccBanksCachesTypes.InitVars
        End If
        Me.tableaccBanksCaches = CType(MyBase.Tables("accBanksCaches"),accBanksCachesDataTable)
        If (Not (Me.tableaccBanksCaches) Is Nothing) Then
            Me.tableaccBanksCaches.InitVars
        End If
        Me.tableaccBanks = CType(MyBase.Tables("accBanks"),accBanksDataTable)
        If (Not (Me.tableaccBanks) Is Nothing) Then
            Me.tableaccBanks.InitVars
        End If
        Me.tablecmnHolidaysTypes = CType(MyBase.Tables("cmnHolidaysTypes"),cmnHolidaysTypesDataTable)
        If (Not (Me.tablecmnHolidaysTypes) Is Nothing) Then
            Me.tablecmnHolidaysTypes.InitVars
        End If
        Me.tablecmnMarkets = CType(MyBase.Tables("cmnMarkets"),cmnMarketsDataTable)
        If (Not (Me.tablecmnMarkets) Is Nothing) Then
            Me.tablecmnMarkets.InitVars
        End If
        Me.tablecmnBanks = CType(MyBase.Tables("cmnBanks"),cmnBanksDataTable)
        If (Not (Me.tablecmnBanks) Is Nothing) Then
            Me.tablecmnBanks.InitVars
        End If
        Me.tablebrkAccountTypes = CType(MyBase.Tables("brkAccountTypes"),brkAccountTypesDataTable)
        If (Not (Me.tablebrkAccountTypes) Is Nothing) Then
            Me.tablebrkAccountTypes.InitVars
        End If
        Me.tablebrkVoucherTypes = CType(MyBase.Tables("brkVoucherTypes"),brkVoucherTypesDataTable)
        If (Not (Me.tablebrkVoucherTypes) Is Nothing) Then
            Me.tablebrkVoucherTypes.InitVars
        End If
        Me.tablebrkCustomersClassification = CType(MyBase.Tables("brkCustomersClassification"),brkCustomersClassificationDataTable)
        If (Not (Me.tablebrkCustomersClassification) Is Nothing) Then
            Me.tablebrkCustomersClassification.InitVars
        End If
        Me.tableMarginDepType = CType(MyBase.Tables("MarginDepType"),MarginDepTypeDataTable)
        If (Not (Me.tableMarginDepType) Is Nothing) Then
            Me.tableMarginDepType.InitVars
        End If
        Me.tablecmnInternationalMarkets = CType(MyBase.Tables("cmnInternationalMarkets"),cmnInternationalMarketsDataTable)
        If (Not (Me.tablecmnInternationalMarkets) Is Nothing) Then
            Me.tablecmnInternationalMarkets.InitVars
        End If
        Me.tableprtMarkets = CType(MyBase.Tables("prtMarkets"),prtMarketsDataTable)
        If (Not (Me.tableprtMarkets) Is Nothing) Then
            Me.tableprtMarkets.InitVars
        End If
        Me.tablecmnInternationalMarketCustomers = CType(MyBase.Tables("cmnInternationalMarketCustomers"),cmnInternationalMarketCustomersDataTable)
        If (Not (Me.tablecmnInternationalMarketCustomers) Is Nothing) Then
            Me.tablecmnInternationalMarketCustomers.InitVars
        End If
        Me.tablecmnInternationalAccountTypes = CType(MyBase.Tables("cmnInternationalAccountTypes"),cmnInternationalAccountTypesDataTable)
        If (Not (Me.tablecmnInternationalAccountTypes) Is Nothing) Then
            Me.tablecmnInternationalAccountTypes.InitVars
        End If
        Me.tablecmnInternational_Markets = CType(MyBase.Tables("cmnInternational_Markets"),cmnInternational_MarketsDataTable)
        If (Not (Me.tablecmnInternational_Markets) Is Nothing) Then
            Me.tablecmnInternational_Markets.InitVars
        End If
        Me.tablecmnInternationalAccount_Types = CType(MyBase.Tables("cmnInternationalAccount_Types"),cmnInternationalAccount_TypesDataTable)
        If (Not (Me.tablecmnInternationalAccount_Types) Is Nothing) Then
            Me.tablecmnInternationalAccount_Types.InitVars
        End If
        Me.tablecmnMonthCalendar = CType(MyBase.Tables("cmnMonthCalendar"),cmnMonthCalendarDataTable)
        If (Not (Me.tablecmnMonthCalendar) Is Nothing) Then
            Me.tablecmnMonthCalendar.InitVars
        End If
        Me.tablecmnOptionsType = CType(MyBase.Tables("cmnOptionsType"),cmnOptionsTypeDataTable)
        If (Not (Me.tablecmnOptionsType) Is Nothing) Then
            Me.tablecmnOptionsType.InitVars
        End If
        Me.tablecmnTransactionTypes = CType(MyBase.Tables("cmnTransactionTypes"),cmnTransactionTypesDataTable)
        If (Not (Me.tablecmnTransactionTypes) Is Nothing) Then
            Me.tablecmnTransactionTypes.InitVars
        End If
        Me.tablecmnOptionsPositionTypes = CType(MyBase.Tables("cmnOptionsPositionTypes"),cmnOptionsPositionTypesDataTable)
        If (Not (Me.tablecmnOptionsPositionTypes) Is Nothing) Then
            Me.tablecmnOptionsPositionTypes.InitVars
        End If
        Me.tableprtPortfolioTypes = CType(MyBase.Tables("prtPortfolioTypes"),prtPortfolioTypesDataTable)
        If (Not (Me.tableprtPortfolioTypes) Is Nothing) Then
            Me.tableprtPortfolioTypes.InitVars
        End If
        Me.tablecmnOptions = CType(MyBase.Tables("cmnOptions"),cmnOptionsDataTable)
        If (Not (Me.tablecmnOptions) Is Nothing) Then
            Me.tablecmnOptions.InitVars
        End If
        Me.tableaccCachs = CType(MyBase.Tables("accCachs"),accCachsDataTable)
        If (Not (Me.tableaccCachs) Is Nothing) Then
            Me.tableaccCachs.InitVars
        End If
        Me.tableGetChartsOfAccounts = CType(MyBase.Tables("GetChartsOfAccounts"),GetChartsOfAccountsDataTable)
        If (Not (Me.tableGetChartsOfAccounts) Is Nothing) Then
            Me.tableGetChartsOfAccounts.InitVars
        End If
        Me.tablecmnCustomerInterestAccountTypes = CType(MyBase.Tables("cmnCustomerInterestAccountTypes"),cmnCustomerInterestAccountTypesDataTable)
        If (Not (Me.tablecmnCustomerInterestAccountTypes) Is Nothing) Then
            Me.tablecmnCustomerInterestAccountTypes.InitVars
        End If
        Me.tablecmnCustomerInterestAccountTypes_All = CType(MyBase.Tables("cmnCustomerInterestAccountTypes_All"),cmnCustomerInterestAccountTypes_AllDataTable)
        If (Not (Me.tablecmnCustomerInterestAccountTypes_All) Is Nothing) Then
            Me.tablecmnCustomerInterestAccountTypes_All.InitVars
        End If
        Me.tablecmnCustomersInterestDetails_list = CType(MyBase.Tables("cmnCustomersInterestDetails_list"),cmnCustomersInterestDetails_listDataTable)
        If (Not (Me.tablecmnCustomersInterestDetails_list) Is Nothing) Then
            Me.tablecmnCustomersInterestDetails_list.InitVars
        End If
        Me.tablecmnCustomerInterestAccountTypes_Customers = CType(MyBase.Tables("cmnCustomerInterestAccountTypes_Customers"),cmnCustomerInterestAccountTypes_CustomersDataTable)
        If (Not (Me.tablecmnCustomerInterestAccountTypes_Customers) Is Nothing) Then
            Me.tablecmnCustomerInterestAccountTypes_Customers.InitVars
        End If
        Me.tablecmnInterestPeriods = CType(MyBase.Tables("cmnInterestPeriods"),cmnInterestPeriodsDataTable)
        If (Not (Me.tablecmnInterestPeriods) Is Nothing) Then
            Me.tablecmnInterestPeriods.InitVars
        End If
        Me.tablecmnCustomerInterestCorrectionPosting = CType(MyBase.Tables("cmnCustomerInterestCorrectionPosting"),cmnCustomerInterestCorrectionPostingDataTable)
        If (Not (Me.tablecmnCustomerInterestCorrectionPosting) Is Nothing) Then
            Me.tablecmnCustomerInterestCorrectionPosting.InitVars
        End If
    End Sub
    
End Class
