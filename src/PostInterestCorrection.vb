' Lets a user pick a customer account, load its pending interest corrections into a grid and post
' them as automatic journal vouchers. Leaving the account box, or picking from the Ctrl+F browser
' and then leaving it, resolves the account and sets the account ID, currency digits and
' conversion rate that the Fill and Post handlers rely on, so an account must be resolved before
' filling. Fill loads the corrections, rounds their amounts and writes localised type names. Post
' works through the same rows inside one SQL transaction on cnPririnor: it writes a header and two
' opposite detail lines for each qualifying row, previews them, posts them, checks suspended
' accounts, writes the log and marks rows as done. Any refusal or failure rolls the whole
' transaction back, and editing the account clears the loaded rows and disables Post.
Option Strict Off
Imports Utilities
Imports Common
Public Class PostInterestCorrection
    ''' <summary>
    ''' Account tree for the chart chosen in cmbChartOfAccounts. It is rebuilt on each selection
    ''' change and is used to validate, look up and browse accounts and to read balances during
    ''' posting.
    ''' </summary>
    Dim clsacc As clsAccounts
    ''' <summary>
    ''' Current user, supplied through CurrentUser. Posting gives it the connection and uses it for
    ''' the permission check and the log entries.
    ''' </summary>
    Dim CommonUser As clsSecurity
    Dim CustomerAccountCurrency As Integer
    ''' <summary>
    ''' Decimal places of the resolved account's currency, set when txtAccount loses focus. Fill and
    ''' Post round every amount to this many digits, so it stays 0 until an account has been
    ''' resolved.
    ''' </summary>
    Dim CurrencyDegits As Integer
    ''' <summary>
    ''' Defined conversion rate of the account's currency at the system's current date. It is stored
    ''' on every detail line written during posting.
    ''' </summary>
    Dim CurrencyConversion As Double
    Dim clsCom As New clsCommon
    ''' <summary>
    ''' Shares cnPririnor once the form loads. It supplies voucher numbers, inserts headers and
    ''' detail lines, checks suspensions and posts vouchers.
    ''' </summary>
    Dim acc As New clsAccounting
    ''' <summary>
    ''' After Fill this refers to the same table as dsLookup.cmnCustomerInterestCorrectionPosting,
    ''' so the grid edits the rows that Post later reads.
    ''' </summary>
    Private WithEvents dt_Sort As New DataTable
    Private WithEvents col As System.Windows.Forms.DataGridTextBox
    Private AccountID As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must be assigned before posting, because btnPost_Click gives this object the connection and
    ''' calls its permission and log methods.
    ''' </summary>
    Public Property CurrentUser() As clsSecurity
        Get
            Return CommonUser
        End Get
        Set(ByVal Value As clsSecurity)

            CommonUser = Value
        End Set
    End Property

    ''' <summary>
    ''' When related databases are enabled and an extra accounting connection is configured, points
    ''' the designer connection at that database. The password is then appended to whichever
    ''' connection string is in effect. Both shared helper objects receive the connection before the
    ''' chart list is filled.
    ''' </summary>
    Private Sub PostInterestCorrection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If clsCommon.SystemSettings.HasRelatedDataBases Then
                If Not clsCommon.SystemSettings.ExtraAccountingDataConnection = "" Then
                    cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
                End If

            End If

            'connection .........................................................................................................
            cnPririnor.ConnectionString += ";password=" & clsCommon.SystemSettings.DataSourcePassword

            acc.Connection = cnPririnor
            clsCom.Connection = cnPririnor
            'Fill Source
            daChartsOfAccounts.Fill(dsLookup)

            col = colFinalAmount.TextBox()
            ' Called directly so that clsacc exists before any account is typed or browsed;
            ' txtAccount_Leave and Browe both depend on it. It uses whatever value the combo holds
            ' after dsLookup is filled.
            Call cmbChartOfAccounts_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the account tree for the chosen chart at the current system date. The last
    ''' constructor argument is True only when either end-of-period balance-check setting is on, and
    ''' that argument is the only difference between the two calls. acc.ChartOfAccounts is then
    ''' pointed at the same object.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting Or clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then
            clsacc = New clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, clsCommon.SystemSettings.CurrentDate, "/", 1, 0, 0, True)
        Else
            clsacc = New clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, clsCommon.SystemSettings.CurrentDate, "/", 1, 0, 0, False)
        End If
        acc.ChartOfAccounts = clsacc
    End Sub

    ''' <summary>
    ''' Resolves the typed account number. An empty box clears both labels. A number that makes
    ''' IsNode throw, or that IsNode reports as True, is rejected and lblAccountName is cleared,
    ''' which is what btnFill_Click checks. Otherwise this sets AccountID, the name, the currency
    ''' symbol, the digit count and the rate for Fill and Post.
    ''' </summary>
    Private Sub txtAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.Leave
        Try

            If txtAccount.Text = "" Then

                lblAccountName.Text = ""
                lblAccSymbol.Text = ""
                Exit Sub
            End If

            Dim IsNode As Boolean
            Try
                ' A number this call cannot handle surfaces as an exception and is reported as an
                ' invalid account rather than as a general error.
                IsNode = clsacc.IsNode(txtAccount.Text)
            Catch ex As Exception
                MessageBox.Show("Invalid Account")
                lblAccountName.Text = ""
                Exit Sub
            End Try

            If IsNode Then
                MessageBox.Show("Invalid Account")
                lblAccountName.Text = ""
            Else
                ' This local acc hides the field of the same name. It is a separate instance on
                ' the same connection.
                Dim acc As New clsAccounting
                Dim cur As New clsCurrencies
                acc.Connection = cnPririnor
                cur.Connection = cnPririnor

                ' Maps the typed number to the internal ID that every later query and voucher line
                ' uses.
                AccountID = clsacc.GetAccountId(txtAccount.Text)
                lblAccountName.Text = clsacc.GetAccountName(AccountID)
                Dim arr() As String
                Dim strMask As String = ""
                Dim i As Integer
                arr = Split(txtAccount.Text, "/")
                For i = 1 To clsCommon.SystemSettings.AccountLength
                    strMask += "0"
                Next
                Dim account As Integer

                ' Currency ID of the account. It feeds both the digit count and the conversion
                ' rate below.
                account = acc.GetAccountCurrency(AccountID)

                CustomerAccountCurrency = cur.GetCurrencyId(acc.GetCurrencyAccountNumber(AccountID))


                lblAccSymbol.Text = acc.GetCurrencySymbol(AccountID)

                CurrencyDegits = acc.GetCurrencyDigits(account)
                ' Uses the rate at the system's current date rather than at each row's value date,
                ' so every line posted for this account carries one rate.
                CurrencyConversion = acc.GetConversionRate(account, clsAccounting.ConversionRateType.Defined, clsCommon.SystemSettings.CurrentDate)


            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Ctrl+F in txtAccount opens a browser over the deepest level of the account tree and writes
    ''' the chosen account number back into the box. Other keys pass through untouched. The level
    ''' table is copied with Clone plus ImportRow, so the column removals below change only the
    ''' copy.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        If e.Control = True AndAlso e.KeyCode = Keys.F Then
            Dim BrowserItem As New clsBrowserItems
            Dim BrowserItems(0) As clsBrowserItems
            Dim ds As New DataSet
            Dim dr As DataRow
            Dim dt As New DataTable
            Dim br As New frmBrowser
            Dim CI As String = ""
            Dim i As Integer
            Dim clmw() As Integer = {300, 125}
            ds = clsacc.GetDataset
            dt = ds.Tables("level" & clsacc.GetLevelCount).Clone
            '''''

            For Each dr In ds.Tables("level" & clsacc.GetLevelCount).Rows
                dt.ImportRow(dr)
            Next

            ' Columns 8 and 0 get their localised headings before the other columns are removed.
            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                dt.Columns(8).ColumnName = "رقم الحساب"
                dt.Columns(0).ColumnName = "اسم الحساب"
            Else
                dt.Columns(8).ColumnName = "Account Number"
                dt.Columns(0).ColumnName = "Account Name"
            End If
            ' Removal runs from the highest index down so that each removal does not shift the
            ' indices still to be removed. For a 14-column table (0 to 13), removing 13 to 9 and
            ' then 7 to 1 leaves only the original columns 0 (name) and 8 (number). These now sit
            ' at indices 0 and 1, matching the two widths in clmw.
            For i = 13 To 9 Step -1
                dt.Columns.RemoveAt(i)
            Next
            For i = 7 To 1 Step -1
                dt.Columns.RemoveAt(i)
            Next
            BrowserItem.BrowserDataTable = dt
            BrowserItem.BrowserColumnsWidth = clmw
            BrowserItem.ComboItem = CI
            BrowserItems(0) = BrowserItem
            br.BrowserItems = BrowserItems
            dr = br.Browse()
            If Not IsNothing(dr) Then
                ' Index 1 is the account number after the removals. Setting Text raises
                ' TextChanged, which clears any loaded rows; the account is resolved when the box
                ' later loses focus.
                CType(sender, TextBox).Text = dr(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a resolved account, shown by a non-empty name label. Both buttons are disabled
    ''' while loading. Post is re-enabled only when the load completes without error, while Fill is
    ''' always re-enabled in Finally.
    ''' </summary>
    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        Try
            If lblAccountName.Text = "" Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("ادخل رقم الحساب")
                Else
                    MessageBox.Show("Insert Account Number")
                End If
                Exit Sub
            End If
            btnFill.Enabled = False
            btnPost.Enabled = False
            ' The table is bound to the grid with adding and deleting turned off, so users can
            ' only edit the loaded rows.
            dt_Sort = dsLookup.cmnCustomerInterestCorrectionPosting
            dt_Sort.DefaultView.AllowNew = False
            dt_Sort.DefaultView.AllowDelete = False
            dt_Sort.DefaultView.ApplyDefaultSort = True
            dg.DataSource = dt_Sort
            daPost.SelectCommand.Parameters("@Account").Value = AccountID
            ' Clearing first keeps rows from an earlier fill or a previous account out of the new
            ' result.
            dsLookup.cmnCustomerInterestCorrectionPosting.Clear()
            daPost.Fill(Me.dsLookup.cmnCustomerInterestCorrectionPosting)
            ' TypeName is opened for writing so the loop can store a localised label. A Type
            ' matching none of the three cases keeps its loaded TypeName.
            dsLookup.cmnCustomerInterestCorrectionPosting.Columns("TypeName").ReadOnly = False
            Dim row As DataRow
            For Each row In dsLookup.cmnCustomerInterestCorrectionPosting.Rows
                ' Rounds to the account's currency digits; for example, 12.3456 with 2 digits is
                ' stored as 12.35. Post reads these rounded values.
                row("Amount") = Math.Round(row("Amount"), CurrencyDegits)
                row("FinalAmount") = Math.Round(row("FinalAmount"), CurrencyDegits)
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    Select Case row("Type")
                        Case clsBankAccounts.InterestTransactionType.CreditInterest
                            row("TypeName") = "فائدة دائنة"
                        Case clsBankAccounts.InterestTransactionType.DebitInterest
                            row("TypeName") = "فائدة مدينة"
                        Case clsBankAccounts.InterestTransactionType.ExcessFee
                            row("TypeName") = "عمولات تجاوز"
                    End Select
                Else
                    Select Case row("Type")
                        Case clsBankAccounts.InterestTransactionType.CreditInterest
                            row("TypeName") = "Credit Interest"
                        Case clsBankAccounts.InterestTransactionType.DebitInterest
                            row("TypeName") = "Debit Interest"
                        Case clsBankAccounts.InterestTransactionType.ExcessFee
                            row("TypeName") = "Excess Fee"
                    End Select
                End If
            Next
            btnPost.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            btnFill.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Posts every loaded correction row in one SQL transaction. Account-type info and the table
    ''' layouts are read before the transaction begins. The transaction then spans voucher creation,
    ''' the preview and confirmation, posting, the suspended-account checks, log writing and the
    ''' status update. Rolling back at any of these points therefore leaves no vouchers and no
    ''' status changes.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim Sqltrn As System.Data.SqlClient.SqlTransaction
        Dim Posting As Boolean
        Dim descriptionAr, descriptionEN As String

        Try
            ' When Fill loaded no rows, the method exits before any transaction is started.
            If dsLookup.cmnCustomerInterestCorrectionPosting.Rows.Count = 0 Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("لا يوجد قيود للترحيل")
                Else
                    MessageBox.Show("No Trasactions To Post")
                End If
                Exit Sub
            End If
            btnPost.Enabled = False
            Dim SqlCmd As New SqlClient.SqlCommand
            Dim SqlDa As New System.Data.SqlClient.SqlDataAdapter
            Dim dt_info As New DataTable
            Dim dt_VoucherHead_Schema As New DataTable
            Dim dt_VoucherDetail_Schema As New DataTable
            Dim dt_VoucherHeadPost As New DataTable
            Dim dt_Voucher As New DataTable
            Dim transId, voucherNumber, transDetailId As Integer
            Dim row, newRow, newRow2, newRow3 As DataRow
            Dim Account As Integer
            Dim transSign As Short
            Dim ReferenceType As Integer
            ' dt_VoucherHeadPost collects the header IDs to post. dt_Voucher is the preview table
            ' shown before confirmation, with one row per detail line.
            dt_VoucherHeadPost.Columns.Add("ID", GetType(Integer))
            dt_Voucher.Columns.Add("transId", GetType(Integer))
            dt_Voucher.Columns.Add("Amount", GetType(Double))
            dt_Voucher.Columns.Add("Sign", GetType(Short))
            dt_Voucher.Columns.Add("DESCRIPTIONAR", GetType(String))
            dt_Voucher.Columns.Add("DescriptionEn", GetType(String))
            dt_Voucher.Columns.Add("Account", GetType(Integer))
            dt_Voucher.Columns.Add("CurrencyConversionRate", GetType(Double))
            dt_Voucher.Columns.Add("VoucherDate", GetType(DateTime))
            dt_Voucher.Columns.Add("VoucherNumber", GetType(Integer))
            dt_Voucher.Columns.Add("DueDate", GetType(DateTime))
            dt_Voucher.Columns.Add("Description", GetType(String))
            dt_Voucher.Columns.Add("voucherDescriptionsAr", GetType(String))
            dt_Voucher.Columns.Add("Status", GetType(Short))
            '''''''''''''''''''Choose Accounts' Info'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            SqlCmd.Connection = cnPririnor
            ' Reads the profit, expenses and excess accounts and the two balance-check flags of
            ' the interest account type linked to this customer account. Only the first returned
            ' row is used below.
            SqlCmd.CommandText = "SELECT cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.ExpensesAccount,"
            SqlCmd.CommandText += "cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.CheckCrBalance, "
            SqlCmd.CommandText += "cmnCustomerInterestAccountTypes.CheckDrBalance FROM cmnCustomerInterestAccountTypes INNER JOIN "
            SqlCmd.CommandText += "cmnCustomersInterest ON cmnCustomerInterestAccountTypes.ID = cmnCustomersInterest.InterestAccountType "
            SqlCmd.CommandText += "WHERE (cmnCustomersInterest.Account = @Account)"
            SqlCmd.Parameters.Add("@Account", AccountID)
            SqlDa.SelectCommand = SqlCmd
            SqlDa.Fill(dt_info)

            '''''''''''''Get Data Structure''''''''''
            dt_VoucherHead_Schema = clsCom.GetTableSchema("accTransactionHeader")
            dt_VoucherDetail_Schema = clsCom.GetTableSchema("accTransactionDetails")

            '''''''''''''''''''''''''Start transaction'''''''''''''''''''''''''''''''''''''''''''
            Dim checkBalance As Boolean = False
            cnPririnor.Open()
            Sqltrn = cnPririnor.BeginTransaction
            ' The user object joins the connection so its permission check and log writes can run
            ' inside the transaction.
            CommonUser.Connection = cnPririnor
            For Each row In dsLookup.cmnCustomerInterestCorrectionPosting.Rows
                ' Decides whether a row is posted, and zero amounts are always skipped. When
                ' either end-of-period setting is on and the account type checks either balance,
                ' credit interest is posted only if the account balance is not negative, and debit
                ' interest only if it is not positive; in every other case the row is posted. For
                ' example, with a balance of -500 a credit interest row is skipped, gets no
                ' voucher and keeps its status at the end.
                If row("FinalAmount") <> 0 Then
                    If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting Or clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then
                        If dt_info.Rows(0)("CheckCrBalance") Or dt_info.Rows(0)("CheckDrBalance") Then
                            If row("Type") = clsBankAccounts.InterestTransactionType.CreditInterest Then
                                ' Reads the balance inside the transaction from the tree's deepest
                                ' level, taking the first row whose Account equals AccountID.
                                If clsacc.GetLevelAcconts(clsacc.GetLevelCount(Sqltrn)).Select("Account=" & AccountID)(0)("Balance") < 0 Then
                                    checkBalance = False
                                Else
                                    checkBalance = True
                                End If
                            ElseIf row("Type") = clsBankAccounts.InterestTransactionType.DebitInterest Then


                                If clsacc.GetLevelAcconts(clsacc.GetLevelCount(Sqltrn)).Select("Account=" & AccountID)(0)("Balance") > 0 Then
                                    checkBalance = False
                                Else
                                    checkBalance = True
                                End If

                            Else
                                checkBalance = True
                            End If
                        Else
                            checkBalance = True
                        End If
                    Else
                        checkBalance = True
                    End If

                Else
                    checkBalance = False
                End If
                If checkBalance Then

                    '------------------VoucherHead------------------------''
                    Select Case row("Type")
                        Case clsBankAccounts.InterestTransactionType.DebitInterest
                            descriptionAr = "تعديل فائدة مدينة"
                            descriptionEN = "Debit Interest Correction"
                            Account = dt_info.Rows(0)("ProfitAccount")
                            ReferenceType = clsAccounting.VoucherReferences.CustomerDebitIntCorrection
                        Case clsBankAccounts.InterestTransactionType.CreditInterest
                            descriptionAr = "تعديل فائدة دائنة"
                            descriptionEN = "Credit Interest Correction"
                            If dt_info.Rows(0)("ExpensesAccount") Is System.DBNull.Value Then
                                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                                    MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                Else
                                    MessageBox.Show("Please Define Cedit Interest Account")
                                End If
                                ' Rolling back here also undoes vouchers already added for earlier
                                ' rows; Finally then closes the connection.
                                Sqltrn.Rollback()
                                Exit Sub
                            End If
                            Account = dt_info.Rows(0)("ExpensesAccount")
                            ReferenceType = clsAccounting.VoucherReferences.CustomerCreditIntCorrection
                        Case clsBankAccounts.InterestTransactionType.ExcessFee
                            descriptionAr = "تعديل عمولات تجاوز"
                            descriptionEN = "Credit Commission Correction"
                            If dt_info.Rows(0)("ExcessAccount") Is System.DBNull.Value Then
                                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                                    MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                Else
                                    MessageBox.Show("Please Define Excess Fee Account")
                                End If
                                Sqltrn.Rollback()
                                Exit Sub
                            End If
                            Account = dt_info.Rows(0)("ExcessAccount")
                            ReferenceType = clsAccounting.VoucherReferences.CustomerCreditExcessFeeCorrection
                    End Select

                    ' Takes a new auto-entry voucher number for each posted row, so every row
                    ' becomes its own voucher, numbered under the default chart for the current
                    ' year.
                    voucherNumber = acc.GetVoucherNumber(clsAccounting.VoucherTypes.AutoEntry, clsCommon.SystemSettings.DefaultChartOfAccount, clsCommon.SystemSettings.CurrentDate.Year, clsCommon.SystemSettings.CurrentDate, Sqltrn)
                    ' Inserts the header as unposted, dated today with the row's value date as the
                    ' due date and referencing the correction row's ID. The final status update
                    ' matches on that reference.
                    transId = acc.AddTransactionHeader(clsCommon.SystemSettings.CurrentDate, CByte(clsAccounting.VoucherTypes.AutoEntry), voucherNumber, CDate(row("ValueDate")), clsVoucher.VoucherSystemIDs.InterestCorrection, descriptionAr, descriptionEN, clsAccounting.VoucherStatus.UnPosted, clsCommon.SystemSettings.DefaultChartOfAccount, CInt(row("ID")), ReferenceType, Sqltrn)
                    transDetailId = acc.GetTransVoucherNumber(transId, Sqltrn)
                    ' Log copy of the header. AutoIncrement is switched off so the real transId
                    ' can be stored. Its VoucherNumber is the value from GetTransVoucherNumber,
                    ' while the preview uses voucherNumber, and its status is recorded as under
                    ' posting.
                    newRow = dt_VoucherHead_Schema.NewRow
                    newRow.Table.Columns("transId").AutoIncrement = False
                    newRow("transId") = transId
                    newRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                    newRow("VoucherType") = clsAccounting.VoucherTypes.AutoEntry
                    newRow("VoucherNumber") = transDetailId
                    newRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                    newRow("SysID") = clsVoucher.VoucherSystemIDs.InterestCorrection
                    newRow("Description") = descriptionAr
                    newRow("DescriptionEn") = descriptionEN
                    newRow("VoucherReference") = row("id")
                    newRow("Status") = clsAccounting.VoucherStatus.UnderPosting
                    newRow("ReferenceType") = ReferenceType
                    newRow("chartOfAccounts") = cmbChartOfAccounts.SelectedValue
                    dt_VoucherHead_Schema.Rows.Add(newRow)
                    ' Only the header ID goes into the list that PostAccountingTrans later works
                    ' through.
                    newRow3 = dt_VoucherHeadPost.NewRow
                    newRow3("ID") = transId
                    dt_VoucherHeadPost.Rows.Add(newRow3)
                    '-----------------------------------------------------
                    'Customer Transaction
                    '''''''''''The Account's Sign 
                    If row("Type") = clsBankAccounts.InterestTransactionType.CreditInterest Then
                        Select Case row("FinalAmount")
                            Case 0
                                transSign = clsAccounting.VoucherSigns.None
                            Case Is < 0
                                transSign = clsAccounting.VoucherSigns.Debit
                            Case Is > 0
                                transSign = clsAccounting.VoucherSigns.Credit
                        End Select
                    Else
                        Select Case row("FinalAmount")
                            Case 0
                                transSign = clsAccounting.VoucherSigns.None
                            Case Is > 0
                                transSign = clsAccounting.VoucherSigns.Debit
                            Case Is < 0
                                transSign = clsAccounting.VoucherSigns.Credit
                        End Select
                    End If
                    If Not transSign = clsAccounting.VoucherSigns.None Then

                        Dim dt_Account As New DataTable
                        ' Asks whether the customer account is suspended for the suspension sign
                        ' opposite to this line's sign, using the rounded absolute amount.
                        dt_Account = acc.CheckSuspendedAccount(AccountID, clsAccounting.VoucherTypes.AutoEntry, Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits), IIf(transSign = clsAccounting.VoucherSigns.Credit, clsAccounting.SuspensionSign.Debit, clsAccounting.SuspensionSign.Credit), Sqltrn)
                        Dim suspensionTypeCode As Integer
                        ' A Select result with an upper bound above -1 means at least one
                        ' temporary suspension was found. In that case the line goes to the row's
                        ' SubAccount when one is set. Without a SubAccount it stays on AccountID
                        ' and Posting is set, which later cancels the whole post if suspended
                        ' accounts are reported. Every other outcome uses AccountID.
                        If dt_Account.Rows.Count > 0 Then
                            If dt_Account.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Temporary_Suspension).GetUpperBound(0) > -1 Then
                                If Not row("SubAccount") Is System.DBNull.Value Then
                                    suspensionTypeCode = row("SubAccount")
                                Else
                                    suspensionTypeCode = AccountID
                                    Posting = True
                                End If
                            Else
                                suspensionTypeCode = AccountID
                            End If
                        Else
                            suspensionTypeCode = AccountID
                        End If


                        ' Customer line: the absolute amount rounded to the currency digits, the
                        ' sign chosen above and the account's conversion rate. The returned detail
                        ' ID is stored on the log copy.
                        transdetailId = acc.AddTransactionDetail(transId, Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits), transSign, descriptionAr, descriptionEN, suspensionTypeCode, CurrencyConversion, Sqltrn)
                        newRow = dt_VoucherDetail_Schema.NewRow
                        newRow.Table.Columns("id").AutoIncrement = False
                        newRow("ID") = transdetailId
                        newRow("transId") = transId
                        newRow("Amount") = Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits)
                        newRow("Sign") = transSign
                        newRow("DESCRIPTION") = descriptionAr
                        newRow("DESCRIPTIONEn") = descriptionEN
                        newRow("Account") = suspensionTypeCode
                        newRow("CurrencyConversionRate") = CurrencyConversion
                        dt_VoucherDetail_Schema.Rows.Add(newRow)

                        ' Preview row for the customer line. Its due date is the row's value date,
                        ' and its voucher number is the one taken for this row.
                        newRow2 = dt_Voucher.NewRow
                        newRow2("transId") = transId
                        newRow2("Account") = suspensionTypeCode
                        newRow2("Amount") = Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits)
                        newRow2("Sign") = transSign
                        newRow2("DESCRIPTIONAR") = descriptionAr
                        newRow2("DescriptionEn") = descriptionEN
                        newRow2("CurrencyConversionRate") = CurrencyConversion
                        newRow2("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                        newRow2("VoucherNumber") = voucherNumber
                        newRow2("DueDate") = row("ValueDate")
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            newRow2("Description") = descriptionAr
                        Else
                            newRow2("Description") = descriptionEN
                        End If
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            newRow2("voucherDescriptionsAr") = "قيد الي"
                        Else
                            newRow2("voucherDescriptionsAr") = "Auto Journal Voucher"
                        End If
                        newRow2("Status") = clsAccounting.VoucherStatus.Saved
                        dt_Voucher.Rows.Add(newRow2)

                        'profit/expenses Account


                        transdetailId = acc.AddTransactionDetail(transId, Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits), CType(transSign * -1, Short), descriptionAr, descriptionEN, Account, CurrencyConversion, Sqltrn)
                        ' Log copy of the counter line just inserted on the profit, expenses or
                        ' excess account. That line has the same rounded amount and the negated
                        ' sign, so each voucher has two equal lines of opposite sign.
                        newRow = dt_VoucherDetail_Schema.NewRow
                        newRow.Table.Columns("id").AutoIncrement = False
                        newRow("ID") = transdetailId
                        newRow("transId") = transId
                        newRow("Amount") = Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits)
                        newRow("Sign") = transSign * -1
                        newRow("DESCRIPTION") = descriptionAr
                        newRow("DESCRIPTIONEn") = descriptionEN
                        newRow("Account") = Account
                        newRow("CurrencyConversionRate") = CurrencyConversion
                        dt_VoucherDetail_Schema.Rows.Add(newRow)


                        ' Preview row for the counter line, mirroring the customer row except for
                        ' the account and the sign.
                        newRow2 = dt_Voucher.NewRow
                        newRow2("transId") = transId
                        newRow2("Account") = Account
                        newRow2("Amount") = Math.Round(Math.Abs(row("FinalAmount")), CurrencyDegits)
                        newRow2("Sign") = transSign * -1
                        newRow2("DESCRIPTIONAR") = descriptionAr
                        newRow2("DescriptionEn") = descriptionEN
                        newRow2("CurrencyConversionRate") = CurrencyConversion
                        newRow2("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                        newRow2("VoucherNumber") = voucherNumber
                        newRow2("DueDate") = row("ValueDate")
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            newRow2("Description") = descriptionAr
                        Else
                            newRow2("Description") = descriptionEN
                        End If
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            newRow2("voucherDescriptionsAr") = "قيد الي"
                        Else
                            newRow2("voucherDescriptionsAr") = "Auto Journal Voucher"
                        End If
                        newRow2("Status") = clsAccounting.VoucherStatus.Saved
                        dt_Voucher.Rows.Add(newRow2)
                    End If
                End If
            Next
            ' With no voucher lines, the preview, posting and logging steps are skipped, but the
            ' status update below still runs for the rows with nothing to post.
            If dt_Voucher.Rows.Count <> 0 Then

                ' Shows the preview of every line. The transaction stays open while the dialog and
                ' the confirmation are displayed, and answering No rolls everything back.
                Dim frm As New frmPrintToDefine
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    frm.ReportCaption = "قيود ما قبل الترحيل"
                Else
                    frm.ReportCaption = "Vouchers"
                End If
                frm.ReportTable = dt_Voucher
                frm.ReportType = frmPrintToDefine.ReportTypes.VoucherReceiptFinal
                frm.CheckMultiCurrenyVoucher = True
                frm.ShowDialog()
                Dim msg As String
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    msg = "هل تريد الترحيل"
                Else
                    msg = "Do You Want To Post"
                End If
                If MessageBox.Show(msg, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.No Then
                    Sqltrn.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                ' PostAccountingTrans posts each header in turn and adds any suspended, frozen or
                ' closed accounts it meets to dtSuspended. A False result cancels the whole post.
                ' DoEvents keeps the form responsive during the loop.
                Dim dtSuspended As DataTable = acc.GetSuspendedAccountsSchema
                For Each row In dt_VoucherHeadPost.Rows
                    If Not acc.PostAccountingTrans(row("ID"), clsAccounting.VoucherModes.Posting, dtSuspended, Sqltrn, , , False) Then
                        MessageBox.Show("Error In Posting")
                        Sqltrn.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    Application.DoEvents()
                Next

                ' Any suspended accounts that were met are shown first. Frozen or closed accounts
                ' cancel the post. Otherwise the Posting flag set while building lines cancels it.
                ' Otherwise a temporary suspension needs a Yes answer and a passing PassProcedure
                ' check for the current user, and refusing either one rolls back.
                If dtSuspended.Rows.Count > 0 Then

                    Dim frm2 As New frmPrintToDefine
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        frm2.ReportCaption = "الحسابات المحجوزة,المجمدة,المغلقة"
                    Else
                        frm2.ReportCaption = "Suspended,Frozen And Closed Accounts"
                    End If
                    frm2.ReportTable = dtSuspended
                    frm2.ReportType = frmPrintToDefine.ReportTypes.SuspendedAccounts
                    frm2.ShowDialog()
                    Dim FrozenFlag, CloseddFlag, TempSuspense As Boolean
                    Dim StrError As String
                    If dtSuspended.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Closed_Account).GetUpperBound(0) > -1 Then
                        CloseddFlag = True
                    End If
                    If dtSuspended.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Freeze_Account).GetUpperBound(0) > -1 Then
                        FrozenFlag = True
                    End If
                    If dtSuspended.Select("suspensionTypeCode=" & clsAccounting.SuspensionTypeEnum.Temporary_Suspension).GetUpperBound(0) > -1 Then

                        TempSuspense = True
                    End If
                    If FrozenFlag Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            StrError += "يوجد حركات على حسابات مجمدة" & vbCrLf
                        Else
                            StrError += "Transactions on a Freezed acccounts found" & vbCrLf
                        End If
                    End If
                    If CloseddFlag Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            StrError += "يوجد حركات على حسابات مغلقة" & vbCrLf
                        Else
                            StrError += "Transactions on a closed acccounts found" & vbCrLf
                        End If
                    End If
                    ' StrError starts as Nothing, and only the frozen or closed messages assign
                    ' it. A non-Nothing value therefore means one of those was found.
                    If Not StrError Is Nothing Then

                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            StrError += "سيتم الغاء عملية الترحيل"
                        Else
                            StrError += "Posting Cancelled"
                        End If
                        MessageBox.Show(StrError)
                        Sqltrn.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    ElseIf Posting Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            StrError = "سيتم الغاء عملية الترحيل"
                        Else
                            StrError = "Posting Cancelled"
                        End If
                        MessageBox.Show(StrError)
                        Sqltrn.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    ElseIf TempSuspense Then

                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            StrError = "هل تريد المتابعة؟"
                        Else
                            StrError = "Do you want to continue?"
                        End If
                        If MessageBox.Show(StrError, "", MessageBoxButtons.YesNo) = DialogResult.No Then
                            Sqltrn.Rollback()
                            cnPririnor.Close()
                            Exit Sub
                        End If
                        If Not CommonUser.PassProcedure(1, 1, "", clsVoucher.VoucherSystemIDs.InterestCorrection, Sqltrn) Then
                            Sqltrn.Rollback()
                            cnPririnor.Close()
                            Exit Sub
                        End If
                    End If
                End If

                '''''''''''''''''''Add information To logFile'''''''''''''''''''''
                For Each row In dt_VoucherHead_Schema.Rows
                    ' Logs each inserted header and then each detail row under the user's ID
                    ' inside the transaction. A failed write cancels the post.
                    If Not CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionHeader", row, "transId", 0, Sqltrn) Then
                        MessageBox.Show("Log Error")
                        Sqltrn.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    Application.DoEvents()
                Next
                For Each row In dt_VoucherDetail_Schema.Rows
                    If Not CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionDetails", row, "ID", 0, Sqltrn) Then
                        MessageBox.Show("Log Error")
                        Sqltrn.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    Application.DoEvents()
                Next
            Else
                ' Reached when no row produced a voucher line, either because all amounts were
                ' zero or because every nonzero row failed the balance check.
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("لا يوجد قيود للترحيل")
                Else
                    MessageBox.Show("No Trasactions To Post")
                End If
            End If
            ' The command is reused, so its earlier @Account parameter must be cleared before
            ' @ID is added.
            SqlCmd.Parameters.Clear()
            ' The command has to be enlisted in the open transaction, or SqlClient refuses to run
            ' it on this connection.
            SqlCmd.Transaction = Sqltrn
            ' A listed correction is set to 2 when it produced a voucher or has nothing to post; one
            ' the balance check skipped stays pending. This runs in the same transaction, so it
            ' commits or rolls back with the vouchers.
            SqlCmd.CommandText = "Update cmnCustomerInterestCorrection  Set Status = 2 Where (ID = @ID) AND (Status=0)"
            SqlCmd.Parameters.Add("@ID", GetType(Integer))
            For Each row In dsLookup.cmnCustomerInterestCorrectionPosting.Rows
                ' Matches on the header's VoucherReference, which holds the row's ID. For example,
                ' with rows 5 (voucher made), 6 (amount 0) and 7 (skipped by the balance check),
                ' only 5 and 6 are updated.
                If row("FinalAmount") = 0 OrElse dt_VoucherHead_Schema.Select("VoucherReference=" & row("ID")).Length > 0 Then
                    SqlCmd.Parameters("@ID").Value = row("ID")
                    SqlCmd.ExecuteNonQuery()
                End If
            Next
            ' Emptying the rows after a successful post means the same rows cannot be posted again
            ' without a new Fill.
            dsLookup.cmnCustomerInterestCorrectionPosting.Clear()
            Sqltrn.Commit()
            MessageBox.Show("Done")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Sqltrn is assigned only once the transaction begins; before that point there is
            ' nothing to undo.
            If Not Sqltrn Is Nothing Then
                Sqltrn.Rollback()
            End If

        Finally
            ' Finally also runs after every early exit inside the Try, so the connection is closed
            ' and Post is re-enabled after any rollback.
            cnPririnor.Close()
            btnPost.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Changing the account invalidates the loaded rows: they are cleared and Post stays disabled
    ''' until Fill runs again.
    ''' </summary>
    Private Sub txtAccount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccount.TextChanged
        btnPost.Enabled = False
        dsLookup.cmnCustomerInterestCorrectionPosting.Clear()
    End Sub
End Class
