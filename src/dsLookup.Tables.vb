Option Strict Off
Option Explicit On

' The nested typed-table classes of dsLookup, InitClass creating its 48 tables, and
' SchemaChanged. The lookup tables the screens bind by name declare their columns.

Partial Public Class dsLookup
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Handles a collection-change notification, and its signature matches the CollectionChanged
    ''' events of DataTableCollection and DataRelationCollection. Only a Remove action re-runs
    ''' InitVars, so whatever InitVars sets up is rebuilt after something is taken out. Add and
    ''' Refresh actions fall through and do nothing.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Sets the DataSet-wide properties first, then builds every table with its parameterless
    ''' constructor, stores it in its field and adds it to Tables. A table that has not set its own
    ''' Locale or CaseSensitive takes the DataSet's values when it joins, so the settings made here
    ''' reach every table added below.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsLookup"
        Me.Prefix = ""
        ' The namespace goes into the XML and schema that WriteXml and WriteXmlSchema produce, and
        ' ReadXml uses it to match elements to tables. The writer and the reader of saved data
        ' must therefore agree on this value.
        Me.Namespace = "http://www.tempuri.org/dsLookup.xsd"
        ' Fixing the culture makes string comparison, sorting, and Select or RowFilter expressions
        ' follow en-US rules whatever culture the machine runs under.
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        ' With CaseSensitive False, a filter such as NameEn = 'abc' also matches a row holding
        ' "ABC". A unique constraint on a string column treats those two values as duplicates.
        Me.CaseSensitive = False
        ' With constraints enforced, adding or loading a row that breaks a unique, primary-key or
        ' foreign-key constraint raises ConstraintException at once, not later.
        Me.EnforceConstraints = True
        ' The order of the Add calls fixes each table's index in Tables. SelectVoucherTypes is
        ' Tables(0) and cmnCustomerInterestCorrectionPosting, added last, is Tables(47), so
        ' inserting or reordering a pair shifts the index of every table after it.
        Me.tableSelectVoucherTypes = New SelectVoucherTypesDataTable()
        MyBase.Tables.Add(Me.tableSelectVoucherTypes)
        Me.tableaccNodes = New accNodesDataTable()
        MyBase.Tables.Add(Me.tableaccNodes)
        Me.tablecmnRegions = New cmnRegionsDataTable()
        MyBase.Tables.Add(Me.tablecmnRegions)
        Me.tableprtPortfolioTamplates = New prtPortfolioTamplatesDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioTamplates)
        Me.tablecmnCountries = New cmnCountriesDataTable()
        MyBase.Tables.Add(Me.tablecmnCountries)
        Me.tableprtSectors = New prtSectorsDataTable()
        MyBase.Tables.Add(Me.tableprtSectors)
        Me.tableprtSubSectors = New prtSubSectorsDataTable()
        MyBase.Tables.Add(Me.tableprtSubSectors)
        Me.tablecmnFunds = New cmnFundsDataTable()
        MyBase.Tables.Add(Me.tablecmnFunds)
        Me.tablecmnFundTransTypes = New cmnFundTransTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnFundTransTypes)
        Me.tableprtInvestmentTypes = New prtInvestmentTypesDataTable()
        MyBase.Tables.Add(Me.tableprtInvestmentTypes)
        Me.tableprtAssetTypes = New prtAssetTypesDataTable()
        MyBase.Tables.Add(Me.tableprtAssetTypes)
        Me.tableaccVoucherTypes = New accVoucherTypesDataTable()
        MyBase.Tables.Add(Me.tableaccVoucherTypes)
        Me.tablecmnBrokers = New cmnBrokersDataTable()
        MyBase.Tables.Add(Me.tablecmnBrokers)
        Me.tablecmnBonds = New cmnBondsDataTable()
        MyBase.Tables.Add(Me.tablecmnBonds)
        Me.tablecmnSecurities = New cmnSecuritiesDataTable()
        MyBase.Tables.Add(Me.tablecmnSecurities)
        Me.tablecmnMarketClassification = New cmnMarketClassificationDataTable()
        MyBase.Tables.Add(Me.tablecmnMarketClassification)
        Me.tablecmnCurrencies = New cmnCurrenciesDataTable()
        MyBase.Tables.Add(Me.tablecmnCurrencies)
        ' accBanksCashesTypes and accBanksCachesTypes on the next pair are two distinct tables
        ' whose names differ by one letter. Code that reaches a table by name gets whichever one
        ' it spells, and rows put in one never appear in the other.
        Me.tableaccBanksCashesTypes = New accBanksCashesTypesDataTable()
        MyBase.Tables.Add(Me.tableaccBanksCashesTypes)
        Me.tableaccBanksCachesTypes = New accBanksCachesTypesDataTable()
        MyBase.Tables.Add(Me.tableaccBanksCachesTypes)
        Me.tableaccBanksCaches = New accBanksCachesDataTable()
        MyBase.Tables.Add(Me.tableaccBanksCaches)
        Me.tableaccBanks = New accBanksDataTable()
        MyBase.Tables.Add(Me.tableaccBanks)
        Me.tablecmnHolidaysTypes = New cmnHolidaysTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnHolidaysTypes)
        Me.tablecmnMarkets = New cmnMarketsDataTable()
        MyBase.Tables.Add(Me.tablecmnMarkets)
        Me.tablecmnBanks = New cmnBanksDataTable()
        MyBase.Tables.Add(Me.tablecmnBanks)
        Me.tablebrkAccountTypes = New brkAccountTypesDataTable()
        MyBase.Tables.Add(Me.tablebrkAccountTypes)
        Me.tablebrkVoucherTypes = New brkVoucherTypesDataTable()
        MyBase.Tables.Add(Me.tablebrkVoucherTypes)
        Me.tablebrkCustomersClassification = New brkCustomersClassificationDataTable()
        MyBase.Tables.Add(Me.tablebrkCustomersClassification)
        Me.tableMarginDepType = New MarginDepTypeDataTable()
        MyBase.Tables.Add(Me.tableMarginDepType)
        ' cmnInternationalMarkets and cmnInternational_Markets are separate tables, as are
        ' cmnInternationalAccountTypes and cmnInternationalAccount_Types. The underscore is part
        ' of the table name, and any lookup by name must match it.
        Me.tablecmnInternationalMarkets = New cmnInternationalMarketsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarkets)
        Me.tableprtMarkets = New prtMarketsDataTable()
        MyBase.Tables.Add(Me.tableprtMarkets)
        Me.tablecmnInternationalMarketCustomers = New cmnInternationalMarketCustomersDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalMarketCustomers)
        Me.tablecmnInternationalAccountTypes = New cmnInternationalAccountTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalAccountTypes)
        Me.tablecmnInternational_Markets = New cmnInternational_MarketsDataTable()
        MyBase.Tables.Add(Me.tablecmnInternational_Markets)
        Me.tablecmnInternationalAccount_Types = New cmnInternationalAccount_TypesDataTable()
        MyBase.Tables.Add(Me.tablecmnInternationalAccount_Types)
        Me.tablecmnMonthCalendar = New cmnMonthCalendarDataTable()
        MyBase.Tables.Add(Me.tablecmnMonthCalendar)
        Me.tablecmnOptionsType = New cmnOptionsTypeDataTable()
        MyBase.Tables.Add(Me.tablecmnOptionsType)
        Me.tablecmnTransactionTypes = New cmnTransactionTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnTransactionTypes)
        Me.tablecmnOptionsPositionTypes = New cmnOptionsPositionTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnOptionsPositionTypes)
        Me.tableprtPortfolioTypes = New prtPortfolioTypesDataTable()
        MyBase.Tables.Add(Me.tableprtPortfolioTypes)
        Me.tablecmnOptions = New cmnOptionsDataTable()
        MyBase.Tables.Add(Me.tablecmnOptions)
        Me.tableaccCachs = New accCachsDataTable()
        MyBase.Tables.Add(Me.tableaccCachs)
        Me.tableGetChartsOfAccounts = New GetChartsOfAccountsDataTable()
        MyBase.Tables.Add(Me.tableGetChartsOfAccounts)
        Me.tablecmnCustomerInterestAccountTypes = New cmnCustomerInterestAccountTypesDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomerInterestAccountTypes)
        ' cmnCustomerInterestAccountTypes_All is built by a constructor that adds no columns. By
        ' contrast, cmnCustomerInterestAccountTypes just above gets five columns from its own
        ' InitClass.
        Me.tablecmnCustomerInterestAccountTypes_All = New cmnCustomerInterestAccountTypes_AllDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomerInterestAccountTypes_All)
        Me.tablecmnCustomersInterestDetails_list = New cmnCustomersInterestDetails_listDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomersInterestDetails_list)
        Me.tablecmnCustomerInterestAccountTypes_Customers = New cmnCustomerInterestAccountTypes_CustomersDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomerInterestAccountTypes_Customers)
        Me.tablecmnInterestPeriods = New cmnInterestPeriodsDataTable()
        MyBase.Tables.Add(Me.tablecmnInterestPeriods)
        ' The last table added. Its constructor ends with InitVars, so its typed column properties
        ' are already set when it joins the DataSet.
        Me.tablecmnCustomerInterestCorrectionPosting = New cmnCustomerInterestCorrectionPostingDataTable()
        MyBase.Tables.Add(Me.tablecmnCustomerInterestCorrectionPosting)
    End Sub

    ' The fragments' missing parts, and the tables the screens or the Row fragments use, with their columns.
    Public Class prtPortfolioTypesDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Called from the DataSet's InitClass. It passes the table name up and then adds the
        ''' columns, so every instance built this way starts with the same three columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("prtPortfolioTypes")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' This constructor skips InitClass, so it adds no columns of its own. The same holds for
        ''' every table-taking constructor in this file.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' Columns.Add places columns in call order: PorfolioType is ordinal 0, DescriptionAr 1
            ' and DescriptionEn 2. Bindings and row("...") lookups must use the exact name as
            ' written, since an unknown column name raises ArgumentException.
            MyBase.Columns.Add("PorfolioType", GetType(Integer))
            MyBase.Columns.Add("DescriptionAr", GetType(String))
            MyBase.Columns.Add("DescriptionEn", GetType(String))
        End Sub
    End Class
    ''' <summary>
    ''' Derives from EventArgs and declares no members, so a handler receiving it learns neither the
    ''' row nor the action. Every RowChangeEvent class in this file has this same empty shape.
    ''' </summary>
    Public Class prtPortfolioTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class

    Public Class GetChartsOfAccountsDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' The name passed up is the one the table is found under in Tables and the one a binding
        ''' by table name must use.
        ''' </summary>
        Friend Sub New()
            MyBase.New("GetChartsOfAccounts")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' Columns added this way allow DBNull. A row loaded without a Node value holds DBNull,
            ' and converting that to Integer raises InvalidCastException.
            MyBase.Columns.Add("Node", GetType(Integer))
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
        End Sub
    End Class
    Public Class GetChartsOfAccountsRowChangeEvent : Inherits Global.System.EventArgs : End Class

    Public Class cmnCustomerInterestAccountTypesDataTable
        Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCustomerInterestAccountTypes")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' ID through Symbol have the same names, types and order as the first five columns of
        ''' cmnCustomerInterestAccountTypes_Customers, so ordinals 0 to 4 mean the same in both
        ''' tables.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
            MyBase.Columns.Add("Currency", GetType(Integer))
            MyBase.Columns.Add("Symbol", GetType(String))
        End Sub
    End Class
    Public Class cmnCustomerInterestAccountTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class

    Public Class cmnCustomerInterestAccountTypes_CustomersDataTable
        Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCustomerInterestAccountTypes_Customers")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' Adds fifteen columns. After the shared first five, the six account columns from
        ''' ProfitAccount to TempExcessAccount are Integers at ordinals 5 to 10, MidConversionRate
        ''' is 11, NumberOfDigits is 12, and the two balance flags are 13 and 14.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
            MyBase.Columns.Add("Currency", GetType(Integer))
            MyBase.Columns.Add("Symbol", GetType(String))
            MyBase.Columns.Add("ProfitAccount", GetType(Integer))
            MyBase.Columns.Add("TempAccount", GetType(Integer))
            MyBase.Columns.Add("ExpensesAccount", GetType(Integer))
            MyBase.Columns.Add("TempEAccount", GetType(Integer))
            MyBase.Columns.Add("ExcessAccount", GetType(Integer))
            MyBase.Columns.Add("TempExcessAccount", GetType(Integer))
            ' MidConversionRate is a Double, a binary floating-point type, so a rate such as 0.1
            ' is held only approximately. An equality test against a computed rate can fail even
            ' when the printed values agree.
            MyBase.Columns.Add("MidConversionRate", GetType(Double))
            MyBase.Columns.Add("NumberOfDigits", GetType(Integer))
            ' On a row that never set them, both Boolean flags hold DBNull, not False. Code
            ' testing them has to check for DBNull before converting, or the conversion throws.
            MyBase.Columns.Add("CheckCrBalance", GetType(Boolean))
            MyBase.Columns.Add("CheckDrBalance", GetType(Boolean))
        End Sub
    End Class
    Public Class cmnCustomerInterestAccountTypes_CustomersRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Never filled: frmInterestCorrection builds its rows and shows them in its grid.
    Public Class cmnInterestPeriodsDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Unlike the bare tables further down, this constructor gives the table its five columns
        ''' at once. Rows added to it follow the DataSet's en-US, case-insensitive settings once the
        ''' table has joined the DataSet.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnInterestPeriods")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' Type is a String here, while the posting table below declares its Type column as Short.
        ''' A value moved between the two tables has to be converted, and text that is not a number
        ''' in Short's range fails that conversion.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("FromDate", GetType(Date))
            MyBase.Columns.Add("ToDate", GetType(Date))
            MyBase.Columns.Add("Type", GetType(String))
            ' Cr and Dr are two separate Double columns, so each row carries both amounts side by
            ' side instead of one signed figure.
            MyBase.Columns.Add("Cr", GetType(Double))
            MyBase.Columns.Add("Dr", GetType(Double))
        End Sub
    End Class
    Public Class cmnInterestPeriodsRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' PostInterestCorrection uses Common.dsLookup; this copy serves the typed row of dsLookup.vb.
    Public Class cmnCustomerInterestCorrectionPostingDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' These are auto-implemented ReadOnly properties. VB backs each with a field named with a
        ''' leading underscore, which InitVars below assigns, and until then each property returns
        ''' Nothing.
        ''' </summary>
        Friend ReadOnly Property TypeNameColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property IDColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property SubAccountColumn As Global.System.Data.DataColumn
        ''' <summary>
        ''' This InitClass also calls InitVars, unlike the column-only tables above, so the three
        ''' column properties can be used as soon as this constructor returns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomerInterestCorrectionPosting")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Runs neither InitClass nor InitVars here. TypeNameColumn, IDColumn and SubAccountColumn
        ''' therefore stay Nothing unless InitVars is reached by another path.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' The columns land at FromDate 0, ValueDate 1, Type 2, Amount 3, finalAmount 4, TypeName
        ''' 5, ID 6 and SubAccount 7. Any access by ordinal depends on this order.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("FromDate", GetType(Date))
            MyBase.Columns.Add("ValueDate", GetType(Date))
            ' Type is a Short, so it holds only -32768 to 32767. Storing 40000 in it is rejected
            ' with an exception instead of being truncated.
            MyBase.Columns.Add("Type", GetType(Short))
            MyBase.Columns.Add("Amount", GetType(Double))
            MyBase.Columns.Add("finalAmount", GetType(Double))
            ' Columns.Add returns the new column, which is marked read-only at once. A new row can
            ' be given a TypeName before it is added to the table, but changing the value on a row
            ' already in the table raises ReadOnlyException.
            MyBase.Columns.Add("TypeName", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("SubAccount", GetType(Integer))
            ' InitVars has to come after the Columns.Add calls, because it looks columns up by
            ' name and would get Nothing for any column not yet added.
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' The names looked up here must match those added in InitClass. DataColumnCollection
        ''' returns Nothing rather than throwing when no column has the name, so a misspelling
        ''' leaves the property silently Nothing.
        ''' </summary>
        Friend Overrides Sub InitVars()
            Me._TypeNameColumn = MyBase.Columns("TypeName")
            Me._IDColumn = MyBase.Columns("ID")
            Me._SubAccountColumn = MyBase.Columns("SubAccount")
        End Sub
        ''' <summary>
        ''' DataTable calls this whenever it creates a row, through NewRow or while loading data.
        ''' Every row of this table is therefore a cmnCustomerInterestCorrectionPostingRow, and
        ''' casting one to that type succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cmnCustomerInterestCorrectionPostingRow(builder)
        End Function
    End Class
    Partial Public Class cmnCustomerInterestCorrectionPostingRow
        ''' <summary>
        ''' The base constructor attaches the new row to the builder's table, which is why Me.Table
        ''' can already be read on the next line.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the owning table in its typed form so the row's members need no cast of their
            ' own. CType would raise InvalidCastException for a row of any other table class,
            ' which NewRowFromBuilder above rules out for rows this table creates.
            Me.tablecmnCustomerInterestCorrectionPosting = CType(Me.Table, cmnCustomerInterestCorrectionPostingDataTable)
        End Sub
    End Class

    ' The tables no code of this library reads or fills: the constructors the DataSet calls only.
    Public Class SelectVoucherTypesDataTable : Inherits TypedDataTableBase
        ''' <summary>
        ''' Only passes the name up, with no InitClass call, so each of these tables starts with no
        ''' columns. Reading a column by name on one of their rows raises ArgumentException until a
        ''' column of that name exists.
        ''' </summary>
        Friend Sub New()
            MyBase.New("SelectVoucherTypes")
        End Sub
        ''' <summary>
        ''' Like the other table-taking constructors in this file, it adds nothing of its own.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class SelectVoucherTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accNodesDataTable : Inherits TypedDataTableBase
        ''' <summary>
        ''' Both constructors are Friend, so these table classes can be created only inside this
        ''' assembly, as the DataSet's InitClass does.
        ''' </summary>
        Friend Sub New()
            MyBase.New("accNodes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accNodesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnRegionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnRegions")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnRegionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtPortfolioTamplatesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolioTamplates")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolioTamplatesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnCountriesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCountries")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCountriesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSectorsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSectors")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSectorsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSubSectorsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSubSectors")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSubSectorsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnFundsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnFunds")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnFundsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnFundTransTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnFundTransTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnFundTransTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtInvestmentTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtInvestmentTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtInvestmentTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtAssetTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtAssetTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtAssetTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accVoucherTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accVoucherTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accVoucherTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBrokersDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBrokers")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBrokersRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBondsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBonds")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBondsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnSecuritiesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnSecurities")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnSecuritiesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnMarketClassificationDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnMarketClassification")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnMarketClassificationRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnCurrenciesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCurrencies")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCurrenciesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' accBanksCashesTypes and the accBanksCachesTypes class after it have the same bare shape.
    ''' Each passes its own name up, so the two stay distinct in Tables.
    ''' </summary>
    Public Class accBanksCashesTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanksCashesTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksCashesTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanksCachesTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanksCachesTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksCachesTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanksCachesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanksCaches")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksCachesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanksDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanks")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnHolidaysTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnHolidaysTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnHolidaysTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnMarketsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnMarkets")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnMarketsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBanksDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBanks")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBanksRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkAccountTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkAccountTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkAccountTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkVoucherTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkVoucherTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkVoucherTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkCustomersClassificationDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkCustomersClassification")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkCustomersClassificationRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class MarginDepTypeDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("MarginDepType")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class MarginDepTypeRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarkets")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtMarketsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtMarkets")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtMarketsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketCustomersDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarketCustomers")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketCustomersRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnInternationalAccountTypes and cmnInternationalAccount_Types below differ only by the
    ''' underscore in the name they pass up. Each is registered under its exact spelling.
    ''' </summary>
    Public Class cmnInternationalAccountTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalAccountTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalAccountTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternational_MarketsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternational_Markets")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternational_MarketsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalAccount_TypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalAccount_Types")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalAccount_TypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnMonthCalendarDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnMonthCalendar")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnMonthCalendarRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnOptionsTypeDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptionsType")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptionsTypeRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnTransactionTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnTransactionTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnTransactionTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnOptionsPositionTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptionsPositionTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptionsPositionTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnOptionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptions")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accCachsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accCachs")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accCachsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Shares its base name with cmnCustomerInterestAccountTypes but not its columns: this
    ''' constructor adds none, so the _All table starts empty of columns.
    ''' </summary>
    Public Class cmnCustomerInterestAccountTypes_AllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCustomerInterestAccountTypes_All")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCustomerInterestAccountTypes_AllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Another bare table. Its name, including the lower-case suffix, is what lookups in Tables
    ''' must spell.
    ''' </summary>
    Public Class cmnCustomersInterestDetails_listDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCustomersInterestDetails_list")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    ''' <summary>
    ''' The last change-event class, with the same empty EventArgs shape as the rest.
    ''' </summary>
    Public Class cmnCustomersInterestDetails_listRowChangeEvent : Inherits Global.System.EventArgs : End Class
End Class
