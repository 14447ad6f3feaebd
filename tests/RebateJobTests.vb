' The margin-interest rebates job through the real screens as the start opens them: frmRebatesCalculation,
' its frmEditInterestRebates dialog and the voucher preview, on the seed's margin customer 5 (margin account
' 13/1005 = 10, 9%), who traded 65000 in November 2026 (the 8% range).
Public Class RebateJobTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
    End Sub

    ' What a user sets up before: the margin node 13/0000 (9) with the margin fees income 41/0003 (20) as
    ' its account (frmInterestNodes), and 90 of debit interest posted to the margin account on 30 November
    ' (SysID 101, ReferenceType 104). No rebate calculated yet and no blocked account.
    Private Sub Given()
        fx.Query("DELETE FROM cmnInterestRebateCalculation")
        fx.Query("DELETE FROM accSuspendedAccounts")
        If fx.Query("SELECT ID FROM cmnCustomersInterestNodes").Rows.Count > 0 Then Exit Sub
        fx.Query("INSERT INTO cmnCustomersInterestNodes (InterestType, Node, ProfitAccount) VALUES (1, 9, 20)")
        fx.Query("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) " & _
                 "VALUES ('20261130', 4, 1, '20261130', 101, N'فوائد', 'Interest', 0, 2, 104, 1)")
        Dim TransId As Object = fx.Query("SELECT MAX(transId) FROM accTransactionHeader").Rows(0)(0)
        fx.Query("INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (@p0, 90, -1, N'فوائد', 'Interest', 10, 1)", TransId)
        fx.Query("INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) VALUES (@p0, 90, 1, N'فوائد', 'Interest', 16, 1)", TransId)
    End Sub

    ' A driver whose edit dialog types FinalAmount into the customer's row and presses Enter, and which
    ' keeps the voucher lines the preview shows.
    Private Function Driver(ByVal FinalAmount As Double, ByVal Preview As DataTable) As ScreenDriver
        Dim drv As New ScreenDriver
        drv.OnDialog = Sub(f As Form)
                           If TypeOf f Is Common.frmPrintToDefine Then
                               If CType(f, Common.frmPrintToDefine).ReportType = Common.frmPrintToDefine.ReportTypes.Vouchers Then Preview.Merge(CType(f, Common.frmPrintToDefine).ReportTable)
                           Else
                               Dim dg As DataGrid = ScreenDriver.Find(Of DataGrid)(f, "dg")
                               dg(0, 11) = FinalAmount
                               f.BindingContext(dg.DataSource, dg.DataMember).EndCurrentEdit()
                           End If
                           f.Close()
                       End Sub
        Return drv
    End Function

    ' Runs the screen up to a date and returns the last calculation date it showed.
    Private Function Calculate(ByVal drv As ScreenDriver, ByVal user As Common.clsSecurity, ByVal UpTo As Date, ByVal ParamArray Answers() As String) As String
        Dim frm As InterestLibrary.frmRebatesCalculation = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmRebatesCalculation, user))
        Dim LastDate As String = ScreenDriver.Find(Of Label)(frm, "lblDt").Text
        ScreenDriver.Find(Of DateTimePicker)(frm, "dtUpToDate").Value = UpTo
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnOk").PerformClick(), Answers)
        frm.Close()
        Return LastDate
    End Function

    ' November: 90 posted at 9% is rebated down to 8%, 10; the user lowers it to 8.5 in the dialog. The
    ' posted voucher credits the customer and debits the margin income with the edited amount, the rebate
    ' row keeps the period and the rates, and the next run starts after 30 November.
    <Fact>
    Public Sub Rebates_PostTheEditedAmountAndMoveTheLastDate()
        Given()
        Dim Preview As New DataTable
        Dim drv As ScreenDriver = Driver(8.5, Preview)
        Assert.Equal(CStr(#10/31/2026#), Calculate(drv, fx.CurrentUser, #11/30/2026#, "Yes"))
        Assert.Equal("Do You Want To Post|Done", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal(2, Preview.Rows.Count)

        Dim h As DataTable = fx.Query("SELECT transId, Status, ReferenceType, VoucherDate FROM accTransactionHeader WHERE VoucherType = 6")
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal(2, CInt(h.Rows(0)("Status")))
        Assert.Equal(#12/15/2026#, CDate(h.Rows(0)("VoucherDate")))
        Dim d As DataTable = fx.Query("SELECT Account, Amount, Sign FROM accTransactionDetails WHERE transId = @p0 ORDER BY Sign", h.Rows(0)("transId"))
        Assert.Equal(2, d.Rows.Count)
        Assert.Equal(20, CInt(d.Rows(0)("Account")))
        Assert.Equal(-1, CInt(d.Rows(0)("Sign")))
        Assert.Equal(8.5, CDbl(d.Rows(0)("Amount")), 6)
        Assert.Equal(10, CInt(d.Rows(1)("Account")))
        Assert.Equal(1, CInt(d.Rows(1)("Sign")))
        Assert.Equal(8.5, CDbl(d.Rows(1)("Amount")), 6)

        Dim r As DataTable = fx.Query("SELECT Customer, AccountType, FromDate, ToDate, DealVolume, NotDealVolume, CurrentInterest, RebateInterest, RebateAmount FROM cmnInterestRebateCalculation")
        Assert.Equal(1, r.Rows.Count)
        Assert.Equal(5, CInt(r.Rows(0)("Customer")))
        Assert.Equal(1, CInt(r.Rows(0)("AccountType")))
        Assert.Equal(#11/1/2026#, CDate(r.Rows(0)("FromDate")))
        Assert.Equal(#11/30/2026#, CDate(r.Rows(0)("ToDate")))
        Assert.Equal(30000.0, CDbl(r.Rows(0)("DealVolume")))
        Assert.Equal(35000.0, CDbl(r.Rows(0)("NotDealVolume")))
        Assert.Equal(9.0, CDbl(r.Rows(0)("CurrentInterest")))
        Assert.Equal(8.0, CDbl(r.Rows(0)("RebateInterest")))
        Assert.Equal(8.5, CDbl(r.Rows(0)("RebateAmount")), 6)

        ' The next run starts after 30 November, and that date is no longer a valid up-to date.
        drv = Driver(0, New DataTable)
        Assert.Equal(CStr(#11/30/2026#), Calculate(drv, fx.CurrentUser, #11/30/2026#))
        Assert.Equal("تاريخ الاحتساب خاطئ", drv.LastMessage())
        Assert.Equal(1, fx.Query("SELECT * FROM cmnInterestRebateCalculation").Rows.Count)
    End Sub

    ' Each checked mistake gives its message and writes neither a voucher nor a rebate row.
    <Fact>
    Public Sub Rebates_MistakesGiveTheirMessageAndWriteNothing()
        Given()
        Dim Vouchers As Integer = fx.Query("SELECT transId FROM accTransactionHeader").Rows.Count

        ' An up-to date not after the last calculation date (31 October).
        Dim drv As ScreenDriver = Driver(10, New DataTable)
        Calculate(drv, fx.CurrentUser, #10/31/2026#)
        Assert.Equal("تاريخ الاحتساب خاطئ", String.Join("|", drv.Messages.ToArray()))

        ' A negative final amount: the dialog hands back nothing to post.
        drv = Driver(-5, New DataTable)
        Calculate(drv, fx.CurrentUser, #11/30/2026#)
        Assert.Equal("يوجد مبالغ سالبة|لا يوجد حركات للترحيل", String.Join("|", drv.Messages.ToArray()))

        ' A closed business day, where opening it is allowed, for a user without the permission.
        fx.Query("UPDATE cmnSystemDays SET Status = 2 WHERE SystemDate = '20261215'")
        Common.clsCommon.SystemSettings.CanOpenClosedDay = True
        Try
            drv = Driver(10, New DataTable)
            Calculate(drv, fx.User(2), #11/30/2026#)
            Assert.Equal("The System Is Read Only", String.Join("|", drv.Messages.ToArray()))
        Finally
            Common.clsCommon.SystemSettings.CanOpenClosedDay = False
            fx.Query("UPDATE cmnSystemDays SET Status = 1 WHERE SystemDate = '20261215'")
        End Try

        ' A frozen customer account: the posting is cancelled after the blocked accounts are shown.
        fx.Query("INSERT INTO accSuspendedAccounts (Account, SuspensionType, BlockedSign) VALUES (10, 2, 0)")
        drv = Driver(10, New DataTable)
        Calculate(drv, fx.CurrentUser, #11/30/2026#, "Yes")
        Assert.Equal("Do You Want To Post|Transactions on a Freezed acccounts found" & vbCrLf & "Posting Cancelled", String.Join("|", drv.Messages.ToArray()))

        Assert.Equal(Vouchers, fx.Query("SELECT transId FROM accTransactionHeader").Rows.Count)
        Assert.Equal(0, fx.Query("SELECT * FROM cmnInterestRebateCalculation").Rows.Count)
    End Sub

End Class
