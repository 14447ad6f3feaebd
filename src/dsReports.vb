'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class dsReports
    Inherits Global.System.Data.DataSet
    
    Private tablerptDefiningTable As rptDefiningTableDataTable
    
    Private tablerptBrokerageTransactions As rptBrokerageTransactionsDataTable
    
    Private tablebrkBrokersDailyTsc As brkBrokersDailyTscDataTable
    
    Private tablerptTotalBrokerageTcs As rptTotalBrokerageTcsDataTable
    
    Private tablerptDailyTransactionsSummary As rptDailyTransactionsSummaryDataTable
    
    Private tablerptInvoicesPeport As rptInvoicesPeportDataTable
    
    Private tablecmnGender As cmnGenderDataTable
    
    Private tableGetAccountingTransaction As GetAccountingTransactionDataTable
    
    Private tablebrkCustomers As brkCustomersDataTable
    
    Private tablebrkCustomers_Expired As brkCustomers_ExpiredDataTable
    
    Private tablebrkCustomerDealsSummary As brkCustomerDealsSummaryDataTable
    
    Private tablebrkAmmanSuspendedContracts As brkAmmanSuspendedContractsDataTable
    
    Private tablerptBrokersStatisticsReport As rptBrokersStatisticsReportDataTable
    
    Private tablecmnMarketClassification As cmnMarketClassificationDataTable
    
    Private tableprtSectors As prtSectorsDataTable
    
    Private tablerptCommissionReport As rptCommissionReportDataTable
    
    Private tablerptCommissionForSecuritiesReport As rptCommissionForSecuritiesReportDataTable
    
    Private tablerptSecurityStatisticsReport As rptSecurityStatisticsReportDataTable
    
    Private tablerptCotractsReports As rptCotractsReportsDataTable
    
    Private tablerptDailyVoucherReport As rptDailyVoucherReportDataTable
    
    Private tablebrkCustomersCheques As brkCustomersChequesDataTable
    
    Private tablebrkPortfoliosExpressionReport As brkPortfoliosExpressionReportDataTable
    
    Private tableaccCashDeposition As accCashDepositionDataTable
    
    Private tableaccChequeDeposition As accChequeDepositionDataTable
    
    Private tableaccTransfersDeposition As accTransfersDepositionDataTable
    
    Private tablerptSharesPortfolioSchema As rptSharesPortfolioSchemaDataTable
    
    Private tablerptInvoiceProfitability As rptInvoiceProfitabilityDataTable
    
    Private tablecmnSecurities As cmnSecuritiesDataTable
    
    Private tablerptTotProfitability As rptTotProfitabilityDataTable
    
    Private tablerptMarginInterest As rptMarginInterestDataTable
    
    Private tablerptMarginCustomerPosition As rptMarginCustomerPositionDataTable
    
    ''' <summary>
    ''' The parameterless constructor runs InitClass before it wires up the schema-change handler.
    ''' As a result, anything InitClass places in Tables or Relations during construction does not
    ''' raise SchemaChanged.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' InitClass can only run after MyBase.New, because the base DataSet creates the Tables and
        ' Relations collections it works against.
        Me.InitClass
        ' A single delegate instance is shared by both collections, so adding or removing either a
        ' table or a relation routes to the same SchemaChanged method.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' This is the serialization constructor the runtime calls when it rebuilds a DataSet from a
    ''' SerializationInfo. It rebuilds the tables from the schema text stored under "XmlSchema", or
    ''' falls back to InitClass when that text is Nothing. In both cases it then restores the row
    ''' data from info.
    ''' </summary>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        ' SerializationInfo.GetValue throws a SerializationException when there is no "XmlSchema"
        ' entry at all. The Nothing check below therefore only covers an entry that exists but
        ' holds a null string.
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (schema) Is Nothing) Then
            ' The schema is parsed into a separate scratch DataSet so its tables can be inspected
            ' by name before anything is added to this instance.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' The XML schema text is parsed entirely in memory. Malformed schema text makes
            ' ReadXmlSchema throw, which aborts construction before any table is added to Me.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(schema)))
            ' Looking up a table by an unknown name returns Nothing, so a table missing from the
            ' schema is skipped rather than causing a failure. For example, a schema that contains
            ' only cmnGender and brkCustomers yields exactly those two typed tables from this
            ' chain.
            If (Not (ds.Tables("rptDefiningTable")) Is Nothing) Then
                ' Each typed table is added to Me before the Merge call. The merge then finds a
                ' table with the matching name already present and reconciles into it, instead of
                ' MissingSchemaAction.Add creating a plain untyped DataTable under that name.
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
            ' Every check in this chain is independent and order-free among the tables. The only
            ' ordering that matters is that all of them finish before Merge and InitVars run.
            If (Not (ds.Tables("rptDailyTransactionsSummary")) Is Nothing) Then
                Me.Tables.Add(New rptDailyTransactionsSummaryDataTable(ds.Tables("rptDailyTransactionsSummary")))
            End If
            ' The key string must match the table name exactly as written in the serialized
            ' schema, here rptInvoicesPeport. If the key string is changed, a stream carrying the
            ' old name would fall through to Merge and arrive as an untyped table.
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
            ' The typed constructor receives the parsed table from the scratch DataSet. The typed
            ' instance, not the parsed one, is what gets added to this dataset's Tables.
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
            ' The three deposition tables (cash, cheque, transfers) are looked up separately. A
            ' schema can carry any subset of them, and each present one is wrapped on its own.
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
            ' This name and rptMarginCustomerPosition are distinct keys with separate checks.
            ' Finding one says nothing about whether the other is present.
            If (Not (ds.Tables("rptMarginCustomerPositionTotal")) Is Nothing) Then
                Me.Tables.Add(New rptMarginCustomerPositionTotalDataTable(ds.Tables("rptMarginCustomerPositionTotal")))
            End If
            If (Not (ds.Tables("rptMarginSecurities")) Is Nothing) Then
                Me.Tables.Add(New rptMarginSecuritiesDataTable(ds.Tables("rptMarginSecurities")))
            End If
            ' A schema containing rptUnSafeMarginCustomers gets its own typed wrapper here,
            ' independently of the margin tables checked just before it.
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
            ' The mixed capitalisation in cmnInternationalMArketsSummary is part of the key and
            ' must stay identical to the name used when the dataset was serialized.
            If (Not (ds.Tables("cmnInternationalMArketsSummary")) Is Nothing) Then
                Me.Tables.Add(New cmnInternationalMArketsSummaryDataTable(ds.Tables("cmnInternationalMArketsSummary")))
            End If
            ' The _US and plain variants of the international commission tables are separate
            ' names, each with its own typed class and its own check. Both can be present at once.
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
            ' The _Options variants are also separate names from their base tables, so a schema
            ' holding only cmnInternationalMArketsSummary leaves this check false.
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
            ' The key is taken literally as rptOpionBrokerPortfolioSchema. A schema table spelled
            ' any other way would not match this check.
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
            ' This is the last typed lookup. Any schema table not named in this chain still
            ' reaches this dataset through the Merge below, but as a plain DataTable without a
            ' typed class.
            If (Not (ds.Tables("cmnCustomersInterest_Facilities")) Is Nothing) Then
                Me.Tables.Add(New cmnCustomersInterest_FacilitiesDataTable(ds.Tables("cmnCustomersInterest_Facilities")))
            End If
            ' The dataset-level settings are copied from the parsed schema so the rebuilt instance
            ' keeps the serialized name, XML prefix, namespace, locale and case rule. These are
            ' set before Merge, so the merge runs under the serialized settings.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints is taken from the serialized dataset as well, so constraint
            ' checking ends up switched on or off exactly as it was when the data was written.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge is called with preserveChanges False and MissingSchemaAction.Add. It brings
            ' across relations, constraints and any tables or columns the typed tables do not
            ' already have. Because ds was filled only by ReadXmlSchema, it contributes schema and
            ' no rows; the rows arrive later through GetSerializationData.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' InitVars runs only after every typed table has been added and merged, so anything it
            ' reads from Tables sees the final set rather than a partial one.
            Me.InitVars
        Else
            ' With no schema text, the instance gets the same schema that InitClass gives the
            ' parameterless constructor. The row data is still read just below.
            Me.InitClass
        End If
        ' GetSerializationData is the base DataSet method that reads the stored table data from
        ' info. It runs in both branches and only after a schema exists, so the restored rows land
        ' in the tables already set up above.
        Me.GetSerializationData(info, context)
        ' As in the parameterless constructor, the handler is attached last. Neither the table
        ' additions nor the merge above therefore trigger SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Content tells designer serialization to persist the table's contents rather than assign the
    ''' property. Browsable(False) keeps the property out of the property grid. Because there is no
    ''' setter, the table instance cannot be swapped through this property.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptDefiningTable() As rptDefiningTableDataTable
        Get
            ' The getter hands back the backing field as it stands, with no lazy creation and no
            ' lookup in Tables. A caller therefore gets Nothing whenever the field has not been
            ' assigned.
            Return Me.tablerptDefiningTable
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptBrokerageTransactions() As rptBrokerageTransactionsDataTable
        Get
            Return Me.tablerptBrokerageTransactions
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property brkBrokersDailyTsc() As brkBrokersDailyTscDataTable
        Get
            Return Me.tablebrkBrokersDailyTsc
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptTotalBrokerageTcs() As rptTotalBrokerageTcsDataTable
        Get
            Return Me.tablerptTotalBrokerageTcs
        End Get
    End Property
    
    ''' <summary>
    ''' The two attributes appear in the opposite order here compared with the neighbouring
    ''' properties. Attribute order has no effect on how they apply.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptDailyTransactionsSummary() As rptDailyTransactionsSummaryDataTable
        Get
            Return Me.tablerptDailyTransactionsSummary
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoicesPeport() As rptInvoicesPeportDataTable
        Get
            Return Me.tablerptInvoicesPeport
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property cmnGender() As cmnGenderDataTable
        Get
            ' Every typed-table property in this class follows the same pattern: a read-only
            ' getter that returns a private field. A new table needs a matching field, property
            ' and name check in the serialization constructor.
            Return Me.tablecmnGender
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property GetAccountingTransaction() As GetAccountingTransactionDataTable
        Get
            Return Me.tableGetAccountingTransaction
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkCustomers() As brkCustomersDataTable
        Get
            ' This property exposes brkCustomers only. The separate brkCustomers_Expired table
            ' below has its own field and property, and the two are not linked in any code shown
            ' here.
            Return Me.tablebrkCustomers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkCustomers_Expired() As brkCustomers_ExpiredDataTable
        Get
            Return Me.tablebrkCustomers_Expired
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property brkCustomerDealsSummary() As brkCustomerDealsSummaryDataTable
        Get
            Return Me.tablebrkCustomerDealsSummary
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property brkAmmanSuspendedContracts() As brkAmmanSuspendedContractsDataTable
        Get
            Return Me.tablebrkAmmanSuspendedContracts
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptBrokersStatisticsReport() As rptBrokersStatisticsReportDataTable
        Get
            Return Me.tablerptBrokersStatisticsReport
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property cmnMarketClassification() As cmnMarketClassificationDataTable
        Get
            ' This property returns the instance held in the field, which may differ from what
            ' Tables("cmnMarketClassification") returns if that collection has been changed
            ' without the field being updated.
            Return Me.tablecmnMarketClassification
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property prtSectors() As prtSectorsDataTable
        Get
            Return Me.tableprtSectors
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCommissionReport() As rptCommissionReportDataTable
        Get
            Return Me.tablerptCommissionReport
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCommissionForSecuritiesReport() As rptCommissionForSecuritiesReportDataTable
        Get
            Return Me.tablerptCommissionForSecuritiesReport
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptSecurityStatisticsReport() As rptSecurityStatisticsReportDataTable
        Get
            Return Me.tablerptSecurityStatisticsReport
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCotractsReports() As rptCotractsReportsDataTable
        Get
            Return Me.tablerptCotractsReports
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptDailyVoucherReport() As rptDailyVoucherReportDataTable
        Get
            Return Me.tablerptDailyVoucherReport
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property brkCustomersCheques() As brkCustomersChequesDataTable
        Get
            ' Like its siblings, this getter does no validation. Code that reads rows through it
            ' should check for Nothing when the dataset may have been deserialized from a schema
            ' lacking brkCustomersCheques.
            Return Me.tablebrkCustomersCheques
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property brkPortfoliosExpressionReport() As brkPortfoliosExpressionReportDataTable
        Get
            Return Me.tablebrkPortfoliosExpressionReport
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property accCashDeposition() As accCashDepositionDataTable
        Get
            Return Me.tableaccCashDeposition
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property accChequeDeposition() As accChequeDepositionDataTable
        Get
            Return Me.tableaccChequeDeposition
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property accTransfersDeposition() As accTransfersDepositionDataTable
        Get
            Return Me.tableaccTransfersDeposition
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptSharesPortfolioSchema() As rptSharesPortfolioSchemaDataTable
        Get
            Return Me.tablerptSharesPortfolioSchema
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptInvoiceProfitability() As rptInvoiceProfitabilityDataTable
        Get
            Return Me.tablerptInvoiceProfitability
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property cmnSecurities() As cmnSecuritiesDataTable
        Get
            ' cmnSecurities follows the same field-and-getter pattern as the other tables, so
            ' replacing the table in Tables does not change what this property returns unless the
            ' field is reassigned too.
            Return Me.tablecmnSecurities
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTotProfitability() As rptTotProfitabilityDataTable
        Get
            Return Me.tablerptTotProfitability
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptMarginInterest() As rptMarginInterestDataTable
        Get
            ' The result is the backing field unchanged. As with every table here, a stream whose
            ' schema omits rptMarginInterest can leave this property returning Nothing.
            Return Me.tablerptMarginInterest
        End Get
    End Property
    
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property rptMarginCustomerPosition() As rptMarginCustomerPositionDataTable
        Get
            ' This is the last property in this part of the class and behaves like the others: it
            ' returns tablerptMarginCustomerPosition directly, without creating it, so callers
            ' must handle Nothing.
            Return Me.tablerptMarginCustomerPosition
        End Get
    End Property
    
End Class
