Imports System.Data.SqlClient
Imports Common

' The voucher engine (clsAccounting) and the chart it posts to (clsAccounts), on the seed chart 1:
' 12/1001..12/1005 customers, 41/0001 interest income, 11/0001 the bank; the business date is
' 2026-12-15. Every voucher is written inside a transaction, as the posting screens do.
Public Class AccountingTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture
    ''' <summary>
    ''' The seed's business date. Vouchers, numbering and balances all use it, and the day before
    ''' shows that a chart is loaded for a date.
    ''' </summary>
    Private Shared ReadOnly Today As New Date(2026, 12, 15)

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
    End Sub

    ''' <summary>
    ''' Maps an account number to its Account key. An unknown number yields no row, so Rows(0)
    ''' throws instead of giving a default.
    ''' </summary>
    Private Function Id(ByVal AccountNo As String) As Integer
        Return CInt(fx.Query("SELECT Account FROM accAccounts WHERE AccountNo = @p0", AccountNo).Rows(0)(0))
    End Function

    ''' <summary>
    ''' The engine is given the connection that owns the test's transaction, and every call then
    ''' also receives that transaction as tr.
    ''' </summary>
    Private Function NewAccounting(ByVal cn As SqlConnection) As clsAccounting
        Dim acc As New clsAccounting
        acc.Connection = cn
        Return acc
    End Function

    Private Shared Sub Exec(ByVal cn As SqlConnection, ByVal tr As SqlTransaction, ByVal sql As String, ParamArray values() As Object)
        Dim cmd As New SqlCommand(sql, cn, tr)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    ' A voucher of type 4 with one line per (account, amount, sign).
    Private Function WriteVoucher(ByVal acc As clsAccounting, ByVal tr As SqlTransaction, ByVal ParamArray lines() As Object) As Integer
        ' The number is drawn before the header is written, on the same transaction, so the header
        ' gets the next free AutoVoucher number of chart 1 in the business year.
        Dim number As Integer = acc.GetVoucherNumber(clsAccounting.VoucherTypes.AutoVoucher, 1, Today.Year, Today, tr)
        Dim transId As Integer = acc.AddTransactionHeader(Today, clsAccounting.VoucherTypes.AutoVoucher, number, Today, 101, "قيد", "Voucher", clsAccounting.VoucherStatus.UnPosted, 1, 0, 0, tr)
        ' lines is a flat run of triples (account, amount, sign): with Id("12/1001"), 12.345,
        ' Debit the loop reads items 0, 1 and 2. A length that is not a multiple of 3 makes
        ' lines(i + 1) or lines(i + 2) go out of range.
        For i As Integer = 0 To lines.Length - 1 Step 3
            acc.AddTransactionDetail(transId, CDbl(lines(i + 1)), CShort(lines(i + 2)), "سطر", "Line", CInt(lines(i)), 1, tr)
        Next
        Return transId
    End Function

    Private Function Balance(ByVal Level As Integer, ByVal AccountNo As String, ByVal AsOf As Date) As Double
        ' The chart is built for AsOf on a new connection of its own, so tests call this before
        ' they open their transaction or after it has ended. Select(...)(0) throws when the
        ' account is not on that level.
        Dim chart As New clsAccounts(1, fx.NewConnection(), AsOf)
        Return CDbl(chart.GetLevelAcconts(Level).Select("Account=" & Id(AccountNo))(0)("Balance"))
    End Function

    ' A dollar account (2 decimals), added once to the chart.
    Private Function DollarAccount() As Integer
        ' The insert runs outside any transaction and stays in the fixture's database, so this
        ' lookup keeps a later test from adding 11/0002 a second time.
        If fx.Query("SELECT Account FROM accAccounts WHERE AccountNo = '11/0002'").Rows.Count = 0 Then
            fx.Query("INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency) " &
                     "VALUES (1, '11/0002', 2, @p0, 0, 2, N'حساب دولار', 'Dollar Account', 2)", Id("11/0000"))
        End If
        Return Id("11/0002")
    End Function

    <Fact>
    Public Sub VoucherNumbersRunPerTypeChartAndYear()
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            ' The seed holds receipts (type 1) 1..7 and payments (type 2) 1..5 of 2026.
            Assert.Equal(8, acc.GetVoucherNumber(1, 1, 2026, Today, tr))
            ' Numbering runs per voucher type: payments hold 1..5, so 6 is next, whatever the
            ' receipts reached.
            Assert.Equal(6, acc.GetVoucherNumber(2, 1, 2026, Today, tr))
            ' A new year (2027, dated 2 January) starts again at 1, and so does chart 2 within
            ' 2026.
            Assert.Equal(1, acc.GetVoucherNumber(1, 1, 2027, New Date(2027, 1, 2), tr))
            Assert.Equal(1, acc.GetVoucherNumber(1, 2, 2026, Today, tr))
            ' A number already taken is replaced by the next one, which the header keeps.
            Dim transId As Integer = acc.AddTransactionHeader(Today, 1, 3, Today, 0, "", "", 1, 1, 0, 0, tr)
            ' The header asked for number 3, which receipts 1..7 already hold, so it stored 8.
            ' That takes 8, and the next request gives 9.
            Assert.Equal(8, acc.GetTransVoucherNumber(transId, tr))
            Assert.Equal(9, acc.GetVoucherNumber(1, 1, 2026, Today, tr))
            ' Rollback discards the header written here, so nothing from this test reaches the
            ' shared database.
            tr.Rollback()
        End Using
    End Sub

    <Fact>
    Public Sub PostedVoucherMovesTheBalancesOfItsDate()
        ' Balances are read before the voucher, so the checks below compare against them and hold
        ' whatever earlier committed tests left on these accounts.
        Dim customerBefore As Double = Balance(2, "12/1001", Today)
        Dim incomeBefore As Double = Balance(2, "41/0001", Today)
        Dim nodeBefore As Double = Balance(1, "12/0000", Today)
        Dim transId As Integer
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            ' Debits the customer and credits income by 12.345. All three decimals survive, since
            ' 12/1001 rounds to three digits, as the rounding test shows with 12.3456 becoming
            ' 12.346.
            transId = WriteVoucher(acc, tr, Id("12/1001"), 12.345, acc.Debit, Id("41/0001"), 12.345, acc.Cridet)
            Assert.True(acc.PostAccountingTrans(transId, clsAccounting.PostingLinks.PostingHeaderVoucher, acc.GetSuspendedAccountsSchema, tr))
            ' Unlike the other tests, this one commits, so the voucher stays in the shared
            ' database.
            tr.Commit()
        End Using
        ' After posting, the header status is 2, not the unposted status it was written with.
        Assert.Equal(2, CInt(fx.Query("SELECT Status FROM accTransactionHeader WHERE transId = @p0", transId).Rows(0)(0)))
        ' The debit lowers the customer by 12.345 and the credit raises income by 12.345, so
        ' Balance counts credits as positive. Node 12/0000 on level 1 moves with its child.
        Assert.Equal(customerBefore - 12.345, Balance(2, "12/1001", Today), 6)
        Assert.Equal(incomeBefore + 12.345, Balance(2, "41/0001", Today), 6)
        Assert.Equal(nodeBefore - 12.345, Balance(1, "12/0000", Today), 6)
        ' A chart loaded for the day before does not see it.
        Assert.Equal(7500, Balance(2, "12/1001", Today.AddDays(-1)), 6)
    End Sub

    <Fact>
    Public Sub RolledBackVoucherLeavesNothing()
        Dim before As Double = Balance(2, "12/1005", Today)
        Dim transId As Integer
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            transId = WriteVoucher(acc, tr, Id("12/1005"), 50, acc.Cridet, Id("11/0001"), 50, acc.Debit)
            Assert.True(acc.PostAccountingTrans(transId, 2, acc.GetSuspendedAccountsSchema, tr))
            ' Even after a successful post, the rollback removes the header, the details and the
            ' balance effect. This is checked once the connection is closed.
            tr.Rollback()
        End Using
        Assert.Equal(0, fx.Query("SELECT transId FROM accTransactionHeader WHERE transId = @p0", transId).Rows.Count)
        Assert.Equal(0, fx.Query("SELECT ID FROM accTransactionDetails WHERE transId = @p0", transId).Rows.Count)
        Assert.Equal(before, Balance(2, "12/1005", Today), 6)
    End Sub

    <Fact>
    Public Sub BalanceIsCheckedInLocalCurrencyAtTheLineRates()
        Dim dollar As Integer = DollarAccount()
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            ' The defined rate depends on the date: 0.708 on 15 December but 0.709 on 30 November.
            ' Currency 1 converts at 1.0.
            Dim rate As Double = acc.GetConversionRate(2, clsAccounting.ConversionRateType.Defined, Today, tr)
            Assert.Equal(0.708, rate)
            Assert.Equal(0.709, acc.GetConversionRate(2, clsAccounting.ConversionRateType.Defined, New Date(2026, 11, 30), tr))
            Assert.Equal(1.0, acc.GetConversionRate(1, clsAccounting.ConversionRateType.Defined, Today, tr))

            ' 100 USD at 0.708 against 70.8 JD balances; against 70.9 JD it does not.
            Dim number As Integer = acc.GetVoucherNumber(4, 1, 2026, Today, tr)
            Dim good As Integer = acc.AddTransactionHeader(Today, 4, number, Today, 101, "", "", 1, 1, 0, 0, tr)
            ' 100 at 0.708 is 70.8 in local currency, equal to the 70.8 credit at rate 1, so this
            ' voucher balances and posts.
            acc.AddTransactionDetail(good, 100, acc.Debit, "", "", dollar, rate, tr)
            acc.AddTransactionDetail(good, 70.8, acc.Cridet, "", "", Id("41/0001"), 1, tr)
            Assert.True(acc.PostAccountingTrans(good, 2, acc.GetSuspendedAccountsSchema, tr))

            Dim bad As Integer = acc.AddTransactionHeader(Today, 4, number + 1, Today, 101, "", "", 1, 1, 0, 0, tr)
            acc.AddTransactionDetail(bad, 100, acc.Debit, "", "", dollar, rate, tr)
            acc.AddTransactionDetail(bad, 70.9, acc.Cridet, "", "", Id("41/0001"), 1, tr)
            ' 100 * 0.708 = 70.8 against a credit of 70.9 leaves 0.1 unbalanced. Posting returns
            ' False instead of throwing, and the status stays 1.
            Assert.False(acc.PostAccountingTrans(bad, 2, acc.GetSuspendedAccountsSchema, tr))
            Dim cmd As New SqlCommand("SELECT Status FROM accTransactionHeader WHERE transId = " & bad, cn, tr)
            Assert.Equal(1, CInt(cmd.ExecuteScalar()))
            ' A voucher that does not exist is not posted either.
            Assert.False(acc.PostAccountingTrans(bad + 1000, 2, acc.GetSuspendedAccountsSchema, tr))
            tr.Rollback()
        End Using
    End Sub

    <Fact>
    Public Sub AmountsAreRoundedToTheAccountCurrencyDigits()
        Dim dollar As Integer = DollarAccount()
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            ' The dollar account's currency keeps 2 digits.
            Assert.Equal(2, acc.GetCurrencyDigits(acc.GetAccountCurrency(dollar, tr), tr))
            Dim transId As Integer = WriteVoucher(acc, tr, dollar, 12.3456, acc.Debit, Id("12/1001"), 12.3456, acc.Cridet)
            Dim cmd As New SqlCommand("SELECT Account, Amount FROM accTransactionDetails WHERE transId = " & transId, cn, tr)
            Dim dt As New DataTable
            dt.Load(cmd.ExecuteReader())
            ' Each line is rounded to its account's currency digits when written: 12.3456 becomes
            ' 12.35 on the dollar account and 12.346 on 12/1001. The voucher is never posted here.
            Assert.Equal(12.35, CDbl(dt.Select("Account=" & dollar)(0)("Amount")), 9)
            Assert.Equal(12.346, CDbl(dt.Select("Account=" & Id("12/1001"))(0)("Amount")), 9)
            tr.Rollback()
        End Using
    End Sub

    <Fact>
    Public Sub NodesAndUnknownAccountsTakeNoPostings()
        Dim chart As New clsAccounts(1, fx.NewConnection(), Today)
        Assert.True(chart.IsNode("12/0000"))
        Assert.False(chart.IsNode("12/1001"))
        ' Known numbers give True for the node and False for a leaf, while an unknown number
        ' throws instead of returning False.
        Assert.ThrowsAny(Of Exception)(Sub() chart.IsNode("99/9999"))
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            ' Voucher number 0 is passed directly rather than drawn from GetVoucherNumber.
            Dim transId As Integer = acc.AddTransactionHeader(Today, 4, 0, Today, 101, "", "", 1, 1, 0, 0, tr)
            ' A detail on a node (12/0000) is refused with an exception, and so is one on an
            ' Account key with no row (99999).
            Assert.ThrowsAny(Of Exception)(Sub() acc.AddTransactionDetail(transId, 10, acc.Debit, "", "", Id("12/0000"), 1, tr))
            Assert.ThrowsAny(Of Exception)(Sub() acc.AddTransactionDetail(transId, 10, acc.Debit, "", "", 99999, 1, tr))
            tr.Rollback()
        End Using
    End Sub

    <Fact>
    Public Sub LinesOnSuspendedAccountsAreReportedAndStillPosted()
        Using cn As SqlConnection = fx.NewConnection()
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Dim acc As clsAccounting = NewAccounting(cn)
            ' The suspensions are written inside the transaction and vanish at rollback. 12/1002
            ' gets type 2 and 12/1003 type 1, both with BlockedSign 0.
            Exec(cn, tr, "INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (@p0, 2, 0)", Id("12/1002"))
            Exec(cn, tr, "INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (@p0, 1, 0)", Id("12/1003"))
            ' 12/1004 is suspended one way: its debit lines are blocked, its credit lines are free.
            Exec(cn, tr, "INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (@p0, 3, -1)", Id("12/1004"))
            ' For the one-way account, a check with SuspensionSign.Dept returns a
            ' Temporary_Suspension row, while SuspensionSign.Debit returns none. An account
            ' without a suspension returns none.
            Assert.Equal(clsAccounting.SuspensionTypeEnum.Temporary_Suspension, CType(acc.CheckSuspendedAccount(Id("12/1004"), 4, 5, clsAccounting.SuspensionSign.Dept, tr).Rows(0)("suspensionTypeCode"), clsAccounting.SuspensionTypeEnum))
            Assert.Equal(0, acc.CheckSuspendedAccount(Id("12/1004"), 4, 5, clsAccounting.SuspensionSign.Debit, tr).Rows.Count)
            Assert.Equal(0, acc.CheckSuspendedAccount(Id("12/1001"), 4, 5, clsAccounting.SuspensionSign.Dept, tr).Rows.Count)

            ' Five lines with 17 debit against 17 credit: 12/1002 Dr 10, 12/1003 Cr 10, 12/1004 Dr
            ' 7 and Cr 3, 12/1001 Cr 4.
            Dim transId As Integer = WriteVoucher(acc, tr, Id("12/1002"), 10, acc.Debit, Id("12/1003"), 10, acc.Cridet,
                                                  Id("12/1004"), 7, acc.Debit, Id("12/1004"), 3, acc.Cridet, Id("12/1001"), 4, acc.Cridet)
            Dim suspended As DataTable = acc.GetSuspendedAccountsSchema
            ' The empty schema table is filled by the call with the lines on suspended accounts,
            ' and posting still returns True.
            Assert.True(acc.PostAccountingTrans(transId, clsAccounting.VoucherModes.Posting, suspended, tr))
            ' Three rows are reported: the frozen 12/1002 line, the closed 12/1003 line, and only
            ' the Dr 7 of 12/1004 with Sign -1. Its Cr 3 and the 12/1001 line are left out.
            Assert.Equal(3, suspended.Rows.Count)
            Assert.Equal("12/1002", suspended.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Freeze_Account)(0)("AccountNumber"))
            Assert.Equal("12/1003", suspended.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Closed_Account)(0)("AccountNumber"))
            Dim oneWay As DataRow = suspended.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Temporary_Suspension)(0)
            Assert.Equal(7.0, CDbl(oneWay("Amount")))
            Assert.Equal(-1, CInt(oneWay("Sign")))
            Dim cmd As New SqlCommand("SELECT Status FROM accTransactionHeader WHERE transId = " & transId, cn, tr)
            ' The header reaches status 2 even though lines were reported.
            Assert.Equal(2, CInt(cmd.ExecuteScalar()))
            tr.Rollback()
        End Using
    End Sub

End Class
