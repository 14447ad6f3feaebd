' Defines strongly typed tables, rows and event-argument classes for the report data set, each a
' thin layer over DataTable and DataRow. Each table builds its columns in InitClass, keeps its
' DataColumn objects in private fields, and passes them to its rows through Friend column
' properties. Each row caches its owning table, so every property reads and writes through the
' table's columns. A row is created by NewRow, which calls NewRowFromBuilder and the row's Friend
' constructor, and is then added with an Add method. Each row-change override runs the base
' handler and then raises a typed event that wraps the row and its DataRowAction.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data

Partial Public Class dsReports
    Inherits DataSet

    Partial Public Class rptBrokersStatisticsReportRow
        Inherits DataRow

        ''' <summary>
        ''' The owning table; every property and null helper below reads its column through it, so
        ''' it must point to the table the row belongs to before any member is used.
        ''' </summary>
        Private tablerptBrokersStatisticsReport As rptBrokersStatisticsReportDataTable

        Public Property totalPerchases() As Double
            Get
                ' An empty cell holds DBNull.Value, and casting that to Double throws
                ' InvalidCastException. The catch rethrows it as StrongTypingException and keeps
                ' the original as the inner exception, so callers should test IstotalPerchasesNull
                ' first.
                Try
                    Return CType(Me(Me.tablerptBrokersStatisticsReport.totalPerchasesColumn), Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                ' Assigning a value replaces any DBNull in the cell; use SettotalPerchasesNull to
                ' empty it again.
                Me(Me.tablerptBrokersStatisticsReport.totalPerchasesColumn) = Value
            End Set
        End Property

        Public Property TotalSaledShares() As Long
            Get
                ' The same DBNull guard as totalPerchases, for a Long cell.
                Try
                    Return CType(Me(Me.tablerptBrokersStatisticsReport.TotalSaledSharesColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Long)
                Me(Me.tablerptBrokersStatisticsReport.TotalSaledSharesColumn) = Value
            End Set
        End Property

        Public Property totalSales() As Double
            Get
                ' The same DBNull guard, for a Double cell.
                Try
                    Return CType(Me(Me.tablerptBrokersStatisticsReport.totalSalesColumn), Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tablerptBrokersStatisticsReport.totalSalesColumn) = Value
            End Set
        End Property

        Public Property AccountNumber() As Integer
            Get
                ' The same DBNull guard, for an Integer cell.
                Try
                    Return CType(Me(Me.tablerptBrokersStatisticsReport.AccountNumberColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablerptBrokersStatisticsReport.AccountNumberColumn) = Value
            End Set
        End Property

        Public Property BrokerNameAr() As String
            Get
                ' With Option Strict Off, CType of DBNull to String also throws
                ' InvalidCastException, so an empty cell fails here while an empty string is
                ' returned as it is.
                Try
                    Return CType(Me(Me.tablerptBrokersStatisticsReport.BrokerNameArColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptBrokersStatisticsReport.BrokerNameArColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Tests the current version of the cell for DBNull, so the getter can be avoided. There is
        ''' no typed property for this column in this class.
        ''' </summary>
        Public Function IstotalPerchasedSharesNull() As Boolean
            Return Me.IsNull(Me.tablerptBrokersStatisticsReport.totalPerchasedSharesColumn)
        End Function

        Public Sub SettotalPerchasedSharesNull()
            ' Convert.DBNull is DBNull.Value. Writing it goes through the row indexer, so the
            ' table's change events fire as for any other assignment.
            Me(Me.tablerptBrokersStatisticsReport.totalPerchasedSharesColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each Is...Null and Set...Null pair below follows the same pattern: check for DBNull
        ''' before a getter that would throw, or store DBNull explicitly.
        ''' </summary>
        Public Function IstotalPerchasesNull() As Boolean
            Return Me.IsNull(Me.tablerptBrokersStatisticsReport.totalPerchasesColumn)
        End Function

        Public Sub SettotalPerchasesNull()
            Me(Me.tablerptBrokersStatisticsReport.totalPerchasesColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTotalSaledSharesNull() As Boolean
            Return Me.IsNull(Me.tablerptBrokersStatisticsReport.TotalSaledSharesColumn)
        End Function

        Public Sub SetTotalSaledSharesNull()
            Me(Me.tablerptBrokersStatisticsReport.TotalSaledSharesColumn) = System.Convert.DBNull
        End Sub

        Public Function IstotalSalesNull() As Boolean
            Return Me.IsNull(Me.tablerptBrokersStatisticsReport.totalSalesColumn)
        End Function

        Public Sub SettotalSalesNull()
            Me(Me.tablerptBrokersStatisticsReport.totalSalesColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAccountNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptBrokersStatisticsReport.AccountNumberColumn)
        End Function

        Public Sub SetAccountNumberNull()
            Me(Me.tablerptBrokersStatisticsReport.AccountNumberColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBrokerNameArNull() As Boolean
            Return Me.IsNull(Me.tablerptBrokersStatisticsReport.BrokerNameArColumn)
        End Function

        Public Sub SetBrokerNameArNull()
            Me(Me.tablerptBrokersStatisticsReport.BrokerNameArColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Carries the row and the action for a change event of the broker statistics table.
    ''' DebuggerStepThrough makes the debugger step over its code.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class rptBrokersStatisticsReportRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Both fields are set once in the constructor and only exposed read-only afterwards.
        ''' </summary>
        Private eventRow As rptBrokersStatisticsReportRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As rptBrokersStatisticsReportRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As rptBrokersStatisticsReportRow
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
    ''' Typed table of market classifications: an auto-numbered integer ID used as the primary key,
    ''' plus Arabic and English names that are both required.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class cmnMarketClassificationDataTable
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' The four typed events are raised by the On... overrides below after the base DataTable
        ''' handlers have run.
        ''' </summary>
        Public Event cmnMarketClassificationRowDeleting As cmnMarketClassificationRowChangeEventHandler

        Public Event cmnMarketClassificationRowDeleted As cmnMarketClassificationRowChangeEventHandler

        Public Event cmnMarketClassificationRowChanging As cmnMarketClassificationRowChangeEventHandler

        Public Event cmnMarketClassificationRowChanged As cmnMarketClassificationRowChangeEventHandler

        ''' <summary>
        ''' Column fields are filled by InitClass for a new table, or by InitVars for a table whose
        ''' columns already exist.
        ''' </summary>
        Private columnID As DataColumn

        Private columnMarketClassificationAr As DataColumn

        Private columnMarketClassificationEn As DataColumn

        ''' <summary>
        ''' Names the table and builds its full schema, so a new instance is ready for rows at once.
        ''' </summary>
        Friend Sub New()
            MyBase.New("cmnMarketClassification")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies settings from an untyped table without creating columns. CaseSensitive, Locale
        ''' and Namespace are copied only when they differ from the source table's DataSet, so
        ''' values inherited from a data set are not fixed on this table. The source table must
        ''' belong to a DataSet, or the comparisons throw NullReferenceException.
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

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property MarketClassificationArColumn() As DataColumn
            Get
                Return Me.columnMarketClassificationAr
            End Get
        End Property

        Friend ReadOnly Property MarketClassificationEnColumn() As DataColumn
            Get
                Return Me.columnMarketClassificationEn
            End Get
        End Property

        ''' <summary>
        ''' Casts the untyped row at that position. An index outside the collection throws from the
        ''' Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As cmnMarketClassificationRow
            Get
                Return CType(Me.Rows(index), cmnMarketClassificationRow)
            End Get
        End Property

        ''' <summary>
        ''' The row should come from NewcmnMarketClassificationRow. Rows.Add rejects a row that
        ''' already belongs to a table.
        ''' </summary>
        Public Overloads Sub AddcmnMarketClassificationRow(ByVal row As cmnMarketClassificationRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddcmnMarketClassificationRow(ByVal MarketClassificationAr As String, ByVal MarketClassificationEn As String) As cmnMarketClassificationRow
            Dim rowcmnMarketClassificationRow As cmnMarketClassificationRow = CType(Me.NewRow, cmnMarketClassificationRow)
            ' Nothing in ItemArray leaves the column at its default, so ID gets its auto-increment
            ' value. With the default seed 0 and step 1, two calls on an empty table give IDs 0
            ' and 1. A name passed as Nothing also falls back to DBNull, and Rows.Add then throws
            ' because that column disallows nulls.
            rowcmnMarketClassificationRow.ItemArray = New Object() {Nothing, MarketClassificationAr, MarketClassificationEn}
            Me.Rows.Add(rowcmnMarketClassificationRow)
            Return rowcmnMarketClassificationRow
        End Function

        Public Function FindByID(ByVal ID As Integer) As cmnMarketClassificationRow
            ' Uses the primary key set up in InitClass and returns Nothing when no row has that
            ' ID.
            Return CType(Me.Rows.Find(New Object() {ID}), cmnMarketClassificationRow)
        End Function

        ''' <summary>
        ''' Returns untyped DataRow items, so For Each loops must cast to
        ''' cmnMarketClassificationRow.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            ' The base Clone copies the schema into a new instance made by CreateInstance.
            ' InitVars then re-reads the column fields by name, so rows of the clone use the
            ' clone's own columns.
            Dim cln As cmnMarketClassificationDataTable = CType(MyBase.Clone, cmnMarketClassificationDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            ' Lets base operations such as Clone produce this typed class rather than a plain
            ' DataTable.
            Return New cmnMarketClassificationDataTable
        End Function

        ''' <summary>
        ''' Looks up each column by name. A name missing from Columns leaves that field Nothing, and
        ''' row properties that use it then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = Me.Columns("ID")
            Me.columnMarketClassificationAr = Me.Columns("MarketClassificationAr")
            Me.columnMarketClassificationEn = Me.Columns("MarketClassificationEn")
        End Sub

        Private Sub InitClass()
            ' Each column is added to Columns right after it is created. The constraint below
            ' needs the ID column to be in the table already.
            Me.columnID = New DataColumn("ID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnID)
            Me.columnMarketClassificationAr = New DataColumn("MarketClassificationAr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMarketClassificationAr)
            Me.columnMarketClassificationEn = New DataColumn("MarketClassificationEn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMarketClassificationEn)
            ' The True argument makes ID the primary key, which Rows.Find in FindByID relies on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, True))
            ' ID is auto-numbered, non-null, read-only and unique. Both name columns reject
            ' DBNull, so every committed row carries both strings.
            Me.columnID.AutoIncrement = True
            Me.columnID.AllowDBNull = False
            Me.columnID.ReadOnly = True
            Me.columnID.Unique = True
            Me.columnMarketClassificationAr.AllowDBNull = False
            Me.columnMarketClassificationEn.AllowDBNull = False
        End Sub

        Public Function NewcmnMarketClassificationRow() As cmnMarketClassificationRow
            ' Returns a detached typed row that uses the schema but is not yet in Rows. It must be
            ' passed to AddcmnMarketClassificationRow to be stored.
            Return CType(Me.NewRow, cmnMarketClassificationRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Called by the base NewRow, so every row of this table is created as a
            ' cmnMarketClassificationRow. This makes the casts in the indexer and event overrides
            ' succeed.
            Return New cmnMarketClassificationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            ' Tells the base class which element type to use when it builds arrays of rows.
            Return GetType(cmnMarketClassificationRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base handler runs first, so handlers on the untyped RowChanged event see the
            ' change before the typed event fires. The other three overrides use the same order.
            MyBase.OnRowChanged(e)
            RaiseEvent cmnMarketClassificationRowChanged(Me, New cmnMarketClassificationRowChangeEvent(CType(e.Row, cmnMarketClassificationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent cmnMarketClassificationRowChanging(Me, New cmnMarketClassificationRowChangeEvent(CType(e.Row, cmnMarketClassificationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent cmnMarketClassificationRowDeleted(Me, New cmnMarketClassificationRowChangeEvent(CType(e.Row, cmnMarketClassificationRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent cmnMarketClassificationRowDeleting(Me, New cmnMarketClassificationRowChangeEvent(CType(e.Row, cmnMarketClassificationRow), e.Action))
        End Sub

        Public Sub RemovecmnMarketClassificationRow(ByVal row As cmnMarketClassificationRow)
            ' Rows.Remove detaches the row at once instead of marking it Deleted the way
            ' DataRow.Delete does, so no deletion is kept for a later update.
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row of cmnMarketClassificationDataTable. Its properties read and write cells through
    ''' the table's columns.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class cmnMarketClassificationRow
        Inherits DataRow

        Private tablecmnMarketClassification As cmnMarketClassificationDataTable

        ''' <summary>
        ''' Only the table's NewRowFromBuilder creates rows, so Me.Table can always be cast to the
        ''' typed table here.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablecmnMarketClassification = CType(Me.Table, cmnMarketClassificationDataTable)
        End Sub

        Public Property ID() As Integer
            Get
                ' There is no DBNull guard: an empty cell throws InvalidCastException directly. ID
                ' always has a value once the row is in the table, because the column disallows
                ' nulls.
                Return CType(Me(Me.tablecmnMarketClassification.IDColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablecmnMarketClassification.IDColumn) = Value
            End Set
        End Property

        Public Property MarketClassificationAr() As String
            Get
                ' Both name columns disallow DBNull, so this cast fails only on a cell that has
                ' never been given a value.
                Return CType(Me(Me.tablecmnMarketClassification.MarketClassificationArColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablecmnMarketClassification.MarketClassificationArColumn) = Value
            End Set
        End Property

        Public Property MarketClassificationEn() As String
            Get
                Return CType(Me(Me.tablecmnMarketClassification.MarketClassificationEnColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablecmnMarketClassification.MarketClassificationEnColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the row and the action for a change event of the market classification table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class cmnMarketClassificationRowChangeEvent
        Inherits EventArgs

        Private eventRow As cmnMarketClassificationRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As cmnMarketClassificationRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As cmnMarketClassificationRow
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
    ''' Typed table of sectors. It has the same layout as the market classification table, but its
    ''' auto-numbered primary key is the Sector column.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class prtSectorsDataTable
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' Raised by the On... overrides below after the base handlers have run.
        ''' </summary>
        Public Event prtSectorsRowChanging As prtSectorsRowChangeEventHandler

        Public Event prtSectorsRowDeleted As prtSectorsRowChangeEventHandler

        Public Event prtSectorsRowChanged As prtSectorsRowChangeEventHandler

        Public Event prtSectorsRowDeleting As prtSectorsRowChangeEventHandler

        Private columnSector As DataColumn

        Private columnSectorNameAr As DataColumn

        Private columnSectorNameEn As DataColumn

        Friend Sub New()
            MyBase.New("prtSectors")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies settings only, under the same rules as the market classification copy
        ''' constructor. It needs table.DataSet to be set, and it creates no columns.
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

        Friend ReadOnly Property SectorColumn() As DataColumn
            Get
                Return Me.columnSector
            End Get
        End Property

        Friend ReadOnly Property SectorNameArColumn() As DataColumn
            Get
                Return Me.columnSectorNameAr
            End Get
        End Property

        Friend ReadOnly Property SectorNameEnColumn() As DataColumn
            Get
                Return Me.columnSectorNameEn
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As prtSectorsRow
            Get
                Return CType(Me.Rows(index), prtSectorsRow)
            End Get
        End Property

        Public Overloads Sub AddprtSectorsRow(ByVal row As prtSectorsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddprtSectorsRow(ByVal SectorNameAr As String, ByVal SectorNameEn As String) As prtSectorsRow
            Dim rowprtSectorsRow As prtSectorsRow = CType(Me.NewRow, prtSectorsRow)
            ' Nothing lets Sector take its auto-increment value. For example, two calls on an
            ' empty table with seed 0 and step 1 store Sector 0 and then 1, and FindBySector(1)
            ' returns the second row.
            rowprtSectorsRow.ItemArray = New Object() {Nothing, SectorNameAr, SectorNameEn}
            Me.Rows.Add(rowprtSectorsRow)
            Return rowprtSectorsRow
        End Function

        Public Function FindBySector(ByVal Sector As Integer) As prtSectorsRow
            ' Uses the primary key on Sector and returns Nothing when the value is not present.
            Return CType(Me.Rows.Find(New Object() {Sector}), prtSectorsRow)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            ' InitVars rebinds the column fields to the clone's own columns, as in the
            ' classification table.
            Dim cln As prtSectorsDataTable = CType(MyBase.Clone, prtSectorsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New prtSectorsDataTable
        End Function

        Friend Sub InitVars()
            Me.columnSector = Me.Columns("Sector")
            Me.columnSectorNameAr = Me.Columns("SectorNameAr")
            Me.columnSectorNameEn = Me.Columns("SectorNameEn")
        End Sub

        Private Sub InitClass()
            ' Sector is Int32 and becomes the primary key through the constraint below. It is
            ' auto-numbered, read-only and non-null, and both names are required.
            Me.columnSector = New DataColumn("Sector", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSector)
            Me.columnSectorNameAr = New DataColumn("SectorNameAr", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSectorNameAr)
            Me.columnSectorNameEn = New DataColumn("SectorNameEn", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSectorNameEn)
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSector}, True))
            Me.columnSector.AutoIncrement = True
            Me.columnSector.AllowDBNull = False
            Me.columnSector.ReadOnly = True
            Me.columnSector.Unique = True
            Me.columnSectorNameAr.AllowDBNull = False
            Me.columnSectorNameEn.AllowDBNull = False
        End Sub

        Public Function NewprtSectorsRow() As prtSectorsRow
            Return CType(Me.NewRow, prtSectorsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' Makes NewRow produce prtSectorsRow instances, which the typed indexer and events
            ' depend on.
            Return New prtSectorsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(prtSectorsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base handler runs before the typed event, in the same order as in the other
            ' tables.
            MyBase.OnRowChanged(e)
            RaiseEvent prtSectorsRowChanged(Me, New prtSectorsRowChangeEvent(CType(e.Row, prtSectorsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent prtSectorsRowChanging(Me, New prtSectorsRowChangeEvent(CType(e.Row, prtSectorsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent prtSectorsRowDeleted(Me, New prtSectorsRowChangeEvent(CType(e.Row, prtSectorsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent prtSectorsRowDeleting(Me, New prtSectorsRowChangeEvent(CType(e.Row, prtSectorsRow), e.Action))
        End Sub

        Public Sub RemoveprtSectorsRow(ByVal row As prtSectorsRow)
            ' Detaches the row immediately rather than marking it Deleted.
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class prtSectorsRow
        Inherits DataRow

        Private tableprtSectors As prtSectorsDataTable

        ''' <summary>
        ''' Caches the owning table, so the properties can reach its column fields without casting
        ''' each time.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableprtSectors = CType(Me.Table, prtSectorsDataTable)
        End Sub

        Public Property Sector() As Integer
            Get
                ' There is no DBNull guard; an empty cell throws InvalidCastException. Committed
                ' rows always have a Sector value.
                Return CType(Me(Me.tableprtSectors.SectorColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableprtSectors.SectorColumn) = Value
            End Set
        End Property

        Public Property SectorNameAr() As String
            Get
                Return CType(Me(Me.tableprtSectors.SectorNameArColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableprtSectors.SectorNameArColumn) = Value
            End Set
        End Property

        Public Property SectorNameEn() As String
            Get
                Return CType(Me(Me.tableprtSectors.SectorNameEnColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tableprtSectors.SectorNameEnColumn) = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the row and the action for a change event of the sector table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class prtSectorsRowChangeEvent
        Inherits EventArgs

        Private eventRow As prtSectorsRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As prtSectorsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As prtSectorsRow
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
    Partial Public Class rptCommissionReportDataTable
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' Typed events for the commission report table, declared in the same way as the other
        ''' tables.
        ''' </summary>
        Public Event rptCommissionReportRowDeleting As rptCommissionReportRowChangeEventHandler

        Public Event rptCommissionReportRowDeleted As rptCommissionReportRowChangeEventHandler

        Public Event rptCommissionReportRowChanging As rptCommissionReportRowChangeEventHandler

        Public Event rptCommissionReportRowChanged As rptCommissionReportRowChangeEventHandler

        ''' <summary>
        ''' Column fields for the account number, name, broker commission and market commission
        ''' columns.
        ''' </summary>
        Private columnAccountNumber As DataColumn

        Private columnNameAr As DataColumn

        Private columnBrokerCommission As DataColumn

        Private columnMarketCommission As DataColumn

        ''' <summary>
        ''' Names the table and builds its schema through InitClass, as the other tables do.
        ''' </summary>
        Friend Sub New()
            MyBase.New("rptCommissionReport")
            Me.InitClass()
        End Sub

    End Class

End Class
