' Defines strongly typed ADO.NET DataSet parts for options report data. Typed rows expose each
' column as a property, and typed tables build their columns, create typed rows and re-raise row
' events with typed arguments. A table creates its columns in InitClass and keeps references to
' them in private fields, which InitVars re-resolves by column name after cloning. Each row caches
' its owning table and reads and writes values only through that table's Friend column accessors.
' Getters on columns that allow DBNull turn the cast failure into StrongTypingException, so
' callers test the matching IsXNull function first and use SetXNull to clear a value.
#Region "RDStatmentDS"
Partial Public Class dsReports
    Inherits DataSet


    Partial Public Class cmnOptionsDealsHeaderRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table whose Friend column accessors every property and null helper below indexes
        ''' through; it must refer to a table before any of them is used, or each access fails on a
        ''' Nothing reference.
        ''' </summary>
        Private tablecmnOptionsDealsHeader As cmnOptionsDealsHeaderDataTable

        ''' <summary>
        ''' Commission and the properties down to OptTicker cast the stored value directly with no
        ''' Try block, so reading one that holds DBNull raises a plain InvalidCastException rather
        ''' than the StrongTypingException the later getters throw.
        ''' </summary>
        Public Property Commission() As Double
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.CommissionColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablecmnOptionsDealsHeader.CommissionColumn) = value
            End Set
        End Property

        Public Property AdditionalCommission() As Double
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.AdditionalCommissionColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablecmnOptionsDealsHeader.AdditionalCommissionColumn) = value
            End Set
        End Property

        Public Property AccountNumber() As Integer
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.AccountNumberColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablecmnOptionsDealsHeader.AccountNumberColumn) = value
            End Set
        End Property

        Public Property CustomerNameAr() As String
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.CustomerNameArColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.CustomerNameArColumn) = value
            End Set
        End Property

        Public Property CustomerNameEn() As String
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.CustomerNameEnColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.CustomerNameEnColumn) = value
            End Set
        End Property

        Public Property AccType() As Integer
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.AccTypeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablecmnOptionsDealsHeader.AccTypeColumn) = value
            End Set
        End Property

        Public Property AccountNameAr() As String
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.AccountNameArColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.AccountNameArColumn) = value
            End Set
        End Property

        Public Property AccountNameEn() As String
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.AccountNameEnColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.AccountNameEnColumn) = value
            End Set
        End Property

        Public Property DetailsShares() As Integer
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.DetailsSharesColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablecmnOptionsDealsHeader.DetailsSharesColumn) = value
            End Set
        End Property

        Public Property NoOfOptions() As Integer
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.NoOfOptionsColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablecmnOptionsDealsHeader.NoOfOptionsColumn) = value
            End Set
        End Property

        Public Property OptTicker() As String
            Get
                Return CType(Me(Me.tablecmnOptionsDealsHeader.OptTickerColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.OptTickerColumn) = value
            End Set
        End Property

        Public Property OptionNameAr() As String
            Get
                ' A DBNull in this column makes the String cast fail; the InvalidCastException is
                ' rethrown as StrongTypingException with the original kept as the inner exception,
                ' so check IsOptionNameArNull before reading.
                Try
                    Return CType(Me(Me.tablecmnOptionsDealsHeader.OptionNameArColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.OptionNameArColumn) = value
            End Set
        End Property

        Public Property OptionNameEn() As String
            Get
                ' Same pattern as OptionNameAr: DBNull surfaces as StrongTypingException, so
                ' IsOptionNameEnNull is the check to make first.
                Try
                    Return CType(Me(Me.tablecmnOptionsDealsHeader.OptionNameEnColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablecmnOptionsDealsHeader.OptionNameEnColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                ' An Integer cannot hold DBNull, so an empty ID cell cannot be returned as a
                ' value; the cast failure is wrapped the same way, and IsIDNull tells the two
                ' cases apart without an exception.
                Try
                    Return CType(Me(Me.tablecmnOptionsDealsHeader.IDColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablecmnOptionsDealsHeader.IDColumn) = value
            End Set
        End Property

        Public Function IsTickerNull() As Boolean
            ' DataRow.IsNull is True only when the cell holds DBNull, which is the case the
            ' throwing getters cannot return.
            Return Me.IsNull(Me.tablecmnOptionsDealsHeader.TickerColumn)
        End Function

        Public Sub SetTickerNull()
            ' Stores DBNull rather than Nothing, so the matching Is...Null check reports True
            ' afterwards; the same holds for each Set...Null below.
            Me(Me.tablecmnOptionsDealsHeader.TickerColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOptionNameArNull() As Boolean
            Return Me.IsNull(Me.tablecmnOptionsDealsHeader.OptionNameArColumn)
        End Function

        Public Sub SetOptionNameArNull()
            Me(Me.tablecmnOptionsDealsHeader.OptionNameArColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOptionNameEnNull() As Boolean
            Return Me.IsNull(Me.tablecmnOptionsDealsHeader.OptionNameEnColumn)
        End Function

        Public Sub SetOptionNameEnNull()
            Me(Me.tablecmnOptionsDealsHeader.OptionNameEnColumn) = System.Convert.DBNull
        End Sub

        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tablecmnOptionsDealsHeader.IDColumn)
        End Function

        Public Sub SetIDNull()
            Me(Me.tablecmnOptionsDealsHeader.IDColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class cmnOptionsDealsHeaderRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Row and action captured once in the constructor and exposed read-only, so a handler sees
        ''' the values as they were when the event was raised.
        ''' </summary>
        Private eventRow As cmnOptionsDealsHeaderRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As cmnOptionsDealsHeaderRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As cmnOptionsDealsHeaderRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class rptOptionsRepDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed counterparts of the DataTable row events; each is raised from the matching On...
        ''' override only after the base method, so handlers of the untyped events run first.
        ''' </summary>
        Public Event rptOptionsRepRowDeleted As rptOptionsRepRowChangeEventHandler
        Public Event rptOptionsRepRowDeleting As rptOptionsRepRowChangeEventHandler
        Public Event rptOptionsRepRowChanging As rptOptionsRepRowChangeEventHandler
        Public Event rptOptionsRepRowChanged As rptOptionsRepRowChangeEventHandler

        ''' <summary>
        ''' References to this table's columns, set by InitClass when the table is built and by
        ''' InitVars after Clone; the row class reads and writes values only through these, via the
        ''' Friend accessors below.
        ''' </summary>
        Private columnBalance As DataColumn
        Private columncontBalance As DataColumn
        Private columnRate As DataColumn
        Private columnGain As DataColumn
        Private columnDealReference As DataColumn
        Private columnContractsSell As DataColumn
        Private columnCostSell As DataColumn
        Private columnContractsBuy As DataColumn
        Private columnCostBuy As DataColumn
        Private column_Date As DataColumn
        Private columnNotes As DataColumn

        ''' <summary>
        ''' Names the table and builds its eleven columns; this parameterless form is also what
        ''' CreateInstance uses when a copy is made.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptOptionsRep")

            InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing table but creates no columns and sets no
        ''' column fields. CaseSensitive, Locale and Namespace are copied only where they differ
        ''' from the source's DataSet; Locale is compared by culture name string. The source table
        ''' must belong to a DataSet, since table.DataSet is read unconditionally.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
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
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Same number as Rows.Count, including rows in the Deleted state, since those stay
                ' in the collection until changes are accepted.
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The column accessors are Friend, so only code in the same assembly, such as the row
        ''' class, can reach the DataColumn objects.
        ''' </summary>
        Friend ReadOnly Property BalanceColumn() As DataColumn
            Get
                Return Me.columnBalance
            End Get
        End Property

        Friend ReadOnly Property contBalanceColumn() As DataColumn
            Get
                Return Me.columncontBalance
            End Get
        End Property

        Friend ReadOnly Property RateColumn() As DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property

        Friend ReadOnly Property GainColumn() As DataColumn
            Get
                Return Me.columnGain
            End Get
        End Property

        Friend ReadOnly Property DealReferenceColumn() As DataColumn
            Get
                Return Me.columnDealReference
            End Get
        End Property

        Friend ReadOnly Property ContractsSellColumn() As DataColumn
            Get
                Return Me.columnContractsSell
            End Get
        End Property

        Friend ReadOnly Property CostSellColumn() As DataColumn
            Get
                Return Me.columnCostSell
            End Get
        End Property

        Friend ReadOnly Property ContractsBuyColumn() As DataColumn
            Get
                Return Me.columnContractsBuy
            End Get
        End Property

        Friend ReadOnly Property CostBuyColumn() As DataColumn
            Get
                Return Me.columnCostBuy
            End Get
        End Property

        ''' <summary>
        ''' Wraps the column named "Date"; the leading underscore exists only in the VB member
        ''' names, not in the column name.
        ''' </summary>
        Friend ReadOnly Property _DateColumn() As DataColumn
            Get
                Return Me.column_Date
            End Get
        End Property

        Friend ReadOnly Property NotesColumn() As DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As rptOptionsRepRow
            Get
                ' Casts the untyped row at the index; the cast holds because NewRowFromBuilder
                ' makes each row this table creates a rptOptionsRepRow. An index outside 0 to
                ' Count - 1 throws from Rows.
                Return CType(Me.Rows(index), rptOptionsRepRow)
            End Get
        End Property

        Public Overloads Sub AddrptOptionsRepRow(ByVal row As rptOptionsRepRow)
            ' The row must come from this table's NewrptOptionsRepRow; Rows.Add throws if it
            ' belongs to another table or is already in this one.
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddrptOptionsRepRow(ByVal Balance As Double, ByVal contBalance As Integer, ByVal Rate As Double, ByVal Gain As Double, ByVal DealReference As Integer, ByVal ContractsSell As Integer, ByVal CostSell As Double, ByVal ContractsBuy As Integer, ByVal CostBuy As Double, ByVal _Date As Date, ByVal Notes As String) As rptOptionsRepRow
            ' NewRow goes through NewRowFromBuilder, so the cast to the typed row holds.
            Dim rowrptOptionsRepRow As rptOptionsRepRow = CType(Me.NewRow, rptOptionsRepRow)
            ' Values are assigned by position, so this array order must match the column order in
            ' InitClass: for example Balance 1500.5 lands in column 0 "Balance", DealReference 42
            ' in column 4, _Date in column 9 "Date" and Notes in column 10. Reordering the columns
            ' there would shift every value or fail the type conversion.
            rowrptOptionsRepRow.ItemArray = New Object() {Balance, contBalance, Rate, Gain, DealReference, ContractsSell, CostSell, ContractsBuy, CostBuy, _Date, Notes}
            ' Balance, contBalance, Rate and Gain arrive as value types, so the four columns that
            ' reject DBNull are always filled when a row is added through this overload.
            Me.Rows.Add(rowrptOptionsRepRow)
            Return rowrptOptionsRepRow
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Lets For Each run over the table itself; items come back as Object and are
            ' rptOptionsRepRow instances.
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            ' Base Clone builds the copy through CreateInstance; InitVars then re-reads the column
            ' fields by name from the clone's own Columns collection, so its accessors refer to
            ' the clone's columns.
            Dim cln As rptOptionsRepDataTable = CType(MyBase.Clone, rptOptionsRepDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            ' Must return this typed class so that Clone and other base copies can cast the result
            ' back to rptOptionsRepDataTable.
            Return New rptOptionsRepDataTable()
        End Function

        Friend Sub InitVars()
            ' Looks each column up by name; DataColumnCollection returns Nothing for a missing
            ' name, so a renamed column leaves its field Nothing and its accessor fails later
            ' rather than here.
            Me.columnBalance = MyBase.Columns("Balance")
            Me.columncontBalance = MyBase.Columns("contBalance")
            Me.columnRate = MyBase.Columns("Rate")
            Me.columnGain = MyBase.Columns("Gain")
            Me.columnDealReference = MyBase.Columns("DealReference")
            Me.columnContractsSell = MyBase.Columns("ContractsSell")
            Me.columnCostSell = MyBase.Columns("CostSell")
            Me.columnContractsBuy = MyBase.Columns("ContractsBuy")
            Me.columnCostBuy = MyBase.Columns("CostBuy")
            ' The field named column_Date maps to the column named "Date", matching the name used
            ' in InitClass.
            Me.column_Date = MyBase.Columns("Date")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub

        Private Sub InitClass()
            ' Columns are added in this order, so their positions 0 to 10 fix the ItemArray order
            ' used by AddrptOptionsRepRow; each uses MappingType.Element, so it is written as an
            ' XML element.
            Me.columnBalance = New DataColumn("Balance", GetType(Double), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnBalance)
            Me.columncontBalance = New DataColumn("contBalance", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columncontBalance)
            Me.columnRate = New DataColumn("Rate", GetType(Double), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnRate)
            Me.columnGain = New DataColumn("Gain", GetType(Double), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnGain)
            Me.columnDealReference = New DataColumn("DealReference", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnDealReference)
            Me.columnContractsSell = New DataColumn("ContractsSell", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnContractsSell)
            Me.columnCostSell = New DataColumn("CostSell", GetType(Double), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnCostSell)
            Me.columnContractsBuy = New DataColumn("ContractsBuy", GetType(Integer), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnContractsBuy)
            Me.columnCostBuy = New DataColumn("CostBuy", GetType(Double), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnCostBuy)
            Me.column_Date = New DataColumn("Date", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.column_Date)
            Me.columnNotes = New DataColumn("Notes", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            ' Only these four columns reject DBNull; adding a row with any of them still DBNull
            ' throws NoNullAllowedException, while the other seven may stay empty, which is why
            ' their getters trap the cast failure.
            Me.columnBalance.AllowDBNull = False
            Me.columncontBalance.AllowDBNull = False
            Me.columnRate.AllowDBNull = False
            Me.columnGain.AllowDBNull = False
        End Sub

        Public Function NewrptOptionsRepRow() As rptOptionsRepRow
            ' The new row is detached and holds DBNull in every column until set; Balance,
            ' contBalance, Rate and Gain must be assigned before it can be added.
            Return CType(Me.NewRow, rptOptionsRepRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Called by NewRow, so each row this table makes is the typed row class and the casts
            ' elsewhere hold.
            Return New rptOptionsRepRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Tells DataTable which row class belongs to this table, for use when it builds arrays
            ' of its rows.
            Return GetType(rptOptionsRepRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base call raises the untyped RowChanged event first; the typed event then
            ' carries the same row, cast to the typed class, and the same action.
            MyBase.OnRowChanged(e)
            RaiseEvent rptOptionsRepRowChanged(Me, New rptOptionsRepRowChangeEvent(CType(e.Row, rptOptionsRepRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            ' Raised before the change is committed, so a handler can inspect the row ahead of its
            ' new state.
            MyBase.OnRowChanging(e)
            RaiseEvent rptOptionsRepRowChanging(Me, New rptOptionsRepRowChangeEvent(CType(e.Row, rptOptionsRepRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptOptionsRepRowDeleted(Me, New rptOptionsRepRowChangeEvent(CType(e.Row, rptOptionsRepRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            ' Raised before the row is marked Deleted, while its current values can still be read.
            MyBase.OnRowDeleting(e)
            RaiseEvent rptOptionsRepRowDeleting(Me, New rptOptionsRepRowChangeEvent(CType(e.Row, rptOptionsRepRow), e.Action))
        End Sub

        Public Sub RemoverptOptionsRepRow(ByVal row As rptOptionsRepRow)
            ' Rows.Remove drops the row at once, with the same result as Delete followed by
            ' AcceptChanges, so no Deleted row is left in the table for a later update to act on.
            Me.Rows.Remove(row)
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class rptOptionsRepRow
        Inherits DataRow

        ''' <summary>
        ''' Owning table, cached once in the constructor so each property reaches its column
        ''' accessor without casting Me.Table again.
        ''' </summary>
        Private tablerptOptionsRep As rptOptionsRepDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because rows are made only through this table's NewRowFromBuilder.
            Me.tablerptOptionsRep = CType(Me.Table, rptOptionsRepDataTable)
        End Sub

        ''' <summary>
        ''' Balance, contBalance, Rate and Gain cast directly because their columns reject DBNull in
        ''' a table; a fresh row from NewrptOptionsRepRow still holds DBNull until set, and reading
        ''' one then raises InvalidCastException.
        ''' </summary>
        Public Property Balance() As Double
            Get
                Return CType(Me(Me.tablerptOptionsRep.BalanceColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptOptionsRep.BalanceColumn) = value
            End Set
        End Property

        Public Property contBalance() As Integer
            Get
                Return CType(Me(Me.tablerptOptionsRep.contBalanceColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablerptOptionsRep.contBalanceColumn) = value
            End Set
        End Property

        Public Property Rate() As Double
            Get
                Return CType(Me(Me.tablerptOptionsRep.RateColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptOptionsRep.RateColumn) = value
            End Set
        End Property

        Public Property Gain() As Double
            Get
                Return CType(Me(Me.tablerptOptionsRep.GainColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptOptionsRep.GainColumn) = value
            End Set
        End Property

        Public Property DealReference() As Integer
            Get
                ' DealReference and the later columns accept DBNull, so each getter wraps the
                ' failed cast in StrongTypingException with the original as inner exception; check
                ' the matching Is...Null first.
                Try
                    Return CType(Me(Me.tablerptOptionsRep.DealReferenceColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablerptOptionsRep.DealReferenceColumn) = value
            End Set
        End Property

        Public Property ContractsSell() As Integer
            Get
                Try
                    Return CType(Me(Me.tablerptOptionsRep.ContractsSellColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablerptOptionsRep.ContractsSellColumn) = value
            End Set
        End Property

        Public Property CostSell() As Double
            Get
                Try
                    Return CType(Me(Me.tablerptOptionsRep.CostSellColumn), Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptOptionsRep.CostSellColumn) = value
            End Set
        End Property

        Public Property ContractsBuy() As Integer
            Get
                Try
                    Return CType(Me(Me.tablerptOptionsRep.ContractsBuyColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablerptOptionsRep.ContractsBuyColumn) = value
            End Set
        End Property

        Public Property CostBuy() As Double
            Get
                Try
                    Return CType(Me(Me.tablerptOptionsRep.CostBuyColumn), Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptOptionsRep.CostBuyColumn) = value
            End Set
        End Property

        Public Property _Date() As Date
            Get
                Try
                    ' An empty Date cell cannot become a Date value, so reading it throws
                    ' StrongTypingException; Is_DateNull tests for that case.
                    Return CType(Me(Me.tablerptOptionsRep._DateColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablerptOptionsRep._DateColumn) = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Try
                    ' The cast of DBNull to String fails too, so an empty Notes cell throws here
                    ' instead of returning Nothing or an empty string.
                    Return CType(Me(Me.tablerptOptionsRep.NotesColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptOptionsRep.NotesColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The Is...Null and Set...Null pairs exist only for the seven columns that accept DBNull;
        ''' the four required columns have none.
        ''' </summary>
        Public Function IsDealReferenceNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep.DealReferenceColumn)
        End Function

        Public Sub SetDealReferenceNull()
            ' Clearing a value this way changes the cell, so it raises the RowChanging and
            ' RowChanged events like any other assignment.
            Me(Me.tablerptOptionsRep.DealReferenceColumn) = System.Convert.DBNull
        End Sub

        Public Function IsContractsSellNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep.ContractsSellColumn)
        End Function

        Public Sub SetContractsSellNull()
            Me(Me.tablerptOptionsRep.ContractsSellColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCostSellNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep.CostSellColumn)
        End Function

        Public Sub SetCostSellNull()
            Me(Me.tablerptOptionsRep.CostSellColumn) = System.Convert.DBNull
        End Sub

        Public Function IsContractsBuyNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep.ContractsBuyColumn)
        End Function

        Public Sub SetContractsBuyNull()
            Me(Me.tablerptOptionsRep.ContractsBuyColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCostBuyNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep.CostBuyColumn)
        End Function

        Public Sub SetCostBuyNull()
            Me(Me.tablerptOptionsRep.CostBuyColumn) = System.Convert.DBNull
        End Sub

        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep._DateColumn)
        End Function

        Public Sub Set_DateNull()
            Me(Me.tablerptOptionsRep._DateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablerptOptionsRep.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            Me(Me.tablerptOptionsRep.NotesColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class rptOptionsRepRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Row and action captured once at construction and exposed read-only to handlers of the
        ''' table's typed events.
        ''' </summary>
        Private eventRow As rptOptionsRepRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As rptOptionsRepRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As rptOptionsRepRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class rptOptionsPortfolioSchemaDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Typed row events for the portfolio schema table, declared in the same pattern as those
        ''' of rptOptionsRepDataTable.
        ''' </summary>
        Public Event rptOptionsPortfolioSchemaRowChanging As rptOptionsPortfolioSchemaRowChangeEventHandler

        Public Event rptOptionsPortfolioSchemaRowDeleting As rptOptionsPortfolioSchemaRowChangeEventHandler

        Public Event rptOptionsPortfolioSchemaRowChanged As rptOptionsPortfolioSchemaRowChangeEventHandler

        Public Event rptOptionsPortfolioSchemaRowDeleted As rptOptionsPortfolioSchemaRowChangeEventHandler

        ''' <summary>
        ''' Holds one reference per column of this table, twelve in all; each is read through the
        ''' table rather than by column name.
        ''' </summary>
        Private columnBalance As DataColumn

        Private columncontBalance As DataColumn

        Private columnRate As DataColumn

        Private columnGain As DataColumn

        Private columnOptionName As DataColumn
        Private columnCurrencyName As DataColumn

        Private columnLastClosingPrice As DataColumn

        Private columnLastClosingDate As DataColumn

        Private columnConversionRate As DataColumn

        Private columnTicker As DataColumn

        Private columnCommission As DataColumn

        Private columnStatus As DataColumn

        ''' <summary>
        ''' Gives the table the name "rptOptionsPortfolioSchema" through the base DataTable
        ''' constructor, then runs InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptOptionsPortfolioSchema")
            Me.InitClass()
        End Sub

    End Class

End Class
#End Region
