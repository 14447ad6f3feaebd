' Defines a strongly typed DataSet: a typed row class for a correction-posting table, an
' event-argument class for that table's row changes, and a set of row-change delegate types for
' many lookup tables. Each row accessor reads or writes a cell by indexing the row with a column
' object taken from the owning table. Getters cast the untyped cell value to the property type.
' Nullable columns turn a DBNull cast failure into a StrongTypingException, so callers should
' check the matching IsXxxNull function before reading. Each event-argument object pairs a row
' with the DataRowAction that happened to it, and the handler delegates deliver it together with
' the sender.
Imports System
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class dsLookup
    Inherits System.Data.DataSet

    Partial Public Class cmnCustomerInterestCorrectionPostingRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning table whose column objects every accessor below uses as the row index, so it
        ''' must refer to that table before any property or null helper is called.
        ''' </summary>
        Private tablecmnCustomerInterestCorrectionPosting As cmnCustomerInterestCorrectionPostingDataTable

        Public Property TypeName() As String
            Get
                ' A DBNull cell cannot be cast to String, so the cast throws InvalidCastException.
                ' The catch rethrows it as StrongTypingException and keeps the original as the
                ' inner exception.
                Try
                    ' For example, a new row whose TypeName was never assigned still holds DBNull,
                    ' so reading this property throws instead of returning Nothing or an empty
                    ' string.
                    Return CType(Me(Me.tablecmnCustomerInterestCorrectionPosting.TypeNameColumn), String)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' The value goes through the DataRow indexer, so the column's own type and
                ' constraint checks apply when it is stored.
                Me(Me.tablecmnCustomerInterestCorrectionPosting.TypeNameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike TypeName and SubAccount, ID has no DBNull guard and no null helpers, so a DBNull
        ''' ID reaches the caller as a plain InvalidCastException.
        ''' </summary>
        Public Property ID() As Integer
            Get
                ' The cell holds a boxed value, and CType unboxes it to Integer.
                Return CType(Me(Me.tablecmnCustomerInterestCorrectionPosting.IDColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tablecmnCustomerInterestCorrectionPosting.IDColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' This property is nullable: it has IsSubAccountNull and SetSubAccountNull helpers, and
        ''' its getter guards against DBNull.
        ''' </summary>
        Public Property SubAccount() As Integer
            Get
                Try
                    ' A stored DBNull makes this cast fail, and the catch below turns that into
                    ' StrongTypingException. Any real integer, including 0, is returned as is.
                    Return CType(Me(Me.tablecmnCustomerInterestCorrectionPosting.SubAccountColumn), Integer)
                Catch e As InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                ' Setting a value replaces a DBNull written earlier by SetSubAccountNull, after
                ' which IsSubAccountNull returns False.
                Me(Me.tablecmnCustomerInterestCorrectionPosting.SubAccountColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Use this check before reading TypeName, so the getter never reaches its DBNull exception
        ''' path.
        ''' </summary>
        Public Function IsTypeNameNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomerInterestCorrectionPosting.TypeNameColumn)
        End Function

        Public Sub SetTypeNameNull()
            ' Convert.DBNull is DBNull.Value. After this call IsTypeNameNull returns True and the
            ' TypeName getter throws until a string is assigned again.
            Me(Me.tablecmnCustomerInterestCorrectionPosting.TypeNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSubAccountNull() As Boolean
            ' Use this check before reading SubAccount, because an Integer property cannot hold a
            ' null.
            Return Me.IsNull(Me.tablecmnCustomerInterestCorrectionPosting.SubAccountColumn)
        End Function

        Public Sub SetSubAccountNull()
            ' Writes DBNull, which is the only way to make this cell null, because the Integer
            ' setter cannot accept one.
            Me(Me.tablecmnCustomerInterestCorrectionPosting.SubAccountColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class cmnCustomerInterestCorrectionPostingRowChangeEvent
        Inherits System.EventArgs

        ''' <summary>
        ''' Set only by the constructor and exposed through read-only properties, so a handler sees
        ''' the same row for the whole event.
        ''' </summary>
        Private eventRow As cmnCustomerInterestCorrectionPostingRow

        ''' <summary>
        ''' The DataRowAction that happened to the row, such as Add, Change or Delete, as given by
        ''' whoever raises the event.
        ''' </summary>
        Private eventAction As DataRowAction

        ''' <summary>
        ''' Stores both arguments without checking them, so a null row is passed on unchanged to
        ''' handlers.
        ''' </summary>
        Public Sub New(ByVal row As cmnCustomerInterestCorrectionPostingRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As cmnCustomerInterestCorrectionPostingRow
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
    ''' Each delegate below has the same sender-and-args shape and is tied to its own
    ''' XxxRowChangeEvent type, so a handler for one table cannot be attached to another table's
    ''' event.
    ''' </summary>
    Public Delegate Sub GetChartsOfAccountsRowChangeEventHandler(ByVal sender As Object, ByVal e As GetChartsOfAccountsRowChangeEvent)

    Public Delegate Sub MarginDepTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As MarginDepTypeRowChangeEvent)

    Public Delegate Sub SelectVoucherTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As SelectVoucherTypesRowChangeEvent)

    ''' <summary>
    ''' accBanksCaches and accBanksCachesTypes are separate delegate types from accBanksCashesTypes
    ''' below, because their spellings differ. Each must be used with its own event-argument class.
    ''' </summary>
    Public Delegate Sub accBanksCachesRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksCachesRowChangeEvent)

    Public Delegate Sub accBanksCachesTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksCachesTypesRowChangeEvent)

    Public Delegate Sub accBanksCashesTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksCashesTypesRowChangeEvent)

    Public Delegate Sub accBanksRowChangeEventHandler(ByVal sender As Object, ByVal e As accBanksRowChangeEvent)

    Public Delegate Sub accCachsRowChangeEventHandler(ByVal sender As Object, ByVal e As accCachsRowChangeEvent)

    Public Delegate Sub accNodesRowChangeEventHandler(ByVal sender As Object, ByVal e As accNodesRowChangeEvent)

    Public Delegate Sub accVoucherTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As accVoucherTypesRowChangeEvent)

    Public Delegate Sub brkAccountTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As brkAccountTypesRowChangeEvent)

    Public Delegate Sub brkCustomersClassificationRowChangeEventHandler(ByVal sender As Object, ByVal e As brkCustomersClassificationRowChangeEvent)

    Public Delegate Sub brkVoucherTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As brkVoucherTypesRowChangeEvent)

    Public Delegate Sub cmnBanksRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBanksRowChangeEvent)

    Public Delegate Sub cmnBondsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBondsRowChangeEvent)

    Public Delegate Sub cmnBrokersRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnBrokersRowChangeEvent)

    Public Delegate Sub cmnCountriesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCountriesRowChangeEvent)

    Public Delegate Sub cmnCurrenciesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCurrenciesRowChangeEvent)

    Public Delegate Sub cmnCustomerInterestAccountTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomerInterestAccountTypesRowChangeEvent)

    Public Delegate Sub cmnCustomerInterestAccountTypes_AllRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomerInterestAccountTypes_AllRowChangeEvent)

    Public Delegate Sub cmnCustomerInterestAccountTypes_CustomersRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomerInterestAccountTypes_CustomersRowChangeEvent)

    ''' <summary>
    ''' Handlers of this delegate receive the event-argument class defined above and read its Row
    ''' and Action properties.
    ''' </summary>
    Public Delegate Sub cmnCustomerInterestCorrectionPostingRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomerInterestCorrectionPostingRowChangeEvent)

    Public Delegate Sub cmnCustomersInterestDetails_listRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterestDetails_listRowChangeEvent)

    Public Delegate Sub cmnFundTransTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnFundTransTypesRowChangeEvent)

    Public Delegate Sub cmnFundsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnFundsRowChangeEvent)

    Public Delegate Sub cmnHolidaysTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnHolidaysTypesRowChangeEvent)

    Public Delegate Sub cmnInterestPeriodsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInterestPeriodsRowChangeEvent)

    Public Delegate Sub cmnInternationalAccountTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalAccountTypesRowChangeEvent)

    ''' <summary>
    ''' cmnInternationalAccount_Types is a different type from cmnInternationalAccountTypes above,
    ''' because the names differ only by the underscore.
    ''' </summary>
    Public Delegate Sub cmnInternationalAccount_TypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalAccount_TypesRowChangeEvent)

    Public Delegate Sub cmnInternationalMarketCustomersRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketCustomersRowChangeEvent)

    Public Delegate Sub cmnInternationalMarketsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMarketsRowChangeEvent)

    ''' <summary>
    ''' cmnInternational_Markets and cmnInternationalMarkets are likewise separate delegate types,
    ''' so each event must use the one whose name matches it exactly.
    ''' </summary>
    Public Delegate Sub cmnInternational_MarketsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternational_MarketsRowChangeEvent)

    Public Delegate Sub cmnMarketClassificationRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnMarketClassificationRowChangeEvent)

    Public Delegate Sub cmnMarketsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnMarketsRowChangeEvent)

    Public Delegate Sub cmnMonthCalendarRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnMonthCalendarRowChangeEvent)

    Public Delegate Sub cmnOptionsPositionTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsPositionTypesRowChangeEvent)

    Public Delegate Sub cmnOptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsRowChangeEvent)

    Public Delegate Sub cmnOptionsTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsTypeRowChangeEvent)

    Public Delegate Sub cmnRegionsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnRegionsRowChangeEvent)

    Public Delegate Sub cmnSecuritiesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnSecuritiesRowChangeEvent)

    Public Delegate Sub cmnTransactionTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnTransactionTypesRowChangeEvent)

    Public Delegate Sub prtAssetTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtAssetTypesRowChangeEvent)

    Public Delegate Sub prtInvestmentTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtInvestmentTypesRowChangeEvent)

    Public Delegate Sub prtMarketsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtMarketsRowChangeEvent)

    Public Delegate Sub prtPortfolioTamplatesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioTamplatesRowChangeEvent)

    Public Delegate Sub prtPortfolioTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As prtPortfolioTypesRowChangeEvent)

    Public Delegate Sub prtSectorsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSectorsRowChangeEvent)

    ''' <summary>
    ''' This is the last delegate declaration. It follows the same pattern, taking
    ''' prtSubSectorsRowChangeEvent as its argument type.
    ''' </summary>
    Public Delegate Sub prtSubSectorsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSubSectorsRowChangeEvent)

End Class
