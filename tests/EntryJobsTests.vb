Imports System.Reflection
Imports InterestLibrary

' The entry jobs through the real screens as the start opens them: interest account types, node
' defaults and the interest records they give a node's accounts, customer interest profiles,
' facilities and the mass rate change. The tests share one database: each starts with no interest data.
Public Class EntryJobsTests
    Implements IClassFixture(Of DatabaseFixture)

    ''' <summary>
    ''' Shared by every test of the class. xUnit builds a new instance of the class for each test,
    ''' so this constructor and its clean-up run before every test.
    ''' </summary>
    Private ReadOnly fx As DatabaseFixture
    ''' <summary>
    ''' Each test gets its own driver, so Messages and LastMessage hold only the messages raised
    ''' during that test.
    ''' </summary>
    Private ReadOnly drv As New ScreenDriver

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
        ' Rows are deleted child tables first: facilities, then customer profiles, then node
        ' defaults, then types, and voucher details before their headers. Vouchers with transId 12
        ' or lower are kept, so the notes-voucher test reads only transId > 12 to see its own
        ' vouchers.
        fx.Query("DELETE FROM cmnCustomersInterestFacilities; DELETE FROM cmnCustomersInterest; DELETE FROM cmnCustomersInterestNodes; DELETE FROM cmnCustomerInterestAccountTypes; DELETE FROM accTransactionDetails WHERE transId > 12; DELETE FROM accTransactionHeader WHERE transId > 12")
    End Sub

    Private Function Open(Of T As Form)(ByVal screen As T) As T
        ' Opening goes through drv.Run like every other action, so anything the screen raises
        ' while loading is handled by the driver instead of blocking the test.
        drv.Run(Sub() ScreenDriver.Open(screen, fx.CurrentUser))
        Return screen
    End Function

    Private Sub Click(ByVal button As Button, ParamArray answers() As String)
        ' The answers go to the questions the click raises, in order; for example "Yes" confirms
        ' adding the node's accounts in the nodes test.
        drv.Run(Sub() button.PerformClick(), answers)
    End Sub

    Private Sub Enter(ByVal box As Control, ByVal text As String)
        ' Account and number boxes take their text through ScreenDriver.Enter, while plain name
        ' boxes are set directly through Text.
        drv.Run(Sub() ScreenDriver.Enter(box, text))
    End Sub

    ' The account browser (Ctrl+F in an account box, or a find button) chooses the row of the number.
    Private Sub Browse(ByVal action As Action, ByVal number As String)
        ' The handler is set for one action only. It types the number into the browser's filter
        ' and confirms with OK.
        drv.OnDialog = Sub(f)
                           ScreenDriver.Find(Of TextBox)(f, "txtFilter").Text = number
                           ScreenDriver.Find(Of Button)(f, "btnOK").PerformClick()
                       End Sub
        drv.Run(action)
        ' Cleared so that no later form is answered with this filter.
        drv.OnDialog = Nothing
    End Sub

    Private Sub CtrlF(ByVal box As Control)
        ' OnKeyDown is protected on Control, so it is reached by reflection. The box's KeyDown
        ' handlers then see Ctrl+F as if it had been typed.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, New Object() {New KeyEventArgs(Keys.Control Or Keys.F)})
    End Sub

    Private Function Id(ByVal AccountNo As String) As Integer
        ' Turns an account number into the Account key that the interest tables store. Rows(0)
        ' throws if the number is not in the seed.
        Return CInt(fx.Query("SELECT Account FROM accAccounts WHERE AccountNo = @p0", AccountNo).Rows(0)(0))
    End Function

    ' An interest type on 41/0001 and 21/0001; with a node, node 12/0000's defaults and ranges (debit 9% in
    ' 5-12, credit 2% in 0-4, excess 1.5% in 0-3) and interest records (debit and credit) for the accounts.
    Private Function NewType(ByVal node As Boolean, ByVal ParamArray accounts() As String) As Integer
        fx.Query("INSERT INTO cmnCustomerInterestAccountTypes (NameAr, NameEn, ProfitAccount, TempAccount) VALUES (N'فوائد', 'Customers interest', @p0, @p1)", Id("41/0001"), Id("21/0001"))
        ' Relies on the type just inserted having the highest ID.
        Dim type As Integer = CInt(fx.Query("SELECT MAX(ID) FROM cmnCustomerInterestAccountTypes").Rows(0)(0))
        ' Node defaults are credit 2 over 360 days, debit 9 over 365, fee 50 and excess 1.5. The
        ' ranges are debit 5 to 12, credit 0 to 4 and excess commission 0 to 3. The refused-rate
        ' test reads its "Max: 12" and "Min: 5" from this debit range.
        If node Then fx.Query("INSERT INTO cmnCustomersInterestNodes (InterestType, Node, DefaultCrInt, DefaultDbInt, DefaultCrDays, DefaultDbDays, DefaultFee, DefaultExcessInterest, MinDbInt, MaxDbInt, MinCrInt, MaxCrInt, MinExCommission, MaxExCommission) " &
                 "VALUES (@p0, @p1, 2, 9, 360, 365, 50, 1.5, 5, 12, 0, 4, 0, '3')", type, Id("12/0000"))
        For Each account As String In accounts
            ' Type 3 records carry both sides: credit 2% over 360 days and debit 9% over 365.
            fx.Query("INSERT INTO cmnCustomersInterest (InterestAccountType, Account, Type, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays) VALUES (@p0, @p1, 3, 2, 360, 9, 365)", type, Id(account))
        Next
        Return type
    End Function

    ' A type with all its accounts (one chosen with Ctrl+F) and the trade-date flag; the moves.
    <Fact>
    Public Sub InterestAccountType_SavesTheTypeWithItsAccounts()
        Dim frm As frmInterestAccountTypes = Open(New frmInterestAccountTypes)
        ' Two types are saved, so the moves afterwards have two records to step between.
        For Each name As String In New String() {"First", "Second"}
            Click(ScreenDriver.Find(Of Button)(frm, "btnNew"))
            frm.txtNameAr.Text = "فوائد " & name
            frm.txtNameEn.Text = name
            Enter(frm.txtProfitAccount, "41/0001")
            Enter(frm.txtTempAccount, "21/0001")
            Enter(frm.txtExpenseAccount, "51/0001")
            Enter(frm.txtTempEAccount, "21/0002")
            Browse(Sub() CtrlF(frm.txtExcessAccount), "41/0002")
            ' Passes the browsed text back through Enter, the same path the other account boxes
            ' take.
            Enter(frm.txtExcessAccount, frm.txtExcessAccount.Text)
            Enter(frm.txtCommissionAccount, "21/0003")
            frm.chkAsTradeDate.Checked = True
            Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
        Next
        Dim moves As New List(Of String)
        For Each move As String In New String() {"btnFirst", "btnNext", "btnPrevious", "btnLast"}
            ' First, Next, Previous, Last on two records gives First, Second, First, Second, which
            ' shows both were saved in order.
            Click(ScreenDriver.Find(Of Button)(frm, move))
            moves.Add(frm.txtNameEn.Text & " " & frm.txtExcessAccount.Text)
        Next
        frm.Close()
        ' An empty message list shows that neither save raised a warning.
        Assert.Equal("", String.Join("|", drv.Messages.ToArray()))
        Assert.Equal("First 41/0002|Second 41/0002|First 41/0002|Second 41/0002", String.Join("|", moves.ToArray()))
        Dim r As DataRow = fx.Query("SELECT * FROM cmnCustomerInterestAccountTypes WHERE NameEn = 'First'").Rows(0)
        Assert.Equal(Id("41/0001"), r("ProfitAccount"))
        Assert.Equal(Id("21/0001"), r("TempAccount"))
        Assert.Equal(Id("51/0001"), r("ExpensesAccount"))
        Assert.Equal(Id("21/0002"), r("TempEAccount"))
        Assert.Equal(Id("41/0002"), r("ExcessAccount"))
        Assert.Equal(Id("21/0003"), r("TempExcessAccount"))
        Assert.True(CBool(r("AsTradeDate")))
        ' CheckDrBalance was never ticked, so it is saved false.
        Assert.False(CBool(r("CheckDrBalance")))
    End Sub

    ' The interest account type's checked mistakes: each gives its message and writes nothing.
    <Fact>
    Public Sub InterestAccountType_RefusesMissingNodeAndMixedCurrencyAccounts()
        ' 21/0009 is created under 21/0000 with currency 2, to pair against the profit account
        ' 41/0001.
        fx.Query("INSERT INTO accAccounts (Chart, AccountNo, AccountNumber, Parent, IsNode, AccountLevel, NameAr, NameEn, Currency) VALUES (1, '21/0009', 9, @p0, 0, 2, N'فوائد بالدولار', 'Accrued USD', 2)", Id("21/0000"))
        Dim frm As frmInterestAccountTypes = Open(New frmInterestAccountTypes)
        Click(ScreenDriver.Find(Of Button)(frm, "btnNew"))
        frm.txtNameEn.Text = "Wrong"
        Enter(frm.txtProfitAccount, "41/0001")
        Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
        ' A missing temporary account is flagged on the error provider, not in a message box.
        Assert.Equal("Insert account number", frm.er.GetError(frm.txtTempAccount))
        Enter(frm.txtTempAccount, "21/0000")
        ' 21/0000 is refused as "Invalid Account", and its name label stays empty.
        Assert.Equal("Invalid Account", drv.LastMessage())
        Assert.Equal("", frm.lblTempAccountName.Text)
        Enter(frm.txtTempAccount, "21/0009")
        Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
        Assert.Equal("Different accounts currencies", drv.LastMessage())
        frm.Close()
        ' None of the three refusals wrote a type.
        Assert.Equal(0, fx.Query("SELECT ID FROM cmnCustomerInterestAccountTypes").Rows.Count)
    End Sub

    ' The type's details button opens its node defaults; a default outside its range and
    ' an empty days box are refused, the right ones are saved and give each account under the node its
    ' interest record.
    <Fact>
    Public Sub InterestNodes_SaveTheDefaultsAndAddTheNodesAccounts()
        ' A type with no node and no records, so the nodes screen starts empty.
        Dim type As Integer = NewType(False)
        Dim frm As frmInterestAccountTypes = Open(New frmInterestAccountTypes)
        Dim rangeError As String = Nothing
        Dim nodesAfterMistake As Integer = -1
        Dim nodesAfterEmptyDays As Integer = -1
        ' The nodes screen arrives here as a dialog opened by btnNodes.
        drv.OnDialog = Sub(f)
                           Dim nodes As frmInterestNodes = f
                           ' Cleared at once, so no form the nodes screen opens in turn comes back
                           ' to this same handler.
                           drv.OnDialog = Nothing
                           Click(ScreenDriver.Find(Of Button)(nodes, "btnNew"))
                           Enter(nodes.txtNode, "12/0000")
                           For Each box As KeyValuePair(Of TextBox, String) In New Dictionary(Of TextBox, String) From {
                                   {nodes.txtDebitInterest, "9"}, {nodes.txtDbDays, "365"}, {nodes.txtCrRate, "2"}, {nodes.txtCrDays, "360"},
                                   {nodes.txtCommission, "50"}, {nodes.txtDefaultExcessInterest, "1.5"}, {nodes.txtMinDbInt, "5"}, {nodes.txtMaxDbInt, "8"},
                                   {nodes.txtMinCrInt, "0"}, {nodes.txtMaxCrInt, "4"}, {nodes.txtMinExCom, "0"}, {nodes.txtMaxExCom, "3"}}
                               Enter(box.Key, box.Value)
                           Next
                           Click(ScreenDriver.Find(Of Button)(nodes, "btnSave"))
                           rangeError = nodes.erProv.GetError(nodes.txtDebitInterest)
                           nodesAfterMistake = fx.Query("SELECT ID FROM cmnCustomersInterestNodes").Rows.Count
                           ' With the rate still out of range, the empty debit days box is a
                           ' second refusal; the count after it must still be 0.
                           Enter(nodes.txtDbDays, "")
                           Click(ScreenDriver.Find(Of Button)(nodes, "btnSave"))
                           nodesAfterEmptyDays = fx.Query("SELECT ID FROM cmnCustomersInterestNodes").Rows.Count
                           Enter(nodes.txtDbDays, "365")
                           ' Max 12 brings 9 back inside 5 to 12, so this save is accepted.
                           Enter(nodes.txtMaxDbInt, "12")
                           Click(ScreenDriver.Find(Of Button)(nodes, "btnSave"))
                           Click(nodes.btnAddAccounts, "Yes")
                           nodes.Close()
                       End Sub
        ' The type from NewType is the only one, so Last selects it before its details button is
        ' clicked.
        Click(ScreenDriver.Find(Of Button)(frm, "btnLast"))
        Click(frm.btnNodes)
        frm.Close()
        Assert.Equal("Interest out of range", rangeError)
        Assert.Equal(0, nodesAfterMistake)
        Assert.Equal(0, nodesAfterEmptyDays)
        Assert.Equal("Done", drv.LastMessage())
        Dim node As DataRow = fx.Query("SELECT * FROM cmnCustomersInterestNodes").Rows(0)
        Assert.Equal(type, node("InterestType"))
        Assert.Equal(Id("12/0000"), node("Node"))
        Assert.Equal(12.0, node("MaxDbInt"))
        Dim dt As DataTable = fx.Query("SELECT accAccounts.AccountNo, cmnCustomersInterest.* FROM cmnCustomersInterest INNER JOIN accAccounts ON cmnCustomersInterest.Account = accAccounts.Account ORDER BY accAccounts.AccountNo")
        ' The five accounts 12/1001 to 12/1005 under node 12/0000 each get a record with the
        ' node's defaults: debit 9, credit days 360, excess 1.5, type 3.
        Assert.Equal(5, dt.Rows.Count)
        Assert.Equal("12/1001", dt.Rows(0)("AccountNo"))
        Assert.Equal("12/1005", dt.Rows(4)("AccountNo"))
        For Each r As DataRow In dt.Rows
            Assert.Equal(type, r("InterestAccountType"))
            Assert.Equal(3, CInt(r("Type")))
            Assert.Equal(9.0, r("DebitInterest"))
            Assert.Equal(360, r("CrInterestYearDays"))
            Assert.Equal(1.5, r("ExcessInterest"))
        Next
    End Sub

    ' With the notes-voucher setting on: a new customer's profile (type, rates and days, facility),
    ' a profile found by its account and its rate changed, then given a sub-account. The notes vouchers
    ' tell each profile's own changes.
    <Fact>
    Public Sub CustomersInterest_KeepsTheProfileAndNotesTheRateChanges()
        ' 12/1003 gets a record with debit 9%, which the browse below finds.
        Dim type As Integer = NewType(True, "12/1003")
        ' The setting is shared by all tests, so Finally switches it back off even if a step
        ' fails.
        Common.clsCommon.SystemSettings.HasNoteVoucherType = True
        Try
            Dim frm As frmCustomersInterest = Open(New frmCustomersInterest)
            Click(ScreenDriver.Find(Of Button)(frm, "btnNew"))
            frm.cmbInterestType.SelectedValue = type
            ' 12/1004 has no record yet, so this is a new profile.
            Enter(frm.txtAccount, "12/1004")
            ' With only the debit box ticked, the profile is saved as Type 1.
            frm.chkDBInterest.Checked = True
            Enter(frm.txtDBRate, "10")
            Enter(frm.txtDbDays, "365")
            Enter(frm.txtCrDays, "360")
            frm.chkFacilities.Checked = True
            Enter(frm.txtCreditLimit, "5000")
            Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
            ' The find button's browser loads 12/1003's existing profile, and its rate is changed
            ' from 9 to 11.
            Browse(Sub() frm.btnFindAccount.PerformClick(), "12/1003")
            Enter(frm.txtDBRate, "11")
            Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
            ' Saving the sub-account writes no note; the three notes are the two rate changes and
            ' the new line.
            Enter(frm.txtSubAccount, "12/1005")
            Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
            frm.Close()
        Finally
            Common.clsCommon.SystemSettings.HasNoteVoucherType = False
        End Try
        Assert.Equal("", String.Join("|", drv.Messages.ToArray()))
        Dim r As DataRow = fx.Query("SELECT * FROM cmnCustomersInterest WHERE Account = @p0", Id("12/1004")).Rows(0)
        Assert.Equal(type, r("InterestAccountType"))
        Assert.Equal(1, CInt(r("Type")))
        Assert.Equal(10.0, r("DebitInterest"))
        Assert.True(CBool(r("HasFacilities")))
        Assert.Equal(5000.0, r("CreditLimit"))
        r = fx.Query("SELECT * FROM cmnCustomersInterest WHERE Account = @p0", Id("12/1003")).Rows(0)
        Assert.Equal(11.0, r("DebitInterest"))
        Assert.Equal(Id("12/1005"), r("SubAccount"))
        Dim notes As New List(Of String)
        ' transId > 12 limits the query to vouchers written during this test.
        For Each n As DataRow In fx.Query("SELECT h.VoucherType, a.AccountNo, d.DESCRIPTIONEn FROM accTransactionHeader h INNER JOIN accTransactionDetails d ON h.transId = d.transId INNER JOIN accAccounts a ON d.Account = a.Account WHERE h.transId > 12 ORDER BY d.ID").Rows
            notes.Add(n(0) & " " & n(1) & " " & n(2))
        Next
        Assert.Equal("100 12/1004 Change Interest Rate From 0% To 10%|100 12/1004 Change Line From 0 To 5000|100 12/1003 Change Interest Rate From 9% To 11%", String.Join("|", notes.ToArray()))
    End Sub

    ' The customer profile's checked mistakes: credit days 0 and a debit rate outside the node's range
    ' write nothing.
    <Fact>
    Public Sub CustomersInterest_RefusesBadDaysAndRatesOutsideTheNodesRange()
        NewType(True, "12/1003")
        Dim frm As frmCustomersInterest = Open(New frmCustomersInterest)
        ' Credit days 0 is refused on the error provider.
        Enter(frm.txtCrDays, "0")
        Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
        Assert.Equal("Invalid number of days", frm.errProv.GetError(frm.txtCrDays))
        Enter(frm.txtCrDays, "360")
        ' 15 is above the node's debit maximum of 12.
        Enter(frm.txtDBRate, "15")
        Click(ScreenDriver.Find(Of Button)(frm, "btnSave"))
        Assert.Equal("Interest out of range" & vbCrLf & "Max: 12" & vbCrLf & "Min: 5", frm.errProv.GetError(frm.txtDBRate))
        frm.Close()
        ' The only profile, 12/1003's from NewType, must keep credit days 360 and debit 9 after
        ' both refused saves.
        Dim r As DataRow = fx.Query("SELECT CrInterestYearDays, DebitInterest FROM cmnCustomersInterest").Rows(0)
        Assert.Equal(360, r("CrInterestYearDays"))
        Assert.Equal(9.0, r("DebitInterest"))
    End Sub

    ' The profile's facilities button opens the customer's facility periods. A period must end
    ' after it begins, and a new one needs the old ones closed and must begin after them.
    <Fact>
    Public Sub Facilities_KeepTheCustomersFacilityPeriods()
        NewType(True, "12/1003")
        Dim frm As frmCustomersInterest = Open(New frmCustomersInterest)
        ' The facilities screen does not come through OnDialog; it is found below among the open,
        ' visible forms.
        Click(frm.btnFacilities)
        Dim fac As frmFacilities = Nothing
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmFacilities AndAlso f.Visible Then fac = f
        Next
        Click(fac.btnNew)
        Enter(fac.txtCreditLimit, "50000")
        Enter(fac.txtExcessFees, "1.5")
        ' The end date has not been moved past the begin date (12/15/2026, the business date, as
        ' the saved row shows), so the interval is invalid and nothing is written.
        Click(fac.btnSaveMe)
        Assert.Equal("Invalid date interval", drv.LastMessage())
        Assert.Equal(0, fx.Query("SELECT ID FROM cmnCustomersInterestFacilities").Rows.Count)
        fac.dtEndDate.Value = #6/30/2027#
        Click(fac.btnSaveMe)
        ' Saving again with Closed ticked stores the first period as closed.
        fac.chkClosed.Checked = True
        Click(fac.btnSaveMe)
        ' Traced: 6/1/2027 begins before the first period's end of 6/30/2027, so it is "used
        ' before". 7/1/2027 to 12/31/2027 is saved. 1/1/2028 begins after it but is refused with
        ' the unclosed-facilities message, because the 7/1 period is still open.
        For Each period As String() In New String()() {New String() {"6/1/2027", "12/31/2027"}, New String() {"7/1/2027", "12/31/2027"}, New String() {"1/1/2028", "6/30/2028"}}
            Click(fac.btnNew)
            ' Each New click must enable both date pickers.
            Assert.True(fac.dtBeginDate.Enabled And fac.dtEndDate.Enabled)
            Enter(fac.txtCreditLimit, "60000")
            fac.dtBeginDate.Value = CDate(period(0))
            fac.dtEndDate.Value = CDate(period(1))
            Click(fac.btnSaveMe)
        Next
        ' Once both are closed, a period that begins before the later one ends is refused.
        fx.Query("UPDATE cmnCustomersInterestFacilities SET Closed = 1")
        ' Once both periods are closed, 8/1/2027 lies inside the 7/1 to 12/31/2027 period, so it
        ' is refused as used before.
        fac.dtBeginDate.Value = #8/1/2027#
        Click(fac.btnSaveMe)
        ' The 60000 period is reopened, so the stored rows show it as not closed.
        fx.Query("UPDATE cmnCustomersInterestFacilities SET Closed = 0 WHERE CreditLimit = 60000")
        frm.Close()
        Assert.Equal("Invalid date interval|This interval had been used before|التسهيلات القديمة لم تغلق|This interval had been used before", String.Join("|", drv.Messages.ToArray()))
        Dim dt As DataTable = fx.Query("SELECT f.*, i.Account FROM cmnCustomersInterestFacilities f INNER JOIN cmnCustomersInterest i ON f.CustomerInterestID = i.ID ORDER BY f.ID")
        ' Only the 50000 period and the 7/1/2027 period were saved.
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(Id("12/1003"), dt.Rows(0)("Account"))
        Assert.Equal("50000 12/15/2026 6/30/2027 True", String.Format("{0} {1:M/d/yyyy} {2:M/d/yyyy} {3}", dt.Rows(0)("CreditLimit"), dt.Rows(0)("FacilitiesBeginingDate"), dt.Rows(0)("FacilitiesEndDate"), dt.Rows(0)("Closed")))
        Assert.Equal("60000 7/1/2027 12/31/2027 False", String.Format("{0} {1:M/d/yyyy} {2:M/d/yyyy} {3}", dt.Rows(1)("CreditLimit"), dt.Rows(1)("FacilitiesBeginingDate"), dt.Rows(1)("FacilitiesEndDate"), dt.Rows(1)("Closed")))
    End Sub

    ' The debit rate of every customer of the type, the margin customer's margin rate included.
    <Fact>
    Public Sub ChangeAllRates_ChangesEveryCustomersRateOfTheType()
        ' 13/1005 lies outside node 12/0000 but under the same type, so it is changed too.
        Dim type As Integer = NewType(True, "12/1001", "12/1002", "13/1005")
        ' A Type 2 record keeps its rate: 12/1002 stays 9 over 365.
        fx.Query("UPDATE cmnCustomersInterest SET Type = 2 WHERE Account = @p0", Id("12/1002"))
        Dim frm As frmChangeAllCustomersInterestRate = Open(New frmChangeAllCustomersInterestRate)
        frm.cmbAccType.SelectedValue = type
        frm.chkDr.Checked = True
        Enter(frm.txtDBRate, "150")
        Enter(frm.txtDbDays, "")
        ' The out-of-range 150 and the empty days box are both flagged in one click, and no rate
        ' moves from 9.
        Click(frm.btnUpdate)
        Assert.Equal("Invalid number of days", frm.errProv.GetError(frm.txtDbDays))
        Assert.Equal("Interest out of range", frm.errProv.GetError(frm.txtDBRate))
        Assert.Equal(0, fx.Query("SELECT ID FROM cmnCustomersInterest WHERE DebitInterest <> 9").Rows.Count)
        Enter(frm.txtDBRate, "8.5")
        Enter(frm.txtDbDays, "360")
        ' 8.5 lies within 5 to 12 and the days are 360, so the update runs and reports "DONE".
        Click(frm.btnUpdate)
        frm.Close()
        Assert.Equal("DONE", drv.LastMessage())
        Dim dt As DataTable = fx.Query("SELECT a.AccountNo, i.DebitInterest, i.DrInterestYearDays FROM cmnCustomersInterest i INNER JOIN accAccounts a ON i.Account = a.Account ORDER BY a.AccountNo")
        Assert.Equal("12/1001 8.5 360|12/1002 9 365|13/1005 8.5 360", String.Join("|", dt.Select().Select(Function(r) r(0) & " " & r(1) & " " & r(2)).ToArray()))
        ' The margin row of customer 5 takes the new rate 8.5 as well.
        Assert.Equal(8.5, fx.Query("SELECT Interest FROM cmnMarginCustomers WHERE Customer = 5").Rows(0)(0))
    End Sub

End Class
