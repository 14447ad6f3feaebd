Option Strict Off
Option Explicit On

' The nested typed-table classes of ds that none of its pieces holds, the parts its fragments
' lack, and SchemaChanged. Tables no code touches are empty shells; tables the screens bind,
' fill or build rows in declare their columns, with the types the database gives.

''' <summary>
''' Common part of the compact typed tables of ds, dsReports and dsLookup: the two constructors,
''' InitVars and the row enumerator that every generated table has. A table that declares
''' columns adds its own InitClass (called from New()) and, for typed column properties,
''' overrides InitVars to bind them by name.
''' </summary>
Public MustInherit Class TypedDataTableBase
    Inherits Global.System.Data.DataTable
    Implements Global.System.Collections.IEnumerable

    ''' <summary>
    ''' Only the name is set. A declaring table calls its InitClass right after this to add its
    ''' columns. A shell calls nothing more, so it starts with no columns at all.
    ''' </summary>
    Protected Sub New(ByVal tableName As String)
        MyBase.New(tableName)
    End Sub

    ''' <summary>
    ''' Wraps a table read from a stored schema (deserialisation); no columns are created here.
    ''' </summary>
    Protected Sub New(ByVal table As Global.System.Data.DataTable)
        ' Only the name is taken from the stored table, and CopyTableSettings copies its settings.
        ' No InitVars runs on this path, so a subclass's typed column properties stay Nothing
        ' until something calls InitVars, as Clone does.
        MyBase.New(table.TableName)
        CopyTableSettings(Me, table)
    End Sub

    ''' <summary>
    ''' Takes over the settings in which the stored table differs from its DataSet, as generated
    ''' typed tables do. table.DataSet must not be Nothing.
    ''' </summary>
    Friend Shared Sub CopyTableSettings(ByVal target As Global.System.Data.DataTable, ByVal table As Global.System.Data.DataTable)
        ' The first three settings are copied only where the stored table differs from its
        ' DataSet. A setting equal to the DataSet's is left unset on the target, which keeps
        ' following the DataSet it joins. For example, CaseSensitive True in a DataSet with False
        ' is copied, while False there sets nothing.
        If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
            target.CaseSensitive = table.CaseSensitive
        End If
        ' Locales are compared by the culture names ToString gives, so two CultureInfo objects for
        ' the same culture count as equal and nothing is copied.
        If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
            target.Locale = table.Locale
        End If
        If (table.Namespace <> table.DataSet.Namespace) Then
            target.Namespace = table.Namespace
        End If
        ' Prefix, MinimumCapacity and DisplayExpression have no DataSet counterpart to compare
        ' with, so they are always copied, even when empty or default.
        target.Prefix = table.Prefix
        target.MinimumCapacity = table.MinimumCapacity
        target.DisplayExpression = table.DisplayExpression
    End Sub

    ''' <summary>
    ''' Does nothing here. A table with typed column properties overrides it to look each column up
    ''' by name. It runs at the end of such a table's InitClass and again on every Clone. The
    ''' Columns indexer returns Nothing for a name it lacks, so the matching property then holds
    ''' Nothing.
    ''' </summary>
    Friend Overridable Sub InitVars()
    End Sub

    ''' <summary>
    ''' For Each over a table walks its Rows. That includes rows marked Deleted until AcceptChanges,
    ''' and reading their current values throws, so loops over values must skip them.
    ''' </summary>
    Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
        Return Me.Rows.GetEnumerator()
    End Function

    Public Overrides Function Clone() As Global.System.Data.DataTable
        ' DataTable.Clone makes the copy, which is cast back to this base. InitVars then runs on
        ' the copy, so its typed column properties point at the copy's own columns, found by name.
        ' In shells the base InitVars does nothing.
        Dim cln As TypedDataTableBase = CType(MyBase.Clone, TypedDataTableBase)
        cln.InitVars()
        Return cln
    End Function
End Class

Partial Public Class ds
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Only a Remove action reruns the DataSet's InitVars. Add and Refresh actions leave everything
    ''' as it is.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ' The fragments' missing parts, and the tables the screens or the Row fragments use, with their columns.
    Public Class prtSharesPortfolioTransactions_SelectDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' The column properties are read-only auto-properties. InitVars sets them through the
        ''' backing fields VB generates with a leading underscore, since a property without a setter
        ''' cannot be assigned.
        ''' </summary>
        Friend ReadOnly Property AmountColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property SharesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property ValueDateColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property CommissionColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property NotesColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property SystemNoColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property PortfolioTypeColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property StatusColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property TransOrderColumn As Global.System.Data.DataColumn
        Friend Sub New()
            MyBase.New("prtSharesPortfolioTransactions_Select")
            ' The parameterless path is the only one that builds the columns. The copy constructor
            ' below adds none and binds no properties.
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' The order of these Adds sets the ordinals, from Amount at 0 to TransOrder at 8. The
            ' types decide conversion: Shares is Integer, SystemNo Short, and PortfolioType,
            ' Status and TransOrder Byte. So a Status of 300 is refused when the value is set.
            MyBase.Columns.Add("Amount", GetType(Double))
            MyBase.Columns.Add("Shares", GetType(Integer))
            MyBase.Columns.Add("ValueDate", GetType(Date))
            MyBase.Columns.Add("Commission", GetType(Double))
            MyBase.Columns.Add("Notes", GetType(String))
            MyBase.Columns.Add("SystemNo", GetType(Short))
            MyBase.Columns.Add("PortfolioType", GetType(Byte))
            MyBase.Columns.Add("Status", GetType(Byte))
            MyBase.Columns.Add("TransOrder", GetType(Byte))
            ' Runs last, after all nine columns exist, so every lookup in InitVars finds its
            ' column.
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Every lookup goes by name. A column renamed in InitClass needs the same new name here,
        ''' or its property becomes Nothing after construction and after each Clone.
        ''' </summary>
        Friend Overrides Sub InitVars()
            Me._AmountColumn = MyBase.Columns("Amount")
            Me._SharesColumn = MyBase.Columns("Shares")
            Me._ValueDateColumn = MyBase.Columns("ValueDate")
            Me._CommissionColumn = MyBase.Columns("Commission")
            Me._NotesColumn = MyBase.Columns("Notes")
            Me._SystemNoColumn = MyBase.Columns("SystemNo")
            Me._PortfolioTypeColumn = MyBase.Columns("PortfolioType")
            Me._StatusColumn = MyBase.Columns("Status")
            Me._TransOrderColumn = MyBase.Columns("TransOrder")
        End Sub
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Makes NewRow, Fill and Load build prtSharesPortfolioTransactions_SelectRow, so code
            ' may cast this table's rows to that class.
            Return New prtSharesPortfolioTransactions_SelectRow(builder)
        End Function
    End Class
    Partial Public Class prtSharesPortfolioTransactions_SelectRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the owning table as its typed class. The cast holds for rows built by that
            ' table's NewRowFromBuilder. A builder from any other table class would throw
            ' InvalidCastException here.
            Me.tableprtSharesPortfolioTransactions_Select = CType(Me.Table, prtSharesPortfolioTransactions_SelectDataTable)
        End Sub
    End Class

    ''' <summary>
    ''' A plain row with no typed table reference and no accessors, so its values are read by column
    ''' name.
    ''' </summary>
    Public Class accTransactionHeader_SelectUncheckedRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class accTransactionHeader_SelectUncheckedRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Stores the row and the action exactly as given. Neither is checked, so Row may be
        ''' Nothing.
        ''' </summary>
        Public Sub New(ByVal row As accTransactionHeader_SelectUncheckedRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As accTransactionHeader_SelectUncheckedRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Partial Public Class prtPortfolioBondAccounts_SelectDataTable
        ''' <summary>
        ''' Handlers attached to this event run only when the table's code raises it with
        ''' RaiseEvent. They get whatever arguments that delegate type carries.
        ''' </summary>
        Public Event prtPortfolioBondAccounts_SelectRowDeleting As prtPortfolioBondAccounts_SelectRowChangeEventHandler
    End Class

    Partial Public Class prtPortfolioShareAccounts_SelectDataTable
        ''' <summary>
        ''' For Each over this table yields its Rows, so deleted rows are included until
        ''' AcceptChanges.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        Private Sub InitClass()
            ' Columns.Add(name, type) returns the column it creates, so each field is set in the
            ' same step. The fifteen columns take ordinals 0 to 14 in this order, with id at 0.
            Me.columnid = MyBase.Columns.Add("id", GetType(Integer))
            Me.columnPortfolio = MyBase.Columns.Add("Portfolio", GetType(Integer))
            Me.columnInvestmentType = MyBase.Columns.Add("InvestmentType", GetType(Integer))
            Me.columnAssetsAccount = MyBase.Columns.Add("AssetsAccount", GetType(Integer))
            ' Each Integer account column is followed by a Boolean CreateChild column for the same
            ' account. The names, spelling included, must match the source's names. If a source
            ' column is spelled differently, a Fill that adds missing schema brings it in as an
            ' extra column and leaves this one empty.
            Me.columnCreateChildAssetAccount = MyBase.Columns.Add("CreateChildAssetAccount", GetType(Boolean))
            Me.columnBrokerAccount = MyBase.Columns.Add("BrokerAccount", GetType(Integer))
            Me.columnCreateChildBrokerAccount = MyBase.Columns.Add("CreateChildBrokerAccount", GetType(Boolean))
            Me.columnRealizedPLAccount = MyBase.Columns.Add("RealizedPLAccount", GetType(Integer))
            Me.columnCreateChildRealizedPLAccount = MyBase.Columns.Add("CreateChildRealizedPLAccount", GetType(Boolean))
            Me.columnUnrealizedPLAccount = MyBase.Columns.Add("UnrealizedPLAccount", GetType(Integer))
            Me.columnCreateChildUnrealizedPLAccount = MyBase.Columns.Add("CreateChildUnrealizedPLAccount", GetType(Boolean))
            Me.columnDividendsAccount = MyBase.Columns.Add("DividendsAccount", GetType(Integer))
            Me.columnCreateChildDividendsAccount = MyBase.Columns.Add("CreateChildDividendsAccount", GetType(Boolean))
            Me.columnPendingDividentdsAccount = MyBase.Columns.Add("PendingDividentdsAccount", GetType(Integer))
            Me.columnCreateChildPendingDividentdsAccount = MyBase.Columns.Add("CreateChildPendingDividentdsAccount", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' Unlike InitClass, this only looks columns up. After a schema change it binds each field
        ''' to whatever column now carries its name, and a name no longer present leaves that field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnPortfolio = MyBase.Columns("Portfolio")
            Me.columnInvestmentType = MyBase.Columns("InvestmentType")
            Me.columnAssetsAccount = MyBase.Columns("AssetsAccount")
            Me.columnCreateChildAssetAccount = MyBase.Columns("CreateChildAssetAccount")
            Me.columnBrokerAccount = MyBase.Columns("BrokerAccount")
            Me.columnCreateChildBrokerAccount = MyBase.Columns("CreateChildBrokerAccount")
            Me.columnRealizedPLAccount = MyBase.Columns("RealizedPLAccount")
            Me.columnCreateChildRealizedPLAccount = MyBase.Columns("CreateChildRealizedPLAccount")
            Me.columnUnrealizedPLAccount = MyBase.Columns("UnrealizedPLAccount")
            Me.columnCreateChildUnrealizedPLAccount = MyBase.Columns("CreateChildUnrealizedPLAccount")
            Me.columnDividendsAccount = MyBase.Columns("DividendsAccount")
            Me.columnCreateChildDividendsAccount = MyBase.Columns("CreateChildDividendsAccount")
            Me.columnPendingDividentdsAccount = MyBase.Columns("PendingDividentdsAccount")
            Me.columnCreateChildPendingDividentdsAccount = MyBase.Columns("CreateChildPendingDividentdsAccount")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Rows of this table are built as prtPortfolioShareAccounts_SelectRow, which adds no
            ' accessors of its own.
            Return New prtPortfolioShareAccounts_SelectRow(builder)
        End Function
    End Class
    ''' <summary>
    ''' Reached only through its constructor, which calls DataRow's. Values are read by name, for
    ''' example row("AssetsAccount").
    ''' </summary>
    Public Class prtPortfolioShareAccounts_SelectRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    ''' <summary>
    ''' Carries no row and no action, so a handler learns nothing from it beyond the sender.
    ''' </summary>
    Public Class prtPortfolioShareAccounts_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ''' <summary>
    ''' A lookup table keyed by the Integer item, with two description texts. Unlike the column-only
    ''' tables further down, it has both typed column properties and typed rows.
    ''' </summary>
    Public Class cmnFundTransTypesDataTable
        Inherits TypedDataTableBase
        Friend ReadOnly Property itemColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property DescriptionArColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property DescriptionEnColumn As Global.System.Data.DataColumn
        Friend Sub New()
            MyBase.New("cmnFundTransTypes")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' item takes ordinal 0, followed by DescriptionAr and DescriptionEn. InitVars below
            ' finds them by the same three names.
            MyBase.Columns.Add("item", GetType(Integer))
            MyBase.Columns.Add("DescriptionAr", GetType(String))
            MyBase.Columns.Add("DescriptionEn", GetType(String))
            Me.InitVars()
        End Sub
        Friend Overrides Sub InitVars()
            Me._itemColumn = MyBase.Columns("item")
            Me._DescriptionArColumn = MyBase.Columns("DescriptionAr")
            Me._DescriptionEnColumn = MyBase.Columns("DescriptionEn")
        End Sub
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table builds is a cmnFundTransTypesRow, whose constructor then keeps
            ' this table as its typed owner.
            Return New cmnFundTransTypesRow(builder)
        End Function
    End Class
    Partial Public Class cmnFundTransTypesRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The same pattern as prtSharesPortfolioTransactions_SelectRow: the cast succeeds for
            ' rows built by cmnFundTransTypesDataTable and throws for a builder from any other
            ' table class.
            Me.tablecmnFundTransTypes = CType(Me.Table, cmnFundTransTypesDataTable)
        End Sub
    End Class

    Partial Public Class cmnBondsDataTable
        ''' <summary>
        ''' Lets For Each walk the bond rows directly. The enumerator comes from Rows, so a row
        ''' added or removed during the loop makes it fail.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Three columns: the Integer Bond key and its two name texts, at ordinals 0 to 2. Each
        ''' field takes the column that Add returns.
        ''' </summary>
        Private Sub InitClass()
            Me.columnBond = MyBase.Columns.Add("Bond", GetType(Integer))
            Me.columnBondNameAr = MyBase.Columns.Add("BondNameAr", GetType(String))
            Me.columnBondNameEn = MyBase.Columns.Add("BondNameEn", GetType(String))
        End Sub

        ''' <summary>
        ''' Rebinds the three fields by name. A schema without one of these names sets that field to
        ''' Nothing instead of throwing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnBond = MyBase.Columns("Bond")
            Me.columnBondNameAr = MyBase.Columns("BondNameAr")
            Me.columnBondNameEn = MyBase.Columns("BondNameEn")
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cmnBondsRow(builder)
        End Function
    End Class
    ''' <summary>
    ''' A plain row without accessors. Code reaches its values as row("Bond"), row("BondNameAr") and
    ''' row("BondNameEn").
    ''' </summary>
    Public Class cmnBondsRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    Public Class cmnBondsRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Filled by Common.frmDataEntry through the proc of the same name; frmFacilities binds these columns by name.
    Public Class cmnCustomersInterestFacilities_SelectDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' This table overrides neither InitVars nor NewRowFromBuilder. Its rows are plain DataRow
        ''' objects, and its eight columns are reached only by name, which is how the bindings find
        ''' them.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomersInterestFacilities_Select")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' ID and CustomerInterestID are Integer. CreditLimit, ExcessInterest and
            ' FacilitiesFees are Double, the two dates are Date, and Closed is Boolean. Any of
            ' them holds DBNull when the source gives null.
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("CustomerInterestID", GetType(Integer))
            MyBase.Columns.Add("CreditLimit", GetType(Double))
            MyBase.Columns.Add("FacilitiesBeginingDate", GetType(Date))
            MyBase.Columns.Add("FacilitiesEndDate", GetType(Date))
            MyBase.Columns.Add("ExcessInterest", GetType(Double))
            MyBase.Columns.Add("FacilitiesFees", GetType(Double))
            MyBase.Columns.Add("Closed", GetType(Boolean))
        End Sub
    End Class
    Public Class cmnCustomersInterestFacilities_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' accountNo and FinalAmount are placeholders of the query that frmChangeCustomersInterest fills in after
    ' unlocking them; FinalAmount holds amounts with decimals, so it is Double, not the Int32 of the literal 0.
    Public Class cmnCustomersInterest_SelectInterestDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Built with nine columns but no typed properties. The base Clone therefore runs only the
        ''' empty InitVars, and code reaches these columns by name.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomersInterest_SelectInterest")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' A ReadOnly column refuses changes to a row that is already in the table and throws
            ' ReadOnlyException. Values given while a new row is being built, before it joins the
            ' table, are accepted. So rows load with the query's values, and later edits to
            ' accountNo or FinalAmount need ReadOnly set to False first.
            MyBase.Columns.Add("accountNo", GetType(String)).ReadOnly = True
            MyBase.Columns.Add("Account", GetType(Integer))
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
            MyBase.Columns.Add("NetAmount", GetType(Double))
            ' LAstDate keeps its casing. A lookup such as Columns("LastDate") still finds it,
            ' because column names match without regard to case when no other column differs only
            ' by case.
            MyBase.Columns.Add("LAstDate", GetType(Date))
            MyBase.Columns.Add("FinalAmount", GetType(Double)).ReadOnly = True
            MyBase.Columns.Add("InterestAccount", GetType(Integer))
            ' NumberOfDigits is Integer, one per row. Code that formats this row's amounts can
            ' read it by name.
            MyBase.Columns.Add("NumberOfDigits", GetType(Integer))
        End Sub
    End Class
    Public Class cmnCustomersInterest_SelectInterestRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Filled by Common.frmDataEntry through the proc of the same name; MaxExCommission is varchar(10) there.
    Public Class cmnCustomersInterestNodes_SelectDataTable
        Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCustomersInterestNodes_Select")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' Seventeen columns. MinExCommission is Double but MaxExCommission is String, so
            ' comparing the two needs a conversion of the String side first, such as
            ' CDbl(row("MaxExCommission")). That conversion throws for text that is not a number.
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("InterestType", GetType(Integer))
            MyBase.Columns.Add("Node", GetType(Integer))
            MyBase.Columns.Add("ProfitAccount", GetType(Integer))
            MyBase.Columns.Add("DefaultCrInt", GetType(Double))
            MyBase.Columns.Add("DefaultDbInt", GetType(Double))
            ' The two day counts are Integer while the rates and the fee are Double.
            ' DefaultEndDate is the only Date column.
            MyBase.Columns.Add("DefaultCrDays", GetType(Integer))
            MyBase.Columns.Add("DefaultDbDays", GetType(Integer))
            MyBase.Columns.Add("DefaultFee", GetType(Double))
            MyBase.Columns.Add("DefaultEndDate", GetType(Date))
            MyBase.Columns.Add("DefaultExcessInterest", GetType(Double))
            MyBase.Columns.Add("MinDbInt", GetType(Double))
            MyBase.Columns.Add("MaxDbInt", GetType(Double))
            MyBase.Columns.Add("MinCrInt", GetType(Double))
            MyBase.Columns.Add("MaxCrInt", GetType(Double))
            MyBase.Columns.Add("MinExCommission", GetType(Double))
            MyBase.Columns.Add("MaxExCommission", GetType(String))
        End Sub
    End Class
    Public Class cmnCustomersInterestNodes_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Filled by Common.frmDataEntry through the proc of the same name; frmCustomersInterest binds these columns by name.
    Public Class cmnCustomersInterest_SelectDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Sixteen columns, from ID at ordinal 0 to SubAccount at 15. Rows are plain DataRow
        ''' objects, because NewRowFromBuilder is not overridden.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnCustomersInterest_Select")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("InterestAccountType", GetType(Integer))
            MyBase.Columns.Add("Account", GetType(Integer))
            ' Type is Byte, so any value bound to it must fit 0 to 255. An Integer such as 3
            ' converts; a negative number or one above 255 is refused.
            MyBase.Columns.Add("Type", GetType(Byte))
            MyBase.Columns.Add("CreditInterest", GetType(Double))
            MyBase.Columns.Add("CrInterestYearDays", GetType(Integer))
            MyBase.Columns.Add("DebitInterest", GetType(Double))
            MyBase.Columns.Add("DrInterestYearDays", GetType(Integer))
            MyBase.Columns.Add("HasFacilities", GetType(Boolean))
            ' CreditLimit through Closed repeat, by name and type, the columns of
            ' cmnCustomersInterestFacilities_Select that follow its ID and CustomerInterestID.
            MyBase.Columns.Add("CreditLimit", GetType(Double))
            MyBase.Columns.Add("FacilitiesBeginingDate", GetType(Date))
            MyBase.Columns.Add("FacilitiesEndDate", GetType(Date))
            MyBase.Columns.Add("ExcessInterest", GetType(Double))
            MyBase.Columns.Add("FacilitiesFees", GetType(Double))
            MyBase.Columns.Add("Closed", GetType(Boolean))
            MyBase.Columns.Add("SubAccount", GetType(Integer))
        End Sub
    End Class
    Public Class cmnCustomersInterest_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Filled by Common.frmDataEntry through the proc of the same name; frmInterestAccountTypes binds these columns by name.
    Public Class cmnCustomerInterestAccountTypes_SelectDataTable
        Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCustomerInterestAccountTypes_Select")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            ' Twelve columns: ID, two name texts, six Integer account columns where each Temp
            ' column follows its own account column, and three Boolean flags.
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("NameAr", GetType(String))
            MyBase.Columns.Add("NameEn", GetType(String))
            MyBase.Columns.Add("ProfitAccount", GetType(Integer))
            MyBase.Columns.Add("TempAccount", GetType(Integer))
            MyBase.Columns.Add("ExpensesAccount", GetType(Integer))
            MyBase.Columns.Add("TempEAccount", GetType(Integer))
            MyBase.Columns.Add("ExcessAccount", GetType(Integer))
            MyBase.Columns.Add("TempExcessAccount", GetType(Integer))
            ' A Boolean column holds True, False or DBNull. Code that tests it with CBool must
            ' check for DBNull first, or the conversion throws.
            MyBase.Columns.Add("CheckCrBalance", GetType(Boolean))
            MyBase.Columns.Add("CheckDrBalance", GetType(Boolean))
            MyBase.Columns.Add("AsTradeDate", GetType(Boolean))
        End Sub
    End Class
    Public Class cmnCustomerInterestAccountTypes_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class

    ' Never filled from the database: frmEditInterestRebates imports the rebate rows into it and back out.
    Public Class dtInterestEditREbatesDataTable
        Inherits TypedDataTableBase
        ''' <summary>
        ''' Only ID and FinalAmount get typed properties. The other twelve columns of InitClass are
        ''' reached by name.
        ''' </summary>
        Friend ReadOnly Property IDColumn As Global.System.Data.DataColumn
        Friend ReadOnly Property FinalAmountColumn As Global.System.Data.DataColumn
        Friend Sub New()
            MyBase.New("dtInterestEditREbates")
            Me.InitClass()
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
        Private Sub InitClass()
            MyBase.Columns.Add("ID", GetType(Integer))
            MyBase.Columns.Add("Account", GetType(Integer))
            MyBase.Columns.Add("AccountNumber", GetType(String))
            MyBase.Columns.Add("AccountName", GetType(String))
            ' The amount, volume, turnover, rate and balance columns are all Double. Only ID and
            ' Account are Integer, and AccountNumber and AccountName are String.
            MyBase.Columns.Add("Amount", GetType(Double))
            MyBase.Columns.Add("DealVolume", GetType(Double))
            MyBase.Columns.Add("NotDealVolume", GetType(Double))
            MyBase.Columns.Add("MaxDebitBalance", GetType(Double))
            MyBase.Columns.Add("DealTurnOver", GetType(Double))
            MyBase.Columns.Add("NotDealTurnOver", GetType(Double))
            MyBase.Columns.Add("OriginalRate", GetType(Double))
            MyBase.Columns.Add("PostedAmount", GetType(Double))
            MyBase.Columns.Add("Rate", GetType(Double))
            MyBase.Columns.Add("FinalAmount", GetType(Double))
            Me.InitVars()
        End Sub
        ''' <summary>
        ''' Binds just the two typed properties. The twelve other columns are never looked up here,
        ''' so renaming them does not affect this method.
        ''' </summary>
        Friend Overrides Sub InitVars()
            Me._IDColumn = MyBase.Columns("ID")
            Me._FinalAmountColumn = MyBase.Columns("FinalAmount")
        End Sub
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Rows built here are dtInterestEditREbatesRow, whose constructor keeps the typed
            ' table.
            Return New dtInterestEditREbatesRow(builder)
        End Function
    End Class
    Partial Public Class dtInterestEditREbatesRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast matches the table this row was built for. A row built for any other table
            ' class throws InvalidCastException here.
            Me.tabledtInterestEditREbates = CType(Me.Table, dtInterestEditREbatesDataTable)
        End Sub
    End Class

    ' The tables no code of this library reads or fills: the constructors the DataSet calls only.
    Public Class prtSharesPortfolioTransactionsDataTable : Inherits TypedDataTableBase
        ''' <summary>
        ''' The first of the shells that follow. The parameterless constructor sets only the table
        ''' name, so the table starts with no columns. A DataAdapter Fill with the default
        ''' MissingSchemaAction adds the columns of the result it reads.
        ''' </summary>
        Friend Sub New()
            ' This name becomes TableName, which Tables("prtSharesPortfolioTransactions") and
            ' schema reading match against. It differs from prtSharesPortfolioTransactions_Select,
            ' which is a separate table with its own nine columns.
            MyBase.New("prtSharesPortfolioTransactions")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' Used when a stored schema rebuilds the table. It only copies the name and settings
            ' through TypedDataTableBase, and no columns are added here.
            MyBase.New(table)
        End Sub
    End Class
    ''' <summary>
    ''' Like every RowChangeEvent class among the shells, it derives straight from EventArgs and
    ''' carries no row and no action.
    ''' </summary>
    Public Class prtSharesPortfolioTransactionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Since no shell overrides NewRowFromBuilder, every shell's rows are plain DataRow objects,
    ''' and a cast to a typed row class fails for them.
    ''' </summary>
    Public Class cmnSecuritiesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            ' The constructors are Friend, so only code in this assembly, such as the DataSet, can
            ' create these tables.
            MyBase.New("cmnSecurities")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnSecuritiesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The lower-case select is part of the name. prtBondPortfolioTransactions_selectUnChecked,
    ''' _selectAll and _selectAllRed further down are each a separate table with its own name.
    ''' </summary>
    Public Class prtBondPortfolioTransactions_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondPortfolioTransactions_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondPortfolioTransactions_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Named with a lower-case select, while prtFundsPortfolioTransactions_SelectUnChecked and
    ''' _SelectAll below use a capital S. Each is its own table.
    ''' </summary>
    Public Class prtFundsPortfolioTransactions_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtFundsPortfolioTransactions_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtFundsPortfolioTransactions_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' A table separate from accTransactionHeader further down, and from whichever table builds
    ''' accTransactionHeader_SelectUncheckedRow rows. This shell never builds such rows.
    ''' </summary>
    Public Class accTransactionHeader_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionHeader_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionHeader_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtFundsPortfolioTransactions_SelectUnCheckedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtFundsPortfolioTransactions_SelectUnChecked")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtFundsPortfolioTransactions_SelectUnCheckedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Clone on a shell calls the base InitVars, which does nothing, so the copy gets no typed
    ''' properties, only its columns.
    ''' </summary>
    Public Class prtFundsPortfolioTransactions_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtFundsPortfolioTransactions_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtFundsPortfolioTransactions_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The same UnChecked spelling as the funds table above, but with a lower-case select. Lookups
    ''' must use this exact name, apart from case, to find it.
    ''' </summary>
    Public Class prtBondPortfolioTransactions_selectUnCheckedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondPortfolioTransactions_selectUnChecked")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondPortfolioTransactions_selectUnCheckedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondPortfolioTransactions_selectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondPortfolioTransactions_selectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondPortfolioTransactions_selectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' accTransactionDetails_Select and accTransactionDetails_SelectAll below are two tables.
    ''' Filling one leaves the other empty.
    ''' </summary>
    Public Class accTransactionDetails_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionDetails_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionDetails_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Its columns come only from whatever fills it. Code that reads columns by name finds Nothing
    ''' in Columns until a fill has added them.
    ''' </summary>
    Public Class rptSharesPortfolioRep_WithDateDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptSharesPortfolioRep_WithDate")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptSharesPortfolioRep_WithDateRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptSharesPortfolioEvaluationDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptSharesPortfolioEvaluation")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptSharesPortfolioEvaluationRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' GetEnumerator comes from TypedDataTableBase, so For Each over this shell walks its Rows like
    ''' the declaring tables.
    ''' </summary>
    Public Class prtPortfolioAssetAccounts_SelectToUpdateDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolioAssetAccounts_SelectToUpdate")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolioAssetAccounts_SelectToUpdateRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' An empty shell like its neighbours. Its short name is still its full TableName, matched when
    ''' the DataSet or a lookup asks for "prtPortfolioAst".
    ''' </summary>
    Public Class prtPortfolioAstDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolioAst")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolioAstRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtPortfolios_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolios_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolios_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnCountries_select and cmnCountries further down are different names, so both can sit in
    ''' the same DataSet's Tables.
    ''' </summary>
    Public Class cmnCountries_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCountries_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCountries_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnCities_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCities_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCities_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtPortfolioFundAccounts_Select has no columns here, unlike
    ''' prtPortfolioShareAccounts_Select, whose fifteen columns are built in its InitClass.
    ''' </summary>
    Public Class prtPortfolioFundAccounts_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolioFundAccounts_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolioFundAccounts_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The deserialising constructor below passes the stored table to CopyTableSettings, which
    ''' reads table.DataSet. So the stored table must belong to a DataSet when this path runs.
    ''' </summary>
    Public Class cmnTransactionTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnTransactionTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnTransactionTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSubSectorsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSubSectors")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSubSectorsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtSectors and prtSectors_select further down are separate tables, as are prtSubSectors and
    ''' prtSubSectors_select.
    ''' </summary>
    Public Class prtSectorsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSectors")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSectorsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtInvestmentTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtInvestmentTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtInvestmentTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnCurrencies and cmnCurrencies_select below are distinct names. Each holds only what its
    ''' own fill brings.
    ''' </summary>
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
    ''' The table lookup pairs with cmnCountries_select above. The two names differ by more than
    ''' case, so a lookup by either name finds exactly one table.
    ''' </summary>
    Public Class cmnCountriesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCountries")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCountriesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The header table itself, as distinct from the _Select variants of the same prefix above.
    ''' </summary>
    Public Class accTransactionHeaderDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionHeader")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionHeaderRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtMarkets_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtMarkets_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtMarkets_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' A new DataTable's MinimumCapacity, Prefix and DisplayExpression keep their defaults on this
    ''' path. Only the copy constructor takes them from a stored table.
    ''' </summary>
    Public Class SelectVoucherTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("SelectVoucherTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class SelectVoucherTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' _SelectAll, _selectUnChecked and _Select each name a separate shares transaction table. Only
    ''' the _Select one declares columns and typed rows.
    ''' </summary>
    Public Class prtSharesPortfolioTransactions_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesPortfolioTransactions_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesPortfolioTransactions_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtFundsClosingPrices and prtFundsClosingPrices_Select further down are separate tables,
    ''' each filled on its own.
    ''' </summary>
    Public Class prtFundsClosingPricesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtFundsClosingPrices")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtFundsClosingPricesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSharesPortfolioTransactions_selectUnCheckedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesPortfolioTransactions_selectUnChecked")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesPortfolioTransactions_selectUnCheckedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Only the name is set. Removing this table from the DataSet raises the Remove action that
    ''' SchemaChanged answers by rerunning the DataSet's InitVars.
    ''' </summary>
    Public Class cmnBondsInterest_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBondsInterest_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBondsInterest_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accNodes_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accNodes_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accNodes_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' accMemos and accMemos_Select further down are separate tables under separate names.
    ''' </summary>
    Public Class accMemosDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accMemos")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accMemosRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accAccounts_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accAccounts_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accAccounts_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Filled on its own. Rows loaded into accMemos do not appear here.
    ''' </summary>
    Public Class accMemos_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accMemos_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accMemos_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtFundsClosingPrices_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtFundsClosingPrices_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtFundsClosingPrices_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnFundsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnFunds")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnFundsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Rows added through NewRow on a shell without columns hold no values until columns exist. A
    ''' fill must run, or columns must be added, before rows are built.
    ''' </summary>
    Public Class rptBondsPortfolioDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptBondsPortfolio")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptBondsPortfolioRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnTitles_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnTitles_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnTitles_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSubSectors_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSubSectors_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSubSectors_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnShortcuts_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnShortcuts_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnShortcuts_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnBroker, cmnBrokers, cmnBroker_Select and cmnBrokers_Select are four distinct table names
    ''' in this DataSet.
    ''' </summary>
    Public Class cmnBrokerDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBroker")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBrokerRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptSharesPortfolioDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptSharesPortfolio")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptSharesPortfolioRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSectors_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSectors_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSectors_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnRegions_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnRegions_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnRegions_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The shares, funds, bonds and options closing-price tables are separate shells, each named
    ''' after its own source.
    ''' </summary>
    Public Class prtSharesClosingPrices_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesClosingPrices_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesClosingPrices_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtPortfolioTypes_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolioTypes_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolioTypes_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' A table separate from prtFundsPortfolioTransactions_select above: the suffix is part of the
    ''' name.
    ''' </summary>
    Public Class prtFundsPortfolioTransactionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtFundsPortfolioTransactions")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtFundsPortfolioTransactionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class rptFundsPortfolioDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("rptFundsPortfolio")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class rptFundsPortfolioRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' CopyTableSettings compares Namespace with the stored DataSet's. So a table rebuilt on the
    ''' copy path keeps a namespace of its own only where the stored one differed.
    ''' </summary>
    Public Class cmnDocumentTypes_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnDocumentTypes_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnDocumentTypes_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnDepositsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnDeposits")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnDepositsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBroker_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBroker_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBroker_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnBanks here, cmnBanks_select and accBanks further down are three separate tables.
    ''' </summary>
    Public Class cmnBanksDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBanks")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBanksRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondsClosingPricesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondsClosingPrices")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondsClosingPricesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBrokersDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBrokers")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBrokersRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The lower-case s in "split" stays in the name. Since lookups ignore case when only one table
    ''' matches, "prtSplitPortfolio_select" finds this table too.
    ''' </summary>
    Public Class prtsplitPortfolio_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtsplitPortfolio_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtsplitPortfolio_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The spelling Chekced is part of the name. A lookup spelled UnChecked finds nothing, and
    ''' DataTableCollection returns Nothing for an unknown name.
    ''' </summary>
    Public Class prtSharesDividends_SelectUnChekcedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesDividends_SelectUnChekced")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesDividends_SelectUnChekcedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSharesDividendsDetails_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesDividendsDetails_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesDividendsDetails_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The Dividends, Interest and Redemtion header tables further down follow the same pattern,
    ''' one shell per name as spelled.
    ''' </summary>
    Public Class accTransactionHeaderDividends_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionHeaderDividends_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionHeaderDividends_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Chekced is spelled the same way as in prtSharesDividends_SelectUnChekced. The exact
    ''' spelling, not the intended word, is what a lookup must use.
    ''' </summary>
    Public Class prtShareFragmentation_SelectUnChekcedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtShareFragmentation_SelectUnChekced")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtShareFragmentation_SelectUnChekcedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtShareFragmentationDetails_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtShareFragmentationDetails_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtShareFragmentationDetails_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' _SelectAsIdFrg and _SelectAsId further down are two tables with different names.
    ''' </summary>
    Public Class prtSharesPortfolioTransactions_SelectAsIdFrgDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesPortfolioTransactions_SelectAsIdFrg")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesPortfolioTransactions_SelectAsIdFrgRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondsInterest_selectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondsInterest_selectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondsInterest_selectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondInterestDetails_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondInterestDetails_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondInterestDetails_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accTransactionHeaderInterest_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionHeaderInterest_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionHeaderInterest_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Another Chekced spelling. prtBondsRedemption_Select further down is the separate table
    ''' without that suffix.
    ''' </summary>
    Public Class prtBondsRedemption_SelectUnChekcedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondsRedemption_SelectUnChekced")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondsRedemption_SelectUnChekcedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondRedemptionDetails_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondRedemptionDetails_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondRedemptionDetails_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondPortfolioTransactions_selectAllRedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondPortfolioTransactions_selectAllRed")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondPortfolioTransactions_selectAllRedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Distinct from accTransactionDetails_Select above. Each is filled and read on its own.
    ''' </summary>
    Public Class accTransactionDetails_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionDetails_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionDetails_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accTransactionHeaderRedemtion_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionHeaderRedemtion_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionHeaderRedemtion_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtSplits_SelectUnChekced, prtSplits_Select and the two prtSplitsDetails tables all carry
    ''' separate names.
    ''' </summary>
    Public Class prtSplits_SelectUnChekcedDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSplits_SelectUnChekced")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSplits_SelectUnChekcedRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSplitsDetails_SelectAllDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSplitsDetails_SelectAll")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSplitsDetails_SelectAllRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSharesPortfolioTransactions_SelectAsIdDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesPortfolioTransactions_SelectAsId")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesPortfolioTransactions_SelectAsIdRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSplits_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSplits_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSplits_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The un-suffixed _Select tables from here to prtShareDividendsDetails_Select match their
    ''' _SelectAll or UnChekced partners above by prefix only. They share no rows or columns with
    ''' them.
    ''' </summary>
    Public Class prtSharesDividends_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSharesDividends_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSharesDividends_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondsInterest_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondsInterest_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondsInterest_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondsRedemption_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondsRedemption_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondsRedemption_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtSplitsDetails_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtSplitsDetails_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtSplitsDetails_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtBondInterestDetails_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondInterestDetails_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondInterestDetails_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Only the name is set, so a fill's columns arrive in the order of the result it reads, since
    ''' nothing declares them first.
    ''' </summary>
    Public Class prtBondRedemptionDetails_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtBondRedemptionDetails_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtBondRedemptionDetails_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtShareDividendsDetails_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtShareDividendsDetails_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtShareDividendsDetails_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBrokers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBrokers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBrokers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtInvestmentTypes and prtInvestmentTypes_Select are separate tables under separate names.
    ''' </summary>
    Public Class prtInvestmentTypes_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtInvestmentTypes_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtInvestmentTypes_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBonds_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBonds_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBonds_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnFunds_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnFunds_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnFunds_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnCurrencies_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnCurrencies_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnCurrencies_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' accTransactionDeposition_Select and the three deposition tables near the end, cash, cheque
    ''' and transfers, are four separate shells.
    ''' </summary>
    Public Class accTransactionDeposition_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransactionDeposition_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransactionDeposition_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanksCashes_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanksCashes_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksCashes_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The spellings Caches, Cachs and Cashes in these names differ. A lookup must use the one
    ''' spelling each table carries.
    ''' </summary>
    Public Class accBanksCachesTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanksCachesTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksCachesTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanksCaches_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanksCaches_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksCaches_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanks_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanks_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanks_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accCachs_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accCachs_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accCachs_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accSubCaches_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accSubCaches_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accSubCaches_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accBanksDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accBanks")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accBanksRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The casing "DayofWeek" is kept. A lookup such as Tables("cmnDayOfWeek") still finds it while
    ''' no other table differs only by case.
    ''' </summary>
    Public Class cmnDayofWeekDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnDayofWeek")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnDayofWeekRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnHolidays_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnHolidays_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnHolidays_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnBanks_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBanks_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBanks_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnBranches_select has no columns until it is filled, like the bank and nationality tables
    ''' around it.
    ''' </summary>
    Public Class cmnBranches_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnBranches_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnBranches_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnNationalities_selectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnNationalities_select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnNationalities_selectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkInternalBrokersUsers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkInternalBrokersUsers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkInternalBrokersUsers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtMarkets and prtMarkets_select above are two tables. Filling one leaves the other empty.
    ''' </summary>
    Public Class prtMarketsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtMarkets")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtMarketsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class brkInternalBrokers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkInternalBrokers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkInternalBrokers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnProfitabilitySetup_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnProfitabilitySetup_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnProfitabilitySetup_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The International tables from here on are plain shells with no columns or typed rows, like
    ''' every shell before them.
    ''' </summary>
    Public Class cmnInternationalBrokers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalBrokers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalBrokers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarkets")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalAccountTypes_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalAccountTypes_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalAccountTypes_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalCustomerCommissionRangesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalCustomerCommissionRanges")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalCustomerCommissionRangesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The customer and US broker commission-range tables are separate shells that only share the
    ''' International prefix.
    ''' </summary>
    Public Class cmnInternationalUSBrokerCommissionRangesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalUSBrokerCommissionRanges")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalUSBrokerCommissionRangesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnGetInternationalInvoices_RegionalDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnGetInternationalInvoices_Regional")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnGetInternationalInvoices_RegionalRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketsPostingDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarketsPosting")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketsPostingRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnInternationalMarkets, cmnInternationalMarkets_Select and cmnInternationalMarketsPosting
    ''' are three separate tables.
    ''' </summary>
    Public Class cmnInternationalMarkets_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarkets_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarkets_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalCompanyPortfolioAccounts_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalCompanyPortfolioAccounts_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalCompanyPortfolioAccounts_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketCustomers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarketCustomers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketCustomers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketCustomersDetailsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarketCustomersDetails")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketCustomersDetailsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketFundCustomersDetailsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarketFundCustomersDetails")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketFundCustomersDetailsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalMarketsFundsDetailsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalMarketsFundsDetails")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalMarketsFundsDetailsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnOptions_Select, cmnOptionsDealsHeader_Select and cmnOptionsDealsDetails are separate
    ''' tables. No relation between them is declared here.
    ''' </summary>
    Public Class cmnOptions_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptions_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptions_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnOptionsDealsHeader_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptionsDealsHeader_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptionsDealsHeader_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnOptionsDealsDetailsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnOptionsDealsDetails")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnOptionsDealsDetailsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnGetInternationalInvoices_OptionsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnGetInternationalInvoices_Options")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnGetInternationalInvoices_OptionsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' prtPortfolioTypes and prtPortfolioTypes_Select above are two tables under separate names.
    ''' </summary>
    Public Class prtPortfolioTypesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtPortfolioTypes")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtPortfolioTypesRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnMarginCustomers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnMarginCustomers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnMarginCustomers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class prtOptionsClosingPrices_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("prtOptionsClosingPrices_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class prtOptionsClosingPrices_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' "Interantional" is spelled this way in this name alone. A lookup spelled "International"
    ''' does not find it.
    ''' </summary>
    Public Class cmnInterantionalMarketsBrokers_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInterantionalMarketsBrokers_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInterantionalMarketsBrokers_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalDealsHeader_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalDealsHeader_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalDealsHeader_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class cmnInternationalDealsDetailsDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnInternationalDealsDetails")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnInternationalDealsDetailsRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' cmnSecurities and cmnSecurities_Select are two separate tables. Filling one does not fill
    ''' the other.
    ''' </summary>
    Public Class cmnSecurities_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("cmnSecurities_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class cmnSecurities_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' The cash, cheque and transfers deposition tables differ only by prefix, and each is its own
    ''' shell.
    ''' </summary>
    Public Class accCashDeposition_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accCashDeposition_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accCashDeposition_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accChequeDeposition_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accChequeDeposition_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accChequeDeposition_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    Public Class accTransfersDeposition_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("accTransfersDeposition_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class accTransfersDeposition_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Only the name is set here. The copy constructor below is the one that takes settings from a
    ''' stored table.
    ''' </summary>
    Public Class brkCustomersCheques_SelectDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("brkCustomersCheques_Select")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class brkCustomersCheques_SelectRowChangeEvent : Inherits Global.System.EventArgs : End Class
    ''' <summary>
    ''' Unlike dtInterestEditREbates above, this table declares no columns and builds plain rows. So
    ''' rows imported into it carry no values until columns with matching names exist.
    ''' </summary>
    Public Class dtEditREbatesDataTable : Inherits TypedDataTableBase
        Friend Sub New()
            MyBase.New("dtEditREbates")
        End Sub
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table)
        End Sub
    End Class
    Public Class dtEditREbatesRowChangeEvent : Inherits Global.System.EventArgs : End Class
End Class
