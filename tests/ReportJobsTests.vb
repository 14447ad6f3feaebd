' The three interest reports, through the real screens as the start opens them, on the data the entry,
' calculation and posting screens write: what reaches the report (the viewer's grid and formula texts,
' or the printed text).
Public Class ReportJobsTests
    Implements IClassFixture(Of DatabaseFixture)

    ''' <summary>
    ''' The fixture and its database are shared by every test in the class, so the rows written
    ''' below outlive each test and every report reads the same data.
    ''' </summary>
    Private ReadOnly fx As DatabaseFixture

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
        ' xUnit builds a new instance of the class for each test, so this constructor runs before
        ' every test; any row already in the account-types table skips the whole seed, which keeps
        ' it from being inserted twice.
        If fx.Query("SELECT ID FROM cmnCustomerInterestAccountTypes").Rows.Count > 0 Then Return
        ' Type 1 in JD; customer records of 12/1001 (no facility), 12/1002 (facility to 2026-12-31) and
        ' 12/1004 (debit only, facility to 2027-03-31), as frmCustomersInterest saves them.
        fx.Query("INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount, ExpensesAccount, TempEAccount, ExcessAccount, TempExcessAccount) VALUES (N'فوائد العملاء', 'Customers interest', 16, 12, 19, 13, 17, 14)")
        ' fx.Query binds its extra arguments to @p0 to @p8 in order: account, Type, credit rate,
        ' debit rate, facility flag, credit limit, facility start, facility end and excess
        ' interest. Year days are fixed at 365 for credit and 360 for debit, and FacilitiesFees is
        ' always 0.
        Dim c As String = "INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, FacilitiesBeginingDate, FacilitiesEndDate, ExcessInterest, FacilitiesFees) VALUES (1, @p0, @p1, @p2, 365, @p3, 360, @p4, @p5, @p6, @p7, @p8, 0)"
        ' Account 4 has no facility, so the limit is 0 and the dates and excess interest are
        ' DBNull.
        fx.Query(c, 4, 3, 2, 9, 0, 0, DBNull.Value, DBNull.Value, DBNull.Value)
        fx.Query(c, 5, 3, 2, 9, 1, 5000, New Date(2026, 11, 1), New Date(2026, 12, 31), 1.5)
        ' Account 7 has Type 1 and a credit rate of 0. Its facility ends well beyond the 30 days
        ' the ending-facilities test asks for.
        fx.Query(c, 7, 1, 0, 10, 1, 10000, New Date(2026, 11, 1), New Date(2027, 3, 31), 2)
        ' November calculated and posted (period closed, details 2; 12/1002's last day waived 0.5 by the
        ' posting), December calculated and accrued (period open, details 1).
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, ToDate, ChartOfAccount, Status) VALUES (1, '20261101', '20261130', 1, 2)")
        ' This header is left open, with a NULL ToDate and Status 0. The detail rows below use
        ' TransID 1 for November and 2 for December.
        fx.Query("INSERT INTO cmnCustomersInterestHeader (InterestAccountType, FromDate, ToDate, ChartOfAccount, Status) VALUES (1, '20261201', NULL, 1, 0)")
        ' Arguments bind in order to TransID, Type (1 is reported as credit, 0 as debit), Date,
        ' CustomerInterestID, InterestAccount, Amount, HasFinalAmount, FinalAmount and Status.
        ' Rate 9, 360 year days and Calculated 1 are the same on every row.
        Dim d As String = "INSERT INTO cmnCustomersInterestDetails (TransID, Type, [Date], CustomerInterestID, InterestAccount, Interest, YearDays, Amount, Calculated, HasFinalAmount, FinalAmount, Status) VALUES (@p0, @p1, @p2, @p3, @p4, 9, 360, @p5, 1, @p6, @p7, @p8)"
        ' Two credit days of 0.411 each for customer record 1 (account 4). They add up to the
        ' 0.822 that the totalled report shows negated.
        fx.Query(d, 1, 1, New Date(2026, 11, 29), 1, 4, 0.411, 0, 0, 2)
        fx.Query(d, 1, 1, New Date(2026, 11, 30), 1, 4, 0.411, 0, 0, 2)
        fx.Query(d, 1, 0, New Date(2026, 11, 29), 2, 5, 1.0, 0, 0, 2)
        ' This is the only row with HasFinalAmount set. Its 0.5 is the whole final amount in the
        ' totals, and it makes 12/1002 the only account the edited filter keeps.
        fx.Query(d, 1, 0, New Date(2026, 11, 30), 2, 5, 1.0, 1, 0.5, 2)
        ' Status 1 marks the two December rows as calculated but not posted. Customer record 3's
        ' row has amount 0, which the zero suppression later drops.
        fx.Query(d, 2, 0, New Date(2026, 12, 1), 2, 5, 1.0, 0, 0, 1)
        fx.Query(d, 2, 0, New Date(2026, 12, 1), 3, 7, 0, 0, 0, 1)
    End Sub

    ' The rows the report viewer of a screen shows.
    Private Shared Function Rows(ByVal frm As Form) As DataTable
        ' Takes the first DataGridView among the viewer's children and copies its source through
        ' DataView.ToTable, so later clicks on the same screen leave the returned table unchanged.
        For Each c As Control In ScreenDriver.Find(Of Control)(frm, "CrystalReportViewer1").Controls
            If TypeOf c Is DataGridView Then Return New DataView(CType(c, DataGridView).DataSource).ToTable()
        Next
        ' If the viewer holds no grid the result is Nothing, and a caller's .Rows would throw.
        Return Nothing
    End Function

    ' The formula texts the report viewer of a screen shows, one "Name: text" a line.
    Private Shared Function Formulas(ByVal frm As Form) As String
        For Each c As Control In ScreenDriver.Find(Of Control)(frm, "CrystalReportViewer1").Controls
            ' Only the first Label is read; the tests join its lines with "|" before comparing.
            If TypeOf c Is Label Then Return c.Text
        Next
        Return ""
    End Function

    ' Clicks the screen's Ok with "to printer" ticked and returns what was printed.
    Private Shared Function Print(ByVal drv As ScreenDriver, ByVal frm As Form) As String
        ScreenDriver.Find(Of CheckBox)(frm, "chkToPrinter").Checked = True
        ' Printing writes to Console.Out, so the output is redirected into a StringWriter for the
        ' length of the click.
        Dim printed As New IO.StringWriter, stdout As IO.TextWriter = Console.Out
        Console.SetOut(printed)
        Try
            drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        Finally
            ' The original writer is restored even when the click throws, so later console output
            ' is not captured here.
            Console.SetOut(stdout)
        End Try
        Return printed.ToString()
    End Function

    <Fact>
    Public Sub CustomerInterestTerms_ShowsRatesFacilitiesAndLastPostedDate()
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestReport = Nothing
        ' The screen is opened inside drv.Run, so any message raised while it loads goes into
        ' drv.Messages; the test expects none.
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmInterestReport, fx.CurrentUser))
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        Dim dt As DataTable = Rows(frm)
        Assert.Equal("ReportTitle: 'Customer Interest'|Firm: 'Brokerage Company'|UserID: '1'", Formulas(frm).Replace(Environment.NewLine, "|"))
        Assert.Equal(3, dt.Rows.Count)
        Assert.Equal("12/1001", dt.Rows(0)("AccountNumber"))
        ' interestDate comes from posted (Status 2) details only. 12/1001 shows its last posted
        ' November day, and 12/1004, which has only a December Status 1 row, gets DBNull.
        Assert.Equal(New Date(2026, 11, 30), dt.Rows(0)("interestDate"))
        Assert.Equal("Sara Khaled Al-Najjar", dt.Rows(1)("AccountName"))
        Assert.Equal(True, dt.Rows(1)("HasFacilities"))
        Assert.Equal(5000.0, dt.Rows(1)("CreditLimit"))
        Assert.Equal(1.5, dt.Rows(1)("ExcessInterest"))
        Assert.Equal(10.0, dt.Rows(2)("DebitInterest"))
        Assert.True(IsDBNull(dt.Rows(2)("interestDate")))
        ' One customer, to the printer.
        ScreenDriver.Find(Of CheckBox)(frm, "chkCustomer").Checked = True
        ' Enter types the account into the box inside drv.Run, so the screen's own lookup of the
        ' account runs as it would for a user.
        drv.Run(Sub() ScreenDriver.Enter(ScreenDriver.Find(Of TextBox)(frm, "txtAccount"), "12/1002"))
        Dim printed As String = Print(drv, frm)
        ' Unticked and ticked again, the emptied box stands for no customer, not the last one.
        ScreenDriver.Find(Of CheckBox)(frm, "chkCustomer").Checked = False
        ScreenDriver.Find(Of CheckBox)(frm, "chkCustomer").Checked = True
        Dim reprinted As String = Print(drv, frm)
        frm.Close()
        Assert.Equal("", String.Join("|", drv.Messages.ToArray()))
        Assert.DoesNotContain("12/1002", reprinted)
        ' In the printed text, the table name in brackets comes first, then one tab-separated row:
        ' account id 5, credit rate 2 with 365 days, debit rate 9 with 360 days, the facility
        ' flag, limit 5000, excess 1.5, the name and the account number.
        Assert.Contains("[cmnCustomersInterest]" & Environment.NewLine & "5" & vbTab & "2" & vbTab & "365" & vbTab & "9" & vbTab & "360" & vbTab & "True" & vbTab & "5000" & vbTab & "1.5" & vbTab & "Sara Khaled Al-Najjar" & vbTab & "12/1002" & vbTab, printed)
        Assert.DoesNotContain("12/1001", printed)
    End Sub

    <Fact>
    Public Sub PostedInterest_DetailedAndTotalled_CreditNegatedWithFinalAmounts()
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmPostedInterestReport = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmPostedInterestReport, fx.CurrentUser))
        ScreenDriver.Find(Of DateTimePicker)(frm, "dtDate").Value = New Date(2026, 11, 1)
        ScreenDriver.Find(Of DateTimePicker)(frm, "dtToDate").Value = New Date(2026, 12, 15)
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        Dim detail As DataTable = Rows(frm)
        ScreenDriver.Find(Of CheckBox)(frm, "chkTotal").Checked = True
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        Dim total As DataTable = Rows(frm)
        Dim titles As String = Formulas(frm).Replace(Environment.NewLine, "|")
        frm.Close()
        Assert.Equal("", String.Join("|", drv.Messages.ToArray()))
        ' The posted days only, one row a day; credit interest shown negative.
        Assert.Equal(4, detail.Rows.Count)
        ' Type 1 rows are shown as credit interest with the sign turned: 0.411 becomes -0.411.
        Assert.Equal("12/1001 Credit Interest -0.411 2026-11-29", String.Format("{0} {1} {2} {3:yyyy-MM-dd}", detail.Rows(0)("AccNo"), detail.Rows(0)("TypeName"), detail.Rows(0)("InterestAmount"), detail.Rows(0)("Date")))
        Assert.Equal("12/1002 Debit Interest 1 0", String.Format("{0} {1} {2} {3}", detail.Rows(3)("AccNo"), detail.Rows(3)("TypeName"), detail.Rows(3)("InterestAmount"), detail.Rows(3)("finalAmount")))
        ' One row an account and kind, with the waived final amount.
        Assert.Equal("ReportTitle: 'Interest Report - فوائد العملاء'|Firm: 'Brokerage Company'|UserID: '1'|NoDigits: 3", titles)
        Assert.Equal(2, total.Rows.Count)
        ' Two credit days give 0.411 + 0.411 = 0.822, negated. The debit days sum to 1 + 1 = 2 and
        ' their final amounts to 0 + 0.5.
        Assert.Equal("12/1001 Credit Interest -0.822 0", String.Format("{0} {1} {2} {3}", total.Rows(0)("AccNo"), total.Rows(0)("TypeName"), total.Rows(0)("InterestAmount"), total.Rows(0)("finalAmount")))
        Assert.Equal("12/1002 Debit Interest 2 0.5", String.Format("{0} {1} {2} {3}", total.Rows(1)("AccNo"), total.Rows(1)("TypeName"), total.Rows(1)("InterestAmount"), total.Rows(1)("finalAmount")))
    End Sub

    <Fact>
    Public Sub PostedInterest_CalculatedEditedAndZeroFilters_ReachTheReportAndThePrinter()
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmPostedInterestReport = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmPostedInterestReport, fx.CurrentUser))
        ScreenDriver.Find(Of DateTimePicker)(frm, "dtDate").Value = New Date(2026, 11, 1)
        ScreenDriver.Find(Of DateTimePicker)(frm, "dtToDate").Value = New Date(2026, 12, 15)
        ScreenDriver.Find(Of CheckBox)(frm, "chkTotal").Checked = True
        ' Edited only: the posted account without a final amount is left out.
        ScreenDriver.Find(Of CheckBox)(frm, "chkEditedInterest").Checked = True
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        ' chkTotal stays ticked from above, so each table built here has one row per account and
        ' kind.
        Dim edited As DataTable = Rows(frm)
        ScreenDriver.Find(Of CheckBox)(frm, "chkEditedInterest").Checked = False
        ' Calculated, not posted: December's accrued days; 12/1004's zero shown, then suppressed.
        ScreenDriver.Find(Of CheckBox)(frm, "chkCalculated").Checked = True
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        ' With chkCalculated ticked, the Status 1 December rows replace the posted ones: 12/1002
        ' with 1 and 12/1004 with 0.
        Dim calculated As DataTable = Rows(frm)
        ScreenDriver.Find(Of CheckBox)(frm, "chkSupressIfZero").Checked = True
        ' Zero suppression is ticked only before printing, so the calculated grid above still
        ' holds 12/1004's zero row.
        Dim printed As String = Print(drv, frm)
        frm.Close()
        Assert.Equal("", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(1, edited.Rows.Count)
        Assert.Equal("12/1002", edited.Rows(0)("AccNo"))
        Assert.Equal(2, calculated.Rows.Count)
        Assert.Equal("12/1002 1|12/1004 0", String.Format("{0} {1}|{2} {3}", calculated.Rows(0)("AccNo"), calculated.Rows(0)("InterestAmount"), calculated.Rows(1)("AccNo"), calculated.Rows(1)("InterestAmount")))
        ' The printed row starts with the account number, the interest account 5 and the amount 1.
        Assert.Contains("[rptTotalCustomersInterestReport]" & Environment.NewLine & "12/1002" & vbTab & "5" & vbTab & "1" & vbTab, printed)
        Assert.DoesNotContain("12/1004", printed)
    End Sub

    <Fact>
    Public Sub EndingFacilities_ListsTheFacilitiesEndingWithinTheDays()
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmEndingFacilitisReport = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmEndingFacilitisReport, fx.CurrentUser))
        ScreenDriver.Find(Of TextBox)(frm, "txtDays").Text = "30"
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick())
        Dim dt As DataTable = Rows(frm)
        Dim titles As String = Formulas(frm).Replace(Environment.NewLine, "|")
        frm.Close()
        Assert.Equal("", String.Join("|", drv.Messages.ToArray()))
        ' 2026-12-15 + 30 days: 12/1002's facility ends 2026-12-31, 12/1004's only in March.
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("12/1002 Sara Khaled Al-Najjar 5000 2026-11-01 2026-12-31", String.Format("{0} {1} {2} {3:yyyy-MM-dd} {4:yyyy-MM-dd}", dt.Rows(0)("AccountNumber"), dt.Rows(0)("AccountName"), dt.Rows(0)("CreditLimit"), dt.Rows(0)("FacilitiesBeginingDate"), dt.Rows(0)("FacilitiesEndDate")))
        ' The days typed into txtDays reach the report as the quoted Days formula.
        Assert.Equal("ReportTitle: 'تواريخ انتهاء تسهيلات العملاء'|ReportTitle2: 'فوائد العملاء'|Firm: 'Brokerage Company'|Days: '30'|UserID: '1'", titles)
    End Sub

    <Fact>
    Public Sub CheckedMistakes_NodeAccountIsInvalidAndDaysTakeDigitsOnly()
        Dim drv As New ScreenDriver
        ' Both report screens have chkCustomer, txtAccount and lblAccountName, so one loop checks
        ' the same account lookup on each of them.
        For Each screen As Form In New Form() {New InterestLibrary.frmInterestReport, New InterestLibrary.frmPostedInterestReport}
            Dim frm As Form = Nothing
            drv.Run(Sub() frm = ScreenDriver.Open(screen, fx.CurrentUser))
            ScreenDriver.Find(Of CheckBox)(frm, "chkCustomer").Checked = True
            drv.Run(Sub() ScreenDriver.Enter(ScreenDriver.Find(Of TextBox)(frm, "txtAccount"), "12/0000"))
            Assert.Equal("", ScreenDriver.Find(Of Label)(frm, "lblAccountName").Text)
            frm.Close()
        Next
        ' One "Invalid Account" per screen shows that each rejected the 0000 account and left the
        ' name label empty.
        Assert.Equal("Invalid Account|Invalid Account", String.Join("|", drv.Messages.ToArray()))
        Dim facilities As Form = Nothing
        drv.Run(Sub() facilities = ScreenDriver.Open(New InterestLibrary.frmEndingFacilitisReport, fx.CurrentUser))
        ' OnKeyPress is protected, so it is reached by reflection. Invoking it runs the TextBox's
        ' KeyPress handlers, and Handled set to True means the key was rejected.
        Dim keyPress As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim letter As New KeyPressEventArgs("a"c), digit As New KeyPressEventArgs("3"c)
        keyPress.Invoke(ScreenDriver.Find(Of TextBox)(facilities, "txtDays"), New Object() {letter})
        keyPress.Invoke(ScreenDriver.Find(Of TextBox)(facilities, "txtDays"), New Object() {digit})
        facilities.Close()
        Assert.True(letter.Handled)
        Assert.False(digit.Handled)
    End Sub

End Class
