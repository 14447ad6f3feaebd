' Calculates customer interest for each selected interest account type up to the chosen date,
' stores it as detail rows under an open header, and later turns unposted details into posted
' journal vouchers. Load maps list positions to type IDs in voucherTypes and resolves MarginNode.
' btnCalculate_Click may first refresh margin rates by volume, makes sure an open header exists,
' accrues each account through clsBankAccounts and inserts Debit, Facilities and Credit rows in
' one transaction. btnVoucher_Click builds, previews and posts one journal per detail group, then
' moves those details from Status 0 to 1. Each step shares cnPririnor and opens and closes it
' itself.
Partial Public Class frmInterestCalculation
    ''' <summary>
    ''' Maps list positions to interest type IDs. Items are added in list order with the item index
    ''' as a string key and the numeric ID as the value, so a lookup by number is 1-based: checked
    ''' list index 2 is read as voucherTypes(3), the third type added at load.
    ''' </summary>
    Private voucherTypes As New Collection
    ''' <summary>
    ''' Bank account helper that gives the margin node's interest type and accrues each account's
    ''' debit, credit and facilities amounts; Load sets its connection.
    ''' </summary>
    Private cls As New Common.clsBankAccounts
    ''' <summary>
    ''' Interest types read at load. Column 0 is the ID and columns 1 and 2 are the Arabic and
    ''' English names shown in the list. btnCalculate_Click also looks rows up by ID for NameAr,
    ''' NameEn and NumberOfDigits, which is the rounding precision of every stored amount.
    ''' </summary>
    Private dtAcc As New DataTable
    ''' <summary>
    ''' Chart of accounts object, rebuilt whenever the chart combo changes and handed to the voucher
    ''' builder in btnVoucher_Click. It stays Nothing until the first rebuild, which Load forces.
    ''' </summary>
    Private clsacc As Common.clsAccounts
    ''' <summary>
    ''' Shared helper for system status checks, table schemas and futures portfolio lookups; it
    ''' works on cnPririnor once Load assigns it.
    ''' </summary>
    Dim clsCom As New Common.clsCommon
    ''' <summary>
    ''' Account mapped as the market's margin account. Load sets it only when margin interest is
    ''' enabled and the mapping is a node that does not create child accounts; otherwise it stays 0.
    ''' The volume branch of btnCalculate_Click passes it to GetNodeInterestType and stops if that
    ''' returns -1.
    ''' </summary>
    Private MarginNode As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must be set before the form loads. Load assigns the shared connection to CommonUser, and
    ''' both buttons use it for permission checks and log entries. If it is never set, Load raises
    ''' an exception, and its Try shows that exception as a message.
    ''' </summary>
    Public WriteOnly Property CurrentUser() As Common.clsSecurity
        Set(ByVal Value As Common.clsSecurity)
            CommonUser = Value
        End Set
    End Property
    Private CommonUser As Common.clsSecurity

    ''' <summary>
    ''' Prepares the form in order: connection string, type list and voucherTypes map, chart object,
    ''' default date, margin node, and the voucher button's visibility. An exception is shown as a
    ''' message, and every setup step after the failing one is skipped.
    ''' </summary>
    Private Sub frmInterestCalculation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' When related databases are configured with an extra accounting connection, that
            ' string replaces the connection's existing one. The password is appended in either
            ' case, after the choice of string.
            If Common.clsCommon.SystemSettings.HasRelatedDataBases = True AndAlso Common.clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                Me.cnPririnor.ConnectionString = Common.clsCommon.SystemSettings.ExtraAccountingDataConnection
            End If
            Me.cnPririnor.ConnectionString &= ";password=" & Common.clsCommon.SystemSettings.DataSourcePassword
            Dim AdptDta As DataRow
            Dim index As Integer
            ' Filled before the list loop below, which reads dtAcc row by row.
            Me.daInterestTypes.Fill(dtAcc)
            Me.cls.Connection = Me.cnPririnor
            Me.clsCom.Connection = Me.cnPririnor
            Me.daChartsOfAccounts.Fill(dsLookup)
            ' Adds each type's name in the current language. Items.Add returns the new item's
            ' index, which becomes the key, so list positions line up with the order of values in
            ' voucherTypes. Example: the third row gets index 2, key "2", and is the third value.
            For Each AdptDta In dtAcc.Rows
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    index = Me.lstInterestTypes.Items.Add(AdptDta(1).ToString)
                Else
                    index = Me.lstInterestTypes.Items.Add(AdptDta(2).ToString)
                End If
                Me.voucherTypes.Add(Val(AdptDta(0).ToString), index.ToString)
            Next
            ' CommonUser shares the same connection, so its log writes can run inside the
            ' transactions that both buttons begin on cnPririnor.
            CommonUser.Connection = Me.cnPririnor
            Me.dtpToDate.Value = Common.clsCommon.SystemSettings.CurrentDate
            ' Called directly so that clsacc is built for the chart selected once dsLookup is
            ' filled, before any button can use it.
            Me.cmbChartOfAccounts_SelectedIndexChanged(sender, e)
            ' Margin node lookup, run only when margin interest is enabled. GetMarketAccount runs
            ' for the configured market and the Margin customer-account type; the connection is
            ' opened here and closed right after the reader.
            If Common.clsCommon.SystemSettings.MarginInterestType <> Common.clsMargin.MarginInterestMode.NoInterest Then
                Dim cmdMargin As New SqlClient.SqlCommand
                cmdMargin.Parameters.Clear()
                cmdMargin.CommandType = CommandType.StoredProcedure
                cmdMargin.CommandText = "GetMarketAccount"
                cmdMargin.Connection = Me.cnPririnor
                cmdMargin.Parameters.Add("@market", Common.clsCommon.SystemSettings.ASE_Market)
                cmdMargin.Parameters.Add("@accountType", Common.clsASEMarketAccounts.CustomerAccounts.Margin)
                Me.cnPririnor.Open()
                Dim dr As SqlClient.SqlDataReader = cmdMargin.ExecuteReader
                If dr.Read Then
                    ' A NULL Account means the market has no margin mapping yet, and MarginNode
                    ' keeps its value.
                    If dr("Account") Is DBNull.Value Then
                        dr.Close()
                        MessageBox.Show("Please Perform Account Mapping First")
                    ElseIf dr("AccountIsNode") = False Or dr("CreateChildAccout") = True Then
                        MessageBox.Show("Incorrect Account Mapping")
                        dr.Close()
                    Else
                        ' Only a valid mapping reaches this assignment.
                        MarginNode = dr("Account")
                    End If

                Else
                    MessageBox.Show("Please Perform Account Mapping First")
                End If
                dr.Close()
                Me.cnPririnor.Close()
            End If
            ' With this setting, details are inserted with Status 1 (see the insert loop of
            ' btnCalculate_Click). The voucher query never selects Status 1, so the voucher button
            ' is hidden.
            If Common.clsCommon.SystemSettings.DontPostInterestFirstCalculation = True Then
                Me.btnVoucher.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calculates interest for each checked type up to dtpToDate. Order: permission and date gate,
    ''' optional margin-rate refresh, then per type the start date, open header, earlier-calculation
    ''' check, accrual, and three rows per account in dtCalculatedTrans. Nothing goes into
    ''' cmnCustomersInterestDetails until every type is done; those inserts and their log entries
    ''' share one transaction. Header creation and margin-rate updates run outside that transaction
    ''' and stay even if the inserts roll back.
    ''' </summary>
    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Dim ErrorMsg As String
        Dim vtrans As SqlClient.SqlTransaction
        Try
            ' On a closed day the run needs three things: the setting that allows reopening, no
            ' restriction of back-dated entries to international transactions, and the user's
            ' OpenClosedDay update permission. In that case the to-date is not checked. On an open
            ' day the to-date must equal the system's current date.
            If Me.clsCom.GetSystemCurrentStatus(Common.clsCommon.SystemSettings.CurrentDate, Nothing) = Common.clsAccounting.SystemStates.ClosedDay Then
                If Common.clsCommon.SystemSettings.CanOpenClosedDay And Not Common.clsCommon.SystemSettings.BackDatedEntriesOnlyForInternationalTrs Then
                    If Not CommonUser.PassProcedure(Common.clsSecurity.OpenClosedDayUserPermissions.OpenClosedDay, Common.clsSecurity.PermissionTypes.UpdatePermission, "", 0, Nothing) Then
                        MessageBox.Show("The System Is Read Only")
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("The System Is Read Only")
                    Exit Sub
                End If
            Else
                If Me.dtpToDate.Value.Date <> Common.clsCommon.SystemSettings.CurrentDate Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show("تاريخ الاحتساب لا يساوي تاريخ اليوم")
                    Else
                        MessageBox.Show("Calculation date is not equal to current date")
                    End If
                    Exit Sub
                End If
            End If

            ' Disabled for the whole run. Every exit below, including each Exit Sub inside this
            ' Try, passes through Finally, which enables the button again.
            Me.btnCalculate.Enabled = False
            Dim cmdTran As New SqlClient.SqlCommand
            Dim DaTrans As New SqlClient.SqlDataAdapter
            Dim dtCalculatedInterest As New DataTable
            Dim dtLast As New DataTable
            Dim dtCalculatedTrans As New DataTable
            Dim dtTrans As New DataTable
            Dim dtMargin As New DataTable
            Dim dtAccounts() As DataRow
            Dim cmdAcc As New SqlClient.SqlCommand
            Dim AdptDta As DataRow
            Dim index As Integer
            Dim MaxDETID As Integer
            Dim HasFutures As Boolean
            Dim IsFuturesPortfolio As Boolean
            Dim dtStartDate As Date
            Dim AccountStartDate As Date
            Dim StartDate As Date
            Dim pValue, nValue As Double
            Dim dtAccountsTypes As New DataTable
            Dim Group As Short
            Dim Void As Boolean
            Dim Row As DataRow
            If Me.lstInterestTypes.CheckedItems.Count = 0 Then
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    MessageBox.Show("الرجاء تحديد نوع الحساب")
                Else
                    MessageBox.Show("Select Interest Account Type")
                End If
                Exit Sub
            End If
            ' AsTradeDate per interest type, read once and turned into HasFutures for each checked
            ' type.
            Dim dtProfitTypes As New DataTable
            cmdAcc.Connection = Me.cnPririnor
            cmdAcc.CommandText = "SELECT ID, AsTradeDate FROM cmnCustomerInterestAccountTypes"
            DaTrans.SelectCommand = cmdAcc
            DaTrans.Fill(dtProfitTypes)
            ' The columns match the insert parameters built after the loop. Rows from every
            ' checked type collect here until the insert phase.
            dtCalculatedTrans.Columns.Add("TransID", GetType(Integer))
            dtCalculatedTrans.Columns.Add("Date", GetType(Date))
            dtCalculatedTrans.Columns.Add("CustomerInterestID", GetType(Integer))
            dtCalculatedTrans.Columns.Add("InterestAccount", GetType(Integer))
            dtCalculatedTrans.Columns.Add("Type", GetType(Int16))
            dtCalculatedTrans.Columns.Add("Interest", GetType(Double))
            dtCalculatedTrans.Columns.Add("YearDays", GetType(Integer))
            dtCalculatedTrans.Columns.Add("Amount", GetType(Double))
            dtCalculatedTrans.Columns.Add("Calculated", GetType(Boolean))
            dtCalculatedTrans.Columns.Add("HasFacilities", GetType(Boolean))
            dtCalculatedTrans.Columns.Add("CreditLimit", GetType(Double))
            dtCalculatedTrans.Columns.Add("FacilitiesBeginingDate", GetType(DateTime))
            dtCalculatedTrans.Columns.Add("FacilitiesEndDate", GetType(DateTime))
            ' DaTrans now reads through cmdTran, which will hold the customer interest settings
            ' query. cmdAcc keeps only the last-closed-date query below, and its @AccType value is
            ' set before each use.
            cmdTran.Connection = Me.cnPririnor
            DaTrans.SelectCommand = cmdTran
            ' Latest ToDate of a Status 2 header for a type. As an aggregate without GROUP BY it
            ' always returns one row, holding NULL when no such header exists.
            cmdAcc.CommandText = "SELECT MAX(ToDate) AS LastDate FROM cmnCustomersInterestHeader where (Status = 2) AND (InterestAccountType=@AccType)"
            cmdAcc.Parameters.Add("@AccType", GetType(Integer))
            ' Margin rates by volume are refreshed before any accrual, so the DebitInterest later
            ' read from cmnCustomersInterest already holds the new rates.
            If Common.clsCommon.SystemSettings.MarginInterestType <> Common.clsMargin.MarginInterestMode.NoInterest AndAlso Common.clsCommon.SystemSettings.MarginInterestByVolume = True Then
                Dim clsMargin As New Common.clsMargin
                Dim cmdMargin As New SqlClient.SqlCommand
                Dim DaCustommer As New SqlClient.SqlDataAdapter
                Dim dtCustommer As New DataTable
                Dim cmdUpdate As New SqlClient.SqlCommand
                Dim clsMarket As New Common.clsASEMarketAccounts
                clsMarket.Connection = Me.cnPririnor
                cmdUpdate.Connection = Me.cnPririnor
                clsMargin.Connection = Me.cnPririnor
                cmdMargin.Connection = Me.cnPririnor
                cmdMargin.CommandText = "SELECT Customer, brkCustomers.AccountNumber FROM cmnMarginCustomers INNER JOIN " & _
                                     "brkCustomers ON cmnMarginCustomers.Customer = brkCustomers.ID"
                DaCustommer.SelectCommand = cmdMargin
                DaCustommer.Fill(dtCustommer)
                ' After the customer list is read, cmdMargin is reused as an update. The same rate
                ' goes to the margin customer here and, through cmdUpdate, to the customer's
                ' interest settings row.
                cmdMargin.CommandText = "UPDATE cmnMarginCustomers SET Interest = @Interest WHERE (Customer = @Customer)"
                cmdMargin.Parameters.Add("@Interest", GetType(Double))
                cmdMargin.Parameters.Add("@Customer", GetType(Integer))
                cmdUpdate.CommandText = "UPDATE cmnCustomersInterest SET  DebitInterest =@Interest WHERE (Account = @Account)"
                cmdUpdate.Parameters.Add("@Interest", GetType(Double))
                cmdUpdate.Parameters.Add("@Account", GetType(Integer))
                Me.prog.Visible = True
                Me.prog.Maximum = dtCustommer.Rows.Count
                Me.cnPririnor.Open()
                ' The margin node's interest type is needed to find its last closed date. A result
                ' of -1 stops the whole calculation before anything is written.
                index = cls.GetNodeInterestType(Me.MarginNode, Nothing)
                If index = -1 Then
                    MessageBox.Show("Please Define Margin Node")
                    Me.cnPririnor.Close()
                    Exit Sub
                End If
                ' This read uses the connection opened above, which stays open for the updates in
                ' the loop.
                cmdAcc.Parameters("@AccType").Value = index
                Dim drAcc As SqlClient.SqlDataReader = cmdAcc.ExecuteReader
                If drAcc.Read Then
                    If drAcc("LastDate") Is DBNull.Value Then
                        ' With no closed header the volume period runs from the 1st of the
                        ' to-date's month; the day before is kept because AddDays(1) is applied
                        ' to this date as well.
                        dtStartDate = New Date(dtpToDate.Value.Year, dtpToDate.Value.Month, 1).AddDays(-1)
                    Else
                        dtStartDate = drAcc("LastDate")

                    End If
                End If
                drAcc.Close()
                Dim AccountR As DataRow
                For Each AccountR In dtCustommer.Rows
                    ' ErrorMsg holds the current customer, so if the loop fails the Catch shows
                    ' which customer was being processed before the exception text.
                    ErrorMsg = AccountR("Customer")
                    ' The customer's Margin account is both the key of the interest settings
                    ' update and an argument of the ratio calculation.
                    cmdUpdate.Parameters("@Account").Value = clsMarket.GetCustomerAccount(AccountR("Customer"), Common.clsASEMarketAccounts.CustomerAccounts.Margin, Nothing, True, 0, False, "", "", "", "", 0)
                    cmdMargin.Parameters("@Customer").Value = AccountR("Customer")
                    ' The volume period starts the day after dtStartDate. Example: a last closed
                    ' header ToDate of 31 Jan and a to-date of 20 Feb give 1 Feb to 20 Feb. With
                    ' no closed header and the same to-date, dtStartDate is 31 Jan, so the period
                    ' is the same.
                    cmdMargin.Parameters("@Interest").Value = clsMargin.GetInterestRationByVolume(AccountR("Customer"), dtStartDate.AddDays(1), dtpToDate.Value.Date, cmdUpdate.Parameters("@Account").Value, Nothing, False, 0, 0, 0)
                    cmdUpdate.Parameters("@Interest").Value = cmdMargin.Parameters("@Interest").Value
                    ' Both updates run without a transaction and take effect immediately, whatever
                    ' happens later in the run.
                    cmdMargin.ExecuteNonQuery()
                    cmdUpdate.ExecuteNonQuery()
                    ' DoEvents lets the progress bar repaint during the loop; btnCalculate is
                    ' already disabled meanwhile.
                    Me.prog.Value += 1
                    Application.DoEvents()
                Next
                Me.prog.Visible = False
                Me.cnPririnor.Close()
            End If
            Dim cmd1 As New SqlClient.SqlCommand
            Dim da1 As New SqlClient.SqlDataAdapter
            cmd1.Connection = Me.cnPririnor
            da1.SelectCommand = cmd1
            cmd1.CommandType = CommandType.Text
            ' Open (Status 0) header of a type. Its ID becomes MaxDETID, the TransID of every
            ' detail row written for that type.
            cmd1.CommandText = "SELECT ID, InterestAccountType FROM cmnCustomersInterestHeader WHERE (Status = 0) AND (InterestAccountType=@AccType)"
            cmd1.Parameters.Add("@AccType", GetType(Integer))

            ' Selects the customer interest settings of a type. The account loop needs Parent for
            ' the futures portfolio check; where no join to accAccounts is made, a constant 0
            ' keeps the column present.
            If Common.clsCommon.SystemSettings.HasFuturesSystem Then
                If Common.clsCommon.SystemSettings.FuturesSystemType = Common.clsCommon.FuturesSystemTypes.FuturesHoldingFund Then
                    cmdTran.CommandText = "SELECT *,0 as Parent FROM cmnCustomersInterest WHERE (InterestAccountType = @ID)"
                Else
                    cmdTran.CommandText = "SELECT cmnCustomersInterest.*, accAccounts.Parent FROM cmnCustomersInterest INNER JOIN accAccounts ON cmnCustomersInterest.Account = accAccounts.Account WHERE (InterestAccountType = @ID)"
                End If

            Else
                cmdTran.CommandText = "SELECT *,0 as Parent FROM cmnCustomersInterest WHERE (InterestAccountType = @ID)"
            End If
            cmdTran.Parameters.Add("@ID", GetType(Integer))
            Me.prog.Visible = True
            Me.progs.Visible = True
            Me.progs.Value = 0
            Me.progs.Maximum = Me.lstInterestTypes.CheckedIndices.Count
            ' One pass per checked type. Group and HasFutures are reset on each pass so values
            ' from the previous type don't carry over.
            For z As Integer = 0 To Me.lstInterestTypes.CheckedIndices.Count - 1
                Group = 0
                HasFutures = False
                ' CheckedIndices gives 0-based list positions, and +1 turns each into the
                ' Collection's 1-based order.
                Dim Type As Integer = Me.voucherTypes(Val(lstInterestTypes.CheckedIndices(z) + 1))
                Dim rowP() As DataRow = dtProfitTypes.Select("ID=" & Type)
                If rowP.GetUpperBound(0) > -1 Then
                    HasFutures = rowP(0)("AsTradeDate")
                End If
                ' Opened only for the last-closed-date read and closed again before the header
                ' check.
                Me.cnPririnor.Open()
                cmdAcc.Parameters("@AccType").Value = Type
                Dim dr As SqlClient.SqlDataReader = cmdAcc.ExecuteReader
                ' Start of the period for this type. Example: a last closed ToDate of 31 Mar and a
                ' to-date of 15 Apr give 1 Apr. With no closed header, a to-date of 15 Apr also
                ' gives 1 Apr.
                If dr.Read Then
                    If dr(0) Is DBNull.Value Then
                        AccountStartDate = New Date(dtpToDate.Value.Year, dtpToDate.Value.Month, 1)
                    Else
                        AccountStartDate = CDate(dr(0)).AddDays(1)
                    End If
                Else
                    AccountStartDate = New Date(dtpToDate.Value.Year, dtpToDate.Value.Month, 1)
                End If
                dr.Close()
                ' Must be closed here, because CheckInterestTransactionHeaders opens the
                ' connection without checking its state.
                Me.cnPririnor.Close()
                ' Creates the open header when missing. False comes back only after an exception,
                ' and the whole run then ends with no details inserted.
                If Not CheckInterestTransactionHeaders(AccountStartDate, Type) Then Exit Sub
                dtLast.Clear()
                cmd1.Parameters("@AccType").Value = Type
                ' da1.Fill opens and closes the connection itself when it is closed.
                da1.Fill(dtLast)
                cmdTran.Parameters("@ID").Value = Type
                dtCalculatedInterest.Clear()
                Void = True
                ' If the open header is still not found, the run ends with no details inserted.
                If dtLast.Rows.Count = 0 Then
                    MessageBox.Show("Header Error")
                    Exit Sub
                End If
                MaxDETID = dtLast.Select("InterestAccountType=" & Type)(0)("ID")
                ' Handles details already dated to-date for this type (any status except 4). With
                ' chkIgnore the type is skipped and the run moves on. With chkRecalculate the old
                ' details are voided only when their status equals the one this setup inserts (1
                ' with DontPostInterestFirstCalculation, 0 otherwise); otherwise the type is
                ' skipped. With neither box checked, the run stops after a message.
                If Me.CheckCalculatedInterest(Group, Me.dtpToDate.Value.Date, Type) <> -1 Then
                    If Me.chkIgnore.Checked Then
                        Void = False
                    ElseIf Me.chkRecalculate.Checked Then
                        If Common.clsCommon.SystemSettings.DontPostInterestFirstCalculation Then
                            If Group = 1 Then
                                ' Voiding uses MaxDETID, the open header's ID, rather than the
                                ' header ID CheckCalculatedInterest returned. A failure leaves
                                ' Void False, so the type is skipped.
                                If Not DeleteCalculatedInterest(Me.dtpToDate.Value.Date, MaxDETID) Then
                                    Void = False : Group = 4
                                End If
                            Else
                                Void = False
                            End If
                        Else
                            If Group = 0 Then
                                If Not DeleteCalculatedInterest(Me.dtpToDate.Value.Date, MaxDETID) Then
                                    Void = False : Group = 4
                                End If
                            Else
                                Void = False
                            End If
                        End If

                    Else
                        If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                            MessageBox.Show(" تم احتساب " & dtAcc.Select("ID=" & Type)(0)("NameAr") & " مسبقاً ")
                        Else
                            MessageBox.Show(dtAcc.Select("ID=" & Type)(0)("NameEn") & " was calculated before. ")
                        End If
                        Void = False
                        Exit Sub
                    End If
                End If
                ' Void is True when nothing was calculated for this date yet, or when the old
                ' details were voided.
                If Void = True Then
                    ' Per account and Type, the amounts already recorded in the period (TotInt).
                    ' New rows store only the increase. Example: an accrued debit of 125.456 with
                    ' TotInt 100 and 2 digits gives Round(25.456, 2) = 25.46.
                    dtTrans = fillTransactions(AccountStartDate)
                    ' Latest Status 2 detail date per account within the open header. An account
                    ' found here restarts the day after that date instead of at the type's start
                    ' date.
                    dtMargin = GetAccountLastCalculatingDate(MaxDETID)
                    dtCalculatedInterest.Clear()
                    ' Fill runs cmdTran, whose @ID was set to the current type above.
                    DaTrans.Fill(dtCalculatedInterest)
                    Me.prog.Value = 0
                    Me.prog.Maximum = dtCalculatedInterest.Rows.Count
                    For Each AdptDta In dtCalculatedInterest.Rows
                        dtAccountsTypes.Clear()
                        ' Picks the debit rate (pValue) and credit rate (nValue) for the accrual
                        ' by the account's calculation type: Indebted uses both, BothNegative only
                        ' credit, BothPositive only debit, NoInterest neither.
                        Select Case AdptDta("Type")

                            Case Common.clsBankAccounts.InterestCalculationTypes.Indebted
                                pValue = AdptDta("DebitInterest")
                                nValue = AdptDta("CreditInterest")

                            Case Common.clsBankAccounts.InterestCalculationTypes.BothNegative
                                pValue = 0
                                nValue = AdptDta("CreditInterest")
                            Case Common.clsBankAccounts.InterestCalculationTypes.BothPositive
                                pValue = AdptDta("DebitInterest")
                                nValue = 0
                            Case Common.clsBankAccounts.InterestCalculationTypes.NoInterest
                                pValue = 0
                                nValue = 0
                        End Select
                        ' The accrual runs when a rate is non-zero or the account has facilities.
                        ' Otherwise a one-row table of zeros is built, so the row building below
                        ' still produces the account's three rows.
                        If pValue <> 0 Or nValue <> 0 Or AdptDta("HasFacilities") Then
                            ' Example: an account whose latest Status 2 detail is dated 10 Apr
                            ' restarts on 11 Apr; an account with none starts at AccountStartDate.
                            dtAccounts = dtMargin.Select("InterestAccount=" & AdptDta("Account"))
                            If dtAccounts.GetUpperBound(0) > -1 Then
                                StartDate = dtAccounts(0).Item("LastDate")
                                StartDate = StartDate.AddDays(1)
                            Else
                                StartDate = AccountStartDate
                            End If
                            If Common.clsCommon.SystemSettings.HasFuturesSystem Then
                                If Common.clsCommon.SystemSettings.FuturesSystemType = Common.clsCommon.FuturesSystemTypes.FuturesPortfolio Then
                                    ' The account's parent is checked only in futures portfolio
                                    ' mode; in other modes IsFuturesPortfolio stays False.
                                    IsFuturesPortfolio = Me.clsCom.IsFutursPortfolioType(AdptDta("Parent"), Nothing, True)
                                End If
                            End If

                            ' Credit and debit rates and their year days are passed in that order.
                            ' Row 0 of the result supplies DrInterest, CrInterest and
                            ' FacilitiesFee.
                            dtAccountsTypes = Me.cls.GetAccrudeInterestWithFacilities(AdptDta("Account"), StartDate, Me.dtpToDate.Value.Date, nValue, pValue, AdptDta("CrInterestYearDays"), AdptDta("DrInterestYearDays"), False, HasFutures, IsFuturesPortfolio)

                        Else
                            dtAccountsTypes = New DataTable
                            dtAccountsTypes.Columns.Add("Account", GetType(Double))
                            dtAccountsTypes.Columns.Add("CrInterest", GetType(Double))
                            dtAccountsTypes.Columns.Add("DrInterest", GetType(Double))
                            dtAccountsTypes.Columns.Add("FacilitiesFee", GetType(Double))
                            Row = dtAccountsTypes.NewRow
                            Row("Account") = AdptDta("Account")
                            Row("DrInterest") = 0
                            Row("CrInterest") = 0
                            Row("FacilitiesFee") = 0
                            dtAccountsTypes.Rows.Add(Row)
                        End If
                        ' A missing result stops the whole run, and rows gathered for earlier
                        ' types are never inserted.
                        If dtAccountsTypes Is Nothing Then Exit Sub
                        If MaxDETID > 0 AndAlso dtAccountsTypes.Rows.Count > 0 Then
                            ' Each account gets three rows in the order Debit, Facilities, Credit.
                            ' Indebted computes all three and marks Facilities as calculated only
                            ' with facilities. BothNegative computes only Credit. BothPositive
                            ' computes Debit, plus Facilities when the account has facilities.
                            ' NoInterest writes all three as zero and not calculated. Amounts are
                            ' rounded to the type's NumberOfDigits after TotInt is subtracted.
                            Select Case AdptDta("Type")

                                Case Common.clsBankAccounts.InterestCalculationTypes.Indebted
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = pValue
                                    Row("YearDays") = AdptDta("DrInterestYearDays")
                                    ' When a Debit total is already recorded for the account, only
                                    ' the difference from the new accrual is stored; without one,
                                    ' the whole accrual is stored.
                                    If dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Debit).GetUpperBound(0) > -1 Then
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("DrInterest") - dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Debit)(0).Item("TotInt"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    Else
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("DrInterest"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    End If
                                    Row("Calculated") = 1
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Debit
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    If dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Facilities).GetUpperBound(0) > -1 Then
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("FacilitiesFee") - dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Facilities)(0).Item("TotInt"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    Else
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("FacilitiesFee"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    End If
                                    ' With facilities, the row keeps the excess rate, credit limit
                                    ' and facilities dates. Without facilities these are NULL and
                                    ' the row is marked not calculated, though its Amount is still
                                    ' the fee difference computed above.
                                    If AdptDta("HasFacilities") = True Then
                                        Row("Calculated") = 1
                                        Row("HasFacilities") = 1
                                        Row("Interest") = AdptDta("ExcessInterest")
                                        Row("CreditLimit") = AdptDta("CreditLimit")
                                        Row("FacilitiesBeginingDate") = AdptDta("FacilitiesBeginingDate")
                                        Row("FacilitiesEndDate") = AdptDta("FacilitiesEndDate")
                                    Else
                                        Row("Calculated") = 0
                                        Row("HasFacilities") = 0
                                        Row("Interest") = System.DBNull.Value
                                        Row("CreditLimit") = System.DBNull.Value
                                        Row("FacilitiesBeginingDate") = System.DBNull.Value
                                        Row("FacilitiesEndDate") = System.DBNull.Value
                                    End If
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Facilities
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = nValue
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    If dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Credit).GetUpperBound(0) > -1 Then
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("CrInterest") - dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Credit)(0).Item("TotInt"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    Else
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("CrInterest"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    End If
                                    Row("Calculated") = 1
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Credit
                                    dtCalculatedTrans.Rows.Add(Row)

                                Case Common.clsBankAccounts.InterestCalculationTypes.BothNegative
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = pValue
                                    Row("YearDays") = AdptDta("DrInterestYearDays")
                                    Row("Amount") = 0
                                    Row("Calculated") = 0
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Debit
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    ' With facilities only the excess rate is kept; the row still
                                    ' records no amount and is marked without facilities.
                                    If AdptDta("HasFacilities") = True Then
                                        Row("Interest") = AdptDta("ExcessInterest")
                                    Else
                                        Row("Interest") = System.DBNull.Value
                                    End If
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    Row("Amount") = 0
                                    Row("Calculated") = 0
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Facilities
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = nValue
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    If dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Credit).GetUpperBound(0) > -1 Then
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("CrInterest") - dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Credit)(0).Item("TotInt"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    Else
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("CrInterest"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    End If

                                    Row("Calculated") = 1
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Credit
                                    dtCalculatedTrans.Rows.Add(Row)


                                Case Common.clsBankAccounts.InterestCalculationTypes.BothPositive
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = pValue
                                    Row("YearDays") = AdptDta("DrInterestYearDays")
                                    If dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Debit).GetUpperBound(0) > -1 Then
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("DrInterest") - dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Debit)(0).Item("TotInt"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    Else
                                        Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("DrInterest"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                    End If
                                    Row("Calculated") = 1
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Debit
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = AdptDta("ExcessInterest")
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    ' Without facilities the fee is not used and the row's Amount
                                    ' is zero. Interest above holds the excess rate in both cases.
                                    If AdptDta("HasFacilities") = True Then
                                        If dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Facilities).GetUpperBound(0) > -1 Then
                                            Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("FacilitiesFee") - dtTrans.Select("InterestAccount=" & AdptDta("Account") & " AND Type = " & Common.clsBankAccounts.InterestTransactionType.Facilities)(0).Item("TotInt"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                        Else
                                            Row("Amount") = Math.Round(dtAccountsTypes.Rows(0)("FacilitiesFee"), dtAcc.Select("ID=" & Type)(0)("NumberOfDigits"))
                                        End If
                                        Row("Calculated") = 1
                                        Row("HasFacilities") = 1
                                        Row("CreditLimit") = AdptDta("CreditLimit")
                                        Row("FacilitiesBeginingDate") = AdptDta("FacilitiesBeginingDate")
                                        Row("FacilitiesEndDate") = AdptDta("FacilitiesEndDate")
                                    Else
                                        Row("Amount") = 0
                                        Row("Calculated") = 0
                                        Row("HasFacilities") = 0
                                        Row("CreditLimit") = System.DBNull.Value
                                        Row("FacilitiesBeginingDate") = System.DBNull.Value
                                        Row("FacilitiesEndDate") = System.DBNull.Value
                                    End If
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Facilities
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = nValue
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    Row("Amount") = 0
                                    Row("Calculated") = 0
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Credit
                                    dtCalculatedTrans.Rows.Add(Row)

                                ' With no rates, all three rows are zero and not calculated, so
                                ' the account still has one row of each type for the date.
                                Case Common.clsBankAccounts.InterestCalculationTypes.NoInterest
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = pValue
                                    Row("YearDays") = AdptDta("DrInterestYearDays")
                                    Row("Amount") = 0
                                    Row("Calculated") = 0
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Debit
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    If AdptDta("HasFacilities") = True Then
                                        Row("Interest") = AdptDta("ExcessInterest")
                                    Else
                                        Row("Interest") = System.DBNull.Value
                                    End If
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    Row("Amount") = 0
                                    Row("Calculated") = 0
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Facilities
                                    dtCalculatedTrans.Rows.Add(Row)
                                    Row = dtCalculatedTrans.NewRow()
                                    Row("TransID") = MaxDETID
                                    Row("Date") = Me.dtpToDate.Value.Date
                                    Row("CustomerInterestID") = AdptDta("ID")
                                    Row("InterestAccount") = AdptDta("Account")
                                    Row("Interest") = nValue
                                    Row("YearDays") = AdptDta("CrInterestYearDays")
                                    Row("Amount") = 0
                                    Row("Calculated") = 0
                                    Row("HasFacilities") = 0
                                    Row("CreditLimit") = System.DBNull.Value
                                    Row("FacilitiesBeginingDate") = System.DBNull.Value
                                    Row("FacilitiesEndDate") = System.DBNull.Value
                                    Row("Type") = Common.clsBankAccounts.InterestTransactionType.Credit
                                    dtCalculatedTrans.Rows.Add(Row)

                            End Select

                        End If
                        ' prog counts the accounts of the current type; progs counts the types.
                        Me.prog.Value += 1
                        Application.DoEvents()
                    Next
                End If
                Me.progs.Value += 1
                Application.DoEvents()
            Next z

            ' Insert phase. The connection may be closed after the loop, so it is opened here, and
            ' the transaction covers every insert and every log entry.
            If Me.cnPririnor.State = ConnectionState.Closed Then Me.cnPririnor.Open()
            CommonUser.Connection = Me.cnPririnor
            vtrans = Me.cnPririnor.BeginTransaction
            cmdTran.Parameters.Clear()
            cmdTran.Transaction = vtrans
            cmdTran.CommandType = CommandType.Text
            ' After the insert, the batch selects the new row through @@IDENTITY; the reader
            ' returns that ID for the data log.
            cmdTran.CommandText = "Insert Into cmnCustomersInterestDetails(TransID,Type,Date,CustomerInterestID,InterestAccount,Interest,YearDays,Amount,Calculated,HasFacilities,CreditLimit,FacilitiesBeginingDate,FacilitiesEndDate,HasFinalAmount,FinalAmount,Status) "
            cmdTran.CommandText &= "Values(@TransID,@Type,@Date,@CustomerInterestID,@InterestAccount,@Interest,@YearDays,@Amount,@Calculated,@HasFacilities,@CreditLimit,@FacilitiesBeginingDate,@FacilitiesEndDate,@HasFinalAmount,@FinalAmount,@Status)"
            cmdTran.CommandText &= "SELECT ID FROM cmnCustomersInterestDetails WHERE (ID = @@IDENTITY)"
            cmdTran.Parameters.Add("@TransID", GetType(Integer))
            cmdTran.Parameters.Add("@Type", GetType(Int16))
            cmdTran.Parameters.Add("@Date", GetType(DateTime))
            cmdTran.Parameters.Add("@CustomerInterestID", GetType(Integer))
            cmdTran.Parameters.Add("@InterestAccount", GetType(Integer))
            cmdTran.Parameters.Add("@Interest", GetType(Double))
            cmdTran.Parameters.Add("@YearDays", GetType(Integer))
            cmdTran.Parameters.Add("@Amount", GetType(Double))
            cmdTran.Parameters.Add("@Calculated", GetType(Boolean))
            cmdTran.Parameters.Add("@HasFacilities", GetType(Boolean))
            cmdTran.Parameters.Add("@CreditLimit", GetType(Double))
            cmdTran.Parameters.Add("@FacilitiesBeginingDate", GetType(DateTime))
            cmdTran.Parameters.Add("@FacilitiesEndDate", GetType(DateTime))
            cmdTran.Parameters.Add("@HasFinalAmount", GetType(Int16))
            cmdTran.Parameters.Add("@FinalAmount", GetType(DateTime))
            cmdTran.Parameters.Add("@Status", GetType(Int16))
            Me.prog.Visible = False
            Me.progs.Value = 0
            Me.progs.Maximum = dtCalculatedTrans.Rows.Count
            Dim did As Integer
            For Each AdptDta In dtCalculatedTrans.Rows
                cmdTran.Parameters("@TransID").Value = AdptDta("TransID")
                cmdTran.Parameters("@Type").Value = AdptDta("Type")
                cmdTran.Parameters("@Date").Value = AdptDta("Date")
                cmdTran.Parameters("@CustomerInterestID").Value = AdptDta("CustomerInterestID")
                cmdTran.Parameters("@InterestAccount").Value = AdptDta("InterestAccount")
                cmdTran.Parameters("@Interest").Value = AdptDta("Interest")
                cmdTran.Parameters("@YearDays").Value = AdptDta("YearDays")
                cmdTran.Parameters("@Amount").Value = AdptDta("Amount")
                cmdTran.Parameters("@Calculated").Value = AdptDta("Calculated")
                cmdTran.Parameters("@HasFacilities").Value = AdptDta("HasFacilities")
                cmdTran.Parameters("@CreditLimit").Value = AdptDta("CreditLimit")
                cmdTran.Parameters("@FacilitiesBeginingDate").Value = AdptDta("FacilitiesBeginingDate")
                cmdTran.Parameters("@FacilitiesEndDate").Value = AdptDta("FacilitiesEndDate")
                ' New details start with no final amount. Status is 1 when the first calculation
                ' is not to be posted and 0 otherwise; the voucher step reads only Status 0
                ' details.
                cmdTran.Parameters("@HasFinalAmount").Value = 0
                cmdTran.Parameters("@FinalAmount").Value = 0
                If Common.clsCommon.SystemSettings.DontPostInterestFirstCalculation Then
                    cmdTran.Parameters("@Status").Value = 1
                Else
                    cmdTran.Parameters("@Status").Value = 0
                End If
                Dim drTran As SqlClient.SqlDataReader = cmdTran.ExecuteReader
                If drTran.Read Then
                    did = drTran(0)
                End If
                drTran.Close()
                Me.progs.Value += 1
                Application.DoEvents()
                ' Each inserted detail is logged inside the same transaction, so a logging failure
                ' rolls back every insert.
                CommonUser.AddDataLogFile(CommonUser.UserId, "cmnCustomersInterestDetails", did, "id", 0, vtrans)

            Next

            ' The run's own log entry is written before the commit, in the same transaction.
            CommonUser.AddLogFile(Me, CommonUser, vtrans)
            vtrans.Commit()
            MessageBox.Show("Done")
        Catch ex As Exception
            ' vtrans is Nothing when the failure came before the insert phase. If the margin loop
            ' was running, ErrorMsg shows the customer being processed before the exception text.
            If Not vtrans Is Nothing Then
                vtrans.Rollback()
            End If
            MessageBox.Show(ErrorMsg)
            MessageBox.Show(ex.Message)
        Finally
            ' Returns the form to its idle state, whichever path ended the run.
            Me.cnPririnor.Close()
            Me.prog.Visible = False
            Me.progs.Visible = False
            Me.btnCalculate.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the two options exclusive: checking one clears the other, and both may be left
    ''' unchecked.
    ''' </summary>
    Private Sub chkIgnore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIgnore.Click
        Try
            If Me.chkIgnore.Checked Then
                Me.chkRecalculate.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as chkIgnore_CheckedChanged, from the other box.
    ''' </summary>
    Private Sub chkRecalculate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRecalculate.Click
        Try
            If Me.chkRecalculate.Checked Then
                Me.chkIgnore.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Makes sure the type has an open (Status 0) header. When none exists, it inserts one from
    ''' LastDate with no ToDate, the selected chart and dated descriptions, then logs it outside any
    ''' transaction. Returns True when a header exists or was created. After an exception it shows
    ''' the message and returns False, the Function's default. The connection must be closed on
    ''' entry because it is opened without a state check; Finally closes it.
    ''' </summary>
    Private Function CheckInterestTransactionHeaders(ByVal LastDate As Date, ByVal AccType As Integer) As Boolean
        Try
            Dim bln As Boolean

            Dim cmd As New SqlClient.SqlCommand
            Dim cmdInsert As New SqlClient.SqlCommand
            Dim dr As SqlClient.SqlDataReader
            Dim headerID As Integer
            cmdInsert.Connection = Me.cnPririnor
            cmdInsert.CommandText = "Insert Into cmnCustomersInterestHeader" _
                 & "(InterestAccountType,FromDate,ToDate,DescriptionAr,DescriptionEn,ChartOfAccount,Status) Values" _
                 & "(@InterestAccountType,@FromDate,@ToDate,@DescriptionAr,@DescriptionEn,@ChartOfAccount,@Status);"
            ' The batch ends by selecting the new header through @@IDENTITY, so its ID can be
            ' logged.
            cmdInsert.CommandText &= "SELECT ID FROM cmnCustomersInterestHeader WHERE (ID = @@IDENTITY)"
            cmdInsert.Parameters.Add("@InterestAccountType", GetType(Integer))
            cmdInsert.Parameters.Add("@FromDate", GetType(Date))
            cmdInsert.Parameters.Add("@ToDate", GetType(Date))
            cmdInsert.Parameters.Add("@DescriptionAr", GetType(String))
            cmdInsert.Parameters.Add("@DescriptionEn", GetType(String))
            cmdInsert.Parameters.Add("@Status", GetType(Integer))
            ' Unlike the other parameters, the chart is bound with its value at creation, so the
            ' combo's selection at call time is used.
            cmdInsert.Parameters.Add("@ChartOfAccount", cmbChartOfAccounts.SelectedValue)
            cmd.Connection = Me.cnPririnor
            cmd.CommandText = "Select ID from cmnCustomersInterestHeader Where InterestAccountType=@InterestAccountType And Status=0"
            cmd.Parameters.Add("@InterestAccountType", GetType(Integer))
            Me.cnPririnor.Open()
            cmd.Parameters("@InterestAccountType").Value = AccType
            dr = cmd.ExecuteReader
            bln = False
            ' bln is True when no open header was read, which is the only case that inserts one.
            If dr.Read = False Then bln = True
            dr.Close()
            If bln Then
                cmdInsert.Parameters("@InterestAccountType").Value = AccType
                cmdInsert.Parameters("@FromDate").Value = LastDate
                cmdInsert.Parameters("@ToDate").Value = System.DBNull.Value
                cmdInsert.Parameters("@DescriptionAr").Value = "الفائدة المحتسبة من تاريخ " & LastDate.Date
                cmdInsert.Parameters("@DescriptionEn").Value = "Interest As Of " & LastDate.Date
                cmdInsert.Parameters("@Status").Value = 0
                dr = cmdInsert.ExecuteReader
                If dr.Read Then
                    headerID = dr(0)
                End If
                dr.Close()
                CommonUser.AddDataLogFile(CommonUser.UserId, "cmnCustomersInterestHeader", headerID, "id", 0, Nothing)
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.cnPririnor.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the header that already has non-voided details dated mDate for the account
    ''' type, or -1 when there is none. Status receives that group's detail status. There is no
    ''' ORDER BY, so when several statuses exist, which one is read first is not fixed. Opens the
    ''' connection only if it is closed and closes only what it opened. Returns 0, with
    ''' Status 4, after an error.
    ''' </summary>
    Private Function CheckCalculatedInterest(ByRef Status As Int16, ByVal mDate As Date, ByVal AccountType As Integer, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Integer
        Dim OpendConn As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand
            Dim dr As SqlClient.SqlDataReader
            Dim ID As Integer
            cmd.Connection = Me.cnPririnor
            cmd.Transaction = Transaction
            cmd.CommandText = "SELECT cmnCustomersInterestHeader.ID,cmnCustomersInterestDetails.Status FROM cmnCustomersInterestHeader INNER JOIN " & _
                            "cmnCustomersInterestDetails ON cmnCustomersInterestHeader.ID = cmnCustomersInterestDetails.TransID " & _
                            "WHERE (cmnCustomersInterestDetails.[Date] = @Date) AND (cmnCustomersInterestHeader.InterestAccountType=@InterestAccountType) AND (cmnCustomersInterestDetails.Status<>4) "
            cmd.CommandText &= "Group by cmnCustomersInterestHeader.ID,cmnCustomersInterestDetails.Status"
            cmd.Parameters.Add("@Date", mDate)
            cmd.Parameters.Add("@InterestAccountType", AccountType)
            If Me.cnPririnor.State = ConnectionState.Closed Then
                OpendConn = True
                Me.cnPririnor.Open()
            End If

            dr = cmd.ExecuteReader
            If dr.Read Then
                ID = dr("ID")
                Status = dr("Status")
            Else
                ID = -1
            End If
            dr.Close()
            Return ID
        Catch ex As Exception
            Status = 4
            MessageBox.Show(ex.Message)
        Finally
            If OpendConn Then
                Me.cnPririnor.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Voids the details of header ID dated mDate by setting Status 4 instead of deleting them.
    ''' CheckCalculatedInterest ignores Status 4, so the date is no longer reported as calculated
    ''' for that header. Returns True on success and False, the default, after an exception. Opens
    ''' the connection only if it is closed, and closes only what it opened.
    ''' </summary>
    Private Function DeleteCalculatedInterest(ByVal mDate As Date, ByVal ID As Integer, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim OpendConn As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Me.cnPririnor
            cmd.Transaction = Transaction
            cmd.CommandText = "Update cmnCustomersInterestDetails Set Status=4 " & _
                            "WHERE (cmnCustomersInterestDetails.[Date] = @Date) AND (cmnCustomersInterestDetails.TransID=@TransID)"
            cmd.Parameters.Add("@Date", mDate)
            cmd.Parameters.Add("@TransID", ID)
            If Me.cnPririnor.State = ConnectionState.Closed Then
                OpendConn = True
                Me.cnPririnor.Open()
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If OpendConn Then
                Me.cnPririnor.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Posts vouchers for the checked types inside one transaction. It reads each type's detail
    ''' groups for the to-date, creates a posted journal header and lines per group, and marks the
    ''' type's Status 0 details as 1. It then shows a preview, asks for confirmation, posts every
    ''' header, checks suspended accounts, writes the entry logs and commits. Cancelling, a missing
    ''' account, a failed posting or a log failure rolls everything back.
    ''' </summary>
    Private Sub btnVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoucher.Click
        Dim TrTrans As SqlClient.SqlTransaction
        Try

            Dim clsVoucher As Common.clsAccounting
            Dim Type As Integer
            Dim index As Integer
            Dim cm As SqlClient.SqlCommand
            Dim cmdInterest As SqlClient.SqlCommand
            Dim Seq As SqlClient.SqlCommand
            Dim daInterestTrans As SqlClient.SqlDataAdapter
            Dim daDetails As SqlClient.SqlDataAdapter
            Dim dtInterestTrans As DataTable
            Dim dtInterestDetails As DataTable
            Dim dtTransDetails As DataTable
            Dim dtTrans, dtDETTrans As DataTable
            Dim interestDetailRow As DataRow
            Dim interestTransRow As DataRow
            Dim logRow As DataRow
            Dim voucherRow As DataRow
            Dim Interest As Double
            Dim DescAr, DescEn As String
            Dim InterestTrans As Integer
            Dim InterestProfit As Integer
            Dim InterestTempProfit As Integer
            Dim VoucherNumber As Integer
            Dim JournalNumber As Integer
            Dim ErrorMsg2 As String
            Dim mTransID As Integer
            Dim tblCheckStatus As Boolean
            Dim Statusv As Boolean
            Dim Suspended As DataTable
            Dim dtID As DataTable
            Dim DrError() As DataRow
            Dim st As Short
            Dim closed, freezed, reserved As Boolean

            ' Same gate as btnCalculate_Click. On a closed day the reopening setting and the
            ' user's permission are needed; on an open day the to-date must equal the current
            ' date.
            If Me.clsCom.GetSystemCurrentStatus(Common.clsCommon.SystemSettings.CurrentDate, Nothing) = Common.clsAccounting.SystemStates.ClosedDay Then
                If Common.clsCommon.SystemSettings.CanOpenClosedDay And Not Common.clsCommon.SystemSettings.BackDatedEntriesOnlyForInternationalTrs Then
                    If Not CommonUser.PassProcedure(Common.clsSecurity.OpenClosedDayUserPermissions.OpenClosedDay, Common.clsSecurity.PermissionTypes.UpdatePermission, "", 0, Nothing) Then
                        MessageBox.Show("The System Is Read Only")
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("The System Is Read Only")
                    Exit Sub
                End If

            Else
                If Me.dtpToDate.Value.Date <> Common.clsCommon.SystemSettings.CurrentDate Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show("تاريخ الترحيل لا يساوي تاريخ اليوم")
                    Else
                        MessageBox.Show("Posting date is not equal to current date")
                    End If
                    Exit Sub
                End If
            End If
            If Me.lstInterestTypes.CheckedItems.Count = 0 Then
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    MessageBox.Show("الرجاء تحديد نوع الحساب")
                Else
                    MessageBox.Show("Select Interest Account Type")
                End If
                Exit Sub
            End If

            Me.btnVoucher.Enabled = False
            ' Preview table for frmPrintToDefine, with one row per voucher line, filled alongside
            ' the real lines.
            dtDETTrans = New DataTable
            dtDETTrans.Columns.Add("transId", GetType(Integer))
            dtDETTrans.Columns.Add("Amount", GetType(Double))
            dtDETTrans.Columns.Add("Sign", GetType(Int16))
            dtDETTrans.Columns.Add("DESCRIPTIONAR", GetType(String))
            dtDETTrans.Columns.Add("DescriptionEn", GetType(String))
            dtDETTrans.Columns.Add("Account", GetType(Integer))
            dtDETTrans.Columns.Add("CurrencyConversionRate", GetType(Double))
            dtDETTrans.Columns.Add("VoucherDate", GetType(DateTime))
            dtDETTrans.Columns.Add("VoucherNumber", GetType(Integer))
            dtDETTrans.Columns.Add("DueDate", GetType(DateTime))
            dtDETTrans.Columns.Add("Description", GetType(String))
            dtDETTrans.Columns.Add("voucherDescriptionsAr", GetType(String))
            dtDETTrans.Columns.Add("Status", GetType(Int16))
            clsVoucher = New Common.clsAccounting
            cmdInterest = New SqlClient.SqlCommand
            cm = New SqlClient.SqlCommand
            daInterestTrans = New SqlClient.SqlDataAdapter
            dtTrans = New DataTable
            daDetails = New SqlClient.SqlDataAdapter
            dtInterestTrans = New DataTable
            dtInterestDetails = New DataTable
            dtTransDetails = New DataTable
            dtID = New DataTable
            dtID.Columns.Add("ID", GetType(Integer))
            ' Schemas of the voucher tables. Rows built on them copy the created headers and lines
            ' and go to the entry log only after posting succeeds.
            dtInterestDetails = clsCom.GetTableSchema("accTransactionHeader", Nothing)
            dtTransDetails = clsCom.GetTableSchema("accTransactionDetails", Nothing)
            clsVoucher.Connection = Me.cnPririnor
            clsVoucher.ChartOfAccounts = Me.clsacc
            Seq = New SqlClient.SqlCommand
            Seq.Connection = Me.cnPririnor
            Seq.CommandType = CommandType.Text
            cmdInterest.CommandType = CommandType.StoredProcedure
            ' Per date, type and chart, returns rows carrying a header ID, a detail Type, the
            ' posting accounts for that Type, NumberOfDigits and MidConversionRate; each row
            ' becomes one journal.
            cmdInterest.CommandText = "cmnCustomersInterestTransactionsForVouchers"
            cmdInterest.Connection = Me.cnPririnor
            cmdInterest.Parameters.Add("@Date", Me.dtpToDate.Value.Date)
            cmdInterest.Parameters.Add("@AccType", GetType(Integer))
            cmdInterest.Parameters.Add("@chart", Me.cmbChartOfAccounts.SelectedValue)
            daInterestTrans.SelectCommand = cmdInterest
            ' Detail rows of one header and Type on the date that are still Status 0, with the
            ' account names used in line descriptions.
            cm.CommandText = "SELECT cmnCustomersInterestDetails.ID,cmnCustomersInterestDetails.Type,cmnCustomersInterestDetails.InterestAccount,cmnCustomersInterestDetails.Amount, " & _
                                "cmnCustomersInterestDetails.Interest, accAccounts.NameAr, accAccounts.NameEn " & _
                                "FROM cmnCustomersInterestHeader INNER JOIN cmnCustomersInterestDetails " & _
                                "ON cmnCustomersInterestHeader.ID = cmnCustomersInterestDetails.TransID " & _
                                "INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account " & _
                                "WHERE (cmnCustomersInterestDetails.[Date] = @Date) AND (cmnCustomersInterestDetails.Status = 0) AND (cmnCustomersInterestHeader.ID = @ID) AND (cmnCustomersInterestDetails.Type=@Type)"
            cm.CommandText &= "GROUP BY cmnCustomersInterestDetails.ID,cmnCustomersInterestDetails.Type, cmnCustomersInterestDetails.InterestAccount,cmnCustomersInterestDetails.Amount, " & _
                               "cmnCustomersInterestDetails.Interest, accAccounts.NameAr, accAccounts.NameEn "
            cm.Connection = Me.cnPririnor
            cm.Parameters.Add("@Date", GetType(Date))
            cm.Parameters.Add("@ID", GetType(Integer))
            cm.Parameters.Add("@Type", GetType(Int16))
            daDetails.SelectCommand = cm
            Me.cnPririnor.Open()
            ' Every read and write from here shares this transaction, so nothing is kept until the
            ' commit at the end.
            TrTrans = Me.cnPririnor.BeginTransaction
            cmdInterest.Transaction = TrTrans
            cm.Transaction = TrTrans
            Seq.Transaction = TrTrans

            For index = 0 To Me.lstInterestTypes.CheckedIndices.Count - 1
                Type = Me.voucherTypes(Val(lstInterestTypes.CheckedIndices(index) + 1))
                cmdInterest.Parameters("@AccType").Value = Type
                dtTrans.Clear()
                daInterestTrans.Fill(dtTrans)
                For Each interestDetailRow In dtTrans.Rows
                    ' Statusv becomes True only when some type returned a row. If none did, the
                    ' run reports that there is nothing to post and commits.
                    Statusv = True
                    ' Picks the profit account and the temporary account by detail Type. Debit
                    ' uses ProfitAccount and TempAccount, Credit uses ExpensesAccount and
                    ' TempEAccount, and Facilities uses ExcessAccount and TempExcessAccount. A
                    ' missing Credit or Facilities account rolls back everything and stops.
                    Select Case interestDetailRow("Type")
                        Case Common.clsBankAccounts.InterestTransactionType.Debit
                            DescAr = "الفائدة المدينة المحتسبة "
                            DescEn = "Credit Accrued Interest "
                            InterestProfit = interestDetailRow("ProfitAccount")
                            InterestTempProfit = interestDetailRow("TempAccount")

                        Case Common.clsBankAccounts.InterestTransactionType.Credit
                            DescAr = "الفائدة الدائنة المحتسبة "
                            DescEn = "Debit Accrued Interest "
                            If interestDetailRow("ExpensesAccount") Is DBNull.Value Or interestDetailRow("TempEAccount") Is DBNull.Value Then
                                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                    TrTrans.Rollback()
                                    Exit Sub
                                Else
                                    MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                    TrTrans.Rollback()
                                    Exit Sub
                                End If

                            End If
                            InterestProfit = interestDetailRow("ExpensesAccount")
                            InterestTempProfit = interestDetailRow("TempEAccount")

                        Case Common.clsBankAccounts.InterestTransactionType.Facilities
                            DescAr = "عمولات التجاوز المحتسبة "
                            DescEn = "Credit Commission "
                            If interestDetailRow("ExcessAccount") Is DBNull.Value Or interestDetailRow("TempExcessAccount") Is DBNull.Value Then
                                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                    TrTrans.Rollback()
                                    Exit Sub
                                Else
                                    MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                    TrTrans.Rollback()
                                    Exit Sub
                                End If
                            End If
                            InterestProfit = interestDetailRow("ExcessAccount")
                            InterestTempProfit = interestDetailRow("TempExcessAccount")
                    End Select
                    dtInterestTrans.Clear()
                    cm.Parameters("@Date").Value = Me.dtpToDate.Value.Date
                    cm.Parameters("@ID").Value = interestDetailRow("ID")
                    cm.Parameters("@Type").Value = interestDetailRow("Type")
                    daDetails.Fill(dtInterestTrans)
                    'Check the voucher status before issuing a voucher
                    Seq.CommandText = "SELECT transId FROM AccTransactionHeader WHERE VoucherReference = @VoucherReference AND ReferenceType = " & Common.clsCommon.InteresrReferenceType.InterestTransaction & " And Status<>4 And VoucherDate=@Date"
                    Seq.Parameters.Clear()
                    Seq.Parameters.Add("@Date", Me.dtpToDate.Value.Date)
                    Seq.Parameters.Add("@VoucherReference", interestDetailRow("ID"))
                    Dim dr As SqlClient.SqlDataReader = Seq.ExecuteReader
                    If dr.Read Then
                        tblCheckStatus = True
                    Else
                        tblCheckStatus = True
                    End If
                    dr.Close()
                    ' A new Journal number is drawn for each group from the default chart and the
                    ' to-date's year, inside the transaction.
                    JournalNumber = clsVoucher.GetVoucherNumber(Common.clsAccounting.VoucherTypes.Journal, Common.clsCommon.SystemSettings.DefaultChartOfAccount, Me.dtpToDate.Value.Date.Year, Me.dtpToDate.Value.Date, TrTrans, 0)
                    If tblCheckStatus Then
                        ' mTransID is the new header; it refers back to the group's header ID with
                        ' the interest reference type.
                        mTransID = clsVoucher.AddTransactionHeader(Me.dtpToDate.Value.Date, Common.clsAccounting.VoucherTypes.Journal, JournalNumber, Me.dtpToDate.Value.Date, Common.clsCommon.VoucherHeaderField.Interest, DescAr, DescEn, Common.clsAccounting.VoucherStatus.Posted, Common.clsCommon.SystemSettings.DefaultChartOfAccount, interestDetailRow("ID"), Common.clsCommon.InteresrReferenceType.InterestTransaction, TrTrans)
                    End If
                    ' The voucher number stored with the header is read back for the log copy; the
                    ' preview rows use JournalNumber.
                    VoucherNumber = clsVoucher.GetTransVoucherNumber(mTransID, TrTrans)
                    ' Log copy of the header. AutoIncrement is turned off so the real transId can
                    ' be stored.
                    logRow = dtInterestDetails.NewRow
                    logRow.Table.Columns("transId").AutoIncrement = False
                    logRow("transId") = mTransID
                    logRow("VoucherDate") = DateValue(Me.dtpToDate.Value.Date)
                    logRow("VoucherType") = Common.clsAccounting.VoucherTypes.Journal
                    logRow("VoucherNumber") = VoucherNumber
                    logRow("DueDate") = DateValue(Me.dtpToDate.Value.Date)
                    logRow("SysID") = Common.clsCommon.VoucherHeaderField.Interest
                    logRow("Description") = DescAr
                    logRow("DescriptionEn") = DescEn
                    logRow("VoucherReference") = interestDetailRow("ID")
                    logRow("Status") = 2
                    logRow("ReferenceType") = Common.clsCommon.InteresrReferenceType.InterestTransaction
                    logRow("chartOfAccounts") = Me.cmbChartOfAccounts.SelectedValue
                    dtInterestDetails.Rows.Add(logRow)
                    Dim drowID As DataRow
                    ' dtID lists the created headers so they can be posted after the user
                    ' confirms.
                    drowID = dtID.NewRow
                    drowID("ID") = mTransID
                    dtID.Rows.Add(drowID)
                    Interest = 0
                    For Each interestTransRow In dtInterestTrans.Rows
                        ' The line sign depends on the detail Type. For Credit, a positive amount
                        ' gives 1 and a negative one -1. For Debit and Facilities, a positive
                        ' amount gives -1 and a negative one 1. Zero amounts get no line. Example
                        ' for Debit: amounts 10.25 and 4.75 both give -1, and each is posted as
                        ' its absolute value to the temporary account.
                        If interestDetailRow("Type") = Common.clsBankAccounts.InterestTransactionType.Credit Then
                            Select Case interestTransRow.Item("Amount")

                                Case 0
                                    st = 0
                                Case Is < 0
                                    st = -1
                                Case Is > 0
                                    st = 1
                            End Select
                        Else
                            Select Case interestTransRow.Item("Amount")

                                Case 0
                                    st = 0
                                Case Is > 0
                                    st = -1
                                Case Is < 0
                                    st = 1
                            End Select
                        End If

                        If st <> 0 Then
                            InterestTrans = clsVoucher.AddTransactionDetail(mTransID, Math.Round(Math.Abs(interestTransRow.Item("Amount")), interestDetailRow("NumberOfDigits")), st, DescAr & " - " & interestTransRow.Item("NameAr") & " -  بنسبة " & interestTransRow.Item("Interest") & "%", DescEn & interestTransRow.Item("NameEn") & " -  @ " & interestTransRow.Item("Interest"), InterestTempProfit, interestDetailRow("MidConversionRate"), TrTrans)
                            ' Interest sums the signed, rounded amounts for the closing line:
                            ' 10.25 + 4.75 = 15.00 in the example.
                            Interest += Math.Round(interestTransRow.Item("Amount"), interestDetailRow("NumberOfDigits"))
                            logRow = dtTransDetails.NewRow
                            logRow.Table.Columns("id").AutoIncrement = False
                            logRow("ID") = InterestTrans
                            logRow("transId") = mTransID
                            logRow("Amount") = Math.Round(Math.Abs(interestTransRow.Item("Amount")), interestDetailRow("NumberOfDigits"))
                            logRow("Sign") = st
                            logRow("DESCRIPTION") = DescAr & " - " & interestTransRow.Item("NameAr") & " -  بنسبة " & interestTransRow.Item("Interest") & "%"
                            logRow("DESCRIPTIONEn") = DescEn & interestTransRow.Item("NameEn") & " -  @ " & interestTransRow.Item("Interest")
                            logRow("Account") = InterestTempProfit
                            logRow("CurrencyConversionRate") = interestDetailRow("MidConversionRate")
                            dtTransDetails.Rows.Add(logRow)
                            voucherRow = dtDETTrans.NewRow
                            voucherRow("transId") = mTransID
                            voucherRow("Account") = InterestTempProfit
                            voucherRow("Amount") = Math.Round(Math.Abs(interestTransRow.Item("Amount")), interestDetailRow("NumberOfDigits"))
                            voucherRow("Sign") = st
                            voucherRow("DESCRIPTIONAR") = DescAr & " - " & interestTransRow.Item("NameAr") & " -  بنسبة " & interestTransRow.Item("Interest") & "%"
                            voucherRow("DescriptionEn") = DescEn & interestTransRow.Item("NameEn") & " -  @ " & interestTransRow.Item("Interest")
                            voucherRow("CurrencyConversionRate") = interestDetailRow("MidConversionRate")
                            voucherRow("VoucherDate") = Me.dtpToDate.Value.Date
                            voucherRow("VoucherNumber") = JournalNumber
                            voucherRow("DueDate") = Me.dtpToDate.Value.Date
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("Description") = DescAr
                            Else
                                voucherRow("Description") = DescEn
                            End If
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("voucherDescriptionsAr") = "قيد الي"
                            Else
                                voucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                            End If
                            voucherRow("Status") = 0
                            dtDETTrans.Rows.Add(voucherRow)
                        End If

                    Next
                    ' A closing line on the profit account carries the absolute total. For Credit
                    ' its sign is Cridet when the total is negative and Debit otherwise; for Debit
                    ' and Facilities it is Cridet when the total is positive. In the example,
                    ' 15.00 > 0 gives Cridet.
                    If dtInterestTrans.Rows.Count > 0 Then
                        If interestDetailRow("Type") = Common.clsBankAccounts.InterestTransactionType.Credit Then
                            InterestTrans = clsVoucher.AddTransactionDetail(mTransID, Math.Round(Math.Abs(Interest), interestDetailRow("NumberOfDigits")), IIf(Interest < 0, clsVoucher.Cridet, clsVoucher.Debit), DescAr, DescEn, InterestProfit, interestDetailRow("MidConversionRate"), TrTrans)
                            logRow = dtTransDetails.NewRow
                            logRow.Table.Columns("id").AutoIncrement = False
                            logRow("ID") = InterestTrans
                            logRow("transId") = mTransID
                            logRow("Amount") = Math.Round(Math.Abs(Interest), interestDetailRow("NumberOfDigits"))
                            logRow("Sign") = IIf(Interest < 0, clsVoucher.Cridet, clsVoucher.Debit)
                            logRow("DESCRIPTION") = DescAr
                            logRow("DESCRIPTIONEn") = DescEn
                            logRow("Account") = InterestProfit
                            logRow("CurrencyConversionRate") = interestDetailRow("MidConversionRate")
                            voucherRow = dtDETTrans.NewRow
                            voucherRow("VoucherDate") = Me.dtpToDate.Value.Date
                            voucherRow("VoucherNumber") = JournalNumber
                            voucherRow("DueDate") = Me.dtpToDate.Value.Date
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("Description") = DescAr
                            Else
                                voucherRow("Description") = DescEn
                            End If
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("voucherDescriptionsAr") = "قيد الي"
                            Else
                                voucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                            End If
                            voucherRow("Status") = 0
                            dtTransDetails.Rows.Add(logRow)
                            voucherRow = dtDETTrans.NewRow
                            voucherRow("transId") = mTransID
                            voucherRow("Account") = InterestProfit
                            voucherRow("Amount") = Math.Round(Math.Abs(Interest), interestDetailRow("NumberOfDigits"))
                            voucherRow("Sign") = IIf(Interest < 0, clsVoucher.Cridet, clsVoucher.Debit)
                            voucherRow("DESCRIPTIONAR") = DescAr
                            voucherRow("DescriptionEn") = DescEn
                            voucherRow("CurrencyConversionRate") = interestDetailRow("MidConversionRate")
                            voucherRow("VoucherDate") = Me.dtpToDate.Value.Date
                            voucherRow("VoucherNumber") = JournalNumber
                            voucherRow("DueDate") = Me.dtpToDate.Value.Date
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("Description") = DescAr
                            Else
                                voucherRow("Description") = DescEn
                            End If
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("voucherDescriptionsAr") = "قيد الي"
                            Else
                                voucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                            End If
                            voucherRow("Status") = 0
                            dtDETTrans.Rows.Add(voucherRow)
                        Else
                            InterestTrans = clsVoucher.AddTransactionDetail(mTransID, Math.Round(Math.Abs(Interest), interestDetailRow("NumberOfDigits")), IIf(Interest > 0, clsVoucher.Cridet, clsVoucher.Debit), DescAr, DescEn, InterestProfit, interestDetailRow("MidConversionRate"), TrTrans)
                            logRow = dtTransDetails.NewRow
                            logRow.Table.Columns("id").AutoIncrement = False
                            logRow("ID") = InterestTrans
                            logRow("transId") = mTransID
                            logRow("Amount") = Math.Round(Math.Abs(Interest), interestDetailRow("NumberOfDigits"))
                            logRow("Sign") = IIf(Interest > 0, clsVoucher.Cridet, clsVoucher.Debit)
                            logRow("DESCRIPTION") = DescAr
                            logRow("DESCRIPTIONEn") = DescEn
                            logRow("Account") = InterestProfit
                            logRow("CurrencyConversionRate") = interestDetailRow("MidConversionRate")
                            dtTransDetails.Rows.Add(logRow)
                            voucherRow = dtDETTrans.NewRow
                            voucherRow("transId") = mTransID
                            voucherRow("Account") = InterestProfit
                            voucherRow("Amount") = Math.Round(Math.Abs(Interest), interestDetailRow("NumberOfDigits"))
                            voucherRow("Sign") = IIf(Interest > 0, clsVoucher.Cridet, clsVoucher.Debit)
                            voucherRow("DESCRIPTIONAR") = DescAr
                            voucherRow("DescriptionEn") = DescEn
                            voucherRow("CurrencyConversionRate") = interestDetailRow("MidConversionRate")
                            voucherRow("VoucherDate") = Me.dtpToDate.Value.Date
                            voucherRow("VoucherNumber") = JournalNumber
                            voucherRow("DueDate") = Me.dtpToDate.Value.Date
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("Description") = DescAr
                            Else
                                voucherRow("Description") = DescEn
                            End If
                            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                voucherRow("voucherDescriptionsAr") = "قيد الي"
                            Else
                                voucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                            End If
                            voucherRow("Status") = 0
                            dtDETTrans.Rows.Add(voucherRow)
                        End If
                    End If
                Next
                ' Marks this type's Status 0 details for the to-date as 1. Without an open header
                ' for the type and chart, the whole posting is rolled back.
                If Not Me.UpdateDetailsRecord(Type, Me.dtpToDate.Value.Date, TrTrans) Then
                    TrTrans.Rollback()
                    MessageBox.Show("Posting Failed")
                    Exit Sub
                End If
            Next
            If Statusv Then
                ' Tag changes while the run's log entry is written; Finally and the cancel path
                ' set it back.
                Me.Tag = "Calculated Interest Vouchers"
                CommonUser.AddLogFile(Me, CommonUser, TrTrans)
            Else
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    MessageBox.Show("لا يوجد حركات للترحيل")
                Else
                    MessageBox.Show("No transactions to post")
                End If
                TrTrans.Commit()
                Exit Sub
            End If
            ' The preview is shown before the user is asked to post. Answering No rolls back every
            ' header, line and status change.
            Dim forignExchangefrm As New Common.frmPrintToDefine
            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                forignExchangefrm.ReportCaption = "قيود ما قبل الترحيل"
            Else
                forignExchangefrm.ReportCaption = "Vouchers"
            End If
            forignExchangefrm.ReportTable = dtDETTrans
            forignExchangefrm.ReportType = Common.frmPrintToDefine.ReportTypes.VoucherPost
            forignExchangefrm.CheckMultiCurrenyVoucher = True
            forignExchangefrm.ShowDialog()

            Dim postquestion As String
            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                postquestion = "هل تريد الترحيل"
            Else
                postquestion = "Do You Want To Post"
            End If
            If MessageBox.Show(postquestion, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                TrTrans.Rollback()
                Me.cnPririnor.Close()
                Me.Tag = "Interest Calculation"
                Exit Sub
            End If

            ' The schema goes into each posting call. Rows it holds afterwards are checked below
            ' by suspensionTypeCode.
            Suspended = clsVoucher.GetSuspendedAccountsSchema
            ' Each created header is posted; the first failure rolls back all of them.
            For Each interestTransRow In dtID.Rows
                If Not clsVoucher.PostAccountingTrans(interestTransRow("ID"), Common.clsAccounting.PostingLinks.PostingHeaderVoucher, Suspended, TrTrans, True, Nothing, False) Then
                    MessageBox.Show("Error In Posting")
                    TrTrans.Rollback()
                    Me.cnPririnor.Close()
                    Exit Sub
                Else
                    Application.DoEvents()
                End If
            Next
            ' Closed or frozen accounts cancel the whole posting. When only reserved accounts are
            ' found, the user can continue after answering Yes and passing the
            ' PostingOnReservedAccounts full-access check.
            If Suspended.Rows.Count > 0 Then
                Dim forignExchangefrm2 As New Common.frmPrintToDefine
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    forignExchangefrm2.ReportCaption = "الحسابات المحجوزة,المجمدة,المغلقة"
                Else
                    forignExchangefrm2.ReportCaption = "Suspended,Frozen And Closed Accounts"
                End If
                forignExchangefrm2.ReportTable = Suspended
                forignExchangefrm2.ReportType = Common.frmPrintToDefine.ReportTypes.SuspendedAccounts
                forignExchangefrm2.ShowDialog()
                ' Each Select looks for one suspension code, and any match sets that flag.
                DrError = Suspended.Select("suspensionTypeCode=" & CInt(Common.clsAccounting.AccountStatus.ClosedAccount))
                If DrError.GetUpperBound(0) > -1 Then
                    closed = True
                End If
                DrError = Suspended.Select("suspensionTypeCode=" & CInt(Common.clsAccounting.AccountStatus.FreezedAccount))
                If DrError.GetUpperBound(0) > -1 Then
                    freezed = True
                End If
                DrError = Suspended.Select("suspensionTypeCode=" & CInt(Common.clsAccounting.AccountStatus.ReservedAccount))
                If DrError.GetUpperBound(0) > -1 Then
                    reserved = True
                End If


                If freezed = True Then

                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMsg2 = ErrorMsg2 & "يوجد حركات على حسابات مجمدة" & vbCrLf
                    Else
                        ErrorMsg2 = ErrorMsg2 & "Transactions on a Freezed acccounts found" & vbCrLf
                    End If

                End If
                If closed = True Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMsg2 = ErrorMsg2 & "يوجد حركات على حسابات مغلقة" & vbCrLf
                    Else
                        ErrorMsg2 = ErrorMsg2 & "Transactions on a closed acccounts found" & vbCrLf
                    End If

                End If
                ' ErrorMsg2 is set only when a frozen or closed account was found.
                If Not ErrorMsg2 Is Nothing Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMsg2 = ErrorMsg2 & "سيتم الغاء عملية الترحيل"
                    Else
                        ErrorMsg2 = ErrorMsg2 & "Posting Cancelled"
                    End If
                    MessageBox.Show(ErrorMsg2)
                    TrTrans.Rollback()
                    Me.cnPririnor.Close()
                    Exit Sub
                Else
                    If reserved = True Then
                        If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                            ErrorMsg2 = "هل تريد المتابعة؟"
                        Else
                            ErrorMsg2 = "Do you want to continue?"
                        End If
                        If MessageBox.Show(ErrorMsg2, "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            TrTrans.Rollback()
                            Me.cnPririnor.Close()
                            Exit Sub
                        End If
                        ' The permission check runs inside the transaction, so a refusal rolls
                        ' back the posted vouchers.
                        If Not CommonUser.PassProcedure(Common.clsSecurity.SystemProcedures.PostingOnReservedAccounts, _
                                   Common.clsSecurity.PermissionTypes.FullAccess, "", Common.clsCommon.VoucherHeaderField.Interest, TrTrans) Then
                            TrTrans.Rollback()
                            Me.cnPririnor.Close()
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Entry logs for headers and lines are written last, inside the transaction, so a log
            ' failure undoes the posting too.
            For Each interestDetailRow In dtInterestDetails.Rows
                If Not CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionHeader", interestDetailRow, "transId", 0, TrTrans) Then
                    MessageBox.Show("Log Error")
                    TrTrans.Rollback()
                    Me.cnPririnor.Close()
                    Exit Sub
                End If
                Application.DoEvents()
            Next
            For Each interestDetailRow In dtTransDetails.Rows
                If Not CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionDetails", interestDetailRow, "ID", 0, TrTrans) Then
                    MessageBox.Show("Log Error")
                    TrTrans.Rollback()
                    Me.cnPririnor.Close()
                    Exit Sub
                End If
                Application.DoEvents()
            Next
            TrTrans.Commit()
            MessageBox.Show("Done")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Rolls back on any exception raised after the transaction began.
            If Not TrTrans Is Nothing Then
                TrTrans.Rollback()
            End If

        Finally
            Me.cnPririnor.Close()
            Me.Tag = "Interest Calculation"
            Me.btnVoucher.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' ID is the interest account type, not a row ID. Finds the open header for the type and the
    ''' selected chart, returning False when none exists, then sets that header's Status 0 details
    ''' on mDate to 1. The first query runs before the connection check, so the connection must
    ''' already be open, as it is inside btnVoucher_Click. Returns False after an exception.
    ''' </summary>
    Private Function UpdateDetailsRecord(ByVal ID As Integer, ByVal mDate As Date, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim opend As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Me.cnPririnor
            cmd.Transaction = Transaction
            cmd.CommandText = "Select ID From cmnCustomersInterestHeader Where InterestAccountType=@Type And ChartOfAccount=@ChartOfAccount AND cmnCustomersInterestHeader.Status=0"
            cmd.Parameters.Add("@Type", ID)
            cmd.Parameters.Add("@ChartOfAccount", Me.cmbChartOfAccounts.SelectedValue)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            Dim HID As Integer
            If dr.Read Then
                HID = dr(0)
            Else
                dr.Close()
                Return False
            End If
            dr.Close()
            cmd.Parameters.Clear()
            cmd.CommandText = "UPDATE cmnCustomersInterestDetails SET Status = 1 WHERE ([Date] = @Date) AND (TransID = @ID) AND Status=0"
            cmd.Parameters.Add("@ID", HID)
            cmd.Parameters.Add("@Date", mDate)
            If Me.cnPririnor.State = ConnectionState.Closed Then
                Me.cnPririnor.Open()
                opend = True
            End If
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If opend Then
                Me.cnPririnor.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds clsacc on the chosen chart, using today's date as text and the shared connection.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        Me.clsacc = New Common.clsAccounts(Me.cmbChartOfAccounts.SelectedValue, Me.cnPririnor, Now.Date.ToShortDateString, "/", 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub
    ''' <summary>
    ''' Runs cmnCustomersInterest_TransactionsSum from mDate to the to-date; btnCalculate_Click
    ''' reads TotInt per InterestAccount and Type from the result. After an exception it shows the
    ''' message and returns Nothing.
    ''' </summary>
    Private Function fillTransactions(ByVal mDate As Date) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim DaCust As New SqlClient.SqlDataAdapter
        Try
            cmd.Connection = Me.cnPririnor
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "cmnCustomersInterest_TransactionsSum"
            cmd.Parameters.Add("@Date", mDate)
            cmd.Parameters.Add("@ToDate", dtpToDate.Value.Date)
            DaCust.SelectCommand = cmd
            DaCust.Fill(dt)
            Return dt
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Latest Status 2 detail date per InterestAccount under header TransID, used as each account's
    ''' restart point. Returns Nothing after an exception.
    ''' </summary>
    Private Function GetAccountLastCalculatingDate(ByVal TransID As Integer) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim DaAcc As New SqlClient.SqlDataAdapter
        Try
            cmd.Connection = Me.cnPririnor
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT InterestAccount, MAX([Date]) AS LastDate FROM cmnCustomersInterestDetails "
            cmd.CommandText &= "WHERE (Status = 2) AND (TransID = @TransID) GROUP BY InterestAccount "
            cmd.Parameters.Add("@TransID", TransID)
            DaAcc.SelectCommand = cmd
            DaAcc.Fill(dt)
            Return dt
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' When any detail still has Status 0, shows a message and the names of the affected types,
    ''' then returns True. Returns False when none do, or after an exception.
    ''' </summary>
    Private Function CheckVouchersPosting() As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable

            cmd.Connection = Me.cnPririnor
            cmd.CommandText = "SELECT cmnCustomerInterestAccountTypes.NameAr FROM cmnCustomersInterestDetails INNER JOIN " & _
                        "cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID INNER JOIN " & _
                        "cmnCustomerInterestAccountTypes ON cmnCustomersInterestHeader.InterestAccountType = cmnCustomerInterestAccountTypes.ID " & _
                        "WHERE (cmnCustomersInterestDetails.Status = 0) Group by cmnCustomerInterestAccountTypes.NameAr"
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                Dim rpt As New Common.frmPrintToDefine
                MessageBox.Show("لم يتم انهاء عملية الاحتساب")
                rpt.ReportCaption = "نوع الفائدة"
                rpt.ReportHeader = "انواع الفائدة غير المستكمل احتسابها"
                rpt.ReportTable = dt
                rpt.ShowDialog()
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' When unposted details remain, the user must confirm leaving; answering No cancels the close.
    ''' </summary>
    Private Sub frmInterestCalculation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If CheckVouchersPosting() Then
            If MessageBox.Show("هل تريد الخروج؟", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
End Class
