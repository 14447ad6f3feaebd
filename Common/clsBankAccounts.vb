' The customer interest engine: the accrual of debit interest, credit interest and excess (overdraft)
' commission from an account's daily balances, and the interest records of the accounts under a node
' (cmnCustomersInterest, from the node defaults in cmnCustomersInterestNodes).
Public Class clsBankAccounts

    ' cmnCustomersInterestDetails.Type / cmnCustomerInterestCorrection.Type: the kind of an interest amount.
    Public Enum InterestTransactionType
        Debit = 0
        DebitInterest = 0
        DbInterest = 0
        Credit = 1
        CreditInterest = 1
        CrInterest = 1
        Facilities = 2
        ExcessCom = 2
        ExcessFee = 2
        SDCommissions = 2
        CreditCommissions = 2
    End Enum

    ' cmnCustomersInterest.Type: the rates a customer's record applies.
    Public Enum InterestCalculationTypes
        NoInterest = 0
        BothPositive = 1
        Debit = 1
        DebitInterest = 1
        BothNegative = 2
        Credit = 2
        CreditInterest = 2
        Indebted = 3
        Both = 3
        DebitAndCreditInterest = 3
    End Enum

    Public Property Connection As SqlConnection

    ' The interest of an account from FromDate to ToDate inclusive, one row: Account, DrInterest (the
    ' debit balance of each day * DebitRate / 100 / DrYearDays, summed), CrInterest (the same for the
    ' credit balance), FacilitiesFee (the part of each day's debit balance above the credit limit of the
    ' facility open that day * its ExcessInterest / 100 / DrYearDays). Unrounded. Which voucher lines
    ' count, and on which day, is told at GetDailyBalances. IsFuturesPortfolio changes nothing: futures
    ' accounts accrue on their balances like any other. Nothing when it fails.
    Public Function GetAccrudeInterestWithFacilities(ByVal Account As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal CreditRate As Double, ByVal DebitRate As Double, ByVal CrYearDays As Integer, ByVal DrYearDays As Integer, ByVal ByValueDate As Boolean, ByVal AsTradeDate As Boolean, ByVal IsFuturesPortfolio As Boolean) As DataTable
        Try
            Dim Balances() As Double = GetDailyBalances(Account, FromDate, ToDate, ByValueDate, AsTradeDate, Nothing)
            Dim Facilities As DataTable = GetFacilities(Account)
            Dim DrInterest, CrInterest, FacilitiesFee, Balance As Double
            For i As Integer = 0 To Balances.Length - 1
                Balance = Balances(i)
                If Balance < 0 And DebitRate <> 0 Then DrInterest += -Balance * DebitRate / 100 / DrYearDays
                If Balance > 0 And CreditRate <> 0 Then CrInterest += Balance * CreditRate / 100 / CrYearDays
                Dim Facility As DataRow = OpenFacility(Facilities, FromDate.Date.AddDays(i))
                If Not Facility Is Nothing Then
                    Dim Excess As Double = -Balance - Num(Facility("CreditLimit"))
                    If Excess > 0 Then FacilitiesFee += Excess * Num(Facility("ExcessInterest")) / 100 / DrYearDays
                End If
            Next
            Dim dt As New DataTable
            dt.Columns.Add("Account", GetType(Integer))
            dt.Columns.Add("DrInterest", GetType(Double))
            dt.Columns.Add("CrInterest", GetType(Double))
            dt.Columns.Add("FacilitiesFee", GetType(Double))
            dt.Rows.Add(Account, DrInterest, CrInterest, FacilitiesFee)
            Return dt
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ' The balance (credit positive) of an account at the end of each day from FromDate to ToDate, from
    ' its posted (Status 2) voucher lines; the lines before FromDate make the opening balance.
    '   ByValueDate: every line counts on its DueDate (value date), whenever it was entered.
    '   AsTradeDate: the lines entered by ToDate count on their VoucherDate (trade date).
    '   Otherwise:   the lines entered by ToDate count on their DueDate, so a voucher entered after the
    '                period with a value date inside it changes only the value-date (correction) result.
    ' Interest vouchers (SysID 101) and their corrections (102) are posted at the end of their value date,
    ' after that day's interest: they count from the next day, so a period's own interest earns none in it.
    Friend Function GetDailyBalances(ByVal Account As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ByValueDate As Boolean, ByVal AsTradeDate As Boolean, ByVal Transaction As SqlTransaction) As Double()
        Dim TradeDate As Boolean = AsTradeDate And Not ByValueDate
        Dim cmd As New SqlCommand("SELECT accTransactionHeader.VoucherDate, accTransactionHeader.DueDate, accTransactionHeader.SysID, accTransactionDetails.Amount, accTransactionDetails.Sign " & _
            "FROM accTransactionDetails INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId " & _
            "WHERE (accTransactionDetails.Account = @Account) AND (accTransactionHeader.Status = 2)")
        If Not ByValueDate Then cmd.CommandText &= " AND (accTransactionHeader.VoucherDate < @ToNext)"
        If Not TradeDate Then cmd.CommandText &= " AND (accTransactionHeader.DueDate < @ToNext)"
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        cmd.Parameters.Add("@ToNext", SqlDbType.DateTime).Value = ToDate.Date.AddDays(1)
        Dim Days As Integer = Math.Max(CInt((ToDate.Date - FromDate.Date).TotalDays) + 1, 0)
        Dim Balances(Days - 1) As Double
        Dim Opening As Double
        For Each r As DataRow In GetTable(Connection, cmd, Transaction).Rows
            Dim Day As Integer = CInt((CDate(r(If(TradeDate, "VoucherDate", "DueDate"))).Date - FromDate.Date).TotalDays)
            If CInt(r("SysID")) = clsCommon.VoucherHeaderField.Interest Or CInt(r("SysID")) = clsVoucher.VoucherSystemIDs.InterestCorrection Then Day += 1
            Dim Amount As Double = CDbl(r("Amount")) * CInt(r("Sign"))
            If Day < 0 Then
                Opening += Amount
            ElseIf Day < Days Then
                Balances(Day) += Amount
            End If
        Next
        For i As Integer = 0 To Days - 1
            Opening += Balances(i)
            Balances(i) = Opening
        Next
        Return Balances
    End Function

    ' The facilities of the account's interest record: the record's own first (when HasFacilities), then
    ' its cmnCustomersInterestFacilities rows; closed ones are left out.
    Private Function GetFacilities(ByVal Account As Integer) As DataTable
        Dim cmd As New SqlCommand("SELECT TOP 1 ID, HasFacilities, CreditLimit, ExcessInterest, FacilitiesBeginingDate, FacilitiesEndDate, Closed FROM cmnCustomersInterest WHERE (Account = @Account) ORDER BY ID")
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        Dim dt As DataTable = GetTable(Connection, cmd, Nothing)
        If dt.Rows.Count = 0 Then Return dt
        Dim ID As Integer = CInt(dt.Rows(0)("ID"))
        If Not CBool(dt.Rows(0)("HasFacilities")) Then dt.Rows.Clear()
        cmd = New SqlCommand("SELECT ID, CreditLimit, ExcessInterest, FacilitiesBeginingDate, FacilitiesEndDate, Closed FROM cmnCustomersInterestFacilities WHERE (CustomerInterestID = @ID) ORDER BY ID")
        cmd.Parameters.Add("@ID", SqlDbType.Int).Value = ID
        For Each r As DataRow In GetTable(Connection, cmd, Nothing).Rows
            dt.ImportRow(r)
        Next
        For Each r As DataRow In dt.Select()
            If CBool(r("Closed")) Then dt.Rows.Remove(r)
        Next
        Return dt
    End Function

    ' The first facility open on a day (begin and end dates inclusive, an empty date leaves that side open).
    Private Function OpenFacility(ByVal Facilities As DataTable, ByVal Day As Date) As DataRow
        For Each r As DataRow In Facilities.Rows
            If (IsDBNull(r("FacilitiesBeginingDate")) OrElse CDate(r("FacilitiesBeginingDate")).Date <= Day) _
               AndAlso (IsDBNull(r("FacilitiesEndDate")) OrElse CDate(r("FacilitiesEndDate")).Date >= Day) Then Return r
        Next
        Return Nothing
    End Function

    Private Shared Function Num(ByVal Value As Object) As Double
        If IsDBNull(Value) Then Return 0
        Return CDbl(Value)
    End Function

    ' Gives one account under a node an interest record with the node's defaults, inside the caller's
    ' transaction. An account without a record gets one (no facility yet: the limit is the customer's, but
    ' the excess commission, fee and dates are kept ready); an account that has one keeps it unless
    ' Recalculate, which rewrites its type, rates, days and facility terms. ErrorCode is True when the
    ' account kept its record untouched. SubAccount 0 = none.
    Public Sub AddInterestForAllNodeAccounts(ByVal Node As Integer, ByVal InterestAccountType As Integer, ByVal Account As Integer, ByVal CalculationType As InterestCalculationTypes, ByVal DebitRate As Double, ByVal DrYearDays As Integer, ByVal CreditRate As Double, ByVal CrYearDays As Integer, ByVal Recalculate As Boolean, ByVal ExcessInterest As Double, ByVal Commission As Double, ByVal BeginDate As Date, ByVal EndDate As Date, ByRef ErrorCode As Boolean, ByVal SubAccount As Integer, ByVal Transaction As SqlTransaction)
        ErrorCode = False
        Dim cmd As New SqlCommand("SELECT ID FROM cmnCustomersInterest WHERE (Account = @Account)")
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        Dim Existing As DataTable = GetTable(Connection, cmd, Transaction)
        If Existing.Rows.Count = 0 Then
            cmd.CommandText = "INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, " & _
                "HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed, SubAccount) " & _
                "VALUES (@InterestAccountType, @Account, @Type, @CreditInterest, @CrInterestYearDays, @DebitInterest, @DrInterestYearDays, " & _
                "0, 0, @BeginDate, @EndDate, @ExcessInterest, @FacilitiesFees, 0, @SubAccount)"
        ElseIf Recalculate Then
            cmd.CommandText = "UPDATE cmnCustomersInterest SET InterestAccountType = @InterestAccountType, Type = @Type, CreditInterest = @CreditInterest, " & _
                "CrInterestYearDays = @CrInterestYearDays, DebitInterest = @DebitInterest, DrInterestYearDays = @DrInterestYearDays, FacilitiesBeginingDate = @BeginDate, " & _
                "FacilitiesEndDate = @EndDate, ExcessInterest = @ExcessInterest, FacilitiesFees = @FacilitiesFees WHERE (Account = @Account)"
        Else
            ErrorCode = True
            Exit Sub
        End If
        cmd.Parameters.Add("@InterestAccountType", SqlDbType.Int).Value = InterestAccountType
        cmd.Parameters.Add("@Type", SqlDbType.TinyInt).Value = CInt(CalculationType)
        cmd.Parameters.Add("@CreditInterest", SqlDbType.Float).Value = CreditRate
        cmd.Parameters.Add("@CrInterestYearDays", SqlDbType.Int).Value = CrYearDays
        cmd.Parameters.Add("@DebitInterest", SqlDbType.Float).Value = DebitRate
        cmd.Parameters.Add("@DrInterestYearDays", SqlDbType.Int).Value = DrYearDays
        cmd.Parameters.Add("@BeginDate", SqlDbType.DateTime).Value = BeginDate.Date
        cmd.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = EndDate.Date
        cmd.Parameters.Add("@ExcessInterest", SqlDbType.Float).Value = ExcessInterest
        cmd.Parameters.Add("@FacilitiesFees", SqlDbType.Float).Value = Commission
        cmd.Parameters.Add("@SubAccount", SqlDbType.Int).Value = If(SubAccount = 0, CObj(DBNull.Value), SubAccount)
        Execute(Connection, cmd, Transaction)
    End Sub

    ' The interest type of a node's defaults (cmnCustomersInterestNodes.InterestType); -1 when it has none.
    Public Function GetNodeInterestType(ByVal Node As Integer, ByVal Transaction As SqlTransaction) As Integer
        Dim dt As DataTable = GetNodeInterestParameters(Node, Transaction)
        If dt.Rows.Count = 0 Then Return -1
        Return CInt(dt.Rows(0)("InterestType"))
    End Function

    ' The defaults rows of a node (cmnCustomersInterestNodes), first defined first.
    Public Function GetNodeInterestParameters(ByVal Node As Integer, ByVal Transaction As SqlTransaction) As DataTable
        Dim cmd As New SqlCommand("SELECT * FROM cmnCustomersInterestNodes WHERE (Node = @Node) ORDER BY ID")
        cmd.Parameters.Add("@Node", SqlDbType.Int).Value = Node
        Return GetTable(Connection, cmd, Transaction)
    End Function

End Class
