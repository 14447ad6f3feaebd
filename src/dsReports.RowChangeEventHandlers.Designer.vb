Option Strict Off
Option Explicit On

Partial Public Class dsReports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class cmnCustomersInterest_FacilitiesRow
        Inherits Global.System.Data.DataRow
        
        Private tablecmnCustomersInterest_Facilities As cmnCustomersInterest_FacilitiesDataTable
        
        
        Public Property HasFacilities() As Boolean
            Get
                Return CType(Me(Me.tablecmnCustomersInterest_Facilities.HasFacilitiesColumn),Boolean)
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.HasFacilitiesColumn) = value
            End Set
        End Property
        
        Public Property CreditLimit() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecmnCustomersInterest_Facilities.CreditLimitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.CreditLimitColumn) = value
            End Set
        End Property
        
        Public Property ExcessInterest() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecmnCustomersInterest_Facilities.ExcessInterestColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.ExcessInterestColumn) = value
            End Set
        End Property
        
        Public Property AccountName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnCustomersInterest_Facilities.AccountNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.AccountNameColumn) = value
            End Set
        End Property
        
        Public Property FacilitiesBeginingDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecmnCustomersInterest_Facilities.FacilitiesBeginingDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.FacilitiesBeginingDateColumn) = value
            End Set
        End Property
        
        Public Property FacilitiesEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablecmnCustomersInterest_Facilities.FacilitiesEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.FacilitiesEndDateColumn) = value
            End Set
        End Property
        
        Public Property AccountNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnCustomersInterest_Facilities.AccountNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnCustomersInterest_Facilities.AccountNumberColumn) = value
            End Set
        End Property
        
        Public Function IsCreditLimitNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomersInterest_Facilities.CreditLimitColumn)
        End Function
        
        Public Sub SetCreditLimitNull()
            Me(Me.tablecmnCustomersInterest_Facilities.CreditLimitColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsExcessInterestNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomersInterest_Facilities.ExcessInterestColumn)
        End Function
        
        Public Sub SetExcessInterestNull()
            Me(Me.tablecmnCustomersInterest_Facilities.ExcessInterestColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAccountNameNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomersInterest_Facilities.AccountNameColumn)
        End Function
        
        Public Sub SetAccountNameNull()
            Me(Me.tablecmnCustomersInterest_Facilities.AccountNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFacilitiesBeginingDateNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomersInterest_Facilities.FacilitiesBeginingDateColumn)
        End Function
        
        Public Sub SetFacilitiesBeginingDateNull()
            Me(Me.tablecmnCustomersInterest_Facilities.FacilitiesBeginingDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFacilitiesEndDateNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomersInterest_Facilities.FacilitiesEndDateColumn)
        End Function
        
        Public Sub SetFacilitiesEndDateNull()
            Me(Me.tablecmnCustomersInterest_Facilities.FacilitiesEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAccountNumberNull() As Boolean
            Return Me.IsNull(Me.tablecmnCustomersInterest_Facilities.AccountNumberColumn)
        End Function
        
        Public Sub SetAccountNumberNull()
            Me(Me.tablecmnCustomersInterest_Facilities.AccountNumberColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class cmnCustomersInterest_FacilitiesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As cmnCustomersInterest_FacilitiesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As cmnCustomersInterest_FacilitiesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As cmnCustomersInterest_FacilitiesRow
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
    
    Public Delegate Sub GetAccountingTransactionRowChangeEventHandler(ByVal sender As Object, ByVal e As GetAccountingTransactionRowChangeEvent)
    
    Public Delegate Sub GetChartsOfAccountsRowChangeEventHandler(ByVal sender As Object, ByVal e As GetChartsOfAccountsRowChangeEvent)
    
    Public Delegate Sub StatementOfAccountsWithInterestRowChangeEventHandler(ByVal sender As Object, ByVal e As StatementOfAccountsWithInterestRowChangeEvent)
    
    Public Delegate Sub accCashDepositionRowChangeEventHandler(ByVal sender As Object, ByVal e As accCashDepositionRowChangeEvent)
    
    Public Delegate Sub accChequeDepositionRowChangeEventHandler(ByVal sender As Object, ByVal e As accChequeDepositionRowChangeEvent)
    
    Public Delegate Sub accTransfersDepositionRowChangeEventHandler(ByVal sender As Object, ByVal e As accTransfersDepositionRowChangeEvent)
    
    Public Delegate Sub brkAmmanSuspendedContractsRowChangeEventHandler(ByVal sender As Object, ByVal e As brkAmmanSuspendedContractsRowChangeEvent)
    
    Public Delegate Sub brkBrokersDailyTscRowChangeEventHandler(ByVal sender As Object, ByVal e As brkBrokersDailyTscRowChangeEvent)
    
    Public Delegate Sub brkCustomerDealsSummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As brkCustomerDealsSummaryRowChangeEvent)
    
    Public Delegate Sub brkCustomersChequesRowChangeEventHandler(ByVal sender As Object, ByVal e As brkCustomersChequesRowChangeEvent)
    
    Public Delegate Sub brkCustomersRowChangeEventHandler(ByVal sender As Object, ByVal e As brkCustomersRowChangeEvent)
    
    Public Delegate Sub brkCustomers_ExpiredRowChangeEventHandler(ByVal sender As Object, ByVal e As brkCustomers_ExpiredRowChangeEvent)
    
    Public Delegate Sub brkPortfoliosExpressionReportRowChangeEventHandler(ByVal sender As Object, ByVal e As brkPortfoliosExpressionReportRowChangeEvent)
    
    Public Delegate Sub cmnCustomerInterestAccountForCorrectionRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomerInterestAccountForCorrectionRowChangeEvent)
    
    Public Delegate Sub cmnCustomersInterestRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterestRowChangeEvent)
    
    Public Delegate Sub cmnCustomersInterest_FacilitiesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnCustomersInterest_FacilitiesRowChangeEvent)
    
    Public Delegate Sub cmnGenderRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnGenderRowChangeEvent)
    
    Public Delegate Sub cmnGetInternationalVolumeRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnGetInternationalVolumeRowChangeEvent)
    
    Public Delegate Sub cmnInternationalDealsHeaderRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalDealsHeaderRowChangeEvent)
    
    Public Delegate Sub cmnInternationalInvoicesPrintRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalInvoicesPrintRowChangeEvent)
    
    Public Delegate Sub cmnInternationalInvoicesPrint_OptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalInvoicesPrint_OptionsRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMArketsSummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMArketsSummaryRowChangeEvent)
    
    Public Delegate Sub cmnInternationalMArketsSummary_OptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnInternationalMArketsSummary_OptionsRowChangeEvent)
    
    Public Delegate Sub cmnMarketClassificationRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnMarketClassificationRowChangeEvent)
    
    Public Delegate Sub cmnOptionsDealsHeaderRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsDealsHeaderRowChangeEvent)
    
    Public Delegate Sub cmnOptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnOptionsRowChangeEvent)
    
    Public Delegate Sub cmnSecuritiesRowChangeEventHandler(ByVal sender As Object, ByVal e As cmnSecuritiesRowChangeEvent)
    
    Public Delegate Sub prtSectorsRowChangeEventHandler(ByVal sender As Object, ByVal e As prtSectorsRowChangeEvent)
    
    Public Delegate Sub rptBrokerageTransactionsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBrokerageTransactionsRowChangeEvent)
    
    Public Delegate Sub rptBrokersStatisticsReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBrokersStatisticsReportRowChangeEvent)
    
    Public Delegate Sub rptCommissionForSecuritiesReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCommissionForSecuritiesReportRowChangeEvent)
    
    Public Delegate Sub rptCommissionReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCommissionReportRowChangeEvent)
    
    Public Delegate Sub rptCotractsReportsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCotractsReportsRowChangeEvent)
    
    Public Delegate Sub rptCustomersInterestReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCustomersInterestReportRowChangeEvent)
    
    Public Delegate Sub rptDailyTransactionsSummaryRowChangeEventHandler(ByVal sender As Object, ByVal e As rptDailyTransactionsSummaryRowChangeEvent)
    
    Public Delegate Sub rptDailyVoucherReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptDailyVoucherReportRowChangeEvent)
    
    Public Delegate Sub rptDefiningTableRowChangeEventHandler(ByVal sender As Object, ByVal e As rptDefiningTableRowChangeEvent)
    
    Public Delegate Sub rptInitialMarginRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInitialMarginRowChangeEvent)
    
    Public Delegate Sub rptInternationalBrokersCommissiomRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInternationalBrokersCommissiomRowChangeEvent)
    
    Public Delegate Sub rptInternationalBrokersCommissiom_USRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInternationalBrokersCommissiom_USRowChangeEvent)
    
    Public Delegate Sub rptInternationalCustomersCommissionRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInternationalCustomersCommissionRowChangeEvent)
    
    Public Delegate Sub rptInternationalCustomersCommission_USRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInternationalCustomersCommission_USRowChangeEvent)
    
    Public Delegate Sub rptInternationalUndefinedCustomerCommissionRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInternationalUndefinedCustomerCommissionRowChangeEvent)
    
    Public Delegate Sub rptInvoiceProfitabilityRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoiceProfitabilityRowChangeEvent)
    
    Public Delegate Sub rptInvoicesPeportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptInvoicesPeportRowChangeEvent)
    
    Public Delegate Sub rptMarginCustomerPositionRowChangeEventHandler(ByVal sender As Object, ByVal e As rptMarginCustomerPositionRowChangeEvent)
    
    Public Delegate Sub rptMarginCustomerPositionTotalRowChangeEventHandler(ByVal sender As Object, ByVal e As rptMarginCustomerPositionTotalRowChangeEvent)
    
    Public Delegate Sub rptMarginInterestRowChangeEventHandler(ByVal sender As Object, ByVal e As rptMarginInterestRowChangeEvent)
    
    Public Delegate Sub rptMarginSecuritiesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptMarginSecuritiesRowChangeEvent)
    
    Public Delegate Sub rptOpionBrokerPortfolioSchemaRowChangeEventHandler(ByVal sender As Object, ByVal e As rptOpionBrokerPortfolioSchemaRowChangeEvent)
    
    Public Delegate Sub rptOptionsPortfolioSchemaRowChangeEventHandler(ByVal sender As Object, ByVal e As rptOptionsPortfolioSchemaRowChangeEvent)
    
    Public Delegate Sub rptOptionsRepRowChangeEventHandler(ByVal sender As Object, ByVal e As rptOptionsRepRowChangeEvent)
    
    Public Delegate Sub rptOptions_ReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptOptions_ReportRowChangeEvent)
    
    Public Delegate Sub rptPortfolioOptionsSchemaRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPortfolioOptionsSchemaRowChangeEvent)
    
    Public Delegate Sub rptSecurityStatisticsReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSecurityStatisticsReportRowChangeEvent)
    
    Public Delegate Sub rptSharesPortfolioSchemaRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSharesPortfolioSchemaRowChangeEvent)
    
    Public Delegate Sub rptTotProfitabilityRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotProfitabilityRowChangeEvent)
    
    Public Delegate Sub rptTotalBrokerageTcsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotalBrokerageTcsRowChangeEvent)
    
    Public Delegate Sub rptTotalCustomersInterestReportRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTotalCustomersInterestReportRowChangeEvent)
    
    Public Delegate Sub rptUnSafeMarginCustomersRowChangeEventHandler(ByVal sender As Object, ByVal e As rptUnSafeMarginCustomersRowChangeEvent)
    
End Class
