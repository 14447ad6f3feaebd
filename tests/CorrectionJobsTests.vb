Imports InterestLibrary

' The value-date correction jobs through the real screens as the start opens them: the list of accounts
' with back-dated entries (frmInterestCorrection, its report through frmPrintToDefine), the correction of
' one account and period, and its posting (PostInterestCorrection).
' What the calculation and posting screens leave behind is set up with SQL as they write it: type 1 on
' 41/0001, 51/0001, 41/0002 (accrued 21/0001..3); November 2026 calculated and posted by frmPostInterest on
' 30 November (header 1 Status 2, details Status 2, vouchers SysID 101 of VoucherReference 1): 12/1002
' (debit 9% / 360, 5000 debit from 2 November, 4000 from 25 November) was charged 34.75 (104), 12/1001
' (credit 2% / 365) was paid 14.932 (105). On 10 December a withdrawal of 3000 from 12/1002 was entered
' with value date 10 November: 21 more days of 3000 at 9% / 360, 15.75.
Public Class CorrectionJobsTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture
    Private ReadOnly drv As New ScreenDriver

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
        fx.Query("DELETE FROM cmnCustomersInterest WHERE Account = 7; DELETE FROM cmnCustomerInterestCorrection; DELETE FROM accTransactionDetails WHERE transId IN (SELECT transId FROM accTransactionHeader WHERE SysID = 102 OR VoucherDate > '20261210'); DELETE FROM accTransactionHeader WHERE SysID = 102 OR VoucherDate > '20261210'")
        If fx.Query("SELECT ID FROM cmnCustomerInterestAccountTypes").Rows.Count > 0 Then Return
        fx.Query("INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount) VALUES (N'جاري', 'Current', 16, 12, 19, 13, 17, 14)")
        fx.Query("INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount, AsTradeDate) VALUES (N'تداول', 'Trade date', 16, 12, 1)")
        fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays) VALUES (1, 5, 3, 2, 365, 9, 360)")
        fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays) VALUES (1, 4, 3, 2, 365, 9, 360)")
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, ToDate, ChartOfAccount, Status) VALUES (1, '20261101', '20261130', 1, 2)")
        For d As Integer = 2 To 30
            fx.Query("INSERT INTO cmnCustomersInterestDetails (TransID, Type, [Date], CustomerInterestID, InterestAccount, Interest, YearDays, Amount, Calculated, Status) VALUES (1, 0, @p0, 1, 5, 9, 360, @p1, 1, 2)", New Date(2026, 11, d), If(d < 25, 1.25, 1.0))
        Next
        Voucher(#11/30/2026#, #11/30/2026#, 4, 101, 1, 104, 5, -34.75, 12)
        Voucher(#11/30/2026#, #11/30/2026#, 4, 101, 1, 105, 4, 14.932, 13)
        Voucher(#12/10/2026#, #11/10/2026#, 2, 0, 0, 0, 5, -3000, 2)
    End Sub

    ' A posted voucher: Amount on the account (> 0 credit, < 0 debit), balanced on the other account.
    Private Sub Voucher(ByVal VoucherDate As Date, ByVal DueDate As Date, ByVal VoucherType As Integer, ByVal SysID As Integer, ByVal Reference As Integer, ByVal ReferenceType As Integer, ByVal Account As Integer, ByVal Amount As Double, ByVal Other As Integer)
        fx.Query("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) VALUES (@p0, @p1, 8, @p2, @p3, N'قيد', 'Voucher', @p4, 2, @p5, 1)", VoucherDate, VoucherType, DueDate, SysID, Reference, ReferenceType)
        Dim Line As String = "INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES ((SELECT MAX(transId) FROM accTransactionHeader), @p0, @p1, N'قيد', 'Voucher', @p2, 1)"
        fx.Query(Line, Math.Abs(Amount), Math.Sign(Amount), Account)
        fx.Query(Line, Math.Abs(Amount), -Math.Sign(Amount), Other)
    End Sub

    Private Sub Click(ByVal frm As Form, ByVal name As String, ParamArray answers() As String)
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, name).PerformClick(), answers)
    End Sub

    ' frmInterestCorrection on type 1 with the account entered and filled.
    Private Function Correction(ByVal Account As String) As frmInterestCorrection
        Dim frm As frmInterestCorrection = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New frmInterestCorrection, fx.CurrentUser))
        drv.Run(Sub() ScreenDriver.Enter(frm.txtAccount, Account))
        Click(frm, "btnFill")
        Return frm
    End Function

    ' The accounts of type 1 with entries entered after November with a value date in it.
    <Fact>
    Public Sub BackDatedAccounts_ReachTheReport()
        Voucher(#12/11/2026#, #11/20/2026#, 1, 0, 0, 0, 8, 700, 2)
        Voucher(#12/11/2026#, #12/1/2026#, 1, 0, 0, 0, 5, 500, 2)
        Dim rows As DataTable = Nothing, formulas As String = ""
        drv.OnDialog = Sub(f As Form)
                           For Each c As Control In ScreenDriver.Find(Of Control)(f, "crvReport").Controls
                               If TypeOf c Is DataGridView Then rows = New DataView(CType(c, DataGridView).DataSource).ToTable()
                               If TypeOf c Is Label Then formulas = c.Text
                           Next
                           f.Close()
                       End Sub
        Dim frm As frmInterestCorrection = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New frmInterestCorrection, fx.CurrentUser))
        Assert.Equal(#11/1/2026#, frm.dtDate.Value.Date)
        Assert.Equal(#11/30/2026#, frm.dtToDate.Value.Date)
        Click(frm, "btnAccounts")
        Assert.Equal("ReportTitle: ' Interest Accounts With Back Due Date '|Firm: 'Brokerage Company'|UserID: '1'|NoDigits: 3", formulas.Replace(Environment.NewLine, "|"))
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("12/1002", rows.Rows(0)("ACCNo"))
        Assert.Equal(#11/10/2026#, rows.Rows(0)("DueDate"))
        Assert.Equal(3000.0, CDbl(rows.Rows(0)("Amount")))
        Assert.Equal(0, frm.dsReports.cmnCustomerInterestAccountForCorrection.Rows.Count)
        Assert.Empty(drv.Messages)
    End Sub

    ' The database's corrections: the account, dates, type, amount, final amount and status of each.
    Private Function Corrections() As String
        Dim list As New List(Of String)
        For Each r As DataRow In fx.Query("SELECT * FROM cmnCustomerInterestCorrection ORDER BY ID").Rows
            list.Add(String.Format("{0} {1:yyyyMMdd} {2:yyyyMMdd}-{3:yyyyMMdd} {4} {5} {6} {7} {8}", r("Account"), r("Date"), r("FromDate"), r("ValueDate"), r("Type"), r("Amount"), r("HasFinalAmount"), r("FinalAmount"), r("Status")))
        Next
        Return String.Join("|", list.ToArray())
    End Function

    ' The lines of the correction vouchers: header fields, then account, sign and amount of each line.
    Private Function CorrectionVouchers() As String
        Dim list As New List(Of String)
        For Each r As DataRow In fx.Query("SELECT h.VoucherDate, h.VoucherType, h.DueDate, h.SysID, h.VoucherReference, h.ReferenceType, h.Status, d.Account, d.Sign, d.Amount FROM accTransactionHeader h INNER JOIN accTransactionDetails d ON h.transId = d.transId WHERE h.SysID = 102 ORDER BY d.ID").Rows
            list.Add(String.Format("{0:yyyyMMdd} {1} {2:yyyyMMdd} {3} {4} {5} {6}: {7} {8} {9}", r("VoucherDate"), r("VoucherType"), r("DueDate"), r("SysID"), r("VoucherReference"), r("ReferenceType"), r("Status"), r("Account"), r("Sign"), r("Amount")))
        Next
        Return String.Join("|", list.ToArray())
    End Function

    ' Calculates the only period of 12/1002, answering the question with Answers.
    Private Sub Calculate(ByVal ParamArray Answers() As String)
        Dim frm As frmInterestCorrection = Correction("12/1002")
        frm.cmbPeriod.SelectedIndex = 0
        Click(frm, "btnCalculate", Answers)
        frm.Close()
    End Sub

    ' PostInterestCorrection with the account entered and filled.
    Private Function Posting(ByVal Account As String) As PostInterestCorrection
        Dim frm As PostInterestCorrection = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New PostInterestCorrection, fx.CurrentUser))
        drv.Run(Sub() ScreenDriver.Enter(frm.txtAccount, Account))
        Click(frm, "btnFill")
        Return frm
    End Function

    ' November of 12/1002 by value date: (8 * 5000 + 15 * 8000 + 6 * 7000) * 9% / 360 = 50.5, less
    ' the 34.75 posted, is saved pending with its audit row; calculating again asks first: No keeps it,
    ' Yes cancels it (Status 4) and saves it again.
    <Fact>
    Public Sub Correction_IsCalculatedAndSavedPending()
        Dim frm As frmInterestCorrection = Correction("12/1002")
        Assert.Equal("Sara Khaled Al-Najjar", frm.lblAccountName.Text)
        Assert.Equal(1, frm.dg.VisibleRowCount)
        Assert.Equal(CStr(#11/1/2026#) & " - " & CStr(#11/30/2026#), String.Join("|", frm.cmbPeriod.Items.Cast(Of String).ToArray()))
        frm.cmbPeriod.SelectedIndex = 0
        Click(frm, "btnCalculate")
        Assert.Equal("DONE", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("5 20261215 20261101-20261130 0 15.75 False 0 0", Corrections())
        Dim ID As Object = fx.Query("SELECT ID FROM cmnCustomerInterestCorrection").Rows(0)(0)
        Assert.Equal(1, fx.Query("SELECT * FROM cmnDataLog WHERE TableName = 'cmnCustomerInterestCorrection' AND RecordId = @p0", ID).Rows.Count)
        frm.Close()

        Calculate("No")
        Assert.Equal("The is an already calculated period for this account do you want to recalculate it?", drv.LastMessage())
        Assert.Equal("5 20261215 20261101-20261130 0 15.75 False 0 0", Corrections())
        Calculate("Yes")
        Assert.Equal("5 20261215 20261101-20261130 0 15.75 False 0 4|5 20261215 20261101-20261130 0 15.75 False 0 0", Corrections())
    End Sub

    ' The pending 15.75 is listed, lowered to 15 and posted: the customer is debited and the interest
    ' income (41/0001 = 16) credited on an automatic correction entry (type 5, SysID 102, ReferenceType 110)
    ' of 15 December with value date 30 November, previewed first; the correction is posted (Status 2).
    ' Before that, while the type's debit balance rule holds it back (a deposit of 10000 leaves 12/1002 in
    ' credit), nothing is posted and it stays pending.
    <Fact>
    Public Sub Correction_IsReviewedEditedAndPosted()
        Calculate()
        Dim ID As Integer = CInt(fx.Query("SELECT ID FROM cmnCustomerInterestCorrection").Rows(0)(0))
        Voucher(#12/11/2026#, #12/11/2026#, 1, 0, 0, 0, 5, 10000, 2)
        fx.Query("UPDATE cmnCustomerInterestAccountTypes SET CheckDrBalance = 1 WHERE ID = 1")
        Common.clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting = True
        drv.Messages.Clear()
        Try
            Click(Posting("12/1002"), "btnPost")
        Finally
            Common.clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting = False
            fx.Query("UPDATE cmnCustomerInterestAccountTypes SET CheckDrBalance = 0 WHERE ID = 1")
        End Try
        Assert.Equal("No Trasactions To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("5 20261215 20261101-20261130 0 15.75 False 0 0", Corrections())
        Dim frm As PostInterestCorrection = Posting("12/1002")
        Dim rows As DataTable = frm.dsLookup.cmnCustomerInterestCorrectionPosting
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("Debit Interest", rows.Rows(0)("TypeName"))
        Assert.Equal(15.75, CDbl(rows.Rows(0)("FinalAmount")))
        frm.dg(0, 4) = 15
        frm.BindingContext(frm.dg.DataSource, frm.dg.DataMember).EndCurrentEdit()
        Dim Preview As New DataTable
        drv.OnDialog = Sub(f As Form)
                           Preview = CType(f, Common.frmPrintToDefine).ReportTable
                           f.Close()
                       End Sub
        drv.Messages.Clear()
        Click(frm, "btnPost", "Yes")
        Assert.Equal("Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(2, Preview.Rows.Count)
        Assert.Equal(String.Format("20261215 5 20261130 102 {0} 110 2: 5 -1 15|20261215 5 20261130 102 {0} 110 2: 16 1 15", ID), CorrectionVouchers())
        Assert.Equal("5 20261215 20261101-20261130 0 15.75 False 0 2", Corrections())
        Assert.Equal(0, rows.Rows.Count)
    End Sub

    ' A posted correction counts as booked: after 15.75 was posted, a deposit of 1000 entered on 12 December
    ' with value date 20 November gives back 11 days of 1000 at 9% / 360, 2.75, credited to the customer.
    ' Fill lists the period's interest and its correction.
    <Fact>
    Public Sub PostedCorrection_CountsAsBooked()
        Calculate()
        Click(Posting("12/1002"), "btnPost", "Yes")
        Voucher(#12/12/2026#, #11/20/2026#, 1, 0, 0, 0, 5, 1000, 2)
        Dim frm As frmInterestCorrection = Correction("12/1002")
        Assert.Equal("Debit Interest|Debit Interest Correction", String.Join("|", frm.dsLookup.cmnInterestPeriods.Select().Select(Function(r) CStr(r("Type"))).ToArray()))
        frm.cmbPeriod.SelectedIndex = 0
        Click(frm, "btnCalculate")
        Assert.Equal("5 20261215 20261101-20261130 0 15.75 False 0 2|5 20261215 20261101-20261130 0 -2.75 False 0 0", Corrections())
        drv.Messages.Clear()
        Click(Posting("12/1002"), "btnPost", "Yes")
        Assert.Equal("Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Dim ID As Object = fx.Query("SELECT MAX(ID) FROM cmnCustomerInterestCorrection").Rows(0)(0)
        Assert.EndsWith(String.Format("|20261215 5 20261130 102 {0} 110 2: 5 1 2.75|20261215 5 20261130 102 {0} 110 2: 16 -1 2.75", ID), CorrectionVouchers())
    End Sub

    ' Two periods: 12/1004 (debit 9% / 360, limit 10000 at 3.6%, 12000 debit from 5 November) was posted
    ' on 15 November by frmPostCustomerInterest (107: 33, 109: 2.2; its correction posted at 0) and on 30
    ' November by frmPostInterest (104: 15 * 12035.2 * 9% / 360 = 45.132, 106: 15 * 2035.2 * 3.6% / 360 =
    ' 3.053). A withdrawal of 1000 with value date 20 November adds 11 days of 1000 to the second period:
    ' 2.75 debit interest and 1.1 excess commission.
    <Fact>
    Public Sub SecondPeriod_IsTheOneCalculated()
        fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees) VALUES (1, 7, 1, 0, 365, 9, 360, 1, 10000, '20261101', '20261231', 3.6, 0)")
        Voucher(#11/15/2026#, #11/15/2026#, 4, 101, 1, 107, 7, -33, 12)
        Voucher(#11/15/2026#, #11/15/2026#, 4, 101, 1, 109, 7, -2.2, 14)
        Voucher(#11/30/2026#, #11/30/2026#, 4, 101, 1, 104, 7, -45.132, 12)
        Voucher(#11/30/2026#, #11/30/2026#, 4, 101, 1, 106, 7, -3.053, 14)
        Voucher(#12/10/2026#, #11/20/2026#, 2, 0, 0, 0, 7, -1000, 2)
        fx.Query("INSERT INTO cmnCustomerInterestCorrection (Account, [Date], ValueDate, FromDate, Type, Amount, Status) VALUES (7, '20261214', '20261115', '20261101', 0, 0, 2)")
        Dim frm As frmInterestCorrection = Correction("12/1004")
        Assert.Equal(2, frm.cmbPeriod.Items.Count)
        frm.cmbPeriod.SelectedIndex = 1
        Click(frm, "btnCalculate")
        Assert.Equal("DONE", drv.LastMessage())
        Assert.Equal("7 20261214 20261101-20261115 0 0 False 0 2|7 20261215 20261116-20261130 0 2.75 False 0 0|7 20261215 20261116-20261130 2 1.1 False 0 0", Corrections())
    End Sub

    ' Each checked mistake gives its message and writes neither a correction nor a voucher.
    <Fact>
    Public Sub Mistakes_GiveTheirMessageAndWriteNothing()
        Dim Vouchers As Integer = fx.Query("SELECT transId FROM accTransactionHeader").Rows.Count
        Dim frm As frmInterestCorrection = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New frmInterestCorrection, fx.CurrentUser))
        frm.dg.Focus()
        Click(frm, "btnFill")
        drv.Run(Sub() ScreenDriver.Enter(frm.txtAccount, "12/0000"))
        Click(frm, "btnFill")
        drv.Run(Sub() ScreenDriver.Enter(frm.txtAccount, "12/1002"))
        Click(frm, "btnFill")
        Click(frm, "btnCalculate")
        frm.cmbPeriod.SelectedIndex = 0
        frm.cmbAccType.SelectedIndex = 1
        Click(frm, "btnCalculate")
        Assert.Equal("Insert Account Number|Invalid Account|Insert Account Number|Select Period|التعديل يكون للفوائد المحسوبة على تاريخ الحق", String.Join("|", drv.Messages.ToArray()))
        frm.Close()

        ' 12/1001 was paid interest in November, but its record is now "no interest".
        fx.Query("UPDATE cmnCustomersInterest SET Type = 0 WHERE Account = 4")
        Try
            drv.Messages.Clear()
            frm = Correction("12/1001")
            frm.cmbPeriod.SelectedIndex = 0
            Click(frm, "btnCalculate")
            Assert.Equal("No Interest File Found For This Account", String.Join("|", drv.Messages.ToArray()))
        Finally
            fx.Query("UPDATE cmnCustomersInterest SET Type = 3 WHERE Account = 4")
        End Try

        drv.Messages.Clear()
        Click(Posting("12/1002"), "btnPost")
        Assert.Equal("No Trasactions To Post", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("", Corrections())
        Assert.Equal(Vouchers, fx.Query("SELECT transId FROM accTransactionHeader").Rows.Count)
    End Sub

End Class
