Option Strict Off
Option Explicit On

Partial Public Class ds
    Inherits System.Data.DataSet

    Partial Public Class prtPortfolioBondAccounts_SelectDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Raised from the OnRow overrides below, after the base DataTable events.
        ''' </summary>
        Public Event prtPortfolioBondAccounts_SelectRowDeleted As prtPortfolioBondAccounts_SelectRowChangeEventHandler

        ''' <summary>
        ''' Handlers run once the change is in place, so they read the new values, and e.Action
        ''' tells an Add from a Change, a Commit or a Rollback.
        ''' </summary>
        Public Event prtPortfolioBondAccounts_SelectRowChanged As prtPortfolioBondAccounts_SelectRowChangeEventHandler

        ''' <summary>
        ''' Handlers run before the change is applied and still see the row's old state; an
        ''' exception thrown from a handler propagates out of the call that made the change and
        ''' stops it.
        ''' </summary>
        Public Event prtPortfolioBondAccounts_SelectRowChanging As prtPortfolioBondAccounts_SelectRowChangeEventHandler

        ''' <summary>
        ''' These fields are set by InitClass for a new table and by InitVars after cloning.
        ''' </summary>
        Private columnid As DataColumn

        ''' <summary>
        ''' Portfolio, InvestmentType and the account fields hold Integer columns, while each
        ''' CreateChild field holds a Boolean column that InitClass adds right after its account
        ''' column.
        ''' </summary>
        Private columnPortfolio As DataColumn

        Private columnInvestmentType As DataColumn

        Private columnAssetsAccount As DataColumn

        ''' <summary>
        ''' Each CreateChild flag column is paired with the account column added just before it in
        ''' InitClass, and that pairing fixes the alternating Integer and Boolean order the
        ''' ItemArray in AddprtPortfolioBondAccounts_SelectRow follows.
        ''' </summary>
        Private columnCreateChildAssetAccount As DataColumn

        Private columnBrokerAccount As DataColumn

        Private columnCreateChildBrokerAccount As DataColumn

        Private columnRealizedPLAccount As DataColumn

        Private columnCreateChildRealizedPLAccount As DataColumn

        Private columnUnrealizedPLAccount As DataColumn

        Private columnCreateChildUnrealizedPLAccount As DataColumn

        Private columnInterestAccount As DataColumn

        Private columnCreateChildInterestAccount As DataColumn

        Private columnAccrudeInterestAccount As DataColumn

        Private columnCreateChildAccruedInterestAccount As DataColumn

        Private columnPaidInterestAccount As DataColumn

        Private columnCreateChildPaidInterestAccount As DataColumn

        ''' <summary>
        ''' The schema is built at once, so a table made here has all seventeen columns and bound
        ''' fields before any row is created; CreateInstance relies on this constructor for clones.
        ''' </summary>
        Friend Sub New()
            MyBase.New("prtPortfolioBondAccounts_Select")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            ' This constructor adds no columns. The column fields stay Nothing until InitVars
            ' binds them.
            MyBase.New(table.TableName)
            ' Only settings that differ from the owning DataSet are copied, so the rest keep
            ' following the DataSet. The table passed in must belong to a DataSet, because its
            ' DataSet property is read here.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name string rather than by object.
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' These three settings are copied whatever their value, with no comparison against the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Hidden from designer property lists; it only mirrors Rows.Count.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted that have not yet been accepted, so
                ' Count can exceed the number of rows whose values can still be read.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Every typed row property reaches its column through these Friend accessors. On a table
        ''' built by New(table) they return Nothing until InitVars has run.
        ''' </summary>
        Friend ReadOnly Property idColumn() As DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Friend ReadOnly Property PortfolioColumn() As DataColumn
            Get
                Return Me.columnPortfolio
            End Get
        End Property

        Friend ReadOnly Property InvestmentTypeColumn() As DataColumn
            Get
                Return Me.columnInvestmentType
            End Get
        End Property

        Friend ReadOnly Property AssetsAccountColumn() As DataColumn
            Get
                Return Me.columnAssetsAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildAssetAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildAssetAccount
            End Get
        End Property

        Friend ReadOnly Property BrokerAccountColumn() As DataColumn
            Get
                Return Me.columnBrokerAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildBrokerAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildBrokerAccount
            End Get
        End Property

        Friend ReadOnly Property RealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnRealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildRealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildRealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property UnrealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnUnrealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildUnrealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildUnrealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property InterestAccountColumn() As DataColumn
            Get
                Return Me.columnInterestAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildInterestAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildInterestAccount
            End Get
        End Property

        Friend ReadOnly Property AccrudeInterestAccountColumn() As DataColumn
            Get
                Return Me.columnAccrudeInterestAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildAccruedInterestAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildAccruedInterestAccount
            End Get
        End Property

        Friend ReadOnly Property PaidInterestAccountColumn() As DataColumn
            Get
                Return Me.columnPaidInterestAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildPaidInterestAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildPaidInterestAccount
            End Get
        End Property

        ''' <summary>
        ''' Rows(index) also returns rows marked Deleted, and reading a typed property of such a row
        ''' throws, because the current values are gone.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As prtPortfolioBondAccounts_SelectRow
            Get
                ' An index outside 0 to Count - 1 throws from Rows.
                Return CType(Me.Rows(index), prtPortfolioBondAccounts_SelectRow)
            End Get
        End Property

        Public Overloads Sub AddprtPortfolioBondAccounts_SelectRow(ByVal row As prtPortfolioBondAccounts_SelectRow)
            ' The row must come from this table's NewRow. Rows.Add rejects a row that belongs to
            ' another table or is already in this one.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one call, and returns it so the caller can read the
        ''' generated id.
        ''' </summary>
        Public Overloads Function AddprtPortfolioBondAccounts_SelectRow(ByVal Portfolio As Integer, ByVal InvestmentType As Integer, ByVal AssetsAccount As Integer, ByVal CreateChildAssetAccount As Boolean, ByVal BrokerAccount As Integer, ByVal CreateChildBrokerAccount As Boolean, ByVal RealizedPLAccount As Integer, ByVal CreateChildRealizedPLAccount As Boolean, ByVal UnrealizedPLAccount As Integer, ByVal CreateChildUnrealizedPLAccount As Boolean, ByVal InterestAccount As Integer, ByVal CreateChildInterestAccount As Boolean, ByVal AccrudeInterestAccount As Integer, ByVal CreateChildAccruedInterestAccount As Boolean, ByVal PaidInterestAccount As Integer, ByVal CreateChildPaidInterestAccount As Boolean) As prtPortfolioBondAccounts_SelectRow
            ' NewRow goes through NewRowFromBuilder, so this cast holds; NewRow also draws the
            ' next AutoIncrement value into id before the other values are written.
            Dim rowprtPortfolioBondAccounts_SelectRow As prtPortfolioBondAccounts_SelectRow = CType(Me.NewRow, prtPortfolioBondAccounts_SelectRow)
            ' ItemArray assigns by position, so this array must follow the column order built in
            ' InitClass: slot 0 is id, slot 1 is Portfolio, and so on through slot 16. Nothing in
            ' slot 0 leaves id to the AutoIncrement counter instead of overwriting it.
            Dim columnValuesArray() As Object = New Object() {Nothing, Portfolio, InvestmentType, AssetsAccount, CreateChildAssetAccount, BrokerAccount, CreateChildBrokerAccount, RealizedPLAccount, CreateChildRealizedPLAccount, UnrealizedPLAccount, CreateChildUnrealizedPLAccount, InterestAccount, CreateChildInterestAccount, AccrudeInterestAccount, CreateChildAccruedInterestAccount, PaidInterestAccount, CreateChildPaidInterestAccount}
            ' The arguments already have the column types, Integer or Boolean, so no conversion
            ' takes place when the array is copied into the row.
            rowprtPortfolioBondAccounts_SelectRow.ItemArray = columnValuesArray
            ' The row is filled while detached, so the AllowDBNull checks only run here at Add.
            ' Every column except id is set above, so none is left empty.
            Me.Rows.Add(rowprtPortfolioBondAccounts_SelectRow)
            ' The returned row is in the Added state until AcceptChanges, so later edits to it
            ' stay part of the pending insert rather than becoming a separate change.
            Return rowprtPortfolioBondAccounts_SelectRow
        End Function

        ''' <summary>
        ''' Rows marked Deleted are yielded too, so a loop over this table that reads typed
        ''' properties must skip them by RowState.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' The enumerator yields the rows typed as Object, so callers must cast them to the
            ' typed row.
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' DataTable.Clone copies structure only, so the clone has the columns and settings but no
        ''' rows.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As prtPortfolioBondAccounts_SelectDataTable = CType(MyBase.Clone, prtPortfolioBondAccounts_SelectDataTable)
            ' MyBase.Clone builds the copy through CreateInstance, so the column fields must be
            ' rebound to the copy's own columns. Without this, the typed accessors would still
            ' point at the source table's columns.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base Clone and Copy create their new table through this method, so the copy is this
        ''' typed class and its rows come from NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New prtPortfolioBondAccounts_SelectDataTable
        End Function

        ''' <summary>
        ''' Binding by name rather than by position keeps each field on the right column even when
        ''' the copy's column collection was filled by the base class and not by InitClass.
        ''' </summary>
        Friend Sub InitVars()
            ' Lookup is by name, so each name must match the one given in InitClass. An unknown
            ' name leaves the field Nothing, and the typed accessor for it then fails.
            Me.columnid = Me.Columns("id")
            Me.columnPortfolio = Me.Columns("Portfolio")
            Me.columnInvestmentType = Me.Columns("InvestmentType")
            Me.columnAssetsAccount = Me.Columns("AssetsAccount")
            Me.columnCreateChildAssetAccount = Me.Columns("CreateChildAssetAccount")
            Me.columnBrokerAccount = Me.Columns("BrokerAccount")
            Me.columnCreateChildBrokerAccount = Me.Columns("CreateChildBrokerAccount")
            Me.columnRealizedPLAccount = Me.Columns("RealizedPLAccount")
            Me.columnCreateChildRealizedPLAccount = Me.Columns("CreateChildRealizedPLAccount")
            Me.columnUnrealizedPLAccount = Me.Columns("UnrealizedPLAccount")
            Me.columnCreateChildUnrealizedPLAccount = Me.Columns("CreateChildUnrealizedPLAccount")
            Me.columnInterestAccount = Me.Columns("InterestAccount")
            Me.columnCreateChildInterestAccount = Me.Columns("CreateChildInterestAccount")
            Me.columnAccrudeInterestAccount = Me.Columns("AccrudeInterestAccount")
            Me.columnCreateChildAccruedInterestAccount = Me.Columns("CreateChildAccruedInterestAccount")
            Me.columnPaidInterestAccount = Me.Columns("PaidInterestAccount")
            Me.columnCreateChildPaidInterestAccount = Me.Columns("CreateChildPaidInterestAccount")
        End Sub

        ''' <summary>
        ''' Only the parameterless constructor calls this; a table from New(table) or from Clone
        ''' relies on InitVars instead.
        ''' </summary>
        Private Sub InitClass()
            ' Columns are added in the order that ItemArray positions follow. Reordering them
            ' shifts every value passed to AddprtPortfolioBondAccounts_SelectRow.
            Me.columnid = New DataColumn("id", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnid)
            Me.columnPortfolio = New DataColumn("Portfolio", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPortfolio)
            Me.columnInvestmentType = New DataColumn("InvestmentType", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInvestmentType)
            Me.columnAssetsAccount = New DataColumn("AssetsAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAssetsAccount)
            ' This is the first Boolean column, at ItemArray position 4; the Boolean columns sit
            ' at the even positions 4 to 16, and the Integer account columns at the odd positions
            ' 3 to 15.
            Me.columnCreateChildAssetAccount = New DataColumn("CreateChildAssetAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildAssetAccount)
            Me.columnBrokerAccount = New DataColumn("BrokerAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBrokerAccount)
            Me.columnCreateChildBrokerAccount = New DataColumn("CreateChildBrokerAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildBrokerAccount)
            Me.columnRealizedPLAccount = New DataColumn("RealizedPLAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRealizedPLAccount)
            Me.columnCreateChildRealizedPLAccount = New DataColumn("CreateChildRealizedPLAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildRealizedPLAccount)
            Me.columnUnrealizedPLAccount = New DataColumn("UnrealizedPLAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUnrealizedPLAccount)
            Me.columnCreateChildUnrealizedPLAccount = New DataColumn("CreateChildUnrealizedPLAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildUnrealizedPLAccount)
            Me.columnInterestAccount = New DataColumn("InterestAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInterestAccount)
            Me.columnCreateChildInterestAccount = New DataColumn("CreateChildInterestAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildInterestAccount)
            Me.columnAccrudeInterestAccount = New DataColumn("AccrudeInterestAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAccrudeInterestAccount)
            Me.columnCreateChildAccruedInterestAccount = New DataColumn("CreateChildAccruedInterestAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildAccruedInterestAccount)
            Me.columnPaidInterestAccount = New DataColumn("PaidInterestAccount", GetType(Integer), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPaidInterestAccount)
            Me.columnCreateChildPaidInterestAccount = New DataColumn("CreateChildPaidInterestAccount", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCreateChildPaidInterestAccount)
            ' With the default seed and step, the first three rows get id 0, 1 and 2. ReadOnly
            ' means id cannot be changed once the row is in the table.
            Me.columnid.AutoIncrement = True
            ' Because NewRow fills id from the counter, a row built through NewRow always
            ' satisfies this rule. No primary key or unique constraint is declared here, so
            ' distinct ids come only from the counter.
            Me.columnid.AllowDBNull = False
            Me.columnid.ReadOnly = True
            ' Every column except id rejects DBNull, so a row can only be added once all sixteen
            ' values are set.
            Me.columnPortfolio.AllowDBNull = False
            Me.columnInvestmentType.AllowDBNull = False
            Me.columnAssetsAccount.AllowDBNull = False
            Me.columnCreateChildAssetAccount.AllowDBNull = False
            Me.columnBrokerAccount.AllowDBNull = False
            Me.columnCreateChildBrokerAccount.AllowDBNull = False
            Me.columnRealizedPLAccount.AllowDBNull = False
            Me.columnCreateChildRealizedPLAccount.AllowDBNull = False
            Me.columnUnrealizedPLAccount.AllowDBNull = False
            Me.columnCreateChildUnrealizedPLAccount.AllowDBNull = False
            Me.columnInterestAccount.AllowDBNull = False
            Me.columnCreateChildInterestAccount.AllowDBNull = False
            Me.columnAccrudeInterestAccount.AllowDBNull = False
            Me.columnCreateChildAccruedInterestAccount.AllowDBNull = False
            Me.columnPaidInterestAccount.AllowDBNull = False
            Me.columnCreateChildPaidInterestAccount.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' A new row starts with every non-id column empty. Reading one of its typed properties
        ''' before setting it fails the Integer or Boolean cast.
        ''' </summary>
        Public Function NewprtPortfolioBondAccounts_SelectRow() As prtPortfolioBondAccounts_SelectRow
            ' The row is detached and raises no table events until it is passed to
            ' AddprtPortfolioBondAccounts_SelectRow, where the AllowDBNull checks run.
            Return CType(Me.NewRow, prtPortfolioBondAccounts_SelectRow)
        End Function

        ''' <summary>
        ''' This override makes NewRow produce typed rows. The casts in Item,
        ''' NewprtPortfolioBondAccounts_SelectRow and the row event overrides rely on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Each row of this table, including rows made for Clone, Copy or loading, is built
            ' here, which is what makes the typed casts in this class hold.
            Return New prtPortfolioBondAccounts_SelectRow(builder)
        End Function

        ''' <summary>
        ''' Reports the same typed row class that NewRowFromBuilder creates, so the base table and
        ''' this override agree on the row type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(prtPortfolioBondAccounts_SelectRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The base handlers run first, then the typed event. The cast holds because every row
            ' in this table is built by NewRowFromBuilder.
            RaiseEvent prtPortfolioBondAccounts_SelectRowChanged(Me, New prtPortfolioBondAccounts_SelectRowChangeEvent(CType(e.Row, prtPortfolioBondAccounts_SelectRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the change is applied. If a base RowChanging handler throws, the typed event
        ''' is not raised and the change does not happen.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent prtPortfolioBondAccounts_SelectRowChanging(Me, New prtPortfolioBondAccounts_SelectRowChangeEvent(CType(e.Row, prtPortfolioBondAccounts_SelectRow), e.Action))
        End Sub

        ''' <summary>
        ''' By the time this runs, the row's current values can no longer be read through the typed
        ''' getters, so handlers should rely on e.Action and on the row reference alone.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent prtPortfolioBondAccounts_SelectRowDeleted(Me, New prtPortfolioBondAccounts_SelectRowChangeEvent(CType(e.Row, prtPortfolioBondAccounts_SelectRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before the delete takes effect, so handlers can still read every typed property of
        ''' the row here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent prtPortfolioBondAccounts_SelectRowDeleting(Me, New prtPortfolioBondAccounts_SelectRowChangeEvent(CType(e.Row, prtPortfolioBondAccounts_SelectRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove raises the deleting and deleted events before the row becomes detached.
        ''' </summary>
        Public Sub RemoveprtPortfolioBondAccounts_SelectRow(ByVal row As prtPortfolioBondAccounts_SelectRow)
            ' Rows.Remove drops the row outright rather than marking it Deleted, so no delete is
            ' left for a data adapter to send.
            Me.Rows.Remove(row)
        End Sub

    End Class

    ''' <summary>
    ''' The debugger steps over these accessors rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class prtPortfolioBondAccounts_SelectRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' A row never moves to another table, so this reference, set once in the constructor,
        ''' stays valid for the row's whole life.
        ''' </summary>
        Private tableprtPortfolioBondAccounts_Select As prtPortfolioBondAccounts_SelectDataTable

        ''' <summary>
        ''' Only NewRowFromBuilder calls this constructor, so Me.Table is always a
        ''' prtPortfolioBondAccounts_SelectDataTable and the cast below holds.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The owning typed table is cached once, so each property reaches its column objects
            ' without a lookup by name.
            Me.tableprtPortfolioBondAccounts_Select = CType(Me.Table, prtPortfolioBondAccounts_SelectDataTable)
        End Sub

        Public Property id() As Integer
            Get
                ' A DBNull in the column would fail this cast. The AllowDBNull setting keeps added
                ' rows from holding one.
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.idColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                ' id is a ReadOnly column, so this setter throws once the row belongs to the
                ' table.
                Me(Me.tableprtPortfolioBondAccounts_Select.idColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' On an attached row outside BeginEdit, each write raises RowChanging and RowChanged with
        ''' Action Change; inside BeginEdit the events wait for EndEdit.
        ''' </summary>
        Public Property Portfolio() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.PortfolioColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.PortfolioColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The indexer reads the Default version, which means the Proposed value during an edit and
        ''' the Current value otherwise, so a getter called inside BeginEdit returns the value not
        ''' yet committed.
        ''' </summary>
        Public Property InvestmentType() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.InvestmentTypeColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.InvestmentTypeColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Like every Integer getter here, this cast fails on DBNull. An added row never holds
        ''' DBNull, because of AllowDBNull, but a row from NewprtPortfolioBondAccounts_SelectRow
        ''' does until the column is set.
        ''' </summary>
        Public Property AssetsAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.AssetsAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.AssetsAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The Boolean flag properties follow the same rules as the Integer ones: the getter casts
        ''' the stored value and fails on DBNull, and the setter writes through the row indexer.
        ''' </summary>
        Public Property CreateChildAssetAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildAssetAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildAssetAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Writing the value the column already holds still goes through the indexer and the change
        ''' events.
        ''' </summary>
        Public Property BrokerAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.BrokerAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.BrokerAccountColumn) = Value
            End Set
        End Property

        Public Property CreateChildBrokerAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildBrokerAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildBrokerAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Each getter reaches its column through the cached table reference and never through a
        ''' lookup by name, so renaming a column in InitClass also needs the matching InitVars name.
        ''' </summary>
        Public Property RealizedPLAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.RealizedPLAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.RealizedPLAccountColumn) = Value
            End Set
        End Property

        Public Property CreateChildRealizedPLAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildRealizedPLAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildRealizedPLAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the Integer as is, with no range check, so any Integer value including
        ''' 0 and negative values is accepted.
        ''' </summary>
        Public Property UnrealizedPLAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.UnrealizedPLAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.UnrealizedPLAccountColumn) = Value
            End Set
        End Property

        Public Property CreateChildUnrealizedPLAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildUnrealizedPLAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildUnrealizedPLAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' A write made while a RowChanging handler for the same row is running goes through the
        ''' same indexer and can raise the events again.
        ''' </summary>
        Public Property InterestAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.InterestAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.InterestAccountColumn) = Value
            End Set
        End Property

        Public Property CreateChildInterestAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildInterestAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildInterestAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' This property reads the AccrudeInterestAccount column, which ItemArray position 13 fills
        ''' in AddprtPortfolioBondAccounts_SelectRow.
        ''' </summary>
        Public Property AccrudeInterestAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.AccrudeInterestAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.AccrudeInterestAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Its column is the Boolean added right after AccrudeInterestAccount, at ItemArray
        ''' position 14.
        ''' </summary>
        Public Property CreateChildAccruedInterestAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildAccruedInterestAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildAccruedInterestAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' PaidInterestAccount sits at ItemArray position 15, and its flag
        ''' CreateChildPaidInterestAccount at position 16, the last slot.
        ''' </summary>
        Public Property PaidInterestAccount() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.PaidInterestAccountColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtPortfolioBondAccounts_Select.PaidInterestAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' For a row from NewprtPortfolioBondAccounts_SelectRow, this getter fails until the flag
        ''' is set, since the column starts empty and Boolean cannot hold DBNull.
        ''' </summary>
        Public Property CreateChildPaidInterestAccount() As Boolean
            Get
                Return CType(Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildPaidInterestAccountColumn), Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableprtPortfolioBondAccounts_Select.CreateChildPaidInterestAccountColumn) = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The table's OnRow overrides create one of these for each typed event they raise; each
    ''' instance carries the typed row and the DataRowAction taken from the base event arguments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class prtPortfolioBondAccounts_SelectRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' This field is set only in the constructor and never changed afterwards.
        ''' </summary>
        Private eventRow As prtPortfolioBondAccounts_SelectRow

        ''' <summary>
        ''' It holds the DataRowAction from the base event, for example Add on Rows.Add, Change on a
        ''' column write and Delete on Row.Delete.
        ''' </summary>
        Private eventAction As DataRowAction

        ''' <summary>
        ''' Holds the affected row and the action that changed it, for typed event handlers.
        ''' </summary>
        Public Sub New(ByVal row As prtPortfolioBondAccounts_SelectRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' The same row object the table passed in, not a copy, so writes made through it from a
        ''' handler go straight to the table and raise the change events again.
        ''' </summary>
        Public ReadOnly Property Row() As prtPortfolioBondAccounts_SelectRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Lets a handler of the shared Changed event tell an Add apart from a Change or a Commit
        ''' without checking RowState.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class prtPortfolioShareAccounts_SelectDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Bound to the Delete events, which carry the same typed event arguments pattern as the
        ''' bond table.
        ''' </summary>
        Public Event prtPortfolioShareAccounts_SelectRowDeleting As prtPortfolioShareAccounts_SelectRowChangeEventHandler

        Public Event prtPortfolioShareAccounts_SelectRowDeleted As prtPortfolioShareAccounts_SelectRowChangeEventHandler

        Public Event prtPortfolioShareAccounts_SelectRowChanging As prtPortfolioShareAccounts_SelectRowChangeEventHandler

        Public Event prtPortfolioShareAccounts_SelectRowChanged As prtPortfolioShareAccounts_SelectRowChangeEventHandler

        ''' <summary>
        ''' These fields stay Nothing on a table from New(table) until they are bound by name from
        ''' its columns.
        ''' </summary>
        Private columnid As DataColumn

        Private columnPortfolio As DataColumn

        Private columnInvestmentType As DataColumn

        Private columnAssetsAccount As DataColumn

        Private columnCreateChildAssetAccount As DataColumn

        Private columnBrokerAccount As DataColumn

        Private columnCreateChildBrokerAccount As DataColumn

        Private columnRealizedPLAccount As DataColumn

        Private columnCreateChildRealizedPLAccount As DataColumn

        Private columnUnrealizedPLAccount As DataColumn

        Private columnCreateChildUnrealizedPLAccount As DataColumn

        ''' <summary>
        ''' Share rows carry dividend accounts where bond rows carry interest accounts.
        ''' </summary>
        Private columnDividendsAccount As DataColumn

        Private columnCreateChildDividendsAccount As DataColumn

        Private columnPendingDividentdsAccount As DataColumn

        Private columnCreateChildPendingDividentdsAccount As DataColumn

        ''' <summary>
        ''' The table name given here is what sets this table apart from the bond table in the same
        ''' DataSet.
        ''' </summary>
        Friend Sub New()
            MyBase.New("prtPortfolioShareAccounts_Select")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            ' Uses the same copying rules as the bond table: only settings that differ from the
            ' owning DataSet are taken over, and the source table must belong to a DataSet.
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' As in the bond table, these three settings are copied without any comparison against
            ' the DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Also counts rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The typed row class for this table reaches its columns through these Friend accessors,
        ''' which return Nothing until the fields are bound.
        ''' </summary>
        Friend ReadOnly Property idColumn() As DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Friend ReadOnly Property PortfolioColumn() As DataColumn
            Get
                Return Me.columnPortfolio
            End Get
        End Property

        Friend ReadOnly Property InvestmentTypeColumn() As DataColumn
            Get
                Return Me.columnInvestmentType
            End Get
        End Property

        Friend ReadOnly Property AssetsAccountColumn() As DataColumn
            Get
                Return Me.columnAssetsAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildAssetAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildAssetAccount
            End Get
        End Property

        Friend ReadOnly Property BrokerAccountColumn() As DataColumn
            Get
                Return Me.columnBrokerAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildBrokerAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildBrokerAccount
            End Get
        End Property

        Friend ReadOnly Property RealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnRealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildRealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildRealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property UnrealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnUnrealizedPLAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildUnrealizedPLAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildUnrealizedPLAccount
            End Get
        End Property

        ''' <summary>
        ''' DividendsAccountColumn and PendingDividentdsAccountColumn have the places in this table
        ''' that the interest account columns have in the bond table.
        ''' </summary>
        Friend ReadOnly Property DividendsAccountColumn() As DataColumn
            Get
                Return Me.columnDividendsAccount
            End Get
        End Property

        Friend ReadOnly Property CreateChildDividendsAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildDividendsAccount
            End Get
        End Property

        Friend ReadOnly Property PendingDividentdsAccountColumn() As DataColumn
            Get
                Return Me.columnPendingDividentdsAccount
            End Get
        End Property

        ''' <summary>
        ''' Returns the flag column paired with PendingDividentdsAccount.
        ''' </summary>
        Friend ReadOnly Property CreateChildPendingDividentdsAccountColumn() As DataColumn
            Get
                Return Me.columnCreateChildPendingDividentdsAccount
            End Get
        End Property

        ''' <summary>
        ''' An index outside 0 to Count - 1 throws from Rows, and rows marked Deleted are returned
        ''' here too.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As prtPortfolioShareAccounts_SelectRow
            Get
                Return CType(Me.Rows(index), prtPortfolioShareAccounts_SelectRow)
            End Get
        End Property

        ''' <summary>
        ''' The row must come from this table's NewRow and must not already be in it; the
        ''' AllowDBNull checks set on the columns run at this Add.
        ''' </summary>
        Public Overloads Sub AddprtPortfolioShareAccounts_SelectRow(ByVal row As prtPortfolioShareAccounts_SelectRow)
            Me.Rows.Add(row)
        End Sub

    End Class

End Class
