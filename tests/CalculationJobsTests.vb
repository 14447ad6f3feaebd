' The daily interest jobs of frmInterestCalculation through the real screen: calculating the accrual of
' the ticked interest types as of the business date (15 December 2026), posting the day's accrual
' journal, and the warning on closing with calculated but unposted interest. Each test works on an
' interest type and customer accounts of its own.
Public Class CalculationJobsTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture
    Private Shared LastNumber As Integer = 8000
    Private Shared ReadOnly Today As Date = #12/15/2026#

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
    End Sub

    ' An interest type on the seed's accounts (income 41/0001, accrued 21/0001; expense 51/0001, accrued
    ' 21/0002; excess commission 41/0002, accrued 21/0003) whose last period was posted up to 15
    ' November 2026, with node defaults on Node.
    Private Function NewType(ByVal Name As String, Optional ByVal Node As Integer = 3) As Integer
        fx.Query("INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount) " & _
                 "VALUES (@p0, @p0, 16, 12, 19, 13, 17, 14)", Name)
        Dim ID As Integer = CInt(fx.Query("SELECT ID FROM cmnCustomerInterestAccountTypes WHERE NameEn = @p0", Name).Rows(0)(0))
        fx.Query("INSERT INTO cmnCustomersInterestNodes (InterestType, Node, DefaultCrInt, DefaultDbInt, DefaultCrDays, DefaultDbDays) VALUES (@p0, @p1, 3, 9, 365, 365)", ID, Node)
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, ToDate, DescriptionAr, DescriptionEn, ChartOfAccount, Status) " & _
                 "VALUES (@p0, '20261016', '20261115', N'فترة سابقة', 'Last period', 1, 2)", ID)
        Return ID
    End Function

    ' A customer account under the customers' node 12/0000 with a posted voucher line on 1 November 2026
    ' (Amount > 0 credit, < 0 debit).
    Private Function NewAccount(ByVal Amount As Double) As Integer
        LastNumber += 1
        fx.Query("INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency) " & _
                 "VALUES (1, @p0, @p1, 3, 0, 2, N'عميل اختبار', 'Test customer', 1)", "12/" & LastNumber, LastNumber)
        Dim Account As Integer = CInt(fx.Query("SELECT Account FROM accAccounts WHERE AccountNo = @p0", "12/" & LastNumber).Rows(0)(0))
        fx.Query("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) " & _
                 "VALUES ('20261101', 3, @p0, '20261101', 0, N'اختبار', 'Test', 0, 2, 0, 1)", LastNumber)
        fx.Query("INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) " & _
                 "VALUES ((SELECT MAX(transId) FROM accTransactionHeader), @p0, @p1, N'اختبار', 'Test', @p2, 1)", Math.Abs(Amount), Math.Sign(Amount), Account)
        Return Account
    End Function

    ' The customer interest record of an account: Type 1 debit, 2 credit, 3 both; 365-day years; a
    ' facility of CreditLimit with ExcessInterest when CreditLimit > 0.
    Private Sub NewCustomer(ByVal InterestType As Integer, ByVal Account As Integer, ByVal Type As Integer, ByVal DebitRate As Double, ByVal CreditRate As Double, Optional ByVal CreditLimit As Double = 0, Optional ByVal ExcessInterest As Double = 0)
        fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, " & _
                 "HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees, Closed) " & _
                 "VALUES (@p0, @p1, @p2, @p3, 365, @p4, 365, @p5, @p6, '20261101', '20261231', @p7, 0, 0)", InterestType, Account, Type, CreditRate, DebitRate, CreditLimit > 0, CreditLimit, ExcessInterest)
    End Sub

    ' Opens the screen as the start's menu does and ticks the interest types named.
    Private Function Open(ByVal drv As ScreenDriver, ByVal User As Common.clsSecurity, ByVal ParamArray Types() As String) As InterestLibrary.frmInterestCalculation
        Dim frm As InterestLibrary.frmInterestCalculation = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmInterestCalculation, User))
        Dim lst As CheckedListBox = ScreenDriver.Find(Of CheckedListBox)(frm, "lstInterestTypes")
        For Each Name As String In Types
            lst.SetItemChecked(lst.Items.IndexOf(Name), True)
        Next
        Return frm
    End Function

    Private Sub Click(ByVal drv As ScreenDriver, ByVal frm As Form, ByVal Button As String, ByVal ParamArray Answers() As String)
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, Button).PerformClick(), Answers)
    End Sub

    ' Amount by kind (0 debit, 1 credit, 2 excess commission) of the account's live details of today.
    Private Function Details(ByVal Account As Integer) As String
        Dim dt As DataTable = fx.Query("SELECT Type, Amount, Status FROM cmnCustomersInterestDetails WHERE InterestAccount = @p0 AND [Date] = @p1 AND Status <> 4 ORDER BY Type", Account, Today)
        Dim parts As New List(Of String)
        For Each r As DataRow In dt.Rows
            parts.Add(r("Type") & ":" & CDbl(r("Amount")).ToString("0.000") & "/" & r("Status"))
        Next
        Return String.Join(" ", parts.ToArray())
    End Function

    ' 10,000 debit from 1 November, period 16 November - 15 December (30 days) at 9% / 365: 73.973; above
    ' a facility limit of 8,000 at 3.65%: 2,000 * 30 * 3.65% / 365 = 6.000. The seed's 12/1001 (account
    ' 4) had a credit of 10,000 for 4 days and 7,500 for 26: at 3% / 365, 19.315 accrued, of which
    ' yesterday's calculation booked 18.699 (to 14 December), so today adds 0.616.
    <Fact>
    Public Sub Calculation_AccruesSinceThePostedPeriodLessWhatIsBooked()
        Dim Type As Integer = NewType("Calculation")
        Dim Debtor As Integer = NewAccount(-10000)
        NewCustomer(Type, Debtor, 3, 9, 3, 8000, 3.65)
        NewCustomer(Type, 4, 2, 0, 3)
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, DescriptionAr, DescriptionEn, ChartOfAccount, Status) VALUES (@p0, '20261116', N'مفتوحة', 'Open', 1, 0)", Type)
        Dim Header As Integer = CInt(fx.Query("SELECT ID FROM cmnCustomersInterestHeader WHERE InterestAccountType = @p0 AND Status = 0", Type).Rows(0)(0))
        fx.Query("INSERT INTO cmnCustomersInterestDetails (TransID, Type, [Date], CustomerInterestID, InterestAccount, Amount, Calculated, Status) VALUES (@p0, 1, '20261214', 0, 4, 18.699, 1, 1)", Header)

        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Calculation")
        Click(drv, frm, "btnCalculate")

        Assert.Equal("Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("0:73.973/0 1:0.000/0 2:6.000/0", Details(Debtor))
        Assert.Equal("0:0.000/0 1:0.616/0 2:0.000/0", Details(4))
        Assert.Equal(6, CInt(fx.Query("SELECT COUNT(*) FROM cmnCustomersInterestDetails WHERE TransID = @p0 AND [Date] = @p1", Header, Today).Rows(0)(0)))
        Assert.Equal(6, CInt(fx.Query("SELECT COUNT(*) FROM cmnDataLog WHERE TableName = 'cmnCustomersInterestDetails' AND RecordId IN " & _
                                      "(SELECT ID FROM cmnCustomersInterestDetails WHERE TransID = @p0 AND [Date] = @p1)", Header, Today).Rows(0)(0)))
        drv.Run(Sub() frm.Close())
    End Sub

    ' The day's accrual journal of a type: a debtor of 10,000 (73.973 interest, 6.000 excess commission
    ' over a limit of 8,000) and a creditor of 5,000 at 3% (5,000 * 30 * 3% / 365 = 12.329). One Journal
    ' voucher per kind: Dr 21/0001 / Cr 41/0001 73.973, Cr 21/0002 / Dr 51/0001 12.329, Dr 21/0003 /
    ' Cr 41/0002 6.000, previewed, posted after "Do You Want To Post", and the details 0 -> 1.
    <Fact>
    Public Sub AccrualVoucher_PostsEachKindOnItsAccruedAccount()
        Dim Type As Integer = NewType("Voucher")
        Dim Debtor As Integer = NewAccount(-10000)
        Dim Creditor As Integer = NewAccount(5000)
        NewCustomer(Type, Debtor, 1, 9, 0, 8000, 3.65)
        NewCustomer(Type, Creditor, 2, 0, 3)
        Dim drv As New ScreenDriver
        Dim Preview As DataTable = Nothing
        drv.OnDialog = Sub(f)
                           Preview = CType(f, Common.frmPrintToDefine).ReportTable
                           f.Close()
                       End Sub
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Voucher")
        Click(drv, frm, "btnCalculate")
        Click(drv, frm, "btnVoucher")

        Assert.Equal("Done|Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("0:73.973/1 1:0.000/1 2:6.000/1", Details(Debtor))
        Assert.Equal("0:0.000/1 1:12.329/1 2:0.000/1", Details(Creditor))
        Dim dt As DataTable = fx.Query("SELECT accTransactionHeader.VoucherType, accTransactionHeader.Status, accAccounts.AccountNo, accTransactionDetails.Amount, accTransactionDetails.Sign " & _
            "FROM accTransactionHeader INNER JOIN accTransactionDetails ON accTransactionHeader.transId = accTransactionDetails.transId " & _
            "INNER JOIN accAccounts ON accTransactionDetails.Account = accAccounts.Account WHERE accTransactionHeader.ReferenceType = 102 AND accTransactionHeader.VoucherDate = @p0 " & _
            "AND accTransactionHeader.VoucherReference IN (SELECT ID FROM cmnCustomersInterestHeader WHERE InterestAccountType = @p1) ORDER BY accTransactionHeader.transId, accTransactionDetails.ID", Today, Type)
        Dim Lines As New List(Of String)
        For Each r As DataRow In dt.Rows
            Assert.Equal("3/2", r("VoucherType") & "/" & r("Status"))
            Lines.Add(r("AccountNo") & " " & CDbl(r("Amount")).ToString("0.000") & " " & r("Sign"))
        Next
        Assert.Equal("21/0001 73.973 -1|41/0001 73.973 1|21/0002 12.329 1|51/0001 12.329 -1|21/0003 6.000 -1|41/0002 6.000 1", String.Join("|", Lines.ToArray()))
        Assert.Equal(6, Preview.Rows.Count)
        drv.Run(Sub() frm.Close())
    End Sub

    ' Closing with calculated but unposted interest warns, lists the types and asks; No keeps it open.
    <Fact>
    Public Sub Closing_WarnsAndListsTheUnpostedTypes()
        Dim Type As Integer = NewType("Unposted")
        NewCustomer(Type, NewAccount(-10000), 1, 9, 0)
        Dim drv As New ScreenDriver
        Dim Listed As DataTable = Nothing
        drv.OnDialog = Sub(f)
                           Listed = CType(f, Common.frmPrintToDefine).ReportTable
                           f.Close()
                       End Sub
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Unposted")
        Click(drv, frm, "btnCalculate")
        drv.Run(Sub() frm.Close(), "OK", "No")

        Assert.Equal("Done|لم يتم انهاء عملية الاحتساب|هل تريد الخروج؟", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(1, Listed.Select("NameAr = 'Unposted'").Length)
        Assert.False(frm.IsDisposed)
        drv.Run(Sub() frm.Close())
        Assert.True(frm.IsDisposed)
    End Sub

    ' A type calculated already today stops the run with its message; Ignore skips it; Recalculate
    ' voids the old rows and calculates again, now with a debit of 3,650 posted today: 73.973 + 3,650 *
    ' 9% / 365 = 74.873.
    <Fact>
    Public Sub Calculation_AlreadyCalculatedStopsIgnoresOrRecalculates()
        Dim Type As Integer = NewType("Twice")
        Dim Debtor As Integer = NewAccount(-10000)
        NewCustomer(Type, Debtor, 1, 9, 0)
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Twice")
        Click(drv, frm, "btnCalculate")
        Click(drv, frm, "btnCalculate")
        Assert.Equal("Done|Twice was calculated before. ", String.Join("|", drv.Messages.ToArray()))
        ScreenDriver.Find(Of CheckBox)(frm, "chkIgnore").Checked = True
        Click(drv, frm, "btnCalculate")
        Assert.Equal("0:73.973/0 1:0.000/0 2:0.000/0", Details(Debtor))

        fx.Query("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) " & _
                 "VALUES (@p0, 3, 1, @p0, 0, N'اختبار', 'Test', 0, 2, 0, 1)", Today)
        fx.Query("INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) " & _
                 "VALUES ((SELECT MAX(transId) FROM accTransactionHeader), 3650, -1, N'اختبار', 'Test', @p0, 1)", Debtor)
        ScreenDriver.Find(Of CheckBox)(frm, "chkIgnore").Checked = False
        ScreenDriver.Find(Of CheckBox)(frm, "chkRecalculate").Checked = True
        Click(drv, frm, "btnCalculate")
        Assert.Equal("Done|Twice was calculated before. |Done|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("0:74.873/0 1:0.000/0 2:0.000/0", Details(Debtor))
        Assert.Equal(3, CInt(fx.Query("SELECT COUNT(*) FROM cmnCustomersInterestDetails WHERE InterestAccount = @p0 AND Status = 4", Debtor).Rows(0)(0)))
        drv.Run(Sub() frm.Close())
    End Sub

    ' The checked mistakes of both buttons give their messages and write nothing: no type ticked, a
    ' date other than the business date, and a closed day for a user without the permission to open
    ' it (the user holding it may calculate).
    <Fact>
    Public Sub Mistakes_GiveTheirMessageAndWriteNothing()
        Dim Type As Integer = NewType("Mistakes")
        NewCustomer(Type, NewAccount(-10000), 1, 9, 0)
        Dim Written As String = "SELECT COUNT(*) FROM cmnCustomersInterestHeader WHERE InterestAccountType = @p0 AND Status = 0"
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser)
        Click(drv, frm, "btnCalculate")
        Click(drv, frm, "btnVoucher")
        Dim lst As CheckedListBox = ScreenDriver.Find(Of CheckedListBox)(frm, "lstInterestTypes")
        lst.SetItemChecked(lst.Items.IndexOf("Mistakes"), True)
        ScreenDriver.Find(Of DateTimePicker)(frm, "dtpToDate").Value = Today.AddDays(1)
        Click(drv, frm, "btnCalculate")
        Click(drv, frm, "btnVoucher")
        Assert.Equal("Select Interest Account Type|Select Interest Account Type|Calculation date is not equal to current date|Posting date is not equal to current date", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(0, CInt(fx.Query(Written, Type).Rows(0)(0)))

        fx.Query("UPDATE cmnSystemDays SET Status = 2 WHERE SystemDate = @p0", Today)
        Common.clsCommon.SystemSettings.CanOpenClosedDay = True
        Dim Clerk As InterestLibrary.frmInterestCalculation = Nothing
        Try
            drv.Messages.Clear()
            Clerk = Open(drv, fx.User(2), "Mistakes")
            Click(drv, Clerk, "btnCalculate")
            Click(drv, Clerk, "btnVoucher")
            Assert.Equal("The System Is Read Only|The System Is Read Only", String.Join("|", drv.Messages.ToArray()))
            Assert.Equal(0, CInt(fx.Query(Written, Type).Rows(0)(0)))
            Click(drv, frm, "btnCalculate")
            Assert.Equal("Done", drv.LastMessage())
            Assert.Equal(1, CInt(fx.Query(Written, Type).Rows(0)(0)))
        Finally
            Common.clsCommon.SystemSettings.CanOpenClosedDay = False
            fx.Query("UPDATE cmnSystemDays SET Status = 1 WHERE SystemDate = @p0", Today)
            drv.Run(Sub() frm.Close())
            If Clerk IsNot Nothing Then drv.Run(Sub() Clerk.Close())
        End Try
    End Sub

    ' A frozen, then a closed account among the voucher lines cancels the posting with its message: no
    ' voucher stays and the details stay calculated (0). An account reserved for credit lines asks, and
    ' posts for the user allowed to post on it.
    <Fact>
    Public Sub AccrualVoucher_BlockedAccountsCancelOrAsk()
        Dim Type As Integer = NewType("Blocked")
        Dim Debtor As Integer = NewAccount(-10000)
        NewCustomer(Type, Debtor, 1, 9, 0)
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Blocked")
        Click(drv, frm, "btnCalculate")
        Dim Vouchers As String = "SELECT COUNT(*) FROM accTransactionHeader WHERE ReferenceType = 102 AND VoucherReference IN (SELECT ID FROM cmnCustomersInterestHeader WHERE InterestAccountType = @p0)"
        Try
            fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType) VALUES (16, 2)")
            Click(drv, frm, "btnVoucher")
            fx.Query("UPDATE accSuspendedAccounts SET SuspensionType = 1 WHERE Account = 16")
            Click(drv, frm, "btnVoucher")
            Assert.Equal("Done|Do You Want To Post|Transactions on a Freezed acccounts found" & vbCrLf & "Posting Cancelled|" & _
                         "Do You Want To Post|Transactions on a closed acccounts found" & vbCrLf & "Posting Cancelled", String.Join("|", drv.Messages.ToArray()))
            Assert.Equal(0, CInt(fx.Query(Vouchers, Type).Rows(0)(0)))
            Assert.Equal("0:73.973/0 1:0.000/0 2:0.000/0", Details(Debtor))

            fx.Query("UPDATE accSuspendedAccounts SET SuspensionType = 3, BlockedSign = 1 WHERE Account = 16")
            Click(drv, frm, "btnVoucher")
            Assert.Equal("Do You Want To Post|Do you want to continue?|Done", String.Join("|", drv.Messages.GetRange(5, 3).ToArray()))
            Assert.Equal(1, CInt(fx.Query(Vouchers, Type).Rows(0)(0)))
            Assert.Equal("0:73.973/1 1:0.000/1 2:0.000/1", Details(Debtor))
        Finally
            fx.Query("DELETE FROM accSuspendedAccounts WHERE Account = 16")
            drv.Run(Sub() frm.Close())
        End Try
    End Sub

    ' A frozen and a closed account at once: the cancelling message names both.
    <Fact>
    Public Sub AccrualVoucher_FrozenAndClosedAccountsAreBothNamed()
        Dim Type As Integer = NewType("FrozenAndClosed")
        NewCustomer(Type, NewAccount(-10000), 1, 9, 0)
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "FrozenAndClosed")
        Click(drv, frm, "btnCalculate")
        Try
            fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType) VALUES (16, 2)")
            fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType) VALUES (12, 1)")
            Click(drv, frm, "btnVoucher")
            Assert.Equal("Transactions on a Freezed acccounts found" & vbCrLf & "Transactions on a closed acccounts found" & vbCrLf & "Posting Cancelled", drv.LastMessage())
        Finally
            fx.Query("DELETE FROM accSuspendedAccounts WHERE Account IN (12, 16)")
            drv.Run(Sub() frm.Close())
        End Try
    End Sub

    ' Margin interest by volume: customer 5 traded 50,000 from 16 November (the 8% range), so its margin
    ' account 13/1005 (account 10) is first set to 8%, then accrues at 8%: 15,000 for 14 days and 12,000
    ' for 16 at 8% / 365 = 88.110.
    <Fact>
    Public Sub Calculation_RefreshesTheMarginRatesByVolumeFirst()
        Dim Type As Integer = NewType("Margin", 9)
        NewCustomer(Type, 10, 1, 9, 0)
        Common.clsCommon.SystemSettings.MarginInterestType = Common.clsMargin.MarginInterestMode.CustomerWise
        Common.clsCommon.SystemSettings.MarginInterestByVolume = True
        Dim drv As New ScreenDriver
        Try
            Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Margin")
            Click(drv, frm, "btnCalculate")
            drv.Run(Sub() frm.Close())
        Finally
            Common.clsCommon.SystemSettings.MarginInterestType = Common.clsMargin.MarginInterestMode.NoInterest
            Common.clsCommon.SystemSettings.MarginInterestByVolume = False
        End Try
        Assert.Equal("Done", drv.Messages(0))
        Assert.Equal(8.0, CDbl(fx.Query("SELECT Interest FROM cmnMarginCustomers WHERE Customer = 5").Rows(0)(0)))
        Assert.Equal(8.0, CDbl(fx.Query("SELECT DebitInterest FROM cmnCustomersInterest WHERE Account = 10").Rows(0)(0)))
        Assert.Equal("0:88.110/0 1:0.000/0 2:0.000/0", Details(10))
    End Sub

    ' With DontPostInterestFirstCalculation on, the voucher button is hidden and the details are saved
    ' accrued (1).
    <Fact>
    Public Sub Calculation_SavesAccruedWhenTheFirstCalculationIsNotPosted()
        Dim Type As Integer = NewType("Accrued")
        Dim Debtor As Integer = NewAccount(-10000)
        NewCustomer(Type, Debtor, 1, 9, 0)
        Common.clsCommon.SystemSettings.DontPostInterestFirstCalculation = True
        Dim drv As New ScreenDriver
        Try
            Dim frm As InterestLibrary.frmInterestCalculation = Open(drv, fx.CurrentUser, "Accrued")
            Assert.False(ScreenDriver.Find(Of Button)(frm, "btnVoucher").Visible)
            Click(drv, frm, "btnCalculate")
            drv.Run(Sub() frm.Close())
        Finally
            Common.clsCommon.SystemSettings.DontPostInterestFirstCalculation = False
        End Try
        Assert.Equal("Done", drv.Messages(0))
        Assert.Equal("0:73.973/1 1:0.000/1 2:0.000/1", Details(Debtor))
    End Sub

End Class
