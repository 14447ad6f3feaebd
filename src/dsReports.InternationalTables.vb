' Typed ADO.NET tables hold rows for international broker and commission reports inside the
' dsReports DataSet. Each shown table has a row class whose properties read and write cells
' through the column fields that the table keeps. A shown event-args class carries the row and
' action for each typed event. When a row is created, NewRow calls NewRowFromBuilder, which builds
' the typed row, and the row's constructor caches its owning table so the property accessors can
' find their columns. The parameterless constructor creates those column fields through InitClass,
' and Clone rebinds them through InitVars. The DataTable row-event overrides run the base handling
' first and then raise typed events carrying the cast row.
Option Strict Off
Option Explicit On

Partial Public Class dsReports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class cmnInternationalMArketsSummaryDataTable
        Inherits Global.System.Data.DataTable
        
        ''' <summary>
        ''' Handlers receive the row already cast to cmnInternationalMArketsSummaryRow, so they need
        ''' no DataRow cast of their own.
        ''' </summary>
        Public Event cmnInternationalMArketsSummaryRowChanging As cmnInternationalMArketsSummaryRowChangeEventHandler
        
        Public Event cmnInternationalMArketsSummaryRowDeleted As cmnInternationalMArketsSummaryRowChangeEventHandler
        
        Public Event cmnInternationalMArketsSummaryRowDeleting As cmnInternationalMArketsSummaryRowChangeEventHandler
        
        ''' <summary>
        ''' The base call comes first so DataTable's own RowChanging subscribers run before the
        ''' typed event. The CType succeeds only because rows of this table are created as
        ''' cmnInternationalMArketsSummaryRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent cmnInternationalMArketsSummaryRowChanging(Me, New cmnInternationalMArketsSummaryRowChangeEvent(CType(e.Row,cmnInternationalMArketsSummaryRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Deleted fires after the row is marked deleted, so handlers reading current values
        ''' through the typed properties will hit a deleted-row error; use DataRowVersion.Original
        ''' instead.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent cmnInternationalMArketsSummaryRowDeleted(Me, New cmnInternationalMArketsSummaryRowChangeEvent(CType(e.Row,cmnInternationalMArketsSummaryRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent cmnInternationalMArketsSummaryRowDeleting(Me, New cmnInternationalMArketsSummaryRowChangeEvent(CType(e.Row,cmnInternationalMArketsSummaryRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove discards the row entirely rather than marking it Deleted, so no pending
        ''' delete remains for a later update to send.
        ''' </summary>
        Public Sub RemovecmnInternationalMArketsSummaryRow(ByVal row As cmnInternationalMArketsSummaryRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    ''' <summary>
    ''' The row class exposes the columns as typed properties. The DebuggerStepThrough attribute
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class cmnInternationalMArketsSummaryRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached once in the constructor so each property can reach the column objects without
        ''' recasting Me.Table on every access.
        ''' </summary>
        Private tablecmnInternationalMArketsSummary As cmnInternationalMArketsSummaryDataTable
        
        ''' <summary>
        ''' Friend, so rows can only be built by the table's NewRowFromBuilder through NewRow. The
        ''' cast assumes the builder belongs to a cmnInternationalMArketsSummaryDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecmnInternationalMArketsSummary = CType(Me.Table,cmnInternationalMArketsSummaryDataTable)
        End Sub
        
        Public Property Broker() As Integer
            Get
                ' Reading a DBNull cell makes CType throw InvalidCastException, which is rethrown
                ' as StrongTypingException with the original as inner exception. Callers should
                ' test IsBrokerNull first.
                Try 
                    Return CType(Me(Me.tablecmnInternationalMArketsSummary.BrokerColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning an Integer stores it boxed. The only way to clear this cell through
                ' the typed API is SetBrokerNull.
                Me(Me.tablecmnInternationalMArketsSummary.BrokerColumn) = value
            End Set
        End Property
        
        Public Property Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalMArketsSummary.CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.CurrencyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Broker, Currency and Ticker, this getter has no DBNull guard, so a null cell
        ''' surfaces as a plain InvalidCastException. The same applies to the other unguarded
        ''' properties below.
        ''' </summary>
        Public Property BrkCommPerchases() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.BrkCommPerchasesColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.BrkCommPerchasesColumn) = value
            End Set
        End Property
        
        Public Property CustCommPerchases() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.CustCommPerchasesColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.CustCommPerchasesColumn) = value
            End Set
        End Property
        
        Public Property CustCommSelling() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.CustCommSellingColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.CustCommSellingColumn) = value
            End Set
        End Property
        
        Public Property BrkCommSilling() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.BrkCommSillingColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.BrkCommSillingColumn) = value
            End Set
        End Property
        
        Public Property BrokerNameAr() As String
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.BrokerNameArColumn),String)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.BrokerNameArColumn) = value
            End Set
        End Property
        
        Public Property BrokerNameEn() As String
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.BrokerNameEnColumn),String)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.BrokerNameEnColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same guarded pattern as Broker: a DBNull Ticker raises StrongTypingException, and
        ''' IsTickerNull is the check to use before reading.
        ''' </summary>
        Public Property Ticker() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalMArketsSummary.TickerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.TickerColumn) = value
            End Set
        End Property
        
        Public Property AccountNumber() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalMArketsSummary.AccountNumberColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalMArketsSummary.AccountNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tests the cell for DBNull without casting, so it never throws for a null value. It is
        ''' the intended guard before reading Broker.
        ''' </summary>
        Public Function IsBrokerNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalMArketsSummary.BrokerColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull.Value through the indexer. This raises the row-changing events like any
        ''' other assignment and fails if the column disallows nulls.
        ''' </summary>
        Public Sub SetBrokerNull()
            Me(Me.tablecmnInternationalMArketsSummary.BrokerColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCurrencyNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalMArketsSummary.CurrencyColumn)
        End Function
        
        Public Sub SetCurrencyNull()
            Me(Me.tablecmnInternationalMArketsSummary.CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTickerNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalMArketsSummary.TickerColumn)
        End Function
        
        Public Sub SetTickerNull()
            Me(Me.tablecmnInternationalMArketsSummary.TickerColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    ''' <summary>
    ''' Event payload for the typed row events. Both fields are set only in the constructor and
    ''' exposed read-only, so a handler cannot swap the row or action.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class cmnInternationalMArketsSummaryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As cmnInternationalMArketsSummaryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Action tells handlers which operation triggered the event, such as Add, Change or
        ''' Delete, so one handler can serve several events.
        ''' </summary>
        Public Sub New(ByVal row As cmnInternationalMArketsSummaryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As cmnInternationalMArketsSummaryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed table for the US commission report: ten columns, a typed indexer, typed add and
    ''' remove, and typed row events. It implements IEnumerable so For Each walks its rows directly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class rptInternationalBrokersCommissiom_USDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is assigned in InitClass or InitVars. The row properties index cells
        ''' through these fields, so they must point to columns in this table's own Columns
        ''' collection.
        ''' </summary>
        Private columnAccountNumber As Global.System.Data.DataColumn
        
        Private columnTicker As Global.System.Data.DataColumn
        
        Private columnBrokerNameAr As Global.System.Data.DataColumn
        
        Private columnBrokerNameEn As Global.System.Data.DataColumn
        
        Private columnNameAr As Global.System.Data.DataColumn
        
        Private columnNameEn As Global.System.Data.DataColumn
        
        Private columnSharesCommission As Global.System.Data.DataColumn
        
        Private columnValueCommission As Global.System.Data.DataColumn
        
        Private columnSharesPrice As Global.System.Data.DataColumn
        
        Private columnMinCommission As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds an empty table named rptInternationalBrokersCommissiom_US with its full column
        ''' schema from InitClass. CreateInstance also relies on this constructor.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptInternationalBrokersCommissiom_US")
            Me.InitClass
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from an existing table. No columns or rows are copied,
        ''' and InitClass is not run, so the column fields stay unset until InitVars is called. The
        ''' source table must belong to a DataSet, because its DataSet settings are read.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity is copied only when the source overrides its DataSet's setting.
            ' Otherwise the new table keeps following the DataSet it joins.
            If (table.CaseSensitive<>table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name, so two CultureInfo objects for, say, "en-US" count as
            ' equal and the DataSet's locale stays inherited.
            If (table.Locale.ToString<>table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace<>table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' These three settings have no DataSet-level counterpart to inherit, so they are
            ' copied unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
        
        ''' <summary>
        ''' Hidden from designers and property grids. It simply reports Rows.Count, including rows
        ''' marked Deleted but not yet accepted.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Friend so that the row class, which is in the same assembly, can index cells by column
        ''' object rather than by name.
        ''' </summary>
        Friend ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property
        
        Friend ReadOnly Property TickerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTicker
            End Get
        End Property
        
        Friend ReadOnly Property BrokerNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBrokerNameAr
            End Get
        End Property
        
        Friend ReadOnly Property BrokerNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBrokerNameEn
            End Get
        End Property
        
        Friend ReadOnly Property NameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNameAr
            End Get
        End Property
        
        Friend ReadOnly Property NameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNameEn
            End Get
        End Property
        
        Friend ReadOnly Property SharesCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharesCommission
            End Get
        End Property
        
        Friend ReadOnly Property ValueCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValueCommission
            End Get
        End Property
        
        Friend ReadOnly Property SharesPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSharesPrice
            End Get
        End Property
        
        Friend ReadOnly Property MinCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMinCommission
            End Get
        End Property
        
        ''' <summary>
        ''' These typed events fire from the OnRow overrides below after the base DataTable events,
        ''' with the row cast to rptInternationalBrokersCommissiom_USRow.
        ''' </summary>
        Public Event rptInternationalBrokersCommissiom_USRowDeleted As rptInternationalBrokersCommissiom_USRowChangeEventHandler
        
        Public Event rptInternationalBrokersCommissiom_USRowDeleting As rptInternationalBrokersCommissiom_USRowChangeEventHandler
        
        Public Event rptInternationalBrokersCommissiom_USRowChanging As rptInternationalBrokersCommissiom_USRowChangeEventHandler
        
        Public Event rptInternationalBrokersCommissiom_USRowChanged As rptInternationalBrokersCommissiom_USRowChangeEventHandler
        
        ''' <summary>
        ''' Positional access into Rows with a cast to the typed row. An index outside 0 to Count-1
        ''' throws from the DataRowCollection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptInternationalBrokersCommissiom_USRow
            Get
                Return CType(Me.Rows(index),rptInternationalBrokersCommissiom_USRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Adds a row that already exists. It must have come from this table's
        ''' NewrptInternationalBrokersCommissiom_USRow and still be detached, or Rows.Add throws.
        ''' </summary>
        Public Overloads Sub AddrptInternationalBrokersCommissiom_USRow(ByVal row As rptInternationalBrokersCommissiom_USRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call and returns it. The parameters map to columns
        ''' purely by position, in the order InitClass adds them.
        ''' </summary>
        Public Overloads Function AddrptInternationalBrokersCommissiom_USRow(ByVal AccountNumber As Integer, ByVal Ticker As String, ByVal BrokerNameAr As String, ByVal BrokerNameEn As String, ByVal NameAr As String, ByVal NameEn As String, ByVal SharesCommission As Double, ByVal ValueCommission As Double, ByVal SharesPrice As Double, ByVal MinCommission As Double) As rptInternationalBrokersCommissiom_USRow
            Dim rowrptInternationalBrokersCommissiom_USRow As rptInternationalBrokersCommissiom_USRow = CType(Me.NewRow,rptInternationalBrokersCommissiom_USRow)
            ' Array order must match column order: AccountNumber at 0, Ticker at 1, and so on up
            ' to MinCommission at 9. For example, passing 1001 as AccountNumber lands in
            ' ItemArray(0), the AccountNumber column.
            Dim columnValuesArray() As Object = New Object() {AccountNumber, Ticker, BrokerNameAr, BrokerNameEn, NameAr, NameEn, SharesCommission, ValueCommission, SharesPrice, MinCommission}
            ' ItemArray assigns every column at once and checks the values against the column
            ' types and AllowDBNull. A bad value throws here, before the row is added to Rows.
            rowrptInternationalBrokersCommissiom_USRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptInternationalBrokersCommissiom_USRow)
            Return rowrptInternationalBrokersCommissiom_USRow
        End Function
        
        ''' <summary>
        ''' Returns the DataRowCollection's enumerator, so For Each yields untyped items that must
        ''' be cast to rptInternationalBrokersCommissiom_USRow.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone copies the schema but no rows. It creates the new instance through
        ''' CreateInstance, which is why the cast to this type succeeds.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptInternationalBrokersCommissiom_USDataTable = CType(MyBase.Clone,rptInternationalBrokersCommissiom_USDataTable)
            ' Rebinds the column fields by name to the clone's own DataColumn objects. This keeps
            ' the clone's rows from indexing through columns of the original table.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' DataTable base logic such as Clone calls this factory, so it must return this typed
        ''' class for typed casts to work.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptInternationalBrokersCommissiom_USDataTable
        End Function
        
        ''' <summary>
        ''' Looks columns up by name. DataColumnCollection returns Nothing for an unknown name, so a
        ''' renamed column leaves its field Nothing and later accessors fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnTicker = MyBase.Columns("Ticker")
            Me.columnBrokerNameAr = MyBase.Columns("BrokerNameAr")
            Me.columnBrokerNameEn = MyBase.Columns("BrokerNameEn")
            Me.columnNameAr = MyBase.Columns("NameAr")
            Me.columnNameEn = MyBase.Columns("NameEn")
            Me.columnSharesCommission = MyBase.Columns("SharesCommission")
            Me.columnValueCommission = MyBase.Columns("ValueCommission")
            Me.columnSharesPrice = MyBase.Columns("SharesPrice")
            Me.columnMinCommission = MyBase.Columns("MinCommission")
        End Sub
        
        ''' <summary>
        ''' Creates the ten columns in a fixed order. That order defines the ItemArray positions
        ''' used by AddrptInternationalBrokersCommissiom_USRow. MappingType.Element writes each
        ''' column as a child element when the table is saved as XML.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnTicker = New Global.System.Data.DataColumn("Ticker", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTicker)
            Me.columnBrokerNameAr = New Global.System.Data.DataColumn("BrokerNameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrokerNameAr)
            Me.columnBrokerNameEn = New Global.System.Data.DataColumn("BrokerNameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrokerNameEn)
            Me.columnNameAr = New Global.System.Data.DataColumn("NameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameAr)
            Me.columnNameEn = New Global.System.Data.DataColumn("NameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameEn)
            Me.columnSharesCommission = New Global.System.Data.DataColumn("SharesCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharesCommission)
            Me.columnValueCommission = New Global.System.Data.DataColumn("ValueCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueCommission)
            Me.columnSharesPrice = New Global.System.Data.DataColumn("SharesPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSharesPrice)
            Me.columnMinCommission = New Global.System.Data.DataColumn("MinCommission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinCommission)
            ' Every column except Ticker rejects DBNull. That is why Ticker is the only column
            ' here with a guarded getter and IsTickerNull/SetTickerNull helpers.
            Me.columnAccountNumber.AllowDBNull = false
            Me.columnBrokerNameAr.AllowDBNull = false
            Me.columnBrokerNameEn.AllowDBNull = false
            Me.columnNameAr.AllowDBNull = false
            Me.columnNameEn.AllowDBNull = false
            Me.columnSharesCommission.AllowDBNull = false
            Me.columnValueCommission.AllowDBNull = false
            Me.columnSharesPrice.AllowDBNull = false
            Me.columnMinCommission.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row with the table's schema. It is not part of the table until
        ''' passed to AddrptInternationalBrokersCommissiom_USRow.
        ''' </summary>
        Public Function NewrptInternationalBrokersCommissiom_USRow() As rptInternationalBrokersCommissiom_USRow
            Return CType(Me.NewRow,rptInternationalBrokersCommissiom_USRow)
        End Function
        
        ''' <summary>
        ''' NewRow calls this override, which makes every row of this table a
        ''' rptInternationalBrokersCommissiom_USRow. The casts in the indexer and the event
        ''' overrides depend on it.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptInternationalBrokersCommissiom_USRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to DataTable so that rows it creates itself use this type.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptInternationalBrokersCommissiom_USRow)
        End Function
        
        ''' <summary>
        ''' Changed fires after the new values are in place, so handlers can read the updated typed
        ''' properties.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptInternationalBrokersCommissiom_USRowChanged(Me, New rptInternationalBrokersCommissiom_USRowChangeEvent(CType(e.Row,rptInternationalBrokersCommissiom_USRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Changing fires before the change is committed. An exception thrown by a handler stops
        ''' the change from being applied.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptInternationalBrokersCommissiom_USRowChanging(Me, New rptInternationalBrokersCommissiom_USRowChangeEvent(CType(e.Row,rptInternationalBrokersCommissiom_USRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptInternationalBrokersCommissiom_USRowDeleted(Me, New rptInternationalBrokersCommissiom_USRowChangeEvent(CType(e.Row,rptInternationalBrokersCommissiom_USRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptInternationalBrokersCommissiom_USRowDeleting(Me, New rptInternationalBrokersCommissiom_USRowChangeEvent(CType(e.Row,rptInternationalBrokersCommissiom_USRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Like its counterpart in the summary table, this removes and discards the row instead of
        ''' marking it Deleted.
        ''' </summary>
        Public Sub RemoverptInternationalBrokersCommissiom_USRow(ByVal row As rptInternationalBrokersCommissiom_USRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    ''' <summary>
    ''' Typed row for the US commission table. Non-null columns are read with a direct cast, and
    ''' only Ticker carries a DBNull guard.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class rptInternationalBrokersCommissiom_USRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptInternationalBrokersCommissiom_US As rptInternationalBrokersCommissiom_USDataTable
        
        ''' <summary>
        ''' Friend and builder-based, so only NewRowFromBuilder creates these rows. Caching the cast
        ''' table lets each accessor reach its column object directly.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptInternationalBrokersCommissiom_US = CType(Me.Table,rptInternationalBrokersCommissiom_USDataTable)
        End Sub
        
        ''' <summary>
        ''' AccountNumber disallows DBNull, so the direct cast is only exposed to a null cell on a
        ''' row that has not yet been filled.
        ''' </summary>
        Public Property AccountNumber() As Integer
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.AccountNumberColumn),Integer)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.AccountNumberColumn) = value
            End Set
        End Property
        
        Public Property Ticker() As String
            Get
                ' Ticker is the one nullable column. A DBNull value is turned into
                ' StrongTypingException, so check IsTickerNull first.
                Try 
                    Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.TickerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.TickerColumn) = value
            End Set
        End Property
        
        Public Property BrokerNameAr() As String
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.BrokerNameArColumn),String)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.BrokerNameArColumn) = value
            End Set
        End Property
        
        Public Property BrokerNameEn() As String
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.BrokerNameEnColumn),String)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.BrokerNameEnColumn) = value
            End Set
        End Property
        
        Public Property NameAr() As String
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.NameArColumn),String)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.NameArColumn) = value
            End Set
        End Property
        
        Public Property NameEn() As String
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.NameEnColumn),String)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.NameEnColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Double columns are cast directly. Assigning a value stores it boxed, and it must
        ''' stay a Double because the column type is Double.
        ''' </summary>
        Public Property SharesCommission() As Double
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.SharesCommissionColumn),Double)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.SharesCommissionColumn) = value
            End Set
        End Property
        
        Public Property ValueCommission() As Double
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.ValueCommissionColumn),Double)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.ValueCommissionColumn) = value
            End Set
        End Property
        
        Public Property SharesPrice() As Double
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.SharesPriceColumn),Double)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.SharesPriceColumn) = value
            End Set
        End Property
        
        Public Property MinCommission() As Double
            Get
                Return CType(Me(Me.tablerptInternationalBrokersCommissiom_US.MinCommissionColumn),Double)
            End Get
            Set
                Me(Me.tablerptInternationalBrokersCommissiom_US.MinCommissionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tests for DBNull without casting, so this never throws.
        ''' </summary>
        Public Function IsTickerNull() As Boolean
            Return Me.IsNull(Me.tablerptInternationalBrokersCommissiom_US.TickerColumn)
        End Function
        
        ''' <summary>
        ''' Allowed only because Ticker is the column left with AllowDBNull true. The same
        ''' assignment on any other column here throws NoNullAllowedException.
        ''' </summary>
        Public Sub SetTickerNull()
            Me(Me.tablerptInternationalBrokersCommissiom_US.TickerColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the typed row and its DataRowAction for the four typed events of the US commission
    ''' table. Both values are fixed at construction.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class rptInternationalBrokersCommissiom_USRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptInternationalBrokersCommissiom_USRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As rptInternationalBrokersCommissiom_USRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As rptInternationalBrokersCommissiom_USRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class rptInternationalBrokersCommissiomDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnAccountNumber As Global.System.Data.DataColumn
        
        Private columnTicker As Global.System.Data.DataColumn
        
        Private columnBrokerNameAr As Global.System.Data.DataColumn
        
        Private columnBrokerNameEn As Global.System.Data.DataColumn
        
        Private columnNameAr As Global.System.Data.DataColumn
        
        Private columnNameEn As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Paired with columnMinValue, these hold a value range alongside the Commission and
        ''' MinCommission figures for each row.
        ''' </summary>
        Private columnMaxValue As Global.System.Data.DataColumn
        
        Private columnMinValue As Global.System.Data.DataColumn
        
        Private columnCommission As Global.System.Data.DataColumn
        
        Private columnMinCommission As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds an empty table named rptInternationalBrokersCommissiom and creates its columns
        ''' through InitClass.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptInternationalBrokersCommissiom")
            Me.InitClass
        End Sub
        
        ''' <summary>
        ''' Follows the same rules as the US table's copy constructor: CaseSensitive, Locale and
        ''' Namespace are copied only when they differ from the source's DataSet, and no columns or
        ''' rows are copied.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive<>table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString<>table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace<>table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
        
        ''' <summary>
        ''' Hidden from designers. It returns Rows.Count, which includes rows pending deletion.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Friend accessor that the row class uses to index the AccountNumber cell by column
        ''' object.
        ''' </summary>
        Friend ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property
        
        ''' <summary>
        ''' These typed events carry the row cast to this table's row type. Handlers see them after
        ''' the base DataTable events of the same kind.
        ''' </summary>
        Public Event rptInternationalBrokersCommissiomRowChanging As rptInternationalBrokersCommissiomRowChangeEventHandler
        
        Public Event rptInternationalBrokersCommissiomRowDeleted As rptInternationalBrokersCommissiomRowChangeEventHandler
        
        Public Event rptInternationalBrokersCommissiomRowChanged As rptInternationalBrokersCommissiomRowChangeEventHandler
        
        Public Event rptInternationalBrokersCommissiomRowDeleting As rptInternationalBrokersCommissiomRowChangeEventHandler
        
    End Class
    
End Class
