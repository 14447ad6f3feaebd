' Margin-lending rules: the interest mode of margin accounts, the margin rate by trading volume and the
' interest rebates of the margin customers. A customer's trading volume in a period is the value of its
' trades (brkCustomerTrades): "deal" volume the negotiated block deals, "not deal" volume the regular
' trades; the rate comes from the rebate range (cmnInterestRebatesRanges) of the margin portfolio type
' (SystemSettings.MarginAccount_Type) that holds both together. A turnover is a volume divided by the
' highest debit balance of the customer's margin account in the period.
Public Class clsMargin

    Public Enum MarginInterestMode
        NoInterest = 0
        CustomerWise = 1
    End Enum

    Public Property Connection As SqlConnection

    ' The margin customer's debit interest rate for the period from its trading volume; its present rate
    ' (cmnMarginCustomers.Interest) when no range holds the volume. The further arguments are accepted
    ' and not used.
    Public Function GetInterestRationByVolume(ByVal Customer As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal MarginAccount As Integer, ByVal Transaction As SqlTransaction, ByVal ParamArray Options() As Object) As Double
        Dim DealVolume, NotDealVolume As Double
        GetVolumes(Customer, FromDate, ToDate, DealVolume, NotDealVolume, Transaction)
        Dim cmd As New SqlCommand("SELECT Interest FROM cmnMarginCustomers WHERE (Customer = @Customer)")
        cmd.Parameters.Add("@Customer", SqlDbType.Int).Value = Customer
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        Return GetRangeRate(DealVolume + NotDealVolume, If(dt.Rows.Count = 0, 0, CDbl(dt.Rows(0)("Interest"))), Transaction)
    End Function

    ' The rebates of the margin customers for the period from the day after the last rebate calculation
    ' (handed back in LastCalculationDate) to UpToDate, one row per customer with a margin account (with
    ' AllCustomers False, only those with a rebate). PostedAmount is the debit interest posted to the
    ' margin account in the period (interest vouchers 104/107); Amount the part of it above what the
    ' range rate gives (PostedAmount * (OriginalRate - Rate) / OriginalRate, never below 0); FinalAmount
    ' starts equal to Amount.
    Public Function GetInterestRebates(ByVal UpToDate As Date, ByVal AllCustomers As Boolean, ByRef LastCalculationDate As Date, ByVal Transaction As SqlTransaction) As DataTable
        LastCalculationDate = GetInterestRebateLastCalculationDate(UpToDate, clsCommon.SystemSettings.MarginAccount_Type, Transaction)
        Dim FromDate As Date = LastCalculationDate.AddDays(1)
        Dim dt As New DataTable
        For Each Column As String In New String() {"ID", "Account"}
            dt.Columns.Add(Column, GetType(Integer))
        Next
        dt.Columns.Add("AccountNumber", GetType(String))
        dt.Columns.Add("AccountName", GetType(String))
        For Each Column As String In New String() {"DealVolume", "NotDealVolume", "DealTurnOver", "NotDealTurnOver", "MaxDebitBalance", "OriginalRate", "Rate", "PostedAmount", "Amount", "FinalAmount"}
            dt.Columns.Add(Column, GetType(Double))
        Next
        Dim Market As New clsASEMarketAccounts
        Market.Connection = Connection
        Dim Bank As New clsBankAccounts
        Bank.Connection = Connection
        Dim cmd As New SqlCommand("SELECT Customer, Interest FROM cmnMarginCustomers ORDER BY Customer")
        For Each Customer As DataRow In GetTable(Connection, cmd, Transaction).Rows
            Dim r As DataRow = dt.NewRow
            r("ID") = Customer("Customer")
            r("Account") = Market.GetCustomerAccount(CInt(Customer("Customer")), clsASEMarketAccounts.CustomerAccounts.Margin, Transaction)
            If r("Account") = 0 Then Continue For
            cmd = New SqlCommand("SELECT AccountNo, NameAr, NameEn FROM accAccounts WHERE (Account = @Account)")
            cmd.Parameters.Add("@Account", SqlDbType.Int).Value = r("Account")
            Dim Acc As DataRow = GetTable(Connection, cmd, Transaction).Rows(0)
            r("AccountNumber") = Acc("AccountNo")
            r("AccountName") = If(clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic, Acc("NameAr"), Acc("NameEn"))
            Dim DealVolume, NotDealVolume As Double
            GetVolumes(CInt(Customer("Customer")), FromDate, UpToDate, DealVolume, NotDealVolume, Transaction)
            Dim MaxDebit As Double = 0
            For Each Balance As Double In Bank.GetDailyBalances(CInt(r("Account")), FromDate, UpToDate, False, False, Transaction)
                MaxDebit = Math.Max(MaxDebit, -Balance)
            Next
            r("DealVolume") = DealVolume
            r("NotDealVolume") = NotDealVolume
            r("MaxDebitBalance") = MaxDebit
            r("DealTurnOver") = If(MaxDebit > 0, DealVolume / MaxDebit, 0)
            r("NotDealTurnOver") = If(MaxDebit > 0, NotDealVolume / MaxDebit, 0)
            r("OriginalRate") = CDbl(Customer("Interest"))
            r("Rate") = GetRangeRate(DealVolume + NotDealVolume, r("OriginalRate"), Transaction)
            r("PostedAmount") = GetPostedInterest(CInt(r("Account")), FromDate, UpToDate, Transaction)
            Dim Amount As Double = 0
            If r("OriginalRate") > 0 Then Amount = Math.Max(0, r("PostedAmount") * (r("OriginalRate") - r("Rate")) / r("OriginalRate"))
            r("Amount") = Math.Round(Amount, clsCommon.SystemSettings.Curr_Degits)
            r("FinalAmount") = r("Amount")
            If AllCustomers Or r("Amount") > 0 Then dt.Rows.Add(r)
        Next
        Return dt
    End Function

    ' The last ToDate of the rebates calculated for a portfolio type; with none yet, the day before the
    ' first voucher (so the first run covers every posted interest), or before CurrentDate when there is
    ' no voucher at all.
    Public Function GetInterestRebateLastCalculationDate(ByVal CurrentDate As Date, ByVal PortfolioType As Integer, ByVal Transaction As SqlTransaction) As Date
        Dim cmd As New SqlCommand("SELECT MAX(ToDate) FROM cmnInterestRebateCalculation WHERE (AccountType = @Type)")
        cmd.Parameters.Add("@Type", SqlDbType.Int).Value = PortfolioType
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If Not IsDBNull(dt.Rows(0)(0)) Then Return CDate(dt.Rows(0)(0)).Date
        dt = GetTable(Connection, New SqlCommand("SELECT MIN(VoucherDate) AS VoucherDate, MIN(DueDate) AS DueDate FROM accTransactionHeader"), Transaction)
        Dim First As Date = CurrentDate.Date
        For Each Value As Object In dt.Rows(0).ItemArray
            If Not IsDBNull(Value) AndAlso CDate(Value).Date < First Then First = CDate(Value).Date
        Next
        Return First.AddDays(-1)
    End Function

    ' The customer's block-deal and regular trading volumes from FromDate to ToDate.
    Private Sub GetVolumes(ByVal Customer As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByRef DealVolume As Double, ByRef NotDealVolume As Double, ByVal Transaction As SqlTransaction)
        Dim cmd As New SqlCommand("SELECT IsDeal, SUM(Amount) AS Volume FROM brkCustomerTrades " & _
            "WHERE (Customer = @Customer) AND (TradeDate >= @FromDate) AND (TradeDate < @ToNext) GROUP BY IsDeal")
        cmd.Parameters.Add("@Customer", SqlDbType.Int).Value = Customer
        cmd.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate.Date
        cmd.Parameters.Add("@ToNext", SqlDbType.DateTime).Value = ToDate.Date.AddDays(1)
        DealVolume = 0
        NotDealVolume = 0
        For Each r As DataRow In GetTable(Connection, cmd, Transaction).Rows
            If CBool(r("IsDeal")) Then DealVolume = CDbl(r("Volume")) Else NotDealVolume = CDbl(r("Volume"))
        Next
    End Sub

    ' The rate of the margin portfolio type's range that holds a volume; Otherwise when none does.
    Private Function GetRangeRate(ByVal Volume As Double, ByVal Otherwise As Double, ByVal Transaction As SqlTransaction) As Double
        Dim cmd As New SqlCommand("SELECT Rate FROM cmnInterestRebatesRanges WHERE (AccountType = @Type) AND (FromVolume <= @Volume) AND (ToVolume > @Volume)")
        cmd.Parameters.Add("@Type", SqlDbType.Int).Value = clsCommon.SystemSettings.MarginAccount_Type
        cmd.Parameters.Add("@Volume", SqlDbType.Float).Value = Volume
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 Then Return Otherwise
        Return CDbl(dt.Rows(0)("Rate"))
    End Function

    ' The debit interest posted to an account by the interest vouchers (SysID 101, ReferenceType 104 and
    ' 107) entered from FromDate to ToDate.
    Private Function GetPostedInterest(ByVal Account As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal Transaction As SqlTransaction) As Double
        Dim cmd As New SqlCommand("SELECT SUM(accTransactionDetails.Amount * accTransactionDetails.Sign) FROM accTransactionDetails " & _
            "INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId " & _
            "WHERE (accTransactionDetails.Account = @Account) AND (accTransactionHeader.Status = 2) AND (accTransactionHeader.SysID = 101) " & _
            "AND (accTransactionHeader.ReferenceType IN (104, 107)) AND (accTransactionHeader.VoucherDate >= @FromDate) AND (accTransactionHeader.VoucherDate < @ToNext)")
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        cmd.Parameters.Add("@FromDate", SqlDbType.DateTime).Value = FromDate.Date
        cmd.Parameters.Add("@ToNext", SqlDbType.DateTime).Value = ToDate.Date.AddDays(1)
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If IsDBNull(dt.Rows(0)(0)) Then Return 0
        Return -CDbl(dt.Rows(0)(0))
    End Function

End Class
