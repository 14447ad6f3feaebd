' The entry jobs, through the real screens as the start opens them: interest account types.
Public Class EntryJobsTests
    Implements IClassFixture(Of DatabaseFixture)

    Private ReadOnly fx As DatabaseFixture

    Public Sub New(ByVal fixture As DatabaseFixture)
        fx = fixture
    End Sub

    <Fact>
    Public Sub InterestAccountType_SavesTheTypeWithItsAccounts()
        Dim drv As New ScreenDriver
        Dim frm As InterestLibrary.frmInterestAccountTypes = Nothing
        drv.Run(Sub() frm = ScreenDriver.Open(New InterestLibrary.frmInterestAccountTypes, fx.CurrentUser))
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnNew").PerformClick())
        ScreenDriver.Find(Of TextBox)(frm, "txtNameAr").Text = "فوائد العملاء"
        ScreenDriver.Find(Of TextBox)(frm, "txtNameEn").Text = "Customers interest"
        drv.Run(Sub() ScreenDriver.Enter(ScreenDriver.Find(Of TextBox)(frm, "txtProfitAccount"), "41/0001"))
        drv.Run(Sub() ScreenDriver.Enter(ScreenDriver.Find(Of TextBox)(frm, "txtTempAccount"), "21/0001"))
        drv.Run(Sub() ScreenDriver.Find(Of Button)(frm, "btnSave").PerformClick())
        frm.Close()
        Dim dt As DataTable = fx.Query("SELECT NameEn, ProfitAccount, TempAccount, ExpensesAccount FROM cmnCustomerInterestAccountTypes")
        Assert.Equal(String.Join("|", drv.Messages.ToArray()), "")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Customers interest", dt.Rows(0)("NameEn"))
        Assert.Equal(16, dt.Rows(0)("ProfitAccount"))
        Assert.Equal(12, dt.Rows(0)("TempAccount"))
        Assert.True(IsDBNull(dt.Rows(0)("ExpensesAccount")))
    End Sub

End Class
