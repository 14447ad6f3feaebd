Imports InterestLibrary

' The period-end posting jobs through the real screens as the start opens them: frmPostInterest and
' frmPostCustomerInterest, and frmChangeCustomersInterest opened from either, on what the calculation
' and its accrual journal (frmInterestCalculation) leave for 14 and 15 December 2026, the business date.
' Seed accounts: customers 12/1001..12/1005 (4..8), accrued interest receivable 21/0001 (12), payable
' 21/0002 (13), excess commission 21/0003 (14), income 41/0001 (16), 41/0002 (17), expense 51/0001 (19).
Public Class PostingJobsTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture
    Private ReadOnly drv As New ScreenDriver
    Private ReadOnly Preview As New DataTable
    ' The final amounts typed in the change screen: kind (0 debit, 1 credit), grid row, amount.
    Private ReadOnly Edits As New List(Of Double())

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
        Given(False)
        drv.OnDialog = Sub(f)
                           If TypeOf f Is frmChangeCustomersInterest Then Change(f)
                           If TypeOf f Is Common.frmPrintToDefine AndAlso CType(f, Common.frmPrintToDefine).ReportTable.Columns.Contains("VoucherNumber") Then Preview.Merge(CType(f, Common.frmPrintToDefine).ReportTable)
                           f.Close()
                       End Sub
    End Sub

    ' An interest type with all six accounts and the debit balance rule as given, the open period from
    ' 1 December, records (debit 9%, credit 2%, facility) for 12/1001, 12/1002, 12/1004, and on each day
    ' debit interest 12/1002 5 + 1, 12/1004 10 + 2; excess commission 12/1004 1.5 + 0.5; credit interest
    ' 12/1001 3 + 0.5 (a row for every account and kind, as the calculation writes them).
    Private Sub Given(ByVal CheckDrBalance As Boolean)
        fx.Query("DELETE FROM cmnCustomersInterestDetails; DELETE FROM cmnCustomersInterestHeader; DELETE FROM cmnCustomersInterest; DELETE FROM cmnCustomerInterestAccountTypes; " &
                 "DELETE FROM accSuspendedAccounts; DELETE FROM cmnDataLog; DELETE FROM accTransactionDetails WHERE transId > 12; DELETE FROM accTransactionHeader WHERE transId > 12")
        fx.Query("INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount, CheckDrBalance) " &
                 "VALUES (N'فوائد العملاء', 'Customers interest', 16, 12, 19, 13, 17, 14, @p0)", CheckDrBalance)
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, ToDate, DescriptionAr, DescriptionEn, ChartOfAccount, Status) " &
                 "SELECT MAX(ID), '20261201', NULL, N'الفائدة المحتسبة من تاريخ 12/1/2026', 'Interest As Of 12/1/2026', 1, 0 FROM cmnCustomerInterestAccountTypes")
        For Each account As Integer In New Integer() {4, 5, 7}
            fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, ExcessInterest) " &
                     "SELECT MAX(ID), @p0, 3, 2, 360, 9, 365, 1, 5000, 1.5 FROM cmnCustomerInterestAccountTypes", account)
        Next
        For Each day As Date In New Date() {#12/14/2026#, #12/15/2026#}
            Dim last As Boolean = day = #12/15/2026#
            Accrue(day, 0, 4, 0, 5, If(last, 1, 5), 7, If(last, 2, 10))
            Accrue(day, 2, 4, 0, 5, 0, 7, If(last, 0.5, 1.5))
            Accrue(day, 1, 4, If(last, 0.5, 3), 5, 0, 7, 0)
        Next
    End Sub

    ' The detail rows of a day and kind (0 debit, 1 credit, 2 excess) at Status 1, and the posted accrual
    ' journal: the accrued account against income or expense. lines = account, amount, account, amount ...
    Private Sub Accrue(ByVal day As Date, ByVal kind As Integer, ByVal ParamArray lines() As Double)
        Dim header As Object = fx.Query("SELECT ID FROM cmnCustomersInterestHeader WHERE Status = 0").Rows(0)(0)
        fx.Query("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) " &
                 "VALUES (@p0, 3, @p1, @p0, 101, N'الفائدة المحتسبة', 'Accrued Interest', @p2, 2, 102, 1)", day, day.Day * 3 + kind, header)
        Dim transId As Object = fx.Query("SELECT MAX(transId) FROM accTransactionHeader").Rows(0)(0)
        Dim line As String = "INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (@p0, @p1, @p2, N'فائدة', 'Interest', @p3, 1)"
        Dim sign As Integer = If(kind = 1, 1, -1)
        Dim total As Double = 0
        For i As Integer = 0 To lines.Length - 1 Step 2
            fx.Query("INSERT INTO cmnCustomersInterestDetails (TransID, Type, [Date], CustomerInterestID, InterestAccount, Interest, YearDays, Amount, Calculated, HasFinalAmount, FinalAmount, Status) " &
                     "SELECT @p0, @p1, @p2, ID, Account, @p3, 360, @p4, 1, 0, 0, 1 FROM cmnCustomersInterest WHERE Account = @p5", header, kind, day, New Double() {9, 2, 1.5}(kind), lines(i + 1), CInt(lines(i)))
            If lines(i + 1) <> 0 Then fx.Query(line, transId, lines(i + 1), sign, New Integer() {12, 13, 14}(kind))
            total += lines(i + 1)
        Next
        fx.Query(line, transId, total, -sign, New Integer() {16, 19, 17}(kind))
    End Sub

    ' The change screen as a user works it: for each edit, the kind, Fill, a click on the row's final
    ' amount and the amount typed there, Save.
    Private Sub Change(ByVal f As frmChangeCustomersInterest)
        For Each edit As Double() In Edits
            ScreenDriver.Find(Of ComboBox)(f, "cmbType").SelectedIndex = CInt(edit(0))
            Click(ScreenDriver.Find(Of Button)(f, "btnFill"))
            Dim dg As DataGrid = ScreenDriver.Find(Of DataGrid)(f, "dg")
            Dim cell As Drawing.Rectangle = dg.GetCellBounds(CInt(edit(1)), 3)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dg, New Object() {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0)})
            dg(CInt(edit(1)), 3) = edit(2)
            f.BindingContext(dg.DataSource).EndCurrentEdit()
            Click(ScreenDriver.Find(Of Button)(f, "btnSave"))
        Next
    End Sub

    Private Function Open(Of T As Form)(ByVal screen As T) As T
        drv.Run(Sub() ScreenDriver.Open(screen, fx.CurrentUser))
        Return screen
    End Function

    Private Sub Click(ByVal button As Button, ParamArray answers() As String)
        drv.Run(Sub() button.PerformClick(), answers)
    End Sub

    Private Sub Tick(ByVal frm As frmPostCustomerInterest, ByVal ParamArray numbers() As String)
        Click(ScreenDriver.Find(Of Button)(frm, "btnFill"))
        For Each item As ListViewItem In ScreenDriver.Find(Of ListView)(frm, "lst").Items
            item.Checked = Array.IndexOf(numbers, item.Text) >= 0
        Next
    End Sub

    ' The balances (credit positive) of the posted vouchers on the accounts, and the number of posted
    ' interest vouchers that do not balance.
    Private Function Balances(ByVal ParamArray accounts() As Integer) As String
        Dim b As New List(Of String)
        For Each account As Integer In accounts
            b.Add(CDbl(fx.Query("SELECT ISNULL(SUM(d.Amount * d.Sign), 0) FROM accTransactionDetails d INNER JOIN accTransactionHeader h ON d.transId = h.transId WHERE h.Status = 2 AND d.Account = @p0", account).Rows(0)(0)).ToString("0.###"))
        Next
        b.Add(fx.Query("SELECT h.transId FROM accTransactionHeader h INNER JOIN accTransactionDetails d ON h.transId = d.transId WHERE h.VoucherType = 4 GROUP BY h.transId HAVING ROUND(SUM(d.Amount * d.Sign), 3) <> 0").Rows.Count.ToString())
        Return String.Join(" ", b.ToArray())
    End Function

    ' The final debit interest of 12/1004 is set to 10 (of 12) and the credit interest of
    ' 12/1001 to 3 (of 3.5); 12/1002 is reserved on its debit side and has 12/1005 as its sub-account;
    ' 12/1003's record left the type before the 15th, so it has debit interest 4 only on the 14th.
    <Fact>
    Public Sub PostInterest_ChargesTheFinalAmountsAndClosesThePeriod()
        fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, DebitInterest, DrInterestYearDays) VALUES (0, 6, 1, 9, 365)")
        Accrue(#12/14/2026#, 0, 6, 4)
        fx.Query("UPDATE cmnCustomersInterest SET SubAccount = 8 WHERE Account = 5")
        fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (5, 3, -1)")
        Edits.Add(New Double() {0, 2, 10})
        Edits.Add(New Double() {1, 0, 3})
        Dim frm As frmPostInterest = Open(New frmPostInterest)
        ScreenDriver.Find(Of CheckedListBox)(frm, "lstInterestTypes").SetItemChecked(0, True)
        Click(ScreenDriver.Find(Of Button)(frm, "btnChangeInterest"))
        Dim finals As DataTable = fx.Query("SELECT InterestAccount, Type, [Date], FinalAmount FROM cmnCustomersInterestDetails WHERE HasFinalAmount = 1 ORDER BY Type")
        Assert.Equal("7 0 12/15/2026 2|4 1 12/15/2026 0.5", String.Join("|", finals.Select().Select(Function(r) String.Format("{0} {1} {2:M/d/yyyy} {3}", r.ItemArray)).ToArray()))
        Assert.Equal(2, fx.Query("SELECT ID FROM cmnDataLog WHERE TableName = 'cmnCustomersInterestDetails' AND Operation = 1").Rows.Count)

        Click(ScreenDriver.Find(Of Button)(frm, "btnVoucher"))
        frm.Close()
        Assert.Equal("Done|Done|Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        ' 12/1001 +3, 12/1002 nothing, 12/1003 -4, 12/1004 -10 -2, 12/1005 -6; the accrued accounts are
        ' cleared; income 22 less the 2 waived, expense 3.5 less the 0.5 waived.
        Assert.Equal("7503 -4000 -3004 -7512 19994 0 0 0 20 2 -3 0", Balances(4, 5, 6, 7, 8, 12, 13, 14, 16, 17, 19))
        Assert.Equal(12, Preview.Rows.Count)
        Dim h As DataRow = fx.Query("SELECT Status, ToDate FROM cmnCustomersInterestHeader").Rows(0)
        Assert.Equal(2, CInt(h("Status")))
        Assert.Equal(#12/15/2026#, CDate(h("ToDate")))
        Assert.Equal(0, fx.Query("SELECT ID FROM cmnCustomersInterestDetails WHERE Status <> 2").Rows.Count)

        ' A later period accrued on another chart has no rows to post on this one: it is closed with its rows.
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, ChartOfAccount, Status) SELECT MAX(ID), '20261215', 2, 0 FROM cmnCustomerInterestAccountTypes")
        Accrue(#12/15/2026#, 0, 5, 1)
        frm = Open(New frmPostInterest)
        ScreenDriver.Find(Of CheckedListBox)(frm, "lstInterestTypes").SetItemChecked(0, True)
        Click(ScreenDriver.Find(Of Button)(frm, "btnVoucher"))
        frm.Close()
        Assert.Equal("No transactions to post", drv.LastMessage())
        Assert.Equal(0, fx.Query("SELECT ID FROM cmnCustomersInterestDetails WHERE Status <> 2").Rows.Count)
    End Sub

    ' 12/1002 and 12/1004 are ticked and 12/1002's final debit interest set to 5 (of 6); a
    ' recalculation had voided 7 of 12/1002's debit interest.
    <Fact>
    Public Sub PostCustomerInterest_PostsTheTickedCustomersOnly()
        fx.Query("INSERT INTO cmnCustomersInterestDetails (TransID, Type, [Date], CustomerInterestID, InterestAccount, Interest, YearDays, Amount, Calculated, Status) " &
                 "SELECT TransID, Type, [Date], CustomerInterestID, InterestAccount, Interest, YearDays, 7, 1, 4 FROM cmnCustomersInterestDetails WHERE InterestAccount = 5 AND Type = 0 AND [Date] = '20261215'")
        Edits.Add(New Double() {0, 0, 5})
        Dim frm As frmPostCustomerInterest = Open(New frmPostCustomerInterest)
        Tick(frm, "12/1002", "12/1004")
        Click(ScreenDriver.Find(Of Button)(frm, "btnChangeInterest"))
        Click(ScreenDriver.Find(Of Button)(frm, "btnVoucher"))
        frm.Close()
        Assert.Equal("Done|Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        ' 12/1002 -5, 12/1004 -12 -2; income 18 less the 1 waived; 12/1001's credit interest stays accrued.
        Assert.Equal("7500 -4005 -7514 0 3.5 0 17 2 -3.5 0", Balances(4, 5, 7, 12, 13, 14, 16, 17, 19))
        Assert.Equal(0, CInt(fx.Query("SELECT Status FROM cmnCustomersInterestHeader").Rows(0)(0)))
        Assert.Equal("1 12|2 6|4 1", String.Join("|", fx.Query("SELECT Status, COUNT(*) FROM cmnCustomersInterestDetails GROUP BY Status ORDER BY Status").Select().Select(Function(r) r(0) & " " & r(1)).ToArray()))
    End Sub

    ' A kind waived whole (final amount 0) leaves no customer line, so its difference voucher reuses the
    ' kind's header: 12/1001's credit interest of 3.5 on frmPostInterest, 12/1004's debit interest of 12
    ' on frmPostCustomerInterest. The header is logged and posted once.
    <Fact>
    Public Sub PostInterest_ReusedHeaderIsLoggedOnce()
        Edits.Add(New Double() {1, 0, 0})
        Dim frm As frmPostInterest = Open(New frmPostInterest)
        ScreenDriver.Find(Of CheckedListBox)(frm, "lstInterestTypes").SetItemChecked(0, True)
        Click(ScreenDriver.Find(Of Button)(frm, "btnChangeInterest"))
        Click(ScreenDriver.Find(Of Button)(frm, "btnVoucher"))
        frm.Close()
        Assert.Equal("Done|Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(0, fx.Query(HeadersLoggedTwice).Rows.Count)
    End Sub

    <Fact>
    Public Sub PostCustomerInterest_ReusedHeaderIsLoggedOnce()
        Edits.Add(New Double() {0, 0, 0})
        Dim frm As frmPostCustomerInterest = Open(New frmPostCustomerInterest)
        Tick(frm, "12/1004")
        Click(ScreenDriver.Find(Of Button)(frm, "btnChangeInterest"))
        Click(ScreenDriver.Find(Of Button)(frm, "btnVoucher"))
        frm.Close()
        Assert.Equal("Done|Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(0, fx.Query(HeadersLoggedTwice).Rows.Count)
    End Sub

    Private Const HeadersLoggedTwice As String = "SELECT RecordId FROM cmnDataLog WHERE TableName = 'accTransactionHeader' GROUP BY RecordId HAVING COUNT(*) > 1"

    ' The type's debit balance rule: 12/1005, in credit at the period's end, accrued debit interest 1 and
    ' excess commission 0.5 on the 15th. Neither screen charges them; difference vouchers take them back.
    <Fact>
    Public Sub BothScreens_TakeNoDebitInterestFromCustomersInCredit()
        Common.clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting = True
        Try
            For Each screen As Form In New Form() {New frmPostInterest, New frmPostCustomerInterest}
                Given(True)
                fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, ExcessInterest) SELECT MAX(ID), 8, 1, 9, 365, 1, 0, 1.5 FROM cmnCustomerInterestAccountTypes")
                Accrue(#12/15/2026#, 0, 8, 1)
                Accrue(#12/15/2026#, 2, 8, 0.5)
                Open(screen)
                If TypeOf screen Is frmPostInterest Then
                    ScreenDriver.Find(Of CheckedListBox)(screen, "lstInterestTypes").SetItemChecked(0, True)
                Else
                    Tick(screen, "12/1001", "12/1002", "12/1004", "12/1005")
                End If
                Click(ScreenDriver.Find(Of Button)(screen, "btnVoucher"))
                screen.Close()
                Assert.Equal("7503.5 -4006 -7514 20000 0 0 0 18 2 -3.5 0", Balances(4, 5, 7, 8, 12, 13, 14, 16, 17, 19))
            Next
            Assert.Equal("Do You Want To Post|Done|Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Finally
            Common.clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting = False
        End Try
    End Sub

    ' Vouchers, interest rows and the period as they stand.
    Private Function Snapshot() As String
        Return String.Join(" ", fx.Query("SELECT (SELECT COUNT(*) FROM accTransactionHeader), (SELECT SUM(Status) FROM cmnCustomersInterestDetails), " &
                                         "(SELECT SUM(FinalAmount) FROM cmnCustomersInterestDetails), (SELECT SUM(Status) FROM cmnCustomersInterestHeader)").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Function

    ' The checked mistakes: each gives its message and leaves vouchers, interest rows and the period as
    ' they were.
    <Fact>
    Public Sub Posting_MistakesGiveTheirMessageAndChangeNothing()
        Dim before As String = Snapshot()
        Dim customers As frmPostCustomerInterest = Open(New frmPostCustomerInterest)
        Tick(customers)
        Click(ScreenDriver.Find(Of Button)(customers, "btnVoucher"))

        Dim types As frmPostInterest = Open(New frmPostInterest)
        ScreenDriver.Find(Of CheckedListBox)(types, "lstInterestTypes").SetItemChecked(0, True)
        ' The next business day, before the day's calculation.
        Common.clsCommon.SystemSettings.CurrentDate = #12/16/2026#
        Try
            ScreenDriver.Find(Of DateTimePicker)(types, "dtpToDate").Value = #12/16/2026#
            Click(ScreenDriver.Find(Of Button)(types, "btnVoucher"))
        Finally
            Common.clsCommon.SystemSettings.CurrentDate = #12/15/2026#
        End Try
        ScreenDriver.Find(Of DateTimePicker)(types, "dtpToDate").Value = #12/15/2026#

        ' A closed day, where opening it is allowed, for a user without the permission.
        fx.Query("UPDATE cmnSystemDays SET Status = 2 WHERE SystemDate = '20261215'")
        Common.clsCommon.SystemSettings.CanOpenClosedDay = True
        Try
            Dim clerk As frmPostInterest = Nothing
            drv.Run(Sub() clerk = ScreenDriver.Open(New frmPostInterest, fx.User(2)))
            ScreenDriver.Find(Of CheckedListBox)(clerk, "lstInterestTypes").SetItemChecked(0, True)
            Click(ScreenDriver.Find(Of Button)(clerk, "btnVoucher"))
            clerk.Close()
        Finally
            Common.clsCommon.SystemSettings.CanOpenClosedDay = False
            fx.Query("UPDATE cmnSystemDays SET Status = 1 WHERE SystemDate = '20261215'")
        End Try

        ' 12/1002 frozen (whole type), then 12/1004 closed (ticked customers).
        fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (5, 2, 0)")
        Click(ScreenDriver.Find(Of Button)(types, "btnVoucher"))
        types.Close()
        fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (7, 1, 0)")
        Tick(customers, "12/1004")
        Click(ScreenDriver.Find(Of Button)(customers, "btnVoucher"))
        customers.Close()

        Assert.Equal("Select Customers|Calculation date is not equal to the last calculation date - Customers interest|The System Is Read Only|" &
                     "Do You Want To Post|Transactions on a Freezed acccounts found" & vbCrLf & "Posting Cancelled|" &
                     "Do You Want To Post|Transactions on a closed acccounts found" & vbCrLf & "Posting Cancelled", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(before, Snapshot())
    End Sub

End Class
