Option Strict Off
Option Explicit On

' The nested typed-table classes of dsReports that none of its pieces holds, the parts its
' fragments lack, and SchemaChanged. Report tables the screens fill declare their columns;
' the columns the screens unlock with ReadOnly = False are read-only here.

Partial Public Class dsReports
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Handles table-collection change notifications, and its parameters match
    ''' CollectionChangeEventHandler. Only a Remove action re-runs InitVars, so adding a table or a
    ''' Refresh leaves the DataSet's cached table references unchanged. Inside dsReports,
    ''' Me.InitVars is the DataSet's own InitVars, not one of the per-table methods below.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            ' CollectionChanged is raised after the table has left the collection, so InitVars
            ' runs against the tables that remain.
            Me.InitVars()
        End If
    End Sub

    ' The fragments' missing parts, and the tables the screens or the Row fragments use, with their columns.
    Public Class rptBrokersStatisticsReportDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' ReadOnly auto-property. VB backs it with a hidden field, _AccountNumberColumn, which
        ''' code inside the class may still assign; that is how InitVars fills it. It returns
        ''' Nothing until InitVars has run.
        ''' </summary>
        Friend ReadOnly Property AccountNumberColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property BrokerNameArColumn As Global.System.Data.DataColumn
        ''' <summary>
        ''' Backs a Long column. The other share total, TotalSaledShares, uses the same type, so
        ''' totals of the two sides can be compared without conversion.
        ''' </summary>
        Friend ReadOnly Property totalPerchasedSharesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property totalPerchasesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property TotalSaledSharesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property totalSalesColumn As Global.System.Data.DataColumn
        ''' <summary>
        ''' Passes the fixed table name to the base, then InitClass adds the six columns and binds
        ''' the properties, so a table built this way is ready for NewRow at once.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptBrokersStatisticsReport")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Hands an existing DataTable to the base constructor and skips InitClass. No columns are
        ''' added here, and the six properties stay Nothing unless InitVars runs afterwards.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' The order of the Add calls fixes the ordinals: AccountNumber is 0 and totalSales is 5,
        ''' so Rows(0)(5) reads totalSales. Nothing here sets AllowDBNull, so every column accepts
        ''' DBNull, and each value in a new row starts as DBNull.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("AccountNumber", GetType(Integer))
            MyBase.Columns.Add("BrokerNameAr", GetType(String))
            ' Share counts are Long. A total of 3,000,000,000 shares fits, while an Integer column
            ' stops at 2,147,483,647 and would refuse it.
            MyBase.Columns.Add("totalPerchasedShares", GetType(Long))
            ' Money totals are Double, so sums carry binary rounding: 0.1 + 0.2 is stored as
            ' 0.30000000000000004. A report that shows exact cents has to round them.
            MyBase.Columns.Add("totalPerchases", GetType(Double))
            MyBase.Columns.Add("TotalSaledShares", GetType(Long))
            MyBase.Columns.Add("totalSales", GetType(Double))
            ' Must come after the Add calls. InitVars finds columns by name, and
            ' DataColumnCollection returns Nothing for a name it lacks instead of throwing.
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Copies each column, looked up by name, into the property's backing field. The lookup
        ''' ignores case when the name is unique, so "accountnumber" would also match, and a
        ''' misspelt name leaves its property Nothing without any error. Because it overrides the
        ''' base InitVars, base code that calls InitVars reaches this version.
        ''' </summary>
        Friend Overrides Sub InitVars()
            Me._AccountNumberColumn = MyBase.Columns("AccountNumber")
            Me._BrokerNameArColumn = MyBase.Columns("BrokerNameAr")
            Me._totalPerchasedSharesColumn = MyBase.Columns("totalPerchasedShares")
            Me._totalPerchasesColumn = MyBase.Columns("totalPerchases")
            Me._TotalSaledSharesColumn = MyBase.Columns("TotalSaledShares")
            Me._totalSalesColumn = MyBase.Columns("totalSales")
        End Sub
        ''' <summary>
        ''' DataTable.NewRow calls this hook to create each row. Every row of this table is
        ''' therefore a rptBrokersStatisticsReportRow, and a CType from Rows(i) to that type
        ''' succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptBrokersStatisticsReportRow(builder)
        End Function
    End Class
    Partial Public Class rptBrokersStatisticsReportRow
        ''' <summary>
        ''' Receives the DataRowBuilder that the table's NewRowFromBuilder passes in. The builder
        ''' ties the new row to that table.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Stores the owning table as its typed class. CType throws InvalidCastException if the
            ' builder came from a table of another type, so this row type works only inside
            ' rptBrokersStatisticsReportDataTable.
            Me.tablerptBrokersStatisticsReport = CType(Me.Table, rptBrokersStatisticsReportDataTable)
        End Sub
    End Class

    Partial Public Class rptCommissionReportDataTable
        ''' <summary>
        ''' Uses only the source's TableName in the base call, then passes both tables to
        ''' CopyTableSettings. A Nothing argument throws NullReferenceException at table.TableName
        ''' before anything is set up. This constructor adds no columns itself.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            TypedDataTableBase.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Lets For Each loop over the table directly by returning the Rows collection's
        ''' enumerator. Items come out in row order, typed as Object and holding DataRow instances,
        ''' so typed access needs a CType.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Stores the DataColumn that each Add returns in its field, so no name lookup is needed
        ''' afterwards. Ordinals run from AccountNumber at 0 to MarketCommission at 3.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAccountNumber = MyBase.Columns.Add("AccountNumber", GetType(Integer))
            Me.columnNameAr = MyBase.Columns.Add("NameAr", GetType(String))
            ' BrokerCommission and MarketCommission are kept as two separate Double columns, and
            ' nothing here sums them.
            Me.columnBrokerCommission = MyBase.Columns.Add("BrokerCommission", GetType(Double))
            Me.columnMarketCommission = MyBase.Columns.Add("MarketCommission", GetType(Double))
        End Sub

        ''' <summary>
        ''' Finds the same four columns again by name. It adds nothing, so the columns must already
        ''' exist, and any name not found leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnNameAr = MyBase.Columns("NameAr")
            Me.columnBrokerCommission = MyBase.Columns("BrokerCommission")
            Me.columnMarketCommission = MyBase.Columns("MarketCommission")
        End Sub
    End Class
    ''' <summary>
    ''' Inherits EventArgs and adds no members, so a handler that receives it learns only that the
    ''' event fired.
    ''' </summary>
    Public Class rptCommissionReportRowChangeEvent : Inherits Global.System.EventArgs : End Class

    Partial Public Class cmnInternationalMArketsSummaryDataTable
        ''' <summary>
        ''' Creates the table under its fixed name, and InitClass then builds the ten columns and
        ''' binds the properties.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnInternationalMArketsSummary")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Takes only the source's TableName in the base call and passes both tables to
        ''' CopyTableSettings. InitClass is not called, so the ten properties stay Nothing unless
        ''' InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            TypedDataTableBase.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Same hidden-field pattern as above: InitVars writes _BrokerColumn, and reading the
        ''' property earlier returns Nothing.
        ''' </summary>
        Friend ReadOnly Property BrokerColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CurrencyColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property BrkCommPerchasesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CustCommPerchasesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CustCommSellingColumn As Global.System.Data.DataColumn
        ''' <summary>
        ''' The property keeps the column's own spelling, BrkCommSilling. The string in InitVars
        ''' must match the Add call, or this property stays Nothing.
        ''' </summary>
        Friend ReadOnly Property BrkCommSillingColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property BrokerNameArColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property BrokerNameEnColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property TickerColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccountNumberColumn As Global.System.Data.DataColumn

        ''' <summary>
        ''' Adds ten columns in this order, Broker at ordinal 0 through AccountNumber at 9, then
        ''' binds the properties. Broker and AccountNumber are both Integer columns.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("Broker", GetType(Integer))
            MyBase.Columns.Add("Currency", GetType(String))
            ' Four commission amounts, two for purchases and two for selling, all Double. Each is
            ' DBNull in a new row until it is set.
            MyBase.Columns.Add("BrkCommPerchases", GetType(Double))
            MyBase.Columns.Add("CustCommPerchases", GetType(Double))
            MyBase.Columns.Add("CustCommSelling", GetType(Double))
            MyBase.Columns.Add("BrkCommSilling", GetType(Double))
            MyBase.Columns.Add("BrokerNameAr", GetType(String))
            MyBase.Columns.Add("BrokerNameEn", GetType(String))
            MyBase.Columns.Add("Ticker", GetType(String))
            MyBase.Columns.Add("AccountNumber", GetType(Integer))
            ' Called last, so every name InitVars looks up already exists in Columns.
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each name must match its Add call above, apart from case. Renaming a column in only one
        ''' of the two places leaves that property Nothing, with no error raised.
        ''' </summary>
        Friend Sub InitVars()
            Me._BrokerColumn = MyBase.Columns("Broker")
            Me._CurrencyColumn = MyBase.Columns("Currency")
            Me._BrkCommPerchasesColumn = MyBase.Columns("BrkCommPerchases")
            Me._CustCommPerchasesColumn = MyBase.Columns("CustCommPerchases")
            Me._CustCommSellingColumn = MyBase.Columns("CustCommSelling")
            Me._BrkCommSillingColumn = MyBase.Columns("BrkCommSilling")
            Me._BrokerNameArColumn = MyBase.Columns("BrokerNameAr")
            Me._BrokerNameEnColumn = MyBase.Columns("BrokerNameEn")
            Me._TickerColumn = MyBase.Columns("Ticker")
            Me._AccountNumberColumn = MyBase.Columns("AccountNumber")
        End Sub

        ''' <summary>
        ''' Makes NewRow and row loading produce cmnInternationalMArketsSummaryRow objects for this
        ''' table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cmnInternationalMArketsSummaryRow(builder)
        End Function
    End Class

    Partial Public Class rptInternationalBrokersCommissiomDataTable
        ''' <summary>
        ''' Makes For Each over the table walk Rows. Each item is a DataRow typed as Object.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Ten columns, each field taken from the value its Add returns. MaxValue, MinValue,
        ''' Commission and MinCommission are Double. No constraint links MinValue to MaxValue, or
        ''' Commission to MinCommission.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAccountNumber = MyBase.Columns.Add("AccountNumber", GetType(Integer))
            Me.columnTicker = MyBase.Columns.Add("Ticker", GetType(String))
            Me.columnBrokerNameAr = MyBase.Columns.Add("BrokerNameAr", GetType(String))
            Me.columnBrokerNameEn = MyBase.Columns.Add("BrokerNameEn", GetType(String))
            Me.columnNameAr = MyBase.Columns.Add("NameAr", GetType(String))
            Me.columnNameEn = MyBase.Columns.Add("NameEn", GetType(String))
            Me.columnMaxValue = MyBase.Columns.Add("MaxValue", GetType(Double))
            Me.columnMinValue = MyBase.Columns.Add("MinValue", GetType(Double))
            Me.columnCommission = MyBase.Columns.Add("Commission", GetType(Double))
            Me.columnMinCommission = MyBase.Columns.Add("MinCommission", GetType(Double))
        End Sub

        ''' <summary>
        ''' Finds all ten fields again by name. It creates nothing, so it assumes InitClass or some
        ''' other step has already added the columns.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnTicker = MyBase.Columns("Ticker")
            Me.columnBrokerNameAr = MyBase.Columns("BrokerNameAr")
            Me.columnBrokerNameEn = MyBase.Columns("BrokerNameEn")
            Me.columnNameAr = MyBase.Columns("NameAr")
            Me.columnNameEn = MyBase.Columns("NameEn")
            Me.columnMaxValue = MyBase.Columns("MaxValue")
            Me.columnMinValue = MyBase.Columns("MinValue")
            Me.columnCommission = MyBase.Columns("Commission")
            Me.columnMinCommission = MyBase.Columns("MinCommission")
        End Sub
    End Class
    ''' <summary>
    ''' An EventArgs subclass with no members of its own.
    ''' </summary>
    Public Class rptInternationalBrokersCommissiomRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ''' <summary>
    ''' Fifteen columns declared in InitClass, including three Ar/En string pairs for customer,
    ''' account and option names, plus the Ticker and OptTicker strings.
    ''' </summary>
    Public Class cmnOptionsDealsHeaderDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' No key or unique constraint is set on ID here, so rows with the same ID are accepted.
        ''' </summary>
        Friend ReadOnly Property IDColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccountNumberColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CustomerNameArColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CustomerNameEnColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccTypeColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccountNameArColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccountNameEnColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property TickerColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property OptTickerColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property OptionNameArColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property OptionNameEnColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property DetailsSharesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property NoOfOptionsColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CommissionColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AdditionalCommissionColumn As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the table under its fixed name, and InitClass adds all fifteen columns and binds
        ''' the properties.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnOptionsDealsHeader")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Passes the source table to the base and skips InitClass. The fifteen properties stay
        ''' Nothing until InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' The ordinals follow this order: ID is 0, Ticker is 7, and AdditionalCommission is 14.
        ''' DetailsShares and NoOfOptions are Integer, so each holds at most 2,147,483,647.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("AccountNumber", GetType(Integer))
            MyBase.Columns.Add("CustomerNameAr", GetType(String))
            MyBase.Columns.Add("CustomerNameEn", GetType(String))
            MyBase.Columns.Add("AccType", GetType(Integer))
            MyBase.Columns.Add("AccountNameAr", GetType(String))
            MyBase.Columns.Add("AccountNameEn", GetType(String))
            MyBase.Columns.Add("Ticker", GetType(String))
            MyBase.Columns.Add("OptTicker", GetType(String))
            MyBase.Columns.Add("OptionNameAr", GetType(String))
            MyBase.Columns.Add("OptionNameEn", GetType(String))
            MyBase.Columns.Add("DetailsShares", GetType(Integer))
            MyBase.Columns.Add("NoOfOptions", GetType(Integer))
            ' Commission and AdditionalCommission are two separate Double columns, and nothing
            ' here adds them together.
            MyBase.Columns.Add("Commission", GetType(Double))
            MyBase.Columns.Add("AdditionalCommission", GetType(Double))
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Overrides the base InitVars, filling all fifteen property backing fields by name lookup.
        ''' </summary>
        Friend Overrides Sub InitVars()
            Me._IDColumn = MyBase.Columns("ID")
            Me._AccountNumberColumn = MyBase.Columns("AccountNumber")
            Me._CustomerNameArColumn = MyBase.Columns("CustomerNameAr")
            Me._CustomerNameEnColumn = MyBase.Columns("CustomerNameEn")
            Me._AccTypeColumn = MyBase.Columns("AccType")
            Me._AccountNameArColumn = MyBase.Columns("AccountNameAr")
            Me._AccountNameEnColumn = MyBase.Columns("AccountNameEn")
            Me._TickerColumn = MyBase.Columns("Ticker")
            Me._OptTickerColumn = MyBase.Columns("OptTicker")
            Me._OptionNameArColumn = MyBase.Columns("OptionNameAr")
            Me._OptionNameEnColumn = MyBase.Columns("OptionNameEn")
            Me._DetailsSharesColumn = MyBase.Columns("DetailsShares")
            Me._NoOfOptionsColumn = MyBase.Columns("NoOfOptions")
            Me._CommissionColumn = MyBase.Columns("Commission")
            Me._AdditionalCommissionColumn = MyBase.Columns("AdditionalCommission")
        End Sub
        ''' <summary>
        ''' Makes NewRow return cmnOptionsDealsHeaderRow, so casting any row of this table to that
        ''' type succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cmnOptionsDealsHeaderRow(builder)
        End Function
    End Class
    Partial Public Class cmnOptionsDealsHeaderRow
        ''' <summary>
        ''' Called only through the table's NewRowFromBuilder, with that table's builder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Stores the owning table as its typed class. CType throws InvalidCastException when
            ' the builder belongs to any other table type.
            Me.tablecmnOptionsDealsHeader = CType(Me.Table, cmnOptionsDealsHeaderDataTable)
        End Sub
    End Class

    Partial Public Class rptOptionsPortfolioSchemaDataTable
        ''' <summary>
        ''' Takes the source's TableName and passes both tables to CopyTableSettings. A Nothing
        ''' table fails at table.TableName.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            TypedDataTableBase.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Lets For Each loop over the rows in order. Each item is a DataRow and has to be cast for
        ''' typed access.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Twelve columns, each field taken from the value its Add returns. Balance is Double but
        ''' contBalance is Integer, so assigning a string that cannot convert to Int32, such as
        ''' "abc", raises ArgumentException.
        ''' </summary>
        Private Sub InitClass()
            Me.columnBalance = MyBase.Columns.Add("Balance", GetType(Double))
            Me.columncontBalance = MyBase.Columns.Add("contBalance", GetType(Integer))
            Me.columnRate = MyBase.Columns.Add("Rate", GetType(Double))
            Me.columnGain = MyBase.Columns.Add("Gain", GetType(Double))
            Me.columnOptionName = MyBase.Columns.Add("OptionName", GetType(String))
            Me.columnCurrencyName = MyBase.Columns.Add("CurrencyName", GetType(String))
            Me.columnLastClosingPrice = MyBase.Columns.Add("LastClosingPrice", GetType(Double))
            ' LastClosingDate is a Date column; a new row holds DBNull here until a date is
            ' assigned.
            Me.columnLastClosingDate = MyBase.Columns.Add("LastClosingDate", GetType(Date))
            Me.columnConversionRate = MyBase.Columns.Add("ConversionRate", GetType(Double))
            Me.columnTicker = MyBase.Columns.Add("Ticker", GetType(String))
            Me.columnCommission = MyBase.Columns.Add("Commission", GetType(Double))
            ' Status is a plain Integer, and no range or list of allowed values is enforced on it.
            Me.columnStatus = MyBase.Columns.Add("Status", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Finds the twelve fields again by name without touching column types or order. A name
        ''' that does not match leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnBalance = MyBase.Columns("Balance")
            Me.columncontBalance = MyBase.Columns("contBalance")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnGain = MyBase.Columns("Gain")
            Me.columnOptionName = MyBase.Columns("OptionName")
            Me.columnCurrencyName = MyBase.Columns("CurrencyName")
            Me.columnLastClosingPrice = MyBase.Columns("LastClosingPrice")
            Me.columnLastClosingDate = MyBase.Columns("LastClosingDate")
            Me.columnConversionRate = MyBase.Columns("ConversionRate")
            Me.columnTicker = MyBase.Columns("Ticker")
            Me.columnCommission = MyBase.Columns("Commission")
            Me.columnStatus = MyBase.Columns("Status")
        End Sub
    End Class
    ''' <summary>
    ''' An EventArgs subclass that carries nothing beyond EventArgs.
    ''' </summary>
    Public Class rptOptionsPortfolioSchemaRowChangeEvent : Inherits Global.System.EventArgs : End Class

    Partial Public Class cmnInternationalInvoicesPrintDataTable
        ''' <summary>
        ''' All four events share one handler type, so a single method can subscribe to changing,
        ''' changed, deleting and deleted notifications.
        ''' </summary>
        Public Event cmnInternationalInvoicesPrintRowChanging As cmnInternationalInvoicesPrintRowChangeEventHandler
        Public Event cmnInternationalInvoicesPrintRowChanged As cmnInternationalInvoicesPrintRowChangeEventHandler
        Public Event cmnInternationalInvoicesPrintRowDeleting As cmnInternationalInvoicesPrintRowChangeEventHandler
        Public Event cmnInternationalInvoicesPrintRowDeleted As cmnInternationalInvoicesPrintRowChangeEventHandler

        ''' <summary>
        ''' Creates the table under its fixed name and calls InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnInternationalInvoicesPrint")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Takes the source's TableName and passes both tables to CopyTableSettings. A Nothing
        ''' table throws NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            TypedDataTableBase.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Returns the cached columnDealReference field. It stays Nothing until that field is
        ''' assigned.
        ''' </summary>
        Friend ReadOnly Property DealReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDealReference
            End Get
        End Property

        ''' <summary>
        ''' Returns columnPOBox, or Nothing before the field is set.
        ''' </summary>
        Friend ReadOnly Property POBoxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOBox
            End Get
        End Property

        Friend ReadOnly Property PostalCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostalCode
            End Get
        End Property

        Friend ReadOnly Property PostalAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostalArea
            End Get
        End Property

        ''' <summary>
        ''' Returns columnAccountNumber as stored; no lookup happens at read time.
        ''' </summary>
        Friend ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        Friend ReadOnly Property CustomerNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerNameAr
            End Get
        End Property

        Friend ReadOnly Property CustomerNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerNameEn
            End Get
        End Property

        ''' <summary>
        ''' Returns columnTradeDate from the field.
        ''' </summary>
        Friend ReadOnly Property TradeDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTradeDate
            End Get
        End Property

        ''' <summary>
        ''' The leading underscore is kept as it stands; the property returns column_Date.
        ''' </summary>
        Friend ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_Date
            End Get
        End Property

        ''' <summary>
        ''' Returns columnShares from the field, or Nothing while it is unset.
        ''' </summary>
        Friend ReadOnly Property SharesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShares
            End Get
        End Property
    End Class

    Partial Public Class cmnCustomerInterestAccountForCorrectionDataTable
        ''' <summary>
        ''' Creates the table under its fixed name and builds its sixteen columns through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomerInterestAccountForCorrection")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Takes the source's TableName and passes both tables to CopyTableSettings; this
        ''' constructor adds no columns itself.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            TypedDataTableBase.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Makes For Each over the table walk the Rows collection in order.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Sixteen columns, each field taken from the value its Add returns, with ordinals from
        ''' Account at 0 to NumberOfDigits at 15. Account is Integer, while ACCNo is a String.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAccount = MyBase.Columns.Add("Account", GetType(Integer))
            Me.columnACCNo = MyBase.Columns.Add("ACCNo", GetType(String))
            ' ReadOnly is set right after Add, before any row exists. Assigning ACCNo through a
            ' row then raises ReadOnlyException until code sets ReadOnly back to False.
            Me.columnACCNo.ReadOnly = True
            Me.columnVoucherDate = MyBase.Columns.Add("VoucherDate", GetType(Date))
            Me.columnVoucherNumber = MyBase.Columns.Add("VoucherNumber", GetType(Integer))
            Me.columnDueDate = MyBase.Columns.Add("DueDate", GetType(Date))
            Me.columnAmount = MyBase.Columns.Add("Amount", GetType(Double))
            ' Sign is a Short (Int16), range -32,768 to 32,767. It is stored apart from Amount,
            ' and nothing here ties the two together.
            Me.columnSign = MyBase.Columns.Add("Sign", GetType(Short))
            Me.columnDESCRIPTION = MyBase.Columns.Add("DESCRIPTION", GetType(String))
            Me.columnDESCRIPTIONEn = MyBase.Columns.Add("DESCRIPTIONEn", GetType(String))
            Me.columnNameAr = MyBase.Columns.Add("NameAr", GetType(String))
            Me.columnNameEn = MyBase.Columns.Add("NameEn", GetType(String))
            Me.columnvoucherDescriptionsAr = MyBase.Columns.Add("voucherDescriptionsAr", GetType(String))
            Me.columnvoucherDescriptionsEn = MyBase.Columns.Add("voucherDescriptionsEn", GetType(String))
            ' Currency is an Integer, with Symbol and NumberOfDigits alongside it as separate
            ' columns.
            Me.columnCurrency = MyBase.Columns.Add("Currency", GetType(Integer))
            Me.columnSymbol = MyBase.Columns.Add("Symbol", GetType(String))
            Me.columnNumberOfDigits = MyBase.Columns.Add("NumberOfDigits", GetType(Integer))
        End Sub

        ''' <summary>
        ''' Finds the sixteen fields again by name only. It leaves each column's ReadOnly flag as it
        ''' is, so ACCNo stays locked.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAccount = MyBase.Columns("Account")
            Me.columnACCNo = MyBase.Columns("ACCNo")
            Me.columnVoucherDate = MyBase.Columns("VoucherDate")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnDueDate = MyBase.Columns("DueDate")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnSign = MyBase.Columns("Sign")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
            Me.columnDESCRIPTIONEn = MyBase.Columns("DESCRIPTIONEn")
            Me.columnNameAr = MyBase.Columns("NameAr")
            Me.columnNameEn = MyBase.Columns("NameEn")
            Me.columnvoucherDescriptionsAr = MyBase.Columns("voucherDescriptionsAr")
            Me.columnvoucherDescriptionsEn = MyBase.Columns("voucherDescriptionsEn")
            Me.columnCurrency = MyBase.Columns("Currency")
            Me.columnSymbol = MyBase.Columns("Symbol")
            Me.columnNumberOfDigits = MyBase.Columns("NumberOfDigits")
        End Sub
    End Class
    ''' <summary>
    ''' An EventArgs subclass with no added members.
    ''' </summary>
    Public Class cmnCustomerInterestAccountForCorrectionRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ''' <summary>
    ''' This typed table declares no column properties, so code reaches its columns by name, for
    ''' example Columns("finalAmount").
    ''' </summary>
    Public Class rptCustomersInterestReportDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Creates the table under its fixed name; InitClass then adds the nine columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptCustomersInterestReport")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Passes the source table to the base and adds no columns itself.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' Locks four of the nine columns at creation by chaining .ReadOnly = True onto the
        ''' DataColumn that Add returns. Ordinals run from AccNo at 0 to Date at 8.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("AccNo", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("InterestAccount", GetType(Integer))
            MyBase.Columns.Add("InterestAmount", GetType(Double)).ReadOnly = True
            ' Type is a Short code, and TypeName is a separate locked String. Nothing here derives
            ' the name from the code.
            MyBase.Columns.Add("Type", GetType(Short))
            MyBase.Columns.Add("TypeName", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("finalAmount", GetType(Double)).ReadOnly = True
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
            ' Date comes last, at ordinal 8, so the first eight ordinals match the summary table
            ' below.
            MyBase.Columns.Add("Date", GetType(Date))
        End Sub
    End Class
    Public Class rptCustomersInterestReportRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Filled by frmPostedInterestReport with Fill(dsReports, name); AccNo, InterestAmount, TypeName and
    ' finalAmount are rewritten there after it unlocks them. The detail report adds Date.
    Public Class rptTotalCustomersInterestReportDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Creates the table under its fixed name and adds its eight columns through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptTotalCustomersInterestReport")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Passes the source table to the base without building any columns.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' Same eight columns as rptCustomersInterestReport, with the same names, types, order and
        ''' ReadOnly flags. Ordinals 0 to 7 therefore mean the same column in both tables.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("AccNo", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("InterestAccount", GetType(Integer))
            MyBase.Columns.Add("InterestAmount", GetType(Double)).ReadOnly = True
            MyBase.Columns.Add("Type", GetType(Short))
            MyBase.Columns.Add("TypeName", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("finalAmount", GetType(Double)).ReadOnly = True
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
        End Sub
    End Class
    Public Class rptTotalCustomersInterestReportRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' AccountName, AccountNumber and interestDate (the last posted interest date) are filled in by
    ' frmInterestReport after it unlocks them.
    Public Class cmnCustomersInterestDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Creates the table under its fixed name, and InitClass adds eleven columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomersInterest")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Passes the source table to the base and adds no columns here.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' Eleven columns with no properties, reached by name. The last three are locked at
        ''' creation, so a new row cannot have them set until they are unlocked.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("Account", GetType(Integer))
            MyBase.Columns.Add("CreditInterest", GetType(Double))
            ' The year-day counts are Integer and kept separately for credit (CrInterestYearDays)
            ' and debit (DrInterestYearDays), each next to its own rate.
            MyBase.Columns.Add("CrInterestYearDays", GetType(Integer))
            MyBase.Columns.Add("DebitInterest", GetType(Double))
            MyBase.Columns.Add("DrInterestYearDays", GetType(Integer))
            MyBase.Columns.Add("HasFacilities", GetType(Boolean))
            ' HasFacilities is a Boolean flag. CreditLimit and ExcessInterest are Double, and no
            ' rule here makes CreditLimit depend on HasFacilities.
            MyBase.Columns.Add("CreditLimit", GetType(Double))
            MyBase.Columns.Add("ExcessInterest", GetType(Double))
            MyBase.Columns.Add("AccountName", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("AccountNumber", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("interestDate", GetType(Date)).ReadOnly = True
        End Sub
    End Class
    Public Class cmnCustomersInterestRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' AccountName and AccountNumber are filled in by frmEndingFacilitisReport after it unlocks them.
    Public Class cmnCustomersInterest_FacilitiesDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Only seven of the twelve columns get a property. Account, CreditInterest,
        ''' CrInterestYearDays, DebitInterest and DrInterestYearDays have to be read by name.
        ''' </summary>
        Friend ReadOnly Property HasFacilitiesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CreditLimitColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property ExcessInterestColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccountNameColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property FacilitiesBeginingDateColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property FacilitiesEndDateColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property AccountNumberColumn As Global.System.Data.DataColumn
        ''' <summary>
        ''' Creates the table under its fixed name; InitClass adds twelve columns and binds the
        ''' seven properties.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomersInterest_Facilities")
            Me.InitClass()
        End Sub
        ''' <summary>
        ''' Passes the source table to the base and skips InitClass, so all seven properties stay
        ''' Nothing until InitVars runs.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        ''' <summary>
        ''' The first nine columns match cmnCustomersInterest, followed by the two facility dates
        ''' and then AccountNumber. AccountNumber is at ordinal 11 here but 9 in
        ''' cmnCustomersInterest, so code that reads by index cannot use the same offsets for both
        ''' tables.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("Account", GetType(Integer))
            MyBase.Columns.Add("CreditInterest", GetType(Double))
            MyBase.Columns.Add("CrInterestYearDays", GetType(Integer))
            MyBase.Columns.Add("DebitInterest", GetType(Double))
            MyBase.Columns.Add("DrInterestYearDays", GetType(Integer))
            MyBase.Columns.Add("HasFacilities", GetType(Boolean))
            MyBase.Columns.Add("CreditLimit", GetType(Double))
            MyBase.Columns.Add("ExcessInterest", GetType(Double))
            MyBase.Columns.Add("AccountName", GetType(String)).ReadOnly = True
            ' FacilitiesBeginingDate and FacilitiesEndDate are both Date, and nothing checks that
            ' the first comes before the second.
            MyBase.Columns.Add("FacilitiesBeginingDate", GetType(Date))
            MyBase.Columns.Add("FacilitiesEndDate", GetType(Date))
            MyBase.Columns.Add("AccountNumber", GetType(String)).ReadOnly = True
            ' Called after every Add, so all seven names InitVars looks up exist.
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Overrides the base InitVars, filling the seven backing fields by name. A name that does
        ''' not match leaves its property Nothing.
        ''' </summary>
        Friend Overrides Sub InitVars()
            Me._HasFacilitiesColumn = MyBase.Columns("HasFacilities")
            Me._CreditLimitColumn = MyBase.Columns("CreditLimit")
            Me._ExcessInterestColumn = MyBase.Columns("ExcessInterest")
            Me._AccountNameColumn = MyBase.Columns("AccountName")
            Me._FacilitiesBeginingDateColumn = MyBase.Columns("FacilitiesBeginingDate")
            Me._FacilitiesEndDateColumn = MyBase.Columns("FacilitiesEndDate")
            Me._AccountNumberColumn = MyBase.Columns("AccountNumber")
        End Sub
        ''' <summary>
        ''' Makes NewRow produce cmnCustomersInterest_FacilitiesRow, the typed row for this table.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cmnCustomersInterest_FacilitiesRow(builder)
        End Function
    End Class
    Partial Public Class cmnCustomersInterest_FacilitiesRow
        ''' <summary>
        ''' Called through the table's NewRowFromBuilder with that table's builder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Stores the owning table as its typed class. CType throws InvalidCastException if the
            ' builder belongs to another table type.
            Me.tablecmnCustomersInterest_Facilities = CType(Me.Table, cmnCustomersInterest_FacilitiesDataTable)
        End Sub
    End Class

    ' The tables no code of this library reads or fills: the constructors the DataSet calls only.
    Public Class rptDefiningTableDataTable : Inherits TypedDataTableBase
        ''' <summary>
        ''' Only sets the table name. No InitClass runs, so a table built this way starts with zero
        ''' columns, and NewRow gives rows with no fields.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptDefiningTable")
        End Sub
        ''' <summary>
        ''' Passes the source table to the base and adds nothing of its own.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    ''' <summary>
    ''' EventArgs with no added members, like every RowChangeEvent class that follows.
    ''' </summary>
    Public Class rptDefiningTableRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Same two-constructor shape: New() only names the table, and New(table) hands the source to
    ''' the base.
    ''' </summary>
    Public Class rptBrokerageTransactionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptBrokerageTransactions")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptBrokerageTransactionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' New() leaves the Columns collection empty; any columns come later through the base or
    ''' through code that adds them.
    ''' </summary>
    Public Class brkBrokersDailyTscDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkBrokersDailyTsc")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkBrokersDailyTscRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptTotalBrokerageTcsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptTotalBrokerageTcs")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptTotalBrokerageTcsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptDailyTransactionsSummaryDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptDailyTransactionsSummary")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptDailyTransactionsSummaryRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptInvoicesPeportDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptInvoicesPeport")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptInvoicesPeportRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' With no columns defined here, reading a column by name from this table returns Nothing, and
    ''' Rows(i)("x") throws ArgumentException.
    ''' </summary>
    Public Class cmnGenderDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnGender")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnGenderRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class GetAccountingTransactionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("GetAccountingTransaction")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class GetAccountingTransactionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkCustomersDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkCustomers")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkCustomersRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkCustomers_ExpiredDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkCustomers_Expired")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkCustomers_ExpiredRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkCustomerDealsSummaryDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkCustomerDealsSummary")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkCustomerDealsSummaryRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkAmmanSuspendedContractsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkAmmanSuspendedContracts")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    ''' <summary>
    ''' An EventArgs subclass with no added members.
    ''' </summary>
    Public Class brkAmmanSuspendedContractsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptCommissionForSecuritiesReportDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptCommissionForSecuritiesReport")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptCommissionForSecuritiesReportRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptSecurityStatisticsReportDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptSecurityStatisticsReport")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptSecurityStatisticsReportRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptCotractsReportsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptCotractsReports")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptCotractsReportsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptDailyVoucherReportDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptDailyVoucherReport")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptDailyVoucherReportRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkCustomersChequesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkCustomersCheques")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkCustomersChequesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Name-only constructor: the table is created with zero columns and no rows.
    ''' </summary>
    Public Class brkPortfoliosExpressionReportDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkPortfoliosExpressionReport")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkPortfoliosExpressionReportRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accCashDepositionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accCashDeposition")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accCashDepositionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accChequeDepositionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accChequeDeposition")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accChequeDepositionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accTransfersDepositionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransfersDeposition")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransfersDepositionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptSharesPortfolioSchemaDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptSharesPortfolioSchema")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptSharesPortfolioSchemaRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptInvoiceProfitabilityDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptInvoiceProfitability")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptInvoiceProfitabilityRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnSecuritiesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnSecurities")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    ''' <summary>
    ''' An EventArgs subclass with no members of its own.
    ''' </summary>
    Public Class cmnSecuritiesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptTotProfitabilityDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptTotProfitability")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptTotProfitabilityRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptMarginInterestDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptMarginInterest")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptMarginInterestRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptMarginCustomerPositionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptMarginCustomerPosition")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptMarginCustomerPositionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptMarginCustomerPositionTotalDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptMarginCustomerPositionTotal")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptMarginCustomerPositionTotalRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptMarginSecuritiesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptMarginSecurities")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptMarginSecuritiesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptUnSafeMarginCustomersDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptUnSafeMarginCustomers")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptUnSafeMarginCustomersRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptInitialMarginDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptInitialMargin")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptInitialMarginRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Only names the table; its column set stays empty until something adds columns.
    ''' </summary>
    Public Class StatementOfAccountsWithInterestDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("StatementOfAccountsWithInterest")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class StatementOfAccountsWithInterestRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class GetChartsOfAccountsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("GetChartsOfAccounts")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class GetChartsOfAccountsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptInternationalUndefinedCustomerCommissionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptInternationalUndefinedCustomerCommission")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptInternationalUndefinedCustomerCommissionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalDealsHeaderDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalDealsHeader")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalDealsHeaderRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptInternationalCustomersCommission_USDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptInternationalCustomersCommission_US")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptInternationalCustomersCommission_USRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptInternationalCustomersCommissionDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptInternationalCustomersCommission")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptInternationalCustomersCommissionRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Name-only table; the base receives the name and nothing else.
    ''' </summary>
    Public Class cmnGetInternationalVolumeDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnGetInternationalVolume")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnGetInternationalVolumeRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalInvoicesPrint_OptionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalInvoicesPrint_Options")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalInvoicesPrint_OptionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMArketsSummary_OptionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMArketsSummary_Options")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMArketsSummary_OptionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptPortfolioOptionsSchemaDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptPortfolioOptionsSchema")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptPortfolioOptionsSchemaRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptOpionBrokerPortfolioSchemaDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptOpionBrokerPortfolioSchema")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptOpionBrokerPortfolioSchemaRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnOptionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptions")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The same two constructors as the stub tables above: one names the table, and the other
    ''' passes a source DataTable to the base.
    ''' </summary>
    Public Class rptOptions_ReportDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptOptions_Report")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    ''' <summary>
    ''' An EventArgs subclass with no added members.
    ''' </summary>
    Public Class rptOptions_ReportRowChangeEvent : Inherits Global.System.EventArgs : End Class
End Class
