' Reports back-dated interest transactions for an interest account type, then corrects one
' customer account's interest for one period by recalculating it and storing the difference. Every
' query goes through the single connection cnPririnor, which Load prepares and shares with the
' helper objects. Choosing an account type fills the date range; leaving the account box resolves
' the account and its currency digits. The Fill button splits the range into periods ending on
' back-dated voucher dates and lists them in dsLookup.cmnInterestPeriods and cmbPeriod. The
' Calculate button reads that table and inserts correction rows into cmnCustomerInterestCorrection
' inside one transaction.
Imports System.Data.SqlClient
Imports Common
Imports Common.clsBankAccounts
Imports Common.clsAccounting
Imports Common.clsAccounts
Imports Common.clsCommon
Imports Common.clsSecurity
Imports Utilities
Imports Utilities.clsLanguage


Public Class frmInterestCorrection

    ''' <summary>
    ''' Account lookup helper for the selected chart. Load creates it, and any change of chart in
    ''' cmbChartOfAccounts replaces it.
    ''' </summary>
    Private clsacc As clsAccounts
    Private clsCom As New clsCommon
    Private CommonUser As clsSecurity
    ''' <summary>
    ''' Set when an account is resolved in txtAccount_Leave.
    ''' </summary>
    Private CustomerAccountCurrency As Integer
    ''' <summary>
    ''' Decimal places used to round correction amounts. It is set only in txtAccount_Leave, so
    ''' until an account has been left it is 0 and amounts round to whole units.
    ''' </summary>
    Private CurrencyDegits As Integer
    ''' <summary>
    ''' Both helpers get cnPririnor as their connection in Load, before any of their methods run.
    ''' </summary>
    Dim cls_Acng As New clsAccounting
    Dim cls As New clsBankAccounts

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property CurrentUser() As clsSecurity
        Get
            CurrentUser = CommonUser
        End Get
        Set(ByVal Value As clsSecurity)
            CommonUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Prepares the connection and the lookups, then runs the account-type handler once so the date
    ''' range starts filled.
    ''' </summary>
    Private Sub frmInterestCorrection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' With related databases and a non-empty extra connection string, all accounting
            ' queries go to that database instead of the designer's one.
            If clsCommon.SystemSettings.HasRelatedDataBases Then
                If clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                    cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
                End If
            End If
            ' The password is appended after the possible swap, so it applies to whichever
            ' connection string is in use.
            cnPririnor.ConnectionString += ";password=" & clsCommon.SystemSettings.DataSourcePassword
            ' These fills open and close cnPririnor themselves, which is why the account-type
            ' handler sees a non-closed connection while they run.
            daChartsOfAccounts.Fill(dsLookup)
            daInterestAccountTypes.Fill(dsLookup)
            cls_Acng.Connection = cnPririnor
            cls.Connection = cnPririnor
            ' The period group stays disabled until btnFill has built the period list.
            GroupBox3.Enabled = False
            ' This first helper uses a fixed "/" separator and today's date; a later chart change
            ' rebuilds it with the configured separator.
            clsacc = New clsAccounts(cmbChartOfAccounts.SelectedValue, cnPririnor, Now.Date.ToShortDateString, "/", 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
            Call cmbAccType_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the account helper so that account numbers are resolved against the newly chosen
    ''' chart.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        clsacc = New clsAccounts(cmbChartOfAccounts.SelectedValue, cnPririnor, Date.Now, clsCommon.SystemSettings.AccountSeperator, 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub

    ''' <summary>
    ''' Loads the date range of the latest headers with status 2 for the chosen interest account
    ''' type.
    ''' </summary>
    Private Sub cmbAccType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccType.SelectedIndexChanged
        Try
            ' While Load's fill of the types is still reading (connection open) the first row's
            ' selection is skipped: Load calls this handler itself once the fill is done.
            If cmbAccType.Text = "" Or cnPririnor.State <> ConnectionState.Closed Then
                Exit Sub
            End If
            Dim da As New SqlDataAdapter
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            cmd.Connection = cnPririnor
            ' MAX over FromDate and ToDate gives the last processed range. For example, headers
            ' for 1–31 Jan and 1–28 Feb give 1 Feb as FromDate and 28 Feb as ToDate.
            cmd.CommandText = "SELECT MAX(FromDate) AS FromDate, MAX(ToDate) AS ToDate FROM cmnCustomersInterestHeader "
            cmd.CommandText += "WHERE (Status = 2) AND (InterestAccountType = @Type)"
            cmd.Parameters.Add("@Type", cmbAccType.SelectedValue)
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                btnAccounts.Enabled = False
                Exit Sub
            End If
            ' With no matching headers MAX returns NULL, so the date pickers and the report button
            ' keep their current values.
            If dt.Rows(0)("FromDate") IsNot DBNull.Value Then
                dtDate.Value = dt.Rows(0)("FromDate")
                dtToDate.Value = dt.Rows(0)("ToDate")
                btnAccounts.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the report of interest accounts with back due dates, up to dtToDate, for the chosen
    ''' chart and account type.
    ''' </summary>
    Private Sub btnAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccounts.Click
        Try

            btnAccounts.Enabled = True

            Dim da As New SqlDataAdapter
            Dim cmd As New SqlCommand
            cmd.Connection = cnPririnor
            cmd.CommandType = CommandType.StoredProcedure
            ' The stored procedure receives the end date, chart and type; its result fills the
            ' typed report table.
            cmd.CommandText = "cmnCustomerInterestTransactions_BackDueDate_ALL"
            da.SelectCommand = cmd

            cmd.Parameters.Add("@Date", dtToDate.Value.Date)
            cmd.Parameters.Add("@chartOfAccounts", cmbChartOfAccounts.SelectedValue)
            cmd.Parameters.Add("@Type", cmbAccType.SelectedValue)

            da.Fill(dsReports.cmnCustomerInterestAccountForCorrection)
            ' ACCNo arrives read-only, so it is opened for writing before each row's internal
            ' account id is turned into its displayed account number.
            dsReports.cmnCustomerInterestAccountForCorrection.Columns("ACCNo").ReadOnly = False

            Dim row As DataRow
            For Each row In dsReports.cmnCustomerInterestAccountForCorrection.Rows
                row("ACCNo") = clsacc.GetAccountNumber(row("Account"))
            Next
            Dim UserReport As CrystalDecisions.CrystalReports.Engine.ReportClass

            ' Both languages use the same report class; only the title and firm text differ by
            ' language.
            If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                UserReport = New rptCustomerInterestAccountForCorrection
            Else
                UserReport = New rptCustomerInterestAccountForCorrection
            End If

            UserReport.Database.Tables("cmnCustomerInterestAccountForCorrection").SetDataSource(dsReports)

            If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                ' Formula text is a Crystal formula, so string values are wrapped in single
                ' quotes; the digit count below is left bare so it stays numeric.
                UserReport.DataDefinition.FormulaFields("ReportTitle").Text = "' الحركات على حسابات الفائدة بتواريخ حق سابقة  '"
            Else
                UserReport.DataDefinition.FormulaFields("ReportTitle").Text = "' Interest Accounts With Back Due Date '"
            End If

            If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                UserReport.DataDefinition.FormulaFields("Firm").Text = "'" & clsCommon.SystemSettings.Firm & "'"
            Else
                UserReport.DataDefinition.FormulaFields("Firm").Text = "'" & clsCommon.SystemSettings.FirmEn & "'"
            End If
            UserReport.DataDefinition.FormulaFields("UserID").Text = "'" & CommonUser.UserId & "'"
            UserReport.DataDefinition.FormulaFields("NoDigits").Text = clsCommon.SystemSettings.Curr_Degits

            Dim Print As Common.frmPrintToDefine
            Print = New Common.frmPrintToDefine
            Print.ReportType = Common.frmPrintToDefine.ReportTypes.PrintCrystalReport
            Print.UserReport = UserReport
            Print.ShowDialog()
            ' Fill adds rows to the existing table, so clearing it here keeps the next report from
            ' repeating these rows.
            dsReports.Tables("cmnCustomerInterestAccountForCorrection").Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            btnAccounts.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the typed account number into its id, name, currency symbol and currency digits,
    ''' and rejects numbers that fail lookup or are reported as nodes.
    ''' </summary>
    Private Sub txtAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.Leave
        Try
            ' An empty box only clears the name and symbol labels; lblAccountID keeps its last
            ' value.
            If txtAccount.Text = "" Then
                lblAccountName.Text = ""
                lblAccSymbol.Text = ""
                Exit Sub
            End If
            Dim Nd As Boolean
            Try
                ' An unknown number makes IsNode throw, and that is reported the same way as a
                ' node account.
                Nd = clsacc.IsNode(txtAccount.Text)
            Catch ex As Exception
                MessageBox.Show("Invalid Account")
                lblAccountName.Text = ""
                Exit Sub
            End Try
            If Nd Then
                MessageBox.Show("Invalid Account")
                lblAccountName.Text = ""
                Exit Sub
            End If
            Dim clsAcct As New clsAccounting
            Dim clsCur As New clsCurrencies
            clsAcct.Connection = cnPririnor
            clsCur.Connection = cnPririnor

            ' Writing the id raises lblAccountID_TextChanged, which clears any periods built for
            ' the previous account.
            lblAccountID.Text = clsacc.GetAccountId(txtAccount.Text, False)
            lblAccountName.Text = clsacc.GetAccountName(Val(lblAccountID.Text))
            Dim vals() As String = Split(txtAccount.Text, clsCommon.SystemSettings.AccountSeperator)
            Dim zeroCount As Integer
            Dim str As String
            For zeroCount = 1 To clsCommon.SystemSettings.AccountLength
                str += "0"
            Next
            ' The currency is looked up from the account's currency account number, and the digits
            ' from the account's currency. CurrencyDegits later sets the rounding in btnCalculate.
            CustomerAccountCurrency = clsCur.GetCurrencyId(clsAcct.GetCurrencyAccountNumber(lblAccountID.Text, Nothing, ""), Nothing, False, "")
            lblAccSymbol.Text = cls_Acng.GetCurrencySymbol(lblAccountID.Text, Nothing, False)
            CurrencyDegits = cls_Acng.GetCurrencyDigits(cls_Acng.GetAccountCurrency(lblAccountID.Text, Nothing), Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Ctrl+F in the account box opens a browser over the deepest level of the chart and writes the
    ''' picked account number into the box.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim bi As New clsBrowserItems
            Dim dsAccounts As New DataSet
            Dim dtAccounts As New DataTable
            Dim objBrowser As New frmBrowser
            Dim FilterCriteria As String = ""
            Dim ColumnWidth() As Integer = {300, 125}
            Dim r As DataRow
            dsAccounts = clsacc.GetDataset
            ' The table name is "level" plus the level count, so it is the last level. Clone
            ' copies only the schema, and ImportRow then copies each row into that detached table.
            dtAccounts = dsAccounts.Tables.Item("level" & clsacc.GetLevelCount(Nothing)).Clone
            For Each r In dsAccounts.Tables.Item("level" & clsacc.GetLevelCount(Nothing)).Rows
                dtAccounts.ImportRow(r)
            Next
            If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                ' Column 8 holds the account number and column 0 the name; both are renamed so the
                ' browser headers read in the current language.
                dtAccounts.Columns.Item(8).ColumnName = "رقم الحساب"
                dtAccounts.Columns.Item(0).ColumnName = "اسم الحساب"
            Else
                dtAccounts.Columns.Item(8).ColumnName = "Account Number"
                dtAccounts.Columns.Item(0).ColumnName = "Account Name"
            End If
            Dim i As Integer
            ' Removing from the highest index down keeps the remaining indexes in place. Dropping
            ' 13..9 and then 7..1 leaves exactly two columns: name at 0 and number at 1, matching
            ' the widths 300 and 125.
            For i = 13 To 9 Step -1
                dtAccounts.Columns.RemoveAt(i)
            Next

            For i = 7 To 1 Step -1
                dtAccounts.Columns.RemoveAt(i)
            Next

            bi.BrowserDataTable = dtAccounts
            bi.BrowserColumnsWidth = ColumnWidth
            bi.ComboItem = FilterCriteria

            Dim objBrowserItems() As clsBrowserItems = {bi}
            objBrowser.BrowserItems = objBrowserItems

            Dim ReturnedRow As DataRow = objBrowser.Browse()

            If Not ReturnedRow Is Nothing Then
                ' Index 1 is the account number column left after the removals above.
                CType(sender, TextBox).Text = ReturnedRow(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the list of periods for the resolved account between dtDate and dtToDate, together
    ''' with the back-dated interest transactions that close each period.
    ''' </summary>
    Private Sub btnFill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFill.Click
        Try
            ' The name label is filled only by a successful txtAccount_Leave, so it marks a
            ' resolved account.
            If lblAccountName.Text = "" Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    MessageBox.Show("ادخل رقم الحساب")
                Else
                    MessageBox.Show("Insert Account Number")
                End If
                Exit Sub
            End If
            btnFill.Enabled = False
            Dim dtLookup As New DataTable
            Dim dt As New DataTable
            ' The auto-increment ID is added before the fill so that every transaction row gets
            ' its own sequential key for the Select below.
            dtLookup.Columns.Add("ID", GetType(Integer))
            dtLookup.Columns("ID").AutoIncrement = True
            daPeriods.SelectCommand.Parameters("@Account").Value = lblAccountID.Text
            daPeriods.SelectCommand.Parameters("@FromDate").Value = dtDate.Value
            daPeriods.SelectCommand.Parameters("@ToDate").Value = dtToDate.Value
            daPeriods.SelectCommand.Parameters("@SysID").Value = CInt(VoucherHeaderField.Interest)

            dsLookup.cmnInterestPeriods.Clear()
            ' Both procedures run with the same four parameters: the first returns the
            ' transactions and the second returns the voucher dates that end periods.
            daPeriods.SelectCommand.CommandText = "cmnCustomerInterestPeriodsTsc_BackDueDate"
            daPeriods.Fill(dtLookup)
            daPeriods.SelectCommand.CommandText = "cmnCustomerInterestPeriods_BackDueDate"
            daPeriods.Fill(dt)
            cmbPeriod.Items.Clear()

            Dim row As DataRow
            Dim rows() As DataRow
            Dim rowLookup As DataRow
            Dim rowLookupRows As DataRow
            Dim fromDate As Date
            Dim D As Boolean
            Dim i As Object
            ' Each voucher date ends one period. The first period starts at dtDate and each later
            ' one the day after the previous end. For example, a start of 1 Jan with voucher dates
            ' 10 Jan and 20 Jan gives 1 Jan–10 Jan and 11 Jan–20 Jan.
            For Each rowLookupRows In dt.Rows
                If D = False Then
                    D = True
                    fromDate = dtDate.Value.Date
                End If
                For Each row In dtLookup.Rows
                    ' Every transaction dated on the period's end becomes one grid row carrying
                    ' that period's dates, so a period can span several grid rows.
                    If row("VoucherDate") = rowLookupRows("VoucherDate") Then
                        ' This looks the same transaction up again by its unique ID, so rows(0) is
                        ' that transaction.
                        rows = dtLookup.Select("ID = " & row("ID"))

                        rowLookup = dsLookup.cmnInterestPeriods.NewRow
                        rowLookup("FromDate") = fromDate
                        rowLookup("ToDate") = rowLookupRows("VoucherDate")
                        ' Sign 1 puts the amount in the Cr column; any other sign puts it in Dr.
                        If rows(0)("Sign") = 1 Then
                            rowLookup("Cr") = rows(0)("Amount")
                            rowLookup("Dr") = 0
                        Else
                            rowLookup("Cr") = 0
                            rowLookup("Dr") = rows(0)("Amount")
                        End If
                        i = rows(0)("ReferenceType")

                        ' Deferrals and their reversals share one label per kind; corrections get
                        ' their own labels; any other reference type leaves Type empty.
                        If i = Common.clsCommon.InteresrReferenceType.CreditInterestDeferral Then
                            rowLookup("Type") = "Credit Interest"
                        ElseIf i = Common.clsCommon.InteresrReferenceType.DebitInterestDeferral Then
                            rowLookup("Type") = "Debit Interest"
                        ElseIf i = Common.clsCommon.InteresrReferenceType.ExcessFeeDeferral Then
                            rowLookup("Type") = "Excess Fee"

                        ElseIf i = Common.clsCommon.InteresrReferenceType.CreditInterestDeferralReversing Then
                            rowLookup("Type") = "Credit Interest"
                        ElseIf i = Common.clsCommon.InteresrReferenceType.DebitInterestDeferralReversing Then
                            rowLookup("Type") = "Debit Interest"
                        ElseIf i = Common.clsCommon.InteresrReferenceType.ExcessFeeDeferralReversing Then
                            rowLookup("Type") = "Excess Fee"


                        ElseIf i = Common.clsCommon.InteresrReferenceType.CreditInterestCorrection Then
                            rowLookup("Type") = "Credit Interest Correction"
                        ElseIf i = Common.clsCommon.InteresrReferenceType.DebitInterestCorrection Then
                            rowLookup("Type") = "Debit Interest Correction"

                        ElseIf i = Common.clsCommon.InteresrReferenceType.ExcessFeeCorrection Then
                            rowLookup("Type") = "Excess Fee Correction"
                        End If
                        dsLookup.cmnInterestPeriods.Rows.Add(rowLookup)
                    End If
                Next
                ' The combo text uses the same date-to-string form that btnCalculate rebuilds from
                ' the grid rows to find the chosen period.
                cmbPeriod.Items.Add(fromDate.Date & " - " & CDate(rowLookupRows("VoucherDate")).Date)

                fromDate = CDate(rowLookupRows("VoucherDate")).AddDays(1)
            Next
            GroupBox3.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            btnFill.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Any change of account drops the period list and locks the period group, so a calculation
    ''' can't use another account's periods.
    ''' </summary>
    Private Sub lblAccountID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAccountID.TextChanged
        dsLookup.cmnInterestPeriods.Clear()
        GroupBox3.Enabled = False
    End Sub

    ''' <summary>
    ''' Recalculates the chosen period's interest for the account and stores the differences from
    ''' what was already posted as pending correction rows (status 0).
    ''' </summary>
    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        ' Declared outside Try so that Catch can roll back a transaction that was already begun.
        Dim trn As SqlTransaction
        Try

            Dim cmdCheck As New SqlCommand
            cmdCheck.Connection = cnPririnor
            ' Account types flagged AsTradeDate are refused, since corrections apply only to
            ' interest computed on due dates.
            cmdCheck.CommandText = "SELECT  AsTradeDate FROM cmnCustomerInterestAccountTypes Where ID=@ID AND AsTradeDate=1"
            cmdCheck.Parameters.Add("@ID", cmbAccType.SelectedValue)
            Dim SqlCheck As SqlDataReader
            cnPririnor.Open()
            SqlCheck = cmdCheck.ExecuteReader()
            If SqlCheck.Read Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    MessageBox.Show("التعديل يكون للفوائد المحسوبة على تاريخ الحق")
                    Exit Sub
                Else
                    MessageBox.Show("التعديل يكون للفوائد المحسوبة على تاريخ الحق")
                    Exit Sub
                End If
            End If
            SqlCheck.Close()
            cnPririnor.Close()
            If cmbPeriod.Text = "" Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    MessageBox.Show("اختر الفترة")
                    Exit Sub
                Else
                    MessageBox.Show("Select Period")
                    Exit Sub
                End If
            End If
            If dsLookup.cmnInterestPeriods.Rows.Count = 0 Then
                Exit Sub
            End If
            ' The grid holds one row per transaction and the combo one item per period, so the
            ' chosen period is read from its first grid row, the one with the item's dates.
            Dim Period As Integer
            ' Period becomes the index of the first grid row whose dates, formatted as in btnFill,
            ' equal the combo text.
            Do While CDate(dsLookup.cmnInterestPeriods.Rows(Period)("FromDate")).Date & " - " & CDate(dsLookup.cmnInterestPeriods.Rows(Period)("ToDate")).Date <> cmbPeriod.Text
                Period += 1
            Loop
            btnCalculate.Enabled = False
            Dim dt As New DataTable
            Dim cmdCheckExsiste As New SqlCommand
            Dim dtInterest As New DataTable
            Dim da As New SqlDataAdapter
            cnPririnor.Open()
            cmdCheckExsiste.Connection = cnPririnor
            ' Every grid row before the chosen period needs an existing correction with the same
            ' FromDate and end date whose status is not 4, so periods must be calculated in date
            ' order.
            cmdCheckExsiste.CommandText = "SELECT ID FROM cmnCustomerInterestCorrection WHERE (FromDate = @FromDate) AND (ValueDate=@ToDate) AND(Account = @Account) AND (Status<>4)"
            cmdCheckExsiste.Parameters.Add("@FromDate", GetType(Date))
            cmdCheckExsiste.Parameters.Add("@ToDate", GetType(Date))
            cmdCheckExsiste.Parameters.Add("@Account", lblAccountID.Text)
            Dim p As Integer
            For p = 0 To Period - 1
                cmdCheckExsiste.Parameters("@FromDate").Value = CDate(dsLookup.cmnInterestPeriods.Rows(p)("FromDate")).Date
                cmdCheckExsiste.Parameters("@ToDate").Value = CDate(dsLookup.cmnInterestPeriods.Rows(p)("ToDate")).Date
                Dim SqlCheckExsiste As SqlDataReader
                SqlCheckExsiste = cmdCheckExsiste.ExecuteReader()
                If Not SqlCheckExsiste.Read Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        MessageBox.Show("لم يتم الاحتساب للفترة " & CDate(dsLookup.cmnInterestPeriods.Rows(p)("FromDate")).Date & " - " & CDate(dsLookup.cmnInterestPeriods.Rows(p)("ToDate")).Date)
                    Else
                        MessageBox.Show("No Calculation done for period " & CDate(dsLookup.cmnInterestPeriods.Rows(p)("FromDate")).Date & " - " & CDate(dsLookup.cmnInterestPeriods.Rows(p)("ToDate")).Date)
                    End If
                    SqlCheckExsiste.Close()
                    Exit Sub

                End If
                SqlCheckExsiste.Close()
            Next
            Dim str As String
            cmdCheckExsiste.Parameters.Clear()
            ' Any status 0 correction already pending for this account triggers a recalculation
            ' prompt; if none is found str stays Nothing and there is no prompt.
            cmdCheckExsiste.CommandText = "SELECT ID FROM cmnCustomerInterestCorrection WHERE (Status = 0) AND (Account = @Account) "
            cmdCheckExsiste.Parameters.Add("@Account", lblAccountID.Text)
            Dim SqlCheckExsiste1 As SqlDataReader
            SqlCheckExsiste1 = cmdCheckExsiste.ExecuteReader()
            If SqlCheckExsiste1.Read Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    str = "يوجد فترة محتسبة لهذا الحساب هل تريد اعادة احتسابها؟"
                Else
                    str = "The is an already calculated period for this account do you want to recalculate it?"
                End If
            End If
            SqlCheckExsiste1.Close()
            If Not str Is Nothing Then
                If MessageBox.Show(str, "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' On Yes the pending rows are set to status 4, which the earlier-period check
                    ' ignores. This update runs outside the transaction opened below.
                    cmdCheckExsiste.CommandText = "Update cmnCustomerInterestCorrection  Set Status = 4 Where (Account = @Account) AND (Status=0)"
                    cmdCheckExsiste.ExecuteNonQuery()
                Else
                    Exit Sub
                End If
            End If
            cmdCheckExsiste.Parameters.Clear()
            cmdCheckExsiste.CommandType = CommandType.StoredProcedure
            ' The sum procedure returns already-posted totals per Type for the period; the rows
            ' below read 0 as debit interest, 1 as credit interest and 2 as excess fee.
            cmdCheckExsiste.CommandText = "cmnCustomerInterestSum_BackDueDate"
            da.SelectCommand = cmdCheckExsiste
            da.SelectCommand.Parameters.Add("@Account", lblAccountID.Text)
            da.SelectCommand.Parameters.Add("@FromDate", CDate(dsLookup.cmnInterestPeriods.Rows(Period)("FromDate")).Date)
            da.SelectCommand.Parameters.Add("@ToDate", CDate(dsLookup.cmnInterestPeriods.Rows(Period)("ToDate")).Date)
            da.SelectCommand.Parameters.Add("@SysID", CInt(VoucherHeaderField.Interest))
            da.Fill(dtInterest)

            cmdCheckExsiste.CommandType = CommandType.Text
            cmdCheckExsiste.Parameters.Clear()
            cmdCheckExsiste.CommandText = "SELECT * FROM cmnCustomersInterest WHERE (Account = @ID)"
            cmdCheckExsiste.Parameters.Add("@ID", lblAccountID.Text)
            Dim SqlUser As SqlDataReader
            Dim DebitInterest As Double
            Dim CreditInterest As Double
            Dim CrInterestYearDays As Integer
            Dim DrInterestYearDays As Integer
            Dim Type As Short
            SqlUser = cmdCheckExsiste.ExecuteReader()
            If SqlUser.Read Then
                Type = SqlUser("Type")

                ' The customer's interest file Type chooses which rates apply: 3 both, 2 credit
                ' only, 1 debit only, 0 none (which aborts). Any other value leaves both rates at
                ' 0.
                Select Case SqlUser("Type")
                    Case 3
                        DebitInterest = SqlUser("DebitInterest")
                        CreditInterest = SqlUser("CreditInterest")
                    Case 2
                        DebitInterest = 0
                        CreditInterest = SqlUser("CreditInterest")
                    Case 1
                        DebitInterest = SqlUser("DebitInterest")
                        CreditInterest = 0
                    Case 0
                        If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                            MessageBox.Show("الرجاء تعريف ملف فائدة لهذا العميل")
                        Else
                            MessageBox.Show("No Interest File Found For This Account")
                        End If
                        SqlUser.Close()
                        Exit Sub
                End Select
                CrInterestYearDays = SqlUser("CrInterestYearDays")
                DrInterestYearDays = SqlUser("DrInterestYearDays")
            Else
                SqlUser.Close()
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    MessageBox.Show("الرجاء تعريف ملف فائدة لهذا العميل")
                Else
                    MessageBox.Show("No Interest File Found For This Account")
                End If
                Exit Sub
            End If
            SqlUser.Close()
            ' The accrued debit interest, credit interest and facilities fee for the period are
            ' recomputed from the file's rates and year-day bases. A Nothing result ends the click
            ' without a message.
            dt = cls.GetAccrudeInterestWithFacilities(lblAccountID.Text, dsLookup.cmnInterestPeriods.Rows(Period)("FromDate"), dsLookup.cmnInterestPeriods.Rows(Period)("ToDate"), CreditInterest, DebitInterest, CrInterestYearDays, DrInterestYearDays, True, False, False)
            If dt Is Nothing Then
                Return
            End If

            Dim dtInerestCorrection As New DataTable
            dtInerestCorrection.Columns.Add("Account", GetType(Integer))
            dtInerestCorrection.Columns.Add("Date", GetType(Date))
            dtInerestCorrection.Columns.Add("ValueDate", GetType(Date))
            dtInerestCorrection.Columns.Add("FromDate", GetType(Date))
            dtInerestCorrection.Columns.Add("Type", GetType(Short))
            dtInerestCorrection.Columns.Add("Amount", GetType(Double))
            dtInerestCorrection.Columns.Add("FinalAmount", GetType(Double))
            dtInerestCorrection.Columns.Add("HasFinalAmount", GetType(Boolean))
            dtInerestCorrection.Columns.Add("Status", GetType(Short))
            Dim row As DataRow
            ' Each correction amount is the recomputed value minus the absolute posted total,
            ' rounded to the account's currency digits. For example, DrInterest 125.456 with a
            ' posted TotInt of -100 and 2 digits gives 25.46.
            row = dtInerestCorrection.NewRow
            row("Account") = lblAccountID.Text
            row("Date") = clsCommon.SystemSettings.CurrentDate
            row("ValueDate") = dsLookup.cmnInterestPeriods.Rows(Period)("ToDate")
            row("FromDate") = dsLookup.cmnInterestPeriods.Rows(Period)("FromDate")
            row("Type") = Common.clsBankAccounts.InterestTransactionType.DebitInterest
            If dtInterest.Select("Type = " & 0).GetUpperBound(0) > -1 Then
                row("Amount") = Math.Round(dt.Rows(0)("DrInterest") - Math.Abs(dtInterest.Select("Type = " & 0)(0)("TotInt")), CurrencyDegits)
            Else
                row("Amount") = Math.Round(dt.Rows(0)("DrInterest"), CurrencyDegits)
            End If
            row("FinalAmount") = 0
            row("HasFinalAmount") = 0
            row("Status") = 0
            ' Only non-zero differences become correction rows; a kind with no posted total is
            ' corrected by its full recomputed value.
            If row("Amount") <> 0 Then
                dtInerestCorrection.Rows.Add(row)
            End If
            row = dtInerestCorrection.NewRow
            row("Account") = lblAccountID.Text
            row("Date") = clsCommon.SystemSettings.CurrentDate
            row("ValueDate") = dsLookup.cmnInterestPeriods.Rows(Period)("ToDate")
            row("FromDate") = dsLookup.cmnInterestPeriods.Rows(Period)("FromDate")
            row("Type") = Common.clsBankAccounts.InterestTransactionType.ExcessFee
            If dtInterest.Select("Type = " & 2).GetUpperBound(0) > -1 Then
                row("Amount") = Math.Round(dt.Rows(0)("FacilitiesFee") - Math.Abs(dtInterest.Select("Type = " & 2)(0)("TotInt")), CurrencyDegits)
            Else
                row("Amount") = Math.Round(dt.Rows(0)("FacilitiesFee"), CurrencyDegits)
            End If
            row("FinalAmount") = 0
            row("HasFinalAmount") = 0
            row("Status") = 0
            If row("Amount") <> 0 Then
                dtInerestCorrection.Rows.Add(row)
            End If
            row = dtInerestCorrection.NewRow
            row("Account") = lblAccountID.Text
            row("Date") = clsCommon.SystemSettings.CurrentDate
            row("ValueDate") = dsLookup.cmnInterestPeriods.Rows(Period)("ToDate")
            row("FromDate") = dsLookup.cmnInterestPeriods.Rows(Period)("FromDate")
            row("Type") = Common.clsBankAccounts.InterestTransactionType.CreditInterest
            If dtInterest.Select("Type = " & 1).GetUpperBound(0) > -1 Then
                row("Amount") = Math.Round(dt.Rows(0)("CrInterest") - Math.Abs(dtInterest.Select("Type = " & 1)(0)("TotInt")), CurrencyDegits)
            Else
                row("Amount") = Math.Round(dt.Rows(0)("CrInterest"), CurrencyDegits)
            End If
            row("FinalAmount") = 0
            row("HasFinalAmount") = 0
            row("Status") = 0
            If row("Amount") <> 0 Then
                dtInerestCorrection.Rows.Add(row)
            End If
            ' If all three differences round to zero, nothing is written and no transaction is
            ' begun.
            If dtInerestCorrection.Rows.Count = 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    MessageBox.Show("لا يوجد فروقات في الفائدة لهذا الحساب")
                Else
                    MessageBox.Show("No interest differences for this account")
                End If

                Exit Sub
            End If
            trn = cnPririnor.BeginTransaction
            CommonUser.Connection = cnPririnor
            cmdCheckExsiste.Transaction = trn
            cmdCheckExsiste.Parameters.Clear()
            ' The batch inserts one row and then selects its new ID through @@IDENTITY, which the
            ' data log below needs.
            cmdCheckExsiste.CommandText = "Insert Into cmnCustomerInterestCorrection(Account,[Date],ValueDate,FromDate,Type,Amount,HasFinalAmount,FinalAmount,Status) "
            cmdCheckExsiste.CommandText += "Values(@Account,@Date,@ValueDate,@FromDate,@Type,@Amount,@HasFinalAmount,@FinalAmount,@Status) "
            cmdCheckExsiste.CommandText += ";SELECT ID FROM cmnCustomerInterestCorrection WHERE (ID = @@IDENTITY)"

            cmdCheckExsiste.Parameters.Add("@Account", lblAccountID.Text)
            cmdCheckExsiste.Parameters.Add("@Date", clsCommon.SystemSettings.CurrentDate)
            ' Account, date and the period's dates are the same for every inserted row; only type,
            ' amounts and flags change per row.
            cmdCheckExsiste.Parameters.Add("@ValueDate", dsLookup.cmnInterestPeriods.Rows(Period)("ToDate"))
            cmdCheckExsiste.Parameters.Add("@FromDate", dsLookup.cmnInterestPeriods.Rows(Period)("FromDate"))
            cmdCheckExsiste.Parameters.Add("@Type", GetType(Short))
            cmdCheckExsiste.Parameters.Add("@Amount", GetType(Double))
            cmdCheckExsiste.Parameters.Add("@FinalAmount", GetType(Integer))
            cmdCheckExsiste.Parameters.Add("@HasFinalAmount", GetType(Boolean))
            cmdCheckExsiste.Parameters.Add("@Status", GetType(Double))

            Dim LastID As Integer
            Dim dr As SqlDataReader
            ' Each insert and its data-log entry run on trn, so Commit saves all rows and their
            ' log entries together and Rollback drops them together.
            For Each row In dtInerestCorrection.Rows
                cmdCheckExsiste.Parameters("@Type").Value = row("Type")
                cmdCheckExsiste.Parameters("@Amount").Value = row("Amount")
                cmdCheckExsiste.Parameters("@FinalAmount").Value = row("FinalAmount")
                cmdCheckExsiste.Parameters("@HasFinalAmount").Value = row("HasFinalAmount")
                cmdCheckExsiste.Parameters("@Status").Value = 0
                dr = cmdCheckExsiste.ExecuteReader
                If dr.Read Then
                    LastID = dr("ID")
                End If
                dr.Close()
                ' Lets the window process pending messages between inserts.
                Application.DoEvents()
                CommonUser.AddDataLogFile(CommonUser.UserId, "cmnCustomerInterestCorrection", LastID, "id", 0, trn)
            Next

            trn.Commit()

            MessageBox.Show("DONE")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' trn is still Nothing if the failure came before BeginTransaction, and then there is
            ' nothing to roll back.
            If Not trn Is Nothing Then
                trn.Rollback()
            End If
        Finally
            ' The connection opened for the checks stays open through the inserts and is closed
            ' here on every path through the Try block.
            cnPririnor.Close()
            btnCalculate.Enabled = True
        End Try
    End Sub

End Class
