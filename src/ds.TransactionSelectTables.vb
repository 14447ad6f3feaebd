' Typed ADO.NET DataSet pieces for transaction result sets: a typed row for a share-portfolio
' transaction query, and two typed DataTables, each with its own row and event-argument classes,
' for transaction header queries. Each table builds its columns in InitClass and caches them in
' fields. NewRow goes through NewRowFromBuilder, so every row is a typed row that keeps a
' reference to its table and reads its cells through that table's column accessors. Row changes
' first run the base DataTable handlers and then raise a typed event that carries the typed row
' and the DataRowAction. A cloned table must run InitVars so its cached columns point at its own
' Columns collection.
Option Strict Off
Option Explicit On

Partial Public Class ds
    Inherits DataSet

    Partial Public Class prtSharesPortfolioTransactions_SelectRow
        Inherits DataRow

        ''' <summary>
        ''' Table whose Friend column accessors every property below indexes by. Every getter and
        ''' setter dereferences it, so it must refer to the owning table before any property is
        ''' used.
        ''' </summary>
        Private tableprtSharesPortfolioTransactions_Select As prtSharesPortfolioTransactions_SelectDataTable

        Public Property Amount() As Double
            Get
                ' Unboxes the stored cell. If the cell holds DBNull, CType to Double throws
                ' InvalidCastException here; only Notes turns that case into a
                ' StrongTypingException.
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.AmountColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableprtSharesPortfolioTransactions_Select.AmountColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The setter takes an Integer. With Option Strict Off, a caller can pass a Long that
        ''' compiles, but a value outside the Integer range throws OverflowException at run time.
        ''' </summary>
        Public Property Shares() As Integer
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.SharesColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableprtSharesPortfolioTransactions_Select.SharesColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reading a row fresh from NewRow before this is set finds DBNull and throws, because
        ''' there is no null handling on this getter.
        ''' </summary>
        Public Property ValueDate() As Date
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.ValueDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableprtSharesPortfolioTransactions_Select.ValueDateColumn) = value
            End Set
        End Property

        Public Property Commission() As Double
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.CommissionColumn), Double)
            End Get
            Set(ByVal value As Double)
                Me(Me.tableprtSharesPortfolioTransactions_Select.CommissionColumn) = value
            End Set
        End Property

        Public Property Notes() As String
            Get
                Try
                    ' Notes is the only column here with null helpers. Callers should test
                    ' IsNotesNull first, because a DBNull cell makes this CType fail.
                    Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.NotesColumn), String)
                Catch e As InvalidCastException
                    ' Rewraps the cast failure so the caller gets a typed-dataset error naming the
                    ' DBNull cause, with the original exception kept as the inner exception.
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableprtSharesPortfolioTransactions_Select.NotesColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Short holds -32768 to 32767. An implicitly narrowed Integer such as 40000 throws
        ''' OverflowException before the cell is written.
        ''' </summary>
        Public Property SystemNo() As Short
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.SystemNoColumn), Short)
            End Get
            Set(ByVal value As Short)
                Me(Me.tableprtSharesPortfolioTransactions_Select.SystemNoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Byte holds 0 to 255. Under Option Strict Off an Integer argument compiles, but 256
        ''' throws OverflowException at the call, so the cell is never touched.
        ''' </summary>
        Public Property PortfolioType() As Byte
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.PortfolioTypeColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableprtSharesPortfolioTransactions_Select.PortfolioTypeColumn) = value
            End Set
        End Property

        Public Property Status() As Byte
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.StatusColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableprtSharesPortfolioTransactions_Select.StatusColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Byte values come back as stored. Any ordering meaning must come from the caller, since
        ''' nothing in this class sorts by it.
        ''' </summary>
        Public Property TransOrder() As Byte
            Get
                Return CType(Me(Me.tableprtSharesPortfolioTransactions_Select.TransOrderColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableprtSharesPortfolioTransactions_Select.TransOrderColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Use this before reading Notes. It checks the cell for DBNull without casting, so it
        ''' never throws for a null value.
        ''' </summary>
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableprtSharesPortfolioTransactions_Select.NotesColumn)
        End Function

        Public Sub SetNotesNull()
            ' Writes DBNull.Value rather than Nothing. After this, IsNotesNull returns True and
            ' the Notes getter throws.
            Me(Me.tableprtSharesPortfolioTransactions_Select.NotesColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' The debugger steps over this class's members instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class prtSharesPortfolioTransactions_SelectRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As prtSharesPortfolioTransactions_SelectRow
        Private eventAction As DataRowAction

        ''' <summary>
        ''' Captures the row and the action at the moment the table raises the event. Both are
        ''' exposed read-only, so handlers cannot swap them.
        ''' </summary>
        Public Sub New(ByVal row As prtSharesPortfolioTransactions_SelectRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As prtSharesPortfolioTransactions_SelectRow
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

    ''' <summary>
    ''' Typed table for the transaction header select-all result. It has eight columns, and all of
    ''' them reject DBNull. transId is filled by the table itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class accTransactionHeader_SelectAllDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Raised from the OnRowChanging override after the base handlers run. The argument wraps
        ''' the row cast to accTransactionHeader_SelectAllRow.
        ''' </summary>
        Public Event accTransactionHeader_SelectAllRowChanging As accTransactionHeader_SelectAllRowChangeEventHandler

        Public Event accTransactionHeader_SelectAllRowChanged As accTransactionHeader_SelectAllRowChangeEventHandler

        Public Event accTransactionHeader_SelectAllRowDeleting As accTransactionHeader_SelectAllRowChangeEventHandler

        Public Event accTransactionHeader_SelectAllRowDeleted As accTransactionHeader_SelectAllRowChangeEventHandler

        ''' <summary>
        ''' Column fields are set by InitClass when the table is built and rebound by InitVars after
        ''' Clone. The typed properties on rows read through them rather than by column name.
        ''' </summary>
        Private columnVoucherDate As DataColumn

        Private columnVoucherNumber As DataColumn

        Private columnvoucherDescriptionsAr As DataColumn

        Private columnDescription As DataColumn

        Private columnDescriptionEn As DataColumn

        Private columnDueDate As DataColumn

        Private columntransId As DataColumn

        Private columnStatus As DataColumn

        ''' <summary>
        ''' Builds the table with its fixed name and full column schema, so rows made by NewRow
        ''' already have all eight cells.
        ''' </summary>
        Friend Sub New()
            MyBase.New("accTransactionHeader_SelectAll")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from another table but adds no columns, so the column fields
        ''' stay Nothing until InitVars runs after the columns exist. table.DataSet is dereferenced,
        ''' so a table with no DataSet throws NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' Copies a setting only when the source differs from its own DataSet. Otherwise the
            ' value is left to be inherited from whichever DataSet this table joins.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names, so two CultureInfo objects for the same
            ' culture count as equal.
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix, MinimumCapacity and DisplayExpression are copied unconditionally, because
            ' they have no DataSet-level counterpart to inherit from.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Hidden from designer property grids. It returns Rows.Count, which includes rows in the
        ''' Deleted state until AcceptChanges removes them.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property VoucherDateColumn() As DataColumn
            Get
                Return Me.columnVoucherDate
            End Get
        End Property

        Friend ReadOnly Property VoucherNumberColumn() As DataColumn
            Get
                Return Me.columnVoucherNumber
            End Get
        End Property

        Friend ReadOnly Property voucherDescriptionsArColumn() As DataColumn
            Get
                Return Me.columnvoucherDescriptionsAr
            End Get
        End Property

        Friend ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Friend ReadOnly Property DescriptionEnColumn() As DataColumn
            Get
                Return Me.columnDescriptionEn
            End Get
        End Property

        Friend ReadOnly Property DueDateColumn() As DataColumn
            Get
                Return Me.columnDueDate
            End Get
        End Property

        Friend ReadOnly Property transIdColumn() As DataColumn
            Get
                Return Me.columntransId
            End Get
        End Property

        Friend ReadOnly Property StatusColumn() As DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at that position to the typed row. An index outside 0 to Count-1 throws
        ''' from the Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As accTransactionHeader_SelectAllRow
            Get
                Return CType(Me.Rows(index), accTransactionHeader_SelectAllRow)
            End Get
        End Property

        ''' <summary>
        ''' The row should come from this table's NewaccTransactionHeader_SelectAllRow. Adding a row
        ''' that already belongs to another table throws.
        ''' </summary>
        Public Overloads Sub AddaccTransactionHeader_SelectAllRow(ByVal row As accTransactionHeader_SelectAllRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The arguments map by position onto the columns in the order InitClass adds them, with
        ''' transId skipped. A Nothing string argument leaves DBNull in a non-null column, so
        ''' Rows.Add then throws NoNullAllowedException.
        ''' </summary>
        Public Overloads Function AddaccTransactionHeader_SelectAllRow(ByVal VoucherDate As Date, ByVal VoucherNumber As Integer, ByVal voucherDescriptionsAr As String, ByVal Description As String, ByVal DescriptionEn As String, ByVal DueDate As Date, ByVal Status As Byte) As accTransactionHeader_SelectAllRow
            Dim rowaccTransactionHeader_SelectAllRow As accTransactionHeader_SelectAllRow = CType(Me.NewRow, accTransactionHeader_SelectAllRow)
            ' The Nothing in the seventh slot is transId. A null ItemArray entry leaves the cell
            ' to the column, and AutoIncrement then supplies the value: with default seed 0 and
            ' step 1, the first row added gets 0 and the next gets 1.
            rowaccTransactionHeader_SelectAllRow.ItemArray = New Object() {VoucherDate, VoucherNumber, voucherDescriptionsAr, Description, DescriptionEn, DueDate, Nothing, Status}
            Me.Rows.Add(rowaccTransactionHeader_SelectAllRow)
            Return rowaccTransactionHeader_SelectAllRow
        End Function

        ''' <summary>
        ''' Enumerates plain DataRow objects, so callers cast each item. Deleted rows are included,
        ''' and reading their values throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a new instance from CreateInstance. InitVars then
        ''' rebinds the column fields by name to the clone's own columns, so its rows do not read
        ''' through the source table's column objects.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As accTransactionHeader_SelectAllDataTable = CType(MyBase.Clone, accTransactionHeader_SelectAllDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' DataTable calls this when it needs a fresh instance, as in Clone, so the copy is this
        ''' typed class rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New accTransactionHeader_SelectAllDataTable()
        End Function

        ''' <summary>
        ''' Looks up columns by name. If a column name is missing from Columns, the matching field
        ''' becomes Nothing and accessors that use it fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnVoucherDate = MyBase.Columns("VoucherDate")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnvoucherDescriptionsAr = MyBase.Columns("voucherDescriptionsAr")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnDescriptionEn = MyBase.Columns("DescriptionEn")
            Me.columnDueDate = MyBase.Columns("DueDate")
            Me.columntransId = MyBase.Columns("transId")
            Me.columnStatus = MyBase.Columns("Status")
        End Sub

        ''' <summary>
        ''' Column order here fixes the ItemArray order used by the Add overload above. Reordering
        ''' these Add calls would misplace every value passed there.
        ''' </summary>
        Private Sub InitClass()
            Me.columnVoucherDate = New DataColumn("VoucherDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherDate)
            Me.columnVoucherNumber = New DataColumn("VoucherNumber", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
            Me.columnvoucherDescriptionsAr = New DataColumn("voucherDescriptionsAr", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvoucherDescriptionsAr)
            Me.columnDescription = New DataColumn("Description", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnDescriptionEn = New DataColumn("DescriptionEn", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescriptionEn)
            Me.columnDueDate = New DataColumn("DueDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueDate)
            Me.columntransId = New DataColumn("transId", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntransId)
            Me.columnStatus = New DataColumn("Status", GetType(Byte), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            ' Every column is made non-null. The typed row getters do no DBNull checks, which
            ' matches this.
            Me.columnVoucherDate.AllowDBNull = False
            Me.columnVoucherNumber.AllowDBNull = False
            Me.columnvoucherDescriptionsAr.AllowDBNull = False
            Me.columnDescription.AllowDBNull = False
            Me.columnDescriptionEn.AllowDBNull = False
            Me.columnDueDate.AllowDBNull = False
            ' transId is generated by the table and ReadOnly. Assigning it on a row that is
            ' already in the table throws ReadOnlyException, so the transId setter is only usable
            ' before the row is added.
            Me.columntransId.AutoIncrement = True
            Me.columntransId.AllowDBNull = False
            Me.columntransId.ReadOnly = True
            Me.columnStatus.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Creates a detached typed row with all cells at their defaults. It must be filled before
        ''' adding, or the non-null columns reject it.
        ''' </summary>
        Public Function NewaccTransactionHeader_SelectAllRow() As accTransactionHeader_SelectAllRow
            Return CType(Me.NewRow, accTransactionHeader_SelectAllRow)
        End Function

        ''' <summary>
        ''' Called by NewRow and by row loading. Returning the typed row here is what makes the
        ''' CType casts in Item and the event overrides succeed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New accTransactionHeader_SelectAllRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable which row type to use when it allocates row arrays, so they match
        ''' NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(accTransactionHeader_SelectAllRow)
        End Function

        ''' <summary>
        ''' The base call comes first, so DataTable's own RowChanged subscribers run before the
        ''' typed event.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent accTransactionHeader_SelectAllRowChanged(Me, New accTransactionHeader_SelectAllRowChangeEvent(CType(e.Row, accTransactionHeader_SelectAllRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent accTransactionHeader_SelectAllRowChanging(Me, New accTransactionHeader_SelectAllRowChangeEvent(CType(e.Row, accTransactionHeader_SelectAllRow), e.Action))
        End Sub

        ''' <summary>
        ''' For a deleted row the wrapped row is in the Deleted state, so handlers can read RowState
        ''' and Action but not the cell values.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent accTransactionHeader_SelectAllRowDeleted(Me, New accTransactionHeader_SelectAllRowChangeEvent(CType(e.Row, accTransactionHeader_SelectAllRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent accTransactionHeader_SelectAllRowDeleting(Me, New accTransactionHeader_SelectAllRowChangeEvent(CType(e.Row, accTransactionHeader_SelectAllRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove detaches the row at once instead of marking it Deleted, so no pending delete
        ''' is kept for a later update. Row.Delete keeps one.
        ''' </summary>
        Public Sub RemoveaccTransactionHeader_SelectAllRow(ByVal row As accTransactionHeader_SelectAllRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    ''' <summary>
    ''' Typed row created only through the table's NewRowFromBuilder. Each property casts the cell
    ''' to its column's type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class accTransactionHeader_SelectAllRow
        Inherits DataRow

        Private tableaccTransactionHeader_SelectAll As accTransactionHeader_SelectAllDataTable

        ''' <summary>
        ''' The builder comes from the owning table during NewRow, so Me.Table is already set when
        ''' the cast below runs.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Cached so each property reaches the column objects without recasting Me.Table. The
            ' cast throws if a row is built for a different table type.
            Me.tableaccTransactionHeader_SelectAll = CType(Me.Table, accTransactionHeader_SelectAllDataTable)
        End Sub

        Public Property VoucherDate() As Date
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.VoucherDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableaccTransactionHeader_SelectAll.VoucherDateColumn) = value
            End Set
        End Property

        Public Property VoucherNumber() As Integer
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.VoucherNumberColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableaccTransactionHeader_SelectAll.VoucherNumberColumn) = value
            End Set
        End Property

        Public Property voucherDescriptionsAr() As String
            Get
                ' Returns the string as stored. The column rejects DBNull, so a row added to the
                ' table always has a string here.
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.voucherDescriptionsArColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableaccTransactionHeader_SelectAll.voucherDescriptionsArColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableaccTransactionHeader_SelectAll.DescriptionColumn) = value
            End Set
        End Property

        Public Property DescriptionEn() As String
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.DescriptionEnColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableaccTransactionHeader_SelectAll.DescriptionEnColumn) = value
            End Set
        End Property

        Public Property DueDate() As Date
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.DueDateColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableaccTransactionHeader_SelectAll.DueDateColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the generated key. The setter is subject to the column's ReadOnly
        ''' rule, so it throws once the row is in the table and the value changes.
        ''' </summary>
        Public Property transId() As Integer
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.transIdColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableaccTransactionHeader_SelectAll.transIdColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Byte range 0 to 255. A narrowed Integer outside that range throws OverflowException
        ''' before the cell is set.
        ''' </summary>
        Public Property Status() As Byte
            Get
                Return CType(Me(Me.tableaccTransactionHeader_SelectAll.StatusColumn), Byte)
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableaccTransactionHeader_SelectAll.StatusColumn) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Event payload for the select-all table's four row events. It pairs the typed row with the
    ''' DataRowAction reported by DataTable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class accTransactionHeader_SelectAllRowChangeEvent
        Inherits EventArgs

        Private eventRow As accTransactionHeader_SelectAllRow

        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores the arguments without checks. A Nothing row is passed through as is.
        ''' </summary>
        Public Sub New(ByVal row As accTransactionHeader_SelectAllRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As accTransactionHeader_SelectAllRow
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class accTransactionHeader_SelectUncheckedDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Raised after the base OnRowChanging runs, with the row cast to
        ''' accTransactionHeader_SelectUncheckedRow.
        ''' </summary>
        Public Event accTransactionHeader_SelectUncheckedRowChanging As accTransactionHeader_SelectUncheckedRowChangeEventHandler

        Public Event accTransactionHeader_SelectUncheckedRowChanged As accTransactionHeader_SelectUncheckedRowChangeEventHandler

        Public Event accTransactionHeader_SelectUncheckedRowDeleting As accTransactionHeader_SelectUncheckedRowChangeEventHandler

        Public Event accTransactionHeader_SelectUncheckedRowDeleted As accTransactionHeader_SelectUncheckedRowChangeEventHandler

        ''' <summary>
        ''' Same eight columns and the same roles as the select-all table: set in InitClass and
        ''' rebound in InitVars.
        ''' </summary>
        Private columnVoucherDate As DataColumn

        Private columnVoucherNumber As DataColumn

        Private columnvoucherDescriptionsAr As DataColumn

        Private columnDescription As DataColumn

        Private columnDescriptionEn As DataColumn

        Private columnDueDate As DataColumn

        Private columntransId As DataColumn

        Private columnStatus As DataColumn

        ''' <summary>
        ''' Builds the table under its fixed name with the full column schema.
        ''' </summary>
        Friend Sub New()
            MyBase.New("accTransactionHeader_SelectUnchecked")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies settings but no columns, so InitVars must run once columns exist. A source table
        ''' with no DataSet throws NullReferenceException on the comparisons.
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
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property VoucherDateColumn() As DataColumn
            Get
                Return Me.columnVoucherDate
            End Get
        End Property

        Friend ReadOnly Property VoucherNumberColumn() As DataColumn
            Get
                Return Me.columnVoucherNumber
            End Get
        End Property

        Friend ReadOnly Property voucherDescriptionsArColumn() As DataColumn
            Get
                Return Me.columnvoucherDescriptionsAr
            End Get
        End Property

        Friend ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Friend ReadOnly Property DescriptionEnColumn() As DataColumn
            Get
                Return Me.columnDescriptionEn
            End Get
        End Property

        Friend ReadOnly Property DueDateColumn() As DataColumn
            Get
                Return Me.columnDueDate
            End Get
        End Property

        Friend ReadOnly Property transIdColumn() As DataColumn
            Get
                Return Me.columntransId
            End Get
        End Property

        Friend ReadOnly Property StatusColumn() As DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows. An out-of-range index throws, and a row not created by this
        ''' table would fail the cast.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As accTransactionHeader_SelectUncheckedRow
            Get
                Return CType(Me.Rows(index), accTransactionHeader_SelectUncheckedRow)
            End Get
        End Property

        ''' <summary>
        ''' Expects a row made by this table's NewaccTransactionHeader_SelectUncheckedRow, so the
        ''' typed casts elsewhere hold.
        ''' </summary>
        Public Overloads Sub AddaccTransactionHeader_SelectUncheckedRow(ByVal row As accTransactionHeader_SelectUncheckedRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Positional arguments follow the column order from InitClass, with transId left out. A
        ''' Nothing string leaves DBNull, and Rows.Add then rejects the row.
        ''' </summary>
        Public Overloads Function AddaccTransactionHeader_SelectUncheckedRow(ByVal VoucherDate As Date, ByVal VoucherNumber As Integer, ByVal voucherDescriptionsAr As String, ByVal Description As String, ByVal DescriptionEn As String, ByVal DueDate As Date, ByVal Status As Byte) As accTransactionHeader_SelectUncheckedRow
            Dim rowaccTransactionHeader_SelectUncheckedRow As accTransactionHeader_SelectUncheckedRow = CType(Me.NewRow, accTransactionHeader_SelectUncheckedRow)
            ' The Nothing at position seven lets transId take its AutoIncrement value. With the
            ' default seed 0 and step 1, successive adds get 0, 1, 2 and so on.
            rowaccTransactionHeader_SelectUncheckedRow.ItemArray = New Object() {VoucherDate, VoucherNumber, voucherDescriptionsAr, Description, DescriptionEn, DueDate, Nothing, Status}
            Me.Rows.Add(rowaccTransactionHeader_SelectUncheckedRow)
            Return rowaccTransactionHeader_SelectUncheckedRow
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Rebinds the column fields on the clone. Without InitVars, the clone's rows would look up
        ''' cells through the source table's column objects.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As accTransactionHeader_SelectUncheckedDataTable = CType(MyBase.Clone, accTransactionHeader_SelectUncheckedDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New accTransactionHeader_SelectUncheckedDataTable()
        End Function

        ''' <summary>
        ''' Name-based lookup. A renamed column would leave its field Nothing and break the typed
        ''' accessors that use it.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnVoucherDate = MyBase.Columns("VoucherDate")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnvoucherDescriptionsAr = MyBase.Columns("voucherDescriptionsAr")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnDescriptionEn = MyBase.Columns("DescriptionEn")
            Me.columnDueDate = MyBase.Columns("DueDate")
            Me.columntransId = MyBase.Columns("transId")
            Me.columnStatus = MyBase.Columns("Status")
        End Sub

        ''' <summary>
        ''' Adds columns in ItemArray order, then applies the non-null rules. transId is
        ''' additionally made auto-incrementing and read-only.
        ''' </summary>
        Private Sub InitClass()
            Me.columnVoucherDate = New DataColumn("VoucherDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherDate)
            Me.columnVoucherNumber = New DataColumn("VoucherNumber", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
            Me.columnvoucherDescriptionsAr = New DataColumn("voucherDescriptionsAr", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvoucherDescriptionsAr)
            Me.columnDescription = New DataColumn("Description", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnDescriptionEn = New DataColumn("DescriptionEn", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescriptionEn)
            Me.columnDueDate = New DataColumn("DueDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueDate)
            Me.columntransId = New DataColumn("transId", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntransId)
            Me.columnStatus = New DataColumn("Status", GetType(Byte), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnVoucherDate.AllowDBNull = False
            Me.columnVoucherNumber.AllowDBNull = False
            Me.columnvoucherDescriptionsAr.AllowDBNull = False
            Me.columnDescription.AllowDBNull = False
            Me.columnDescriptionEn.AllowDBNull = False
            Me.columnDueDate.AllowDBNull = False
            ' The table generates transId on add. Callers pass no value for it and cannot change
            ' it later.
            Me.columntransId.AutoIncrement = True
            Me.columntransId.AllowDBNull = False
            Me.columntransId.ReadOnly = True
            Me.columnStatus.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached typed row. Fill every non-null column before calling the Add overload
        ''' that takes a row.
        ''' </summary>
        Public Function NewaccTransactionHeader_SelectUncheckedRow() As accTransactionHeader_SelectUncheckedRow
            Return CType(Me.NewRow, accTransactionHeader_SelectUncheckedRow)
        End Function

        ''' <summary>
        ''' Supplies the typed row to NewRow, so every row in this table can be cast to
        ''' accTransactionHeader_SelectUncheckedRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New accTransactionHeader_SelectUncheckedRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(accTransactionHeader_SelectUncheckedRow)
        End Function

        ''' <summary>
        ''' Base handlers run first, then the typed event, each carrying a new event-argument
        ''' object.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent accTransactionHeader_SelectUncheckedRowChanged(Me, New accTransactionHeader_SelectUncheckedRowChangeEvent(CType(e.Row, accTransactionHeader_SelectUncheckedRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent accTransactionHeader_SelectUncheckedRowChanging(Me, New accTransactionHeader_SelectUncheckedRowChangeEvent(CType(e.Row, accTransactionHeader_SelectUncheckedRow), e.Action))
        End Sub

        ''' <summary>
        ''' For deletions, the typed event carries a row whose values are no longer readable. Only
        ''' the row and the Action are reliable in handlers.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent accTransactionHeader_SelectUncheckedRowDeleted(Me, New accTransactionHeader_SelectUncheckedRowChangeEvent(CType(e.Row, accTransactionHeader_SelectUncheckedRow), e.Action))
        End Sub

    End Class

End Class
