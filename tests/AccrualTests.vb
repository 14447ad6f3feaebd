' The accrual engine (Common.clsBankAccounts.GetAccrudeInterestWithFacilities) on vouchers the tests post
' themselves to accounts of their own, in 2027 (after the seed vouchers), and the rebate rule of
' Common.clsMargin.GetInterestRebates on the seed's margin customer.
Public Class AccrualTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture
    Private Shared LastNumber As Integer = 9000

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
    End Sub

    ' A new customer account under the customers' node 12/0000 (account 3).
    Private Function NewAccount() As Integer
        LastNumber += 1
        fx.Query("INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency) " & _
                 "VALUES (1, @p0, @p1, 3, 0, 2, N'حساب اختبار', 'Test account', 1)", "12/" & LastNumber, LastNumber)
        Return CInt(fx.Query("SELECT Account FROM accAccounts WHERE AccountNo = @p0", "12/" & LastNumber).Rows(0)(0))
    End Function

    ' A posted voucher line on the account: Amount > 0 credit, < 0 debit.
    Private Sub Post(ByVal Account As Integer, ByVal VoucherDate As Date, ByVal DueDate As Date, ByVal Amount As Double, Optional ByVal SysID As Integer = 0, Optional ByVal ReferenceType As Integer = 0)
        fx.Query("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) " & _
                 "VALUES (@p0, 3, 1, @p1, @p2, N'اختبار', 'Test', 0, 2, @p3, 1)", VoucherDate, DueDate, SysID, ReferenceType)
        Dim TransId As Integer = CInt(fx.Query("SELECT MAX(transId) FROM accTransactionHeader").Rows(0)(0))
        fx.Query("INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) " & _
                 "VALUES (@p0, @p1, @p2, N'اختبار', 'Test', @p3, 1)", TransId, Math.Abs(Amount), Math.Sign(Amount), Account)
    End Sub

    ' Row 0 of the engine for the account over the period (rates in percent).
    Private Function Accrue(ByVal Account As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal CreditRate As Double, ByVal DebitRate As Double, ByVal CrDays As Integer, ByVal DrDays As Integer, Optional ByVal ByValueDate As Boolean = False, Optional ByVal AsTradeDate As Boolean = False) As DataRow
        Dim cls As New Common.clsBankAccounts
        cls.Connection = fx.NewConnection()
        Dim dt As DataTable = cls.GetAccrudeInterestWithFacilities(Account, FromDate, ToDate, CreditRate, DebitRate, CrDays, DrDays, ByValueDate, AsTradeDate, False)
        Assert.NotNull(dt)
        Assert.Equal(Account, CInt(dt.Rows(0)("Account")))
        Return dt.Rows(0)
    End Function

    ' Credit 1000 from before the period; a debit of 3000 on 10 January turns it into a debit of 2000.
    ' 5 to 9 January: 5 credit days, 10 to 14 January: 5 debit days.
    <Fact>
    Public Sub BalanceCrossingZero_AccruesEachSideOnItsOwnDaysRateAndYear()
        Dim Account As Integer = NewAccount()
        Post(Account, #1/2/2027#, #1/2/2027#, 1000)
        Post(Account, #1/10/2027#, #1/10/2027#, -3000)
        Post(Account, #1/15/2027#, #1/15/2027#, 50000)

        Dim r As DataRow = Accrue(Account, #1/5/2027#, #1/14/2027#, 3.65, 7.2, 365, 360)
        Assert.Equal(5 * 2000 * 7.2 / 100 / 360, CDbl(r("DrInterest")), 9)
        Assert.Equal(5 * 1000 * 3.65 / 100 / 365, CDbl(r("CrInterest")), 9)
        Assert.Equal(0.0, CDbl(r("FacilitiesFee")), 9)

        ' Debit interest only (credit rate 0), and the year days of each side.
        r = Accrue(Account, #1/5/2027#, #1/14/2027#, 0, 7.2, 360, 365)
        Assert.Equal(5 * 2000 * 7.2 / 100 / 365, CDbl(r("DrInterest")), 9)
        Assert.Equal(0.0, CDbl(r("CrInterest")), 9)

        ' Credit interest only, on a period before the crossing.
        r = Accrue(Account, #1/3/2027#, #1/9/2027#, 3.65, 0, 360, 360)
        Assert.Equal(7 * 1000 * 3.65 / 100 / 360, CDbl(r("CrInterest")), 9)
        Assert.Equal(0.0, CDbl(r("DrInterest")), 9)
    End Sub

    ' A debit of 5000 all through February (28 days). The record's own facility (limit 4000, 3.6%) is open
    ' 1 to 10 February; a facility period (limit 4500, 7.2%) 11 to 20 February; a closed one (limit 0)
    ' all month, which does not count; from 21 February no facility is open.
    <Fact>
    Public Sub FacilitiesFee_ChargesTheExcessOverTheOpenFacilitysLimit()
        Dim Account As Integer = NewAccount()
        Post(Account, #1/20/2027#, #1/20/2027#, -5000)
        fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, " & _
                 "HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed) " & _
                 "VALUES (1, @p0, 1, 0, 365, 9, 360, 1, 4000, '20270101', '20270210', 3.6, 0, 0)", Account)
        Dim ID As Integer = CInt(fx.Query("SELECT ID FROM cmnCustomersInterest WHERE Account = @p0", Account).Rows(0)(0))
        Dim Facility As String = "INSERT INTO cmnCustomersInterestFacilities (CustomerInterestID, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed) " & _
                                 "VALUES (@p0, @p1, @p2, @p3, @p4, 0, @p5)"
        fx.Query(Facility, ID, 0, #2/1/2027#, #2/28/2027#, 10, True)
        fx.Query(Facility, ID, 4500, #2/11/2027#, #2/20/2027#, 7.2, False)

        Dim r As DataRow = Accrue(Account, #2/1/2027#, #2/28/2027#, 0, 9, 365, 360)
        Assert.Equal(28 * 5000 * 9 / 100 / 360, CDbl(r("DrInterest")), 9)
        Assert.Equal(10 * 1000 * 3.6 / 100 / 360 + 10 * 500 * 7.2 / 100 / 360, CDbl(r("FacilitiesFee")), 9)
    End Sub

    ' Period 1 to 10 March. A credit of 1000 traded on 3 March with value date 8 March, and a credit of
    ' 2000 entered on 15 March with value date 6 March (back-dated, after the period).
    <Fact>
    Public Sub DateBasis_TradeDateValueDateAndEntryDate()
        Dim Account As Integer = NewAccount()
        Post(Account, #3/3/2027#, #3/8/2027#, 1000)
        Post(Account, #3/15/2027#, #3/6/2027#, 2000)
        Dim Daily As Double = 3.6 / 100 / 360

        ' Value date, only what was entered by the period's end: 1000 from 8 March (3 days).
        Assert.Equal(3 * 1000 * Daily, CDbl(Accrue(Account, #3/1/2027#, #3/10/2027#, 3.6, 0, 360, 360)("CrInterest")), 9)
        ' Trade date: 1000 from 3 March (8 days); the back-dated entry is not in yet.
        Assert.Equal(8 * 1000 * Daily, CDbl(Accrue(Account, #3/1/2027#, #3/10/2027#, 3.6, 0, 360, 360, False, True)("CrInterest")), 9)
        ' By value date (the correction): every line at its value date, 2000 from 6 March (5 days) too.
        Assert.Equal((3 * 1000 + 5 * 2000) * Daily, CDbl(Accrue(Account, #3/1/2027#, #3/10/2027#, 3.6, 0, 360, 360, True, True)("CrInterest")), 9)
    End Sub

    ' The seed's margin customer 5 (margin account 10, rate 9%) traded 65000 in November 2026 (30000 of it
    ' a block deal): the 8% range. Debit interest of 90 posted to its margin account in the period is
    ' rebated down to 8%: 90 * (9 - 8) / 9 = 10.
    <Fact>
    Public Sub InterestRebates_RebateThePostedInterestAboveTheRangeRate()
        Post(10, #11/28/2026#, #11/28/2026#, -90, 101, 104)
        Dim cls As New Common.clsMargin
        cls.Connection = fx.NewConnection()
        Dim LastDate As Date
        Dim dt As DataTable = cls.GetInterestRebates(#11/30/2026#, True, LastDate, Nothing)

        Assert.Equal(#10/31/2026#, LastDate)
        Dim r As DataRow = dt.Select("ID = 5")(0)
        Assert.Equal(10, CInt(r("Account")))
        Assert.Equal(30000.0, CDbl(r("DealVolume")))
        Assert.Equal(35000.0, CDbl(r("NotDealVolume")))
        Assert.Equal(15090.0, CDbl(r("MaxDebitBalance")), 6)
        Assert.Equal(9.0, CDbl(r("OriginalRate")))
        Assert.Equal(8.0, CDbl(r("Rate")))
        Assert.Equal(90.0, CDbl(r("PostedAmount")), 6)
        Assert.Equal(10.0, CDbl(r("Amount")), 6)
        Assert.Equal(10.0, CDbl(r("FinalAmount")), 6)
    End Sub

End Class
