' Posts calculated customer interest and excess commissions as automatic journal vouchers for the
' checked interest types of one chart of accounts. Load fills the type list and lookups on the
' shared connection. The post button checks the day status, dates and calculation state, then
' opens one SQL transaction and, for each prepared interest record, writes a header, client lines,
' a balancing line and, when needed, a reconciling voucher for final amounts. Each write is copied
' into log and preview tables. After the user reviews and confirms, headers are posted, blocked
' accounts are handled, entry logs are written and the run commits; any failure or refusal rolls
' everything back.
Imports Common
Imports Common.clsCommon
Imports Common.clsAccounts
Imports Common.clsAccounting
Imports Common.clsSecurity
Imports Common.clsBankAccounts
''' <summary>
''' Instances keep the lookup state built at load, namely the type mapping and the chart object.
''' Every query and the posting transaction go through the designer connection cnPririnor, and
''' helper functions open and close it only when they find it closed.
''' </summary>
Public Class frmPostInterest
    ''' <summary>
    ''' Maps list positions to interest type IDs. Each type ID is stored in list order, so list
    ''' index N-1 is read back by 1-based collection position N, not by the string key that is also
    ''' stored with it.
    ''' </summary>
    Private voucherTypes As New Collection
    Private cls As New clsBankAccounts
    ''' <summary>
    ''' Holds the interest account types read at load. Its rows give the list text, and they are
    ''' later searched by ID for the Arabic or English type name used in messages and voucher
    ''' descriptions.
    ''' </summary>
    Dim dtAcc As New DataTable
    ''' <summary>
    ''' Reports the day status and returns empty table schemas; it shares the form's connection from
    ''' load onward.
    ''' </summary>
    Private clsCom As New Common.clsCommon
    ''' <summary>
    ''' Built by the chart combo handler and handed to acc just before the transaction starts.
    ''' CheckEndOfPeriodBalance also reads account balances from it, so it must exist before any
    ''' post.
    ''' </summary>
    Private clsacc As clsAccounts
    ''' <summary>
    ''' Reserves voucher numbers, writes headers and details, checks suspended accounts and posts
    ''' vouchers. During a run every one of its calls receives the open transaction.
    ''' </summary>
    Private acc As New clsAccounting

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Supplies permission checks, user and entry logging, and the user ID. It must be set through
    ''' CurrentUser before the form loads, because Load assigns its connection; if it is missing,
    ''' Load shows the exception message and the lookups stay partly filled.
    ''' </summary>
    Private CommonUser As clsSecurity
    Public WriteOnly Property CurrentUser() As clsSecurity
        Set(ByVal Value As clsSecurity)
            CommonUser = Value
        End Set
    End Property
    ''' <summary>
    ''' Prepares the connection and lookups for the form. Errors are only shown, so the form stays
    ''' open with whatever was filled before the failure.
    ''' </summary>
    Private Sub frmPostInterest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The designer connection string is replaced only when related databases are enabled
            ' and the extra accounting connection is non-empty.
            If clsCommon.SystemSettings.HasRelatedDataBases AndAlso clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                'report connection
                cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection

            End If

            ' Runs after the optional swap above, so the password is added to whichever connection
            ' string is in use.
            cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword

            'open das.....................
            daInterestTypes.Fill(dtAcc)
            ' The helper objects share this connection so that their queries reach the same
            ' database as the form.
            cls.Connection = cnPririnor
            clsCom.Connection = cnPririnor
            ' Fills dsLookup with the charts of accounts for the chart selector.
            daChartsOfAccounts.Fill(dsLookup)
            CommonUser.Connection = cnPririnor
            Dim dr As DataRow
            Dim i As Integer
            '----------------------------
            For Each dr In dtAcc.Rows
                ' Column 1 supplies the list text in Arabic and column 2 otherwise. Messages
                ' elsewhere read the names through the NameAr and NameEn columns instead.
                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    i = Me.lstInterestTypes.Items.Add(dr.Item(1).ToString)
                Else
                    i = Me.lstInterestTypes.Items.Add(dr.Item(2).ToString)
                End If
                ' Items.Add returns the new list index, which becomes the string key, and the type
                ' ID is the stored value. Because items are added in list order, collection
                ' position i+1 matches list index i; for example the third type gets index 2 and
                ' is later read back as Item(3).
                voucherTypes.Add(Val(dr.Item(0).ToString), CStr(i))
            Next
            ' Set before the chart handler runs, because that handler may build the chart object
            ' as of the picker's date.
            Me.dtpToDate.Value = clsCommon.SystemSettings.CurrentDate
            ' Called directly so that clsacc exists even if the combo never raises a selection
            ' change before the first post.
            cmbChartOfAccounts_SelectedIndexChanged(sender, e)
        Catch This As Exception
            MessageBox.Show(This.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole posting in one transaction: checks before the transaction, then voucher
    ''' building, preview, confirmation, posting and logging. Every Exit Sub, including those before
    ''' the transaction starts, still reaches Finally, which closes the connection and enables the
    ''' button again.
    ''' </summary>
    Private Sub btnVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoucher.Click
        ' Declared outside Try so that Catch can roll back. It stays Nothing until
        ' BeginTransaction is called.
        Dim ts As SqlClient.SqlTransaction = Nothing
        Try
            ' On a closed day, posting is allowed only when the open-closed-day setting is on, the
            ' back-dated restriction is off, and the user passes the permission check. Every other
            ' combination shows the read-only message and stops.
            If clsCom.GetSystemCurrentStatus(clsCommon.SystemSettings.CurrentDate) = clsCommon.CurrentStatus.ClosedDay Then
                If clsCommon.SystemSettings.CanOpenClosedDay And Not clsCommon.SystemSettings.BackDatedEntriesOnlyForInternationalTrs Then
                    ' A failed permission check ends the click with the same read-only message as
                    ' a day that cannot be opened.
                    If Not CommonUser.PassProcedure(8 * 2 ^ 16, 2, "") Then
                        MessageBox.Show("The System Is Read Only")
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("The System Is Read Only")
                    Exit Sub
                End If
            Else
                ' On a day that is not closed, the posting date must equal the system's current
                ' date. The closed-day path above skips this comparison.
                If Me.dtpToDate.Value.Date <> clsCommon.SystemSettings.CurrentDate Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show("تاريخ الترحيل لا يساوي تاريخ اليوم")

                    Else
                        MessageBox.Show("Posting date is not equal to current date")

                    End If
                    Exit Sub
                End If
            End If
            ' Disabled to block a second click while the run is in progress; Finally enables it
            ' again on every exit.
            Me.btnVoucher.Enabled = False
            Dim AccType As Integer
            Dim isOpen As Boolean
            Dim row As DataRow
            Dim Description As String
            Dim DescriptionEn As String
            Dim AccountNumber As Integer
            Dim oppAccountNumber As Integer
            Dim ReferenceType As Integer
            Dim TransactionsExist As Integer
            Dim result As Integer
            Dim numSign As Short
            ' The part of an account's calculated amount that is posted to the client now, as
            ' opposed to the final amount that is reconciled separately.
            Dim SuspendPoolAmount As Double
            ' Set during the detail loop and never cleared for the rest of the run, so one frozen
            ' client without a sub account affects every type posted in the same click.
            Dim ErrorEntriesFreezedClient As Boolean
            Dim rowIDDet As DataRow
            Dim rowPost As DataRow
            ' Preview table handed to the print form. It has one row per voucher line, carrying
            ' both descriptions, the voucher number and the conversion rate.
            Dim dt As New DataTable
            dt.Columns.Add("transId", GetType(System.Int32))
            dt.Columns.Add("Amount", GetType(System.Double))
            dt.Columns.Add("Sign", GetType(System.Int16))
            dt.Columns.Add("DESCRIPTIONAR", GetType(System.String))
            dt.Columns.Add("DescriptionEn", GetType(System.String))
            dt.Columns.Add("Account", GetType(System.Int32))
            dt.Columns.Add("CurrencyConversionRate", GetType(System.Double))
            dt.Columns.Add("VoucherDate", GetType(System.DateTime))
            dt.Columns.Add("VoucherNumber", GetType(System.Int32))
            dt.Columns.Add("DueDate", GetType(System.DateTime))
            dt.Columns.Add("Description", GetType(System.String))
            dt.Columns.Add("voucherDescriptionsAr", GetType(System.String))
            dt.Columns.Add("Status", GetType(System.Int16))
            ' Each checked type must have its last calculated detail date equal to the posting
            ' date. This runs before the transaction begins because GetLastCalculationDate runs
            ' its command without a transaction, and such a command fails on a connection that has
            ' a local transaction pending.
            For i As Integer = 0 To Me.lstInterestTypes.CheckedIndices.Count - 1
                ' The collection position is the checked list index plus one; see the voucherTypes
                ' field.
                AccType = voucherTypes.Item(Val(Me.lstInterestTypes.CheckedIndices.Item(i) + 1))
                If GetLastCalculationDate(AccType) <> Me.dtpToDate.Value.Date Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show("تاريخ الترحيل لا يساوي تاريخ اخر احتساب - " & _
                        Me.dtAcc.Select("ID=" & AccType)(0).Item("NameAr"))
                    Else
                        MessageBox.Show("Calculation date is not equal to the last calculation date - " & _
                        Me.dtAcc.Select("ID=" & AccType)(0).Item("NameEn"))
                    End If
                    Exit Sub
                End If
            Next

            CommonUser.Connection = cnPririnor

            Dim cmd As New SqlClient.SqlCommand
            Dim cmdContent As New SqlClient.SqlCommand
            Dim daVoucher As New SqlClient.SqlDataAdapter
            Dim daContent As New SqlClient.SqlDataAdapter

            ' Refilled for each type with the prepared interest records, one per header ID and
            ' Type, returned by the posting stored procedure.
            Dim dt_PrePostVoucher As New DataTable
            ' Refilled for each record with its per-account detail lines: amount, final amount,
            ' interest rate, names and sub account.
            Dim dtContent As New DataTable
#Region " Tables Schemas "
            ' Collects every header ID written in this run, including reconciling headers. Each
            ' one is posted only after the user confirms.
            Dim dtTransID As New DataTable
            dtTransID.Columns.Add("ID", GetType(System.Int32))
            ' Empty copies of the header and detail tables. Every database write adds a matching
            ' row here, and these rows are later passed one by one to the entry log.
            Dim dtHeaderLog As DataTable = clsCom.GetTableSchema("accTransactionHeader")
            Dim dtDetailsLog As DataTable = clsCom.GetTableSchema("accTransactionDetails")
#End Region

            ' For each prepared record, holds the nonzero rounded final amounts that the
            ' reconciling voucher posts. It is cleared before each record.
            Dim dt_PostVouchersWithNoAmount As New DataTable
            Dim TempPoolAmount As Double
            Dim TempPoolLimitAmount As Double

            dt_PostVouchersWithNoAmount.Columns.Add("NameAr", GetType(System.String))
            dt_PostVouchersWithNoAmount.Columns.Add("NameEn", GetType(System.String))
            dt_PostVouchersWithNoAmount.Columns.Add("Amount", GetType(System.Double))
            dt_PostVouchersWithNoAmount.Columns.Add("Type", GetType(System.Int16))
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Connection = cnPririnor
            cmd.CommandText = "cmnCustomersInterestTransactionsForPosting"
            ' The placeholder value is replaced with the type ID before each fill.
            cmd.Parameters.Add("@AccType", GetType(System.Int32))
            cmd.Parameters.Add("@chart", Me.cmbChartOfAccounts.SelectedValue)
            ' The chart parameter takes the combo value once here, so changing the chart during a
            ' run has no effect on it.
            daVoucher.SelectCommand = cmd


            ' Reused for the duplicate-voucher query; its parameters are cleared before each use
            ' so that values from the previous record do not remain.
            Dim cmdUpdate As New SqlClient.SqlCommand
            cmdUpdate.Connection = cnPririnor
            cmdUpdate.CommandType = CommandType.Text

            Dim cmdDelete As New SqlClient.SqlCommand
            cmdDelete.Connection = cnPririnor
            cmdDelete.CommandText = "Delete From accTransactionHeader Where ID = @ID"
            cmdDelete.Parameters.Add("@ID", GetType(System.Int32))

            cmdContent.CommandType = CommandType.StoredProcedure
            cmdContent.Connection = cnPririnor
            ' With this setting, the details procedure ending in WithFinalAmount is used. Both
            ' sides of each voucher then go to the same profit, expenses or excess account instead
            ' of a temporary one, and the reconciling voucher is skipped.
            If clsCommon.SystemSettings.DontPostInterestFirstCalculation Then
                cmdContent.CommandText = "cmnCustomersInterestTransactionsForPosting_Details_WithFinalAmount"
            Else
                cmdContent.CommandText = "cmnCustomersInterestTransactionsForPosting_Details"

            End If
            cmdContent.Parameters.Add("@Type", GetType(System.Int32))
            cmdContent.Parameters.Add("@ID", GetType(System.Int32))
            ' Its @Type and @ID are set from each prepared record before every fill.
            daContent.SelectCommand = cmdContent

            Dim dtGetFinal As New DataTable
            Dim daGetFinal As New SqlClient.SqlDataAdapter
            ' Returns final amounts per interest account for the record's type, the chart and the
            ' posting date. @Type and @AccType are set per record before each fill.
            Dim ci As New SqlClient.SqlCommand

            With ci
                .Connection = cnPririnor
                .CommandType = CommandType.StoredProcedure
                .CommandText = "cmnCustomersInterest_SelectInterestFinal"
                .Parameters.Add("@Type", GetType(System.Int16))
                .Parameters.Add("@Chart", Me.cmbChartOfAccounts.SelectedValue)
                .Parameters.Add("@AccType", GetType(System.Int16))
                .Parameters.Add("@Date", Me.dtpToDate.Value.Date)
            End With
            daGetFinal.SelectCommand = ci

            ' Checked after the date loop, which does nothing when no type is checked; this test
            ' is what catches an empty selection.
            If Me.lstInterestTypes.CheckedItems.Count = 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    MessageBox.Show("الرجاء تحديد نوع الحساب")
                Else
                    MessageBox.Show("Select Interest Account Type")
                End If
                Exit Sub
            End If

            ' CheckStatus returns True when the type still has details with Status 0, and posting
            ' then stops and names that type. It runs before the transaction and opens and closes
            ' the connection itself.
            For i As Integer = 0 To Me.lstInterestTypes.CheckedIndices.Count - 1
                AccType = voucherTypes.Item(Val(Me.lstInterestTypes.CheckedIndices.Item(i) + 1))
                If CheckStatus(voucherTypes.Item(Val(Me.lstInterestTypes.CheckedIndices.Item(i) + 1))) Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show(" لم يتم انهاء احتساب " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameAr"))
                    Else
                        MessageBox.Show("The calculation of - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameEn") & " - is not completed")
                    End If
                    Exit Sub
                End If
            Next
            ' Gives acc the chart object last built by the combo handler.
            acc.ChartOfAccounts = clsacc

            CommonUser.Connection = cnPririnor
            ' From here on every command and helper call carries ts. Helpers find the connection
            ' open, so they never close it in the middle of the transaction.
            cnPririnor.Open()
            ts = cnPririnor.BeginTransaction()
            Dim GetTempTransactionNUmber As Boolean
            cmdContent.Transaction = ts
            cmd.Transaction = ts
            cmdUpdate.Transaction = ts
            ci.Transaction = ts
            cmdDelete.Transaction = ts
            ' acc uses the form connection for every call made during the transaction.
            acc.Connection = cnPririnor
            'looping to the main statments for all types

            For i As Integer = 0 To Me.lstInterestTypes.CheckedIndices.Count - 1
                'looping the main entries (start from where accounts had balance )
                '-----------------------------------------------------------------
                AccType = voucherTypes.Item(Val(Me.lstInterestTypes.CheckedIndices.Item(i) + 1))
                cmd.Parameters.Item("@AccType").Value = AccType
                dt_PrePostVoucher.Clear()
                ' Clearing before Fill makes sure no rows from the previous type remain.
                daVoucher.Fill(dt_PrePostVoucher)
                ' Each row is one prepared interest record. ID is the interest header it belongs
                ' to, and Type selects debit interest, credit interest or excess commission.
                For Each row In dt_PrePostVoucher.Rows
                    Dim ProfitAmount As Double = 0
                    'looping for the content to sum the interest
                    '---------------------------------------------------
                    cmdContent.Parameters.Item("@Type").Value = row.Item("Type")
                    cmdContent.Parameters.Item("@ID").Value = row.Item("ID")
                    dtContent.Clear()
                    ' Cleared above so that the fill holds only this record's account lines.
                    daContent.Fill(dtContent)
                    ' Sets the final-amount query for this record; it is filled later, after the
                    ' optional balance check.
                    ci.Parameters("@Type").Value = row.Item("Type")
                    ci.Parameters("@AccType").Value = AccType
                    ' Marks that at least one record was processed. If it is still False after all
                    ' types, the run commits only the header status updates and reports that there
                    ' is nothing to post.
                    isOpen = True
                    ' A record without detail lines writes no voucher, but its header status is
                    ' still updated after the loop.
                    If dtContent.Rows.Count > 0 Then

                        Dim CheckDrBalance, CheckCrBalance As Boolean

                        ' Per-record flags that, together with the system settings, decide whether
                        ' CheckEndOfPeriodBalance runs.
                        CheckDrBalance = row.Item("CheckDrBalance")
                        CheckCrBalance = row.Item("CheckCrBalance")

                        ' Each case sets the two descriptions (from date, posting date and type
                        ' name), the account for client differences (AccountNumber), the balancing
                        ' account (oppAccountNumber) and the reference type used to detect
                        ' duplicates. A Type outside the three cases keeps the values from the
                        ' previous record, because these variables live outside the loop.
                        Select Case row.Item("Type")
                            Case InterestTransactionType.DebitInterest
                                Description = "الفائدة المدينة المحتسبة من تاريخ " _
                                & row.Item("FromDate") & " الى تاريخ " & Me.dtpToDate.Value.Date & " - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameAr")
                                DescriptionEn = "Debit Accrued Interest From Date " _
                                & row.Item("FromDate") & " To Date " & Me.dtpToDate.Value.Date & " - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameEn")


                                AccountNumber = row.Item("ProfitAccount")
                                ' When first calculations are not posted, both accounts are the
                                ' profit account; otherwise the balancing line goes to the
                                ' temporary account.
                                If clsCommon.SystemSettings.DontPostInterestFirstCalculation Then
                                    oppAccountNumber = row.Item("ProfitAccount")
                                Else
                                    oppAccountNumber = row.Item("TempAccount")
                                End If


                                ReferenceType = Common.clsCommon.InteresrReferenceType.DebitInterestDeferral

                            Case InterestTransactionType.CreditInterest
                                Description = "الفائدة الدائنة المحتسبة من تاريخ " _
                                & row.Item("FromDate") & " الى تاريخ " & Me.dtpToDate.Value.Date & " - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameAr")
                                DescriptionEn = "Credit Accrued Interest From Date " _
                                & row.Item("FromDate") & " To Date " & Me.dtpToDate.Value.Date & " - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameEn")


                                ' A missing expenses or temporary expenses account stops the run
                                ' and rolls back everything written so far, including earlier
                                ' types.
                                If (row.Item("ExpensesAccount") Is DBNull.Value Or row.Item("TempEAccount") Is DBNull.Value) Then
                                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                        MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                        ts.Rollback()
                                    Else
                                        MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                        ts.Rollback()
                                    End If
                                    Exit Sub
                                End If

                                AccountNumber = row.Item("ExpensesAccount")
                                If clsCommon.SystemSettings.DontPostInterestFirstCalculation Then
                                    oppAccountNumber = row.Item("ExpensesAccount")
                                Else
                                    oppAccountNumber = row.Item("TempEAccount")

                                End If

                                ' The reference type is what the duplicate check below matches on,
                                ' together with the record ID and date.
                                ReferenceType = Common.clsCommon.InteresrReferenceType.CreditInterestDeferral
                            Case InterestTransactionType.ExcessCom

                                Description = "عمولات التجاوز المحتسبة المحتسبة من تاريخ " _
                                & row.Item("FromDate") & " الى تاريخ " & Me.dtpToDate.Value.Date & " - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameAr")
                                DescriptionEn = "Credit Commission From Date " _
                                & row.Item("FromDate") & " To Date " & Me.dtpToDate.Value.Date & " - " & Me.dtAcc.Select("ID=" & AccType)(0).Item("NameEn")


                                ' A missing excess account or temporary excess account rolls back
                                ' the whole run, in the same way as the credit interest case.
                                If (row.Item("ExcessAccount") Is DBNull.Value Or row.Item("TempExcessAccount") Is DBNull.Value) Then
                                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                        MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                        ts.Rollback()
                                    Else
                                        MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                        ts.Rollback()
                                    End If
                                    Exit Sub
                                End If
                                AccountNumber = row.Item("ExcessAccount")
                                If clsCommon.SystemSettings.DontPostInterestFirstCalculation Then
                                    oppAccountNumber = row.Item("ExcessAccount")
                                Else
                                    oppAccountNumber = row.Item("TempExcessAccount")

                                End If

                                ReferenceType = Common.clsCommon.InteresrReferenceType.ExcessFeeDeferral

                        End Select

                        'check for existace of old transactoion header
                        '------------------------------------------
                        Dim rResult As SqlClient.SqlDataReader

                        ' Looks for an existing header that is not Status 4 for the same record,
                        ' reference type and date. Finding one rolls back the run, so a record is
                        ' not turned into a voucher twice on the same date.
                        cmdUpdate.Parameters.Clear()
                        cmdUpdate.CommandText = "SELECT transId FROM AccTransactionHeader WHERE VoucherReference = @VoucherReference AND ReferenceType = @ReferenceType" _
                        & " And Status<>4 And VoucherDate=@VoucherDate"
                        cmdUpdate.Parameters.AddWithValue("@VoucherReference", row.Item("ID"))
                        cmdUpdate.Parameters.AddWithValue("@ReferenceType", ReferenceType)
                        cmdUpdate.Parameters.AddWithValue("@VoucherDate", Me.dtpToDate.Value.Date)
                        rResult = cmdUpdate.ExecuteReader()
                        If rResult.Read Then
                            MessageBox.Show("Voucher Exists")
                            rResult.Close()
                            ts.Rollback()
                            Exit Sub
                        End If
                        ' Always True once the check passes, so a header is always created below.
                        GetTempTransactionNUmber = True
                        rResult.Close()


                        '--------------------------

                        Dim VNumber As Integer = acc.GetVoucherNumber(Common.clsAccounting.VoucherTypes.AutoVoucher, Common.clsCommon.SystemSettings.DefaultChartOfAccount, Me.dtpToDate.Value.Date.Year, Me.dtpToDate.Value.Date, ts)
                        ' Creates the header with the number reserved above and ties it to the
                        ' record through VoucherReference and ReferenceType. The returned ID
                        ' receives every detail line of this record.
                        If GetTempTransactionNUmber Then
                            TransactionsExist = acc.AddTransactionHeader(Me.dtpToDate.Value.Date, Common.clsAccounting.VoucherTypes.AutoVoucher, VNumber, Me.dtpToDate.Value.Date, Common.clsCommon.VoucherHeaderField.Interest, Description, DescriptionEn, 1, Common.clsCommon.SystemSettings.DefaultChartOfAccount, row.Item("ID"), ReferenceType, ts)
                        End If
                        ' The number stored in the log row is read back from the database rather
                        ' than taken from VNumber.
                        Dim VoucherNumber As Integer = acc.GetTransVoucherNumber(TransactionsExist, ts)
                        ' Copy of the header for the entry log. AutoIncrement is turned off so
                        ' that the real database ID can be stored in the row.
                        Dim rowTransID As DataRow = dtHeaderLog.NewRow
                        rowTransID.Table.Columns("transId").AutoIncrement = False
                        rowTransID("transId") = TransactionsExist
                        ' DateValue keeps only the date part, which matches the date stored in the
                        ' header.
                        rowTransID("VoucherDate") = DateValue(Me.dtpToDate.Value.Date)
                        rowTransID("VoucherType") = Common.clsAccounting.VoucherTypes.AutoVoucher
                        rowTransID("VoucherNumber") = VoucherNumber
                        rowTransID("DueDate") = DateValue(Me.dtpToDate.Value.Date)
                        rowTransID("SysID") = Common.clsCommon.VoucherHeaderField.Interest
                        rowTransID("Description") = Description
                        rowTransID("DescriptionEn") = DescriptionEn
                        rowTransID("VoucherReference") = row.Item("ID")
                        rowTransID("Status") = 2
                        rowTransID("ReferenceType") = ReferenceType
                        rowTransID("chartOfAccounts") = cmbChartOfAccounts.SelectedValue
                        dtHeaderLog.Rows.Add(rowTransID)
                        ' Queued so that this header is posted after confirmation.
                        Dim rowTransIDtoPost As DataRow = dtTransID.NewRow
                        rowTransIDtoPost.Item("ID") = TransactionsExist
                        dtTransID.Rows.Add(rowTransIDtoPost)

                        'validate checks for delete from accTransactionHeader and accTransactionDetails
                        If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting _
                        Or clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then
                            ' The end-of-period check may rewrite final amounts in the database
                            ' for this record's accounts. A False result rolls back the whole run.
                            If CheckDrBalance Or CheckCrBalance Then
                                If Not CheckEndOfPeriodBalance(dtContent, CheckCrBalance, CheckDrBalance, ts) Then
                                    MessageBox.Show("Checking credit balance failed")
                                    ts.Rollback()
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' Filled after the balance check in the same transaction, so it sees any
                        ' final amounts just written.
                        dtGetFinal.Clear()
                        daGetFinal.Fill(dtGetFinal)
                        dt_PostVouchersWithNoAmount.Clear()
                        Dim SuspendedPoolPosted As Boolean = False
                        ' For each account line, a stored final amount replaces the one from the
                        ' details query. A nonzero final amount is set aside for reconciliation,
                        ' and only Amount minus FinalAmount is posted now. Example with two
                        ' digits: Amount 12.50 and FinalAmount 10.00 post 2.50 here and queue
                        ' 10.00; with FinalAmount 0 the whole 12.50 is posted.
                        For Each rowContent As DataRow In dtContent.Rows 'loop for required sources 
                            ' The Select filter is built from the account number, and the first
                            ' matching row is used.
                            If dtGetFinal.Select("InterestAccount=" & rowContent("InterestAccount")).GetUpperBound(0) > -1 Then
                                rowContent("FinalAmount") = dtGetFinal.Select("InterestAccount=" & rowContent("InterestAccount"))(0).Item("FinalAmount")
                            End If

                            ' Rounds to the record's currency digits, so a final amount below half
                            ' a unit counts as zero and the whole Amount is posted.
                            If Math.Round(rowContent("FinalAmount"), row("NumberOfDigits")) <> 0 Then

                                SuspendPoolAmount = Math.Round(rowContent("Amount") - rowContent("FinalAmount"), row("NumberOfDigits"))
                                If Math.Round(rowContent("FinalAmount"), row("NumberOfDigits")) <> 0 Then
                                    ' The queued row keeps the record's Type so that
                                    ' ReconcilVouchers can apply the same sign rule.
                                    Dim rowPostWithNoAmont As DataRow = dt_PostVouchersWithNoAmount.NewRow
                                    rowPostWithNoAmont.Item("NameAr") = rowContent("NameAr")
                                    rowPostWithNoAmont.Item("NameEn") = rowContent("NameEn")
                                    rowPostWithNoAmont("Amount") = Math.Round(rowContent("FinalAmount"), row("NumberOfDigits"))
                                    rowPostWithNoAmont.Item("Type") = row.Item("Type")
                                    dt_PostVouchersWithNoAmount.Rows.Add(rowPostWithNoAmont)
                                End If
                            Else
                                ' With no final amount, the full calculated amount is posted
                                ' unrounded here and rounded when the line is written.
                                SuspendPoolAmount = rowContent("Amount")
                            End If

                            ' Credit interest takes Sign.Cridet for a negative amount and
                            ' Sign.Debit for a positive one; the other types take the reverse. For
                            ' example, debit interest of 2.50 gives Sign.Cridet and credit
                            ' interest of 2.50 gives Sign.Debit. Zero gives Sign.Cancel, and a
                            ' line is written only when numSign is nonzero.
                            If row.Item("Type") = InterestTransactionType.CreditInterest Then
                                TempPoolLimitAmount = SuspendPoolAmount
                                If TempPoolLimitAmount = 0 Then
                                    numSign = Sign.Cancel
                                ElseIf TempPoolLimitAmount < 0 Then
                                    numSign = Sign.Cridet
                                ElseIf TempPoolLimitAmount > 0 Then
                                    numSign = Sign.Debit
                                End If
                            Else
                                TempPoolAmount = SuspendPoolAmount
                                If TempPoolAmount = 0 Then
                                    numSign = Sign.Cancel
                                ElseIf TempPoolAmount > 0 Then
                                    numSign = Sign.Cridet
                                ElseIf TempPoolAmount < 0 Then
                                    numSign = Sign.Debit
                                End If
                            End If
                            'add client transaction for rest of amount
                            If numSign <> 0 Then
                                ' Tells ReconcilVouchers to open a header of its own, because this
                                ' header now holds client lines.
                                SuspendedPoolPosted = True
                                'check if client account is suspened 
                                Dim Maints As New DataTable
                                ' Asks whether the client account is blocked for a movement of
                                ' this size and direction on an automatic voucher; the returned
                                ' rows carry suspension type codes.
                                Maints = acc.CheckSuspendedAccount(CInt(rowContent.Item("InterestAccount")), Common.clsAccounting.VoucherTypes.AutoVoucher, Math.Round(Math.Abs(SuspendPoolAmount), CInt(row.Item("NumberOfDigits"))), IIf(numSign = Sign.Debit, Common.clsAccounting.SuspensionSign.DrSuspension, Common.clsAccounting.SuspensionSign.CrSuspension), ts)
                                Dim ClientAcc As Integer
                                If Maints.Rows.Count > 0 Then
                                    ' A frozen account sends the line to the record's sub account
                                    ' when one exists. Without one, the line stays on the interest
                                    ' account and ErrorEntriesFreezedClient is set, which cancels
                                    ' the run later, but only when posting reports blocked
                                    ' accounts.
                                    If Maints.Select("suspensionTypeCode=" & Common.clsAccounting.SuspensionTypes.FrozenAccounts).GetUpperBound(0) > -1 Then
                                        If Not rowContent.Item("SubAccount") Is DBNull.Value Then
                                            ClientAcc = rowContent.Item("SubAccount")
                                        Else
                                            ClientAcc = rowContent.Item("InterestAccount")
                                            ErrorEntriesFreezedClient = True
                                        End If
                                    Else
                                        ClientAcc = rowContent.Item("InterestAccount")
                                    End If
                                Else
                                    ClientAcc = rowContent.Item("InterestAccount")
                                End If
                                ' The detail write, the log copy and the preview row below must
                                ' hold the same account, rounded absolute amount and sign, or the
                                ' log and the preview will not match the database.
                                result = acc.AddTransactionDetail(TransactionsExist, Math.Round(Math.Abs(SuspendPoolAmount), CInt(row.Item("NumberOfDigits"))), numSign, Description & " -  -  بنسبة " & rowContent.Item("Interest") & "%", DescriptionEn & " -  @ " & rowContent.Item("Interest"), ClientAcc, row.Item("MidConversionRate"), ts)
                                ' Keeps the signed rounded differences, and their total becomes
                                ' the balancing line; for example 2.50 and -1.00 give 1.50.
                                ProfitAmount = ProfitAmount + Math.Round(SuspendPoolAmount, CInt(row.Item("NumberOfDigits")))

                                ' Copy of the detail for the entry log, stored under the database
                                ' ID returned by AddTransactionDetail.
                                rowIDDet = dtDetailsLog.NewRow
                                rowIDDet.Table.Columns("id").AutoIncrement = False
                                rowIDDet("ID") = result
                                rowIDDet("transId") = TransactionsExist
                                rowIDDet("Amount") = Math.Round(Math.Abs(SuspendPoolAmount), CInt(row.Item("NumberOfDigits")))
                                rowIDDet("Sign") = numSign
                                rowIDDet("DESCRIPTION") = Description & " -  -  بنسبة " & rowContent.Item("Interest") & "%"
                                rowIDDet("DESCRIPTIONEn") = DescriptionEn & " -  @ " & rowContent.Item("Interest")
                                rowIDDet("Account") = ClientAcc
                                rowIDDet("CurrencyConversionRate") = row.Item("MidConversionRate")
                                dtDetailsLog.Rows.Add(rowIDDet)
                                rowPost = dt.NewRow
                                rowPost("transId") = TransactionsExist
                                rowPost("Account") = ClientAcc
                                rowPost("Amount") = Math.Round(Math.Abs(SuspendPoolAmount), CInt(row.Item("NumberOfDigits")))
                                rowPost("Sign") = numSign
                                rowPost("DESCRIPTIONAR") = Description & " -  -  بنسبة " & rowContent.Item("Interest") & "%"
                                rowPost("DescriptionEn") = DescriptionEn & " -  @ " & rowContent.Item("Interest")
                                rowPost("CurrencyConversionRate") = row.Item("MidConversionRate")
                                rowPost("VoucherDate") = Me.dtpToDate.Value.Date
                                ' Preview rows use the reserved number VNumber, while the log row
                                ' uses the number read back from the header.
                                rowPost("VoucherNumber") = VNumber
                                rowPost("DueDate") = Me.dtpToDate.Value.Date
                                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    rowPost.Item("Description") = Description
                                Else
                                    rowPost.Item("Description") = DescriptionEn
                                End If

                                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    rowPost.Item("voucherDescriptionsAr") = "قيد الي"
                                Else
                                    rowPost.Item("voucherDescriptionsAr") = "Auto Journal Voucher"
                                End If
                                ' Preview-only status column; it is not written to the database.
                                rowPost.Item("Status") = 0
                                dt.Rows.Add(rowPost)
                            End If
                        Next
                        'add clients amount in acctransactionheader
                        If dtContent.Rows.Count > 0 And ProfitAmount <> 0 Then
                            'checking first for sign of the total transaction
                            If row.Item("Type") = InterestTransactionType.CreditInterest Then
                                ' Credit interest balancing line: acc.Cridet for a negative total
                                ' and acc.Debit otherwise, on oppAccountNumber, for the absolute
                                ' rounded total. For example, a total of -1.50 gives acc.Cridet
                                ' with amount 1.50.
                                result = acc.AddTransactionDetail(TransactionsExist, Math.Round(Math.Abs(ProfitAmount), CInt(row("NumberOfDigits"))), IIf(ProfitAmount < 0, acc.Cridet, acc.Debit), Description, Description, oppAccountNumber, row.Item("MidConversionRate"), ts)
                                ' The log and preview copies repeat the same sign rule, so a
                                ' change to the rule must be made in all three places.
                                rowIDDet = dtDetailsLog.NewRow
                                rowIDDet.Table.Columns("id").AutoIncrement = False
                                rowIDDet("ID") = result
                                rowIDDet("transId") = TransactionsExist
                                rowIDDet("Amount") = Math.Round(Math.Abs(ProfitAmount), CInt(row("NumberOfDigits")))
                                rowIDDet("Sign") = IIf(ProfitAmount < 0, acc.Cridet, acc.Debit)
                                rowIDDet("DESCRIPTION") = Description
                                rowIDDet("DESCRIPTIONEn") = DescriptionEn
                                rowIDDet("Account") = oppAccountNumber
                                rowIDDet("CurrencyConversionRate") = row.Item("MidConversionRate")
                                dtDetailsLog.Rows.Add(rowIDDet)
                                rowPost = dt.NewRow
                                rowPost("transId") = TransactionsExist
                                rowPost("Account") = oppAccountNumber
                                rowPost("Amount") = Math.Round(Math.Abs(ProfitAmount), CInt(row("NumberOfDigits")))
                                rowPost("Sign") = IIf(ProfitAmount < 0, acc.Cridet, acc.Debit)
                                rowPost("DESCRIPTIONAR") = Description
                                rowPost("DescriptionEn") = DescriptionEn
                                rowPost("CurrencyConversionRate") = row.Item("MidConversionRate")
                                rowPost("VoucherDate") = Me.dtpToDate.Value.Date
                                rowPost("VoucherNumber") = VNumber
                                rowPost("DueDate") = Me.dtpToDate.Value.Date
                                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    rowPost.Item("Description") = Description
                                Else
                                    rowPost.Item("Description") = DescriptionEn
                                End If

                                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    rowPost.Item("voucherDescriptionsAr") = "قيد الي"
                                Else
                                    rowPost.Item("voucherDescriptionsAr") = "Auto Journal Voucher"
                                End If
                                rowPost.Item("Status") = 0
                                dt.Rows.Add(rowPost)

                            Else
                                ' Debit interest and excess commission balancing line: acc.Cridet
                                ' for a positive total and acc.Debit otherwise. For example, a
                                ' total of 1.50 gives acc.Cridet with amount 1.50.
                                result = acc.AddTransactionDetail(TransactionsExist, Math.Round(Math.Abs(ProfitAmount), CInt(row("NumberOfDigits"))), IIf(ProfitAmount > 0, acc.Cridet, acc.Debit), Description, Description, oppAccountNumber, row.Item("MidConversionRate"), ts)
                                rowIDDet = dtDetailsLog.NewRow
                                rowIDDet.Table.Columns("id").AutoIncrement = False
                                rowIDDet("ID") = result
                                rowIDDet("transId") = TransactionsExist
                                rowIDDet("Amount") = Math.Round(Math.Abs(ProfitAmount), CInt(row("NumberOfDigits")))
                                rowIDDet("Sign") = IIf(ProfitAmount > 0, acc.Cridet, acc.Debit)
                                rowIDDet("DESCRIPTION") = Description
                                rowIDDet("DESCRIPTIONEn") = DescriptionEn
                                rowIDDet("Account") = oppAccountNumber
                                rowIDDet("CurrencyConversionRate") = row.Item("MidConversionRate")
                                dtDetailsLog.Rows.Add(rowIDDet)
                                rowPost = dt.NewRow
                                rowPost("transId") = TransactionsExist
                                rowPost("Account") = oppAccountNumber
                                rowPost("Amount") = Math.Round(Math.Abs(ProfitAmount), CInt(row("NumberOfDigits")))
                                rowPost("Sign") = IIf(ProfitAmount > 0, acc.Cridet, acc.Debit)
                                rowPost("DESCRIPTIONAR") = Description
                                rowPost("DescriptionEn") = DescriptionEn
                                rowPost("CurrencyConversionRate") = row.Item("MidConversionRate")
                                rowPost("VoucherDate") = Me.dtpToDate.Value.Date
                                rowPost("VoucherNumber") = VNumber
                                rowPost("DueDate") = Me.dtpToDate.Value.Date
                                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    rowPost.Item("Description") = Description
                                Else
                                    rowPost.Item("Description") = DescriptionEn
                                End If

                                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                    rowPost.Item("voucherDescriptionsAr") = "قيد الي"
                                Else
                                    rowPost.Item("voucherDescriptionsAr") = "Auto Journal Voucher"
                                End If
                                rowPost.Item("Status") = 0
                                dt.Rows.Add(rowPost)
                            End If

                        End If

                        ' Applies only when first calculations are posted: the queued final
                        ' amounts go through a reconciling voucher. When no client line was
                        ' written, the current header ID is passed so that it is reused; otherwise
                        ' -1 asks for a new header.
                        If clsCommon.SystemSettings.DontPostInterestFirstCalculation = False Then
                            'check first for availabity of data for reconcil
                            'reconcile first calculation 
                            If dt_PostVouchersWithNoAmount.Rows.Count > 0 AndAlso Not ReconcilVouchers(dt_PostVouchersWithNoAmount, row.Item("ID"), row.Item("Type"), row.Item("NumberOfDigits"), row.Item("MidConversionRate"), AccountNumber, oppAccountNumber, dtHeaderLog, dtDetailsLog, dtTransID, dt, IIf(SuspendedPoolPosted, -1, TransactionsExist), VNumber, ts) Then
                                ' Rolled back before the message is shown, so the dialog does not
                                ' hold locks from the failed run.
                                ts.Rollback()
                                MessageBox.Show("Posting Failed - Reconciling Voucher")
                                Exit Sub
                            End If
                        End If
                    End If
                Next
                ' A type with no prepared records closes every open header of that type by type
                ' ID.
                If dt_PrePostVoucher.Rows.Count = 0 Then
                    If Not UpdateHeaderRecord(0, Me.dtpToDate.Value.Date, AccType, ts) Then
                        ts.Rollback()
                        MessageBox.Show("Posting Failed")
                        Exit Sub
                    End If
                Else
                    ' Otherwise row still refers to the last record of the loop, so that record's
                    ' header ID is passed and AccType stays 0.
                    If Not UpdateHeaderRecord(row.Item("ID"), Me.dtpToDate.Value.Date, , ts) Then
                        ts.Rollback()
                        MessageBox.Show("Posting Failed")
                        Exit Sub
                    End If
                End If
            Next
            ' Before the preview, the run is recorded in the user log; AddLogFile receives the
            ' transaction.
            If isOpen Then
                CommonUser.AddLogFile(Me, CommonUser, ts)
            Else
                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    MessageBox.Show("لا يوجد حركات للترحيل")
                Else
                    MessageBox.Show("No transactions to post")
                End If
                ' Nothing was turned into a voucher, but the header status updates from this run
                ' are committed.
                ts.Commit()
                cnPririnor.Close()
                Exit Sub
            End If

#Region "show data to user"
            ' Shows the built lines for review while the transaction stays open; nothing has been
            ' posted yet.
            Dim ShowVouchers As New Common.frmPrintToDefine

            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                ShowVouchers.ReportCaption = "قيود ما قبل الترحيل"
            Else
                ShowVouchers.ReportCaption = "Vouchers"
            End If
            ShowVouchers.ReportTable = dt
            ShowVouchers.ReportType = Common.frmPrintToDefine.ReportTypes.Edit
            ' Asks the preview to check vouchers that use more than one currency.
            ShowVouchers.CheckMultiCurrenyVoucher = True
            ShowVouchers.ShowDialog()
            Dim message As String
            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                message = "هل تريد الترحيل"
            Else
                message = "Do You Want To Post"
            End If

            ' Answering No rolls back every header, detail, status change and log entry of the
            ' run.
            If MessageBox.Show(message, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                ts.Rollback()
                cnPririnor.Close()
                Exit Sub
            End If
#End Region

            ' Posting fills dtFund with the accounts it reports as suspended, frozen or closed
            ' instead of failing on them. A False result rolls back at once.
            Dim dtFund As DataTable = acc.GetSuspendedAccountsSchema
            For Each row In dtTransID.Rows
                If Not acc.PostAccountingTrans(row.Item("ID"), Common.clsAccounting.VoucherModes.Posting, dtFund, ts) Then
                    MessageBox.Show("Error In Posting")
                    ts.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                ' Keeps the form responsive during long posting loops.
                Application.DoEvents()
            Next
            ' Blocked accounts are handled in order: closed or suspended accounts cancel the run,
            ' a frozen client without a sub account cancels it, and frozen accounts need a Yes
            ' answer plus the permission to post to suspended accounts.
            If dtFund.Rows.Count > 0 Then
                Dim ShowFund As New Common.frmPrintToDefine
                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    ShowFund.ReportCaption = "الحسابات المحجوزة,المجمدة,المغلقة"
                Else
                    ShowFund.ReportCaption = "Suspended,Frozen And Closed Accounts"
                End If
                ShowFund.ReportTable = dtFund
                ShowFund.ReportType = Common.frmPrintToDefine.ReportTypes.Show
                ShowFund.ShowDialog()
                Dim rowArray As DataRow()
                Dim ErrorEntriesHasClosed, ErrorEntriesFreezed, ErrorEntriesHasClosedAndFrozen As Boolean
                ' ClosedAccounts sets ErrorEntriesHasClosed, SuspendedAccounts sets
                ' ErrorEntriesFreezed, and FrozenAccounts sets ErrorEntriesHasClosedAndFrozen.
                rowArray = dtFund.Select("suspensionTypeCode=" & Common.clsAccounting.SuspensionTypes.ClosedAccounts)
                If rowArray.GetUpperBound(0) > -1 Then
                    ErrorEntriesHasClosed = True
                End If
                rowArray = dtFund.Select("suspensionTypeCode=" & Common.clsAccounting.SuspensionTypes.SuspendedAccounts)
                If rowArray.GetUpperBound(0) > -1 Then
                    ErrorEntriesFreezed = True
                End If
                rowArray = dtFund.Select("suspensionTypeCode=" & Common.clsAccounting.SuspensionTypes.FrozenAccounts)
                If rowArray.GetUpperBound(0) > -1 Then
                    ErrorEntriesHasClosedAndFrozen = True
                End If
                Dim ErrorMessage As String
                If ErrorEntriesFreezed Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMessage &= "يوجد حركات على حسابات مجمدة" & vbCrLf
                    Else
                        ErrorMessage &= "Transactions on a Freezed acccounts found" & vbCrLf
                    End If
                End If
                If ErrorEntriesHasClosed Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMessage &= "يوجد حركات على حسابات مغلقة" & vbCrLf
                    Else
                        ErrorMessage &= "Transactions on a closed acccounts found" & vbCrLf
                    End If
                End If

                ' ErrorMessage stays Nothing unless a closed or suspended account was found, since
                ' only those branches append to it.
                If Not ErrorMessage Is Nothing Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMessage &= "سيتم الغاء عملية الترحيل"
                    Else
                        ErrorMessage &= "Posting Cancelled"
                    End If
                    MessageBox.Show(ErrorMessage)
                    ts.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                ' Set in the detail loop when a frozen client had no sub account to take the line.
                If ErrorEntriesFreezedClient Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMessage = "سيتم الغاء عملية الترحيل"
                    Else
                        ErrorMessage = "Posting Cancelled"
                    End If
                    MessageBox.Show(ErrorMessage)
                    ts.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                ' Frozen accounts alone let the user continue after confirming and passing the
                ' permission check, which also receives the transaction.
                If ErrorEntriesHasClosedAndFrozen Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        ErrorMessage = "هل تريد المتابعة؟"
                    Else
                        ErrorMessage = "Do you want to continue?"
                    End If
                    If MessageBox.Show(ErrorMessage, "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        ts.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    If Not CommonUser.PassProcedure(Common.clsSecurity.Procedures.AbilityToPostSuspendedAccounts, Common.clsSecurity.PrivilageType.Post_Transaction, "", Common.clsCommon.VoucherHeaderField.Interest, ts) Then
                        ts.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If

                End If


            End If
            ' Each logged header row and then each detail row is written to the entry log, keyed
            ' by its ID column; any failure rolls everything back.
            For Each row In dtHeaderLog.Rows
                If Not CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionHeader", row, "transId", 0, ts) Then
                    MessageBox.Show("Log Error")
                    ts.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                Application.DoEvents()
            Next
            For Each row In dtDetailsLog.Rows
                If Not CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionDetails", row, "ID", 0, ts) Then
                    MessageBox.Show("Log Error")
                    ts.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                Application.DoEvents()
            Next
            ' The only commit point for vouchers, postings, status updates and logs.
            ts.Commit()
            MessageBox.Show("Done")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' ts is Nothing when the failure happened before the transaction began, so there is
            ' nothing to roll back.
            If ts IsNot Nothing Then
                ts.Rollback()
            End If
            Exit Sub
        Finally
            ' Runs on every exit, including early Exit Sub, so the connection is closed after each
            ' click.
            cnPririnor.Close()
            Me.btnVoucher.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any detail of the type still has Status 0, which the caller reads as an
    ''' unfinished calculation. It opens and closes the connection only if it was closed. An error
    ''' shows a message and returns False, so the caller's check passes.
    ''' </summary>
    Private Function CheckStatus(ByVal AccountType As Integer, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim CheckStatusResult As Boolean
        Dim Closed As Boolean
        Dim CleanupDataCon As Boolean
        Try
            Dim MainCommand As New SqlClient.SqlCommand
            Dim result As SqlClient.SqlDataReader
            Try
                MainCommand.Connection = Me.cnPririnor
                MainCommand.Transaction = Transaction
                MainCommand.CommandText = "SELECT cmnCustomersInterestDetails.ID FROM cmnCustomersInterestHeader INNER JOIN "
                MainCommand.CommandText &= "cmnCustomersInterestDetails ON cmnCustomersInterestHeader.ID = cmnCustomersInterestDetails.TransID "
                MainCommand.CommandText &= "WHERE (cmnCustomersInterestDetails.Status = 0) AND cmnCustomersInterestHeader.InterestAccountType=@AccountType"
                MainCommand.Parameters.Add("@AccountType", AccountType)
                ' Opening only a closed connection lets this run either alone or inside a caller's
                ' open connection without closing it.
                If Me.cnPririnor.State = ConnectionState.Closed Then
                    Me.cnPririnor.Open()
                    CleanupDataCon = True
                End If
                result = MainCommand.ExecuteReader
                ' One row is enough; the detail ID read is not used.
                If result.Read Then
                    Closed = True
                End If
                result.Close()
                CheckStatusResult = Closed
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Finally
            If CleanupDataCon Then
                Me.cnPririnor.Close()
            End If
        End Try
        Return CheckStatusResult
    End Function
    ''' <summary>
    ''' Marks interest headers as Status 2 with ToDate set to mDate, then moves their Status 1
    ''' details to Status 2. With AccType 0 it works on the header given by ID. Otherwise it works
    ''' on every Status 0 header of the type and on the details of the newest header of that type.
    ''' Returns False after showing any error, which makes the caller roll back.
    ''' </summary>
    Private Function UpdateHeaderRecord(ByVal ID As Integer, ByVal mDate As Date, Optional ByVal AccType As Integer = 0, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim UpdateHeaderRecordResult As Boolean
        Dim CleanupDataCon As Boolean
        Dim OldTransactID As Integer
        Try
            Dim MainCommand As New SqlClient.SqlCommand
            MainCommand.Connection = Me.cnPririnor
            MainCommand.Transaction = Transaction
            If Me.cnPririnor.State = ConnectionState.Closed Then
                Me.cnPririnor.Open()
                CleanupDataCon = True
            End If
            ' @Date is shared by both header updates; parameters are cleared only before the
            ' details update.
            MainCommand.Parameters.Add("@Date", mDate)
            If AccType = 0 Then
                ' Only headers still at Status 0 change, so a record's header is updated once even
                ' if it is passed again.
                MainCommand.CommandText = "Update cmnCustomersInterestHeader Set status=2,ToDate=@Date where ID=@ID And Status=0"
                MainCommand.Parameters.Add("@ID", ID)
                MainCommand.ExecuteNonQuery()
            Else
                MainCommand.CommandText = "Update cmnCustomersInterestHeader Set status=2,ToDate=@Date where InterestAccountType=@ID And Status=0"
                MainCommand.Parameters.Add("@ID", AccType)
                MainCommand.ExecuteNonQuery()
                ' OldTransactID starts at 0 on each call, so the lookup always runs in this
                ' branch.
                If OldTransactID = 0 Then
                    ' Reads the newest header of the type, the one just closed; its Status 1
                    ' details are the ones moved to Status 2.
                    MainCommand.CommandText = "Select ID From cmnCustomersInterestHeader where InterestAccountType=@ID ORDER BY ID DESC"
                    Dim result As SqlClient.SqlDataReader
                    result = MainCommand.ExecuteReader
                    If result.Read Then
                        OldTransactID = result(0)
                    End If
                    result.Close()
                End If
            End If
            ' Cleared so that @ID can be added again for the details update.
            MainCommand.Parameters.Clear()
            If AccType = 0 Then
                MainCommand.CommandText = "Update cmnCustomersInterestDetails Set status=2 where TransID=@ID And Status=1"
                MainCommand.Parameters.Add("@ID", ID)
            Else
                MainCommand.CommandText = "Update cmnCustomersInterestDetails Set status=2 where TransID=@ID And Status=1"
                MainCommand.Parameters.Add("@ID", OldTransactID)
            End If

            MainCommand.ExecuteNonQuery()
            ' Reached only when every statement succeeds; errors fall through and return False.
            UpdateHeaderRecordResult = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If CleanupDataCon Then
                Me.cnPririnor.Close()
            End If

        End Try
        Return UpdateHeaderRecordResult
    End Function
    ''' <summary>
    ''' Rebuilds clsacc for the chosen chart. With an end-of-period balance check enabled, it is
    ''' built as of today with extra options, the last being 0 or 1 from
    ''' Interest_CheckVoucherBalance. Otherwise it is built as of the picker date at that moment,
    ''' and later date changes do not rebuild it.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting _
        Or clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then
            clsacc = New clsAccounts(CInt(Me.cmbChartOfAccounts.SelectedValue), cnPririnor, CDate(Now.Date.ToShortDateString), "/", 1, IIf(clsCommon.SystemSettings.Interest_CheckVoucherBalance, 0, 1))
        Else
            clsacc = New clsAccounts(CInt(Me.cmbChartOfAccounts.SelectedValue), cnPririnor, Me.dtpToDate.Value.Date)

        End If
    End Sub
    ''' <summary>
    ''' Lets the user change calculated interest amounts for the posting date. It first runs the
    ''' same last-calculation-date check as posting, so the change form opens only when every
    ''' checked type was calculated up to that date.
    ''' </summary>
    Private Sub btnChangeInterest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeInterest.Click
        Try
            Dim AccType As Integer
            For i As Integer = 0 To Me.lstInterestTypes.CheckedIndices.Count - 1
                AccType = CInt(voucherTypes.Item(Val(Me.lstInterestTypes.CheckedIndices.Item(i) + 1)))
                If GetLastCalculationDate(AccType) <> Me.dtpToDate.Value.Date Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show("تاريخ الترحيل لا يساوي تاريخ اخر احتساب - " & _
                        Me.dtAcc.Select("ID=" & AccType)(0).Item("NameAr"))
                    Else
                        MessageBox.Show("Calculation date is not equal to the last calculation date - " & _
                        Me.dtAcc.Select("ID=" & AccType)(0).Item("NameEn"))
                    End If
                    Exit Sub
                End If
            Next
            ' The change form receives the posting date and the current user; nothing on this form
            ' is refreshed after it closes.
            Dim ChangeInterest As New InterestLibrary.frmChangeCustomersInterest
            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                ChangeInterest.Text = "تغيير مبلغ الفائدة"
            Else

                ChangeInterest.Text = "Change Interest Amount"
            End If
            ChangeInterest.PostDate = Me.dtpToDate.Value.Date
            ChangeInterest.CurrentUser = CommonUser
            ChangeInterest.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' For each account line, when the balance has the triggering sign, clears all Status 1 final
    ''' amounts of that account and type, then stores the line's amount as the final amount on the
    ''' detail dated LastDate. Credit interest is handled only with Cr and a negative balance; other
    ''' types only with Db and a balance of zero or more. Example: credit interest of 7.00 on an
    ''' account at -50 becomes the final amount of its LastDate detail.
    ''' </summary>
    Private Function CheckEndOfPeriodBalance(ByVal dt As DataTable, ByVal Cr As Boolean, ByVal Db As Boolean, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim Result As Boolean
        Dim cleanupCon As Boolean
        Try
            Dim cmd, cmd1 As New SqlClient.SqlCommand
            cmd1.Transaction = Transaction
            cmd1.Connection = cnPririnor
            cmd1.CommandText = "Update cmnCustomersInterestDetails Set HasFinalAmount=0, FinalAmount=0 Where InterestAccount=@InterestAccount AND Type=@Type AND Status=1"
            cmd1.Parameters.Add("@InterestAccount", GetType(System.Int32))
            cmd1.Parameters.Add("@Type", GetType(System.Int32))
            '
            cmd.Transaction = Transaction
            cmd.Connection = cnPririnor
            cmd.CommandText = "Update cmnCustomersInterestDetails Set HasFinalAmount=@HasFinalAmount, FinalAmount=@FinalAmount Where [Date]=@Date And InterestAccount=@InterestAccount AND Type=@Type"
            cmd.Parameters.Add("@Date", GetType(System.DateTime))
            cmd.Parameters.Add("@FinalAmount", GetType(System.Double))
            cmd.Parameters.Add("@InterestAccount", GetType(System.Int32))
            cmd.Parameters.Add("@Type", GetType(System.Int32))
            cmd.Parameters.Add("@HasFinalAmount", GetType(System.Int32))
            '
            If Me.cnPririnor.State = ConnectionState.Closed Then
                Me.cnPririnor.Open()
                cleanupCon = True
            End If
            For Each row As DataRow In dt.Rows
                cmd.Parameters.Item("@Type").Value = row("Type")
                If row.Item("Type") = Common.clsBankAccounts.InterestTransactionType.CreditInterest Then
                    If Cr Then
                        ' Balances come from the account table for the level number returned by
                        ' GetLevelCount. An account missing from that table makes the index throw;
                        ' the error is shown and False is returned.
                        If clsacc.GetLevelAcconts(clsacc.GetLevelCount(Transaction)).Select("Account=" & row.Item("InterestAccount"))(0).Item("Balance") < 0 Then
                            cmd1.Parameters.Item("@InterestAccount").Value = row("InterestAccount")
                            cmd1.Parameters.Item("@Type").Value = Common.clsBankAccounts.InterestTransactionType.CreditInterest
                            ' Clearing first leaves at most the LastDate detail of the account and
                            ' type with a final amount.
                            cmd1.ExecuteNonQuery()
                            cmd.Parameters.Item("@Date").Value = row("LastDate")
                            cmd.Parameters.Item("@FinalAmount").Value = row("Amount")
                            cmd.Parameters.Item("@InterestAccount").Value = row("InterestAccount")
                            cmd.Parameters.Item("@HasFinalAmount").Value = 1
                            cmd.Parameters("@Type").Value = Common.clsBankAccounts.InterestTransactionType.CreditInterest
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                Else
                    If Db Then
                        ' Debit-side types act on a balance of zero or more, the mirror of the
                        ' negative-balance rule for credit interest.
                        If clsacc.GetLevelAcconts(clsacc.GetLevelCount(Transaction)).Select("Account=" & row.Item("InterestAccount"))(0).Item("Balance") >= 0 Then
                            cmd1.Parameters.Item("@InterestAccount").Value = row("InterestAccount")
                            cmd1.Parameters.Item("@Type").Value = row("Type")
                            cmd1.ExecuteNonQuery()
                            cmd.Parameters.Item("@Date").Value = row("LastDate")
                            cmd.Parameters.Item("@FinalAmount").Value = row("Amount")
                            cmd.Parameters.Item("@InterestAccount").Value = row("InterestAccount")
                            cmd.Parameters.Item("@HasFinalAmount").Value = 1
                            cmd.Parameters("@Type").Value = row("Type")
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                End If
            Next
            ' The in-memory dt is left unchanged; only database rows change, and the caller's
            ' final-amount query reads them afterwards.
            Result = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Closes the connection only if this function opened it, which keeps the caller's
            ' transaction alive.
            If cleanupCon Then Me.cnPririnor.Close()
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Posts the queued final amounts as a voucher with the Final reference type. Each nonzero
    ''' amount goes to IntAccount, and their signed total balances on TempAccount. It writes to the
    ''' header given by transID or to a new one, and adds rows to the caller's log, voucher-ID and
    ''' preview tables. It returns False after a duplicate or any error, and the caller then rolls
    ''' back.
    ''' </summary>
    Private Function ReconcilVouchers(ByVal dt As DataTable, ByVal ID As Integer, ByVal Type As Common.clsBankAccounts.InterestTransactionType, ByVal CurrencyDegits As Short, ByVal MidConversionRate As Double, ByVal IntAccount As Integer, ByVal TempAccount As Integer, ByRef dtHeaderLog As DataTable, ByRef dtDetailsLog As DataTable, ByRef dtVouchers As DataTable, ByRef dt_PrePost As DataTable, ByVal transID As Integer, ByVal VNumber As Integer, Optional ByVal Transaction As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim VoucherDescriptionsAr As String
        Dim VoucherDescriptionsEn As String
        Dim result As Integer
        Dim GetTempTransactionNUmber As Boolean
        Dim NewHeader As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand

            ' The Arabic description is also the duplicate key for new headers, so each type has
            ' its own text.
            If Type = Common.clsBankAccounts.InterestTransactionType.DebitInterest Then
                VoucherDescriptionsAr = "فرق الفائدة المدينة "
                VoucherDescriptionsEn = "Debit Interest Differences "
            ElseIf Type = Common.clsBankAccounts.InterestTransactionType.CreditInterest Then
                VoucherDescriptionsAr = "فرق الفائدة الدائنة "
                VoucherDescriptionsEn = "Credit Interest Differences "
            ElseIf Type = Common.clsBankAccounts.InterestTransactionType.ExcessCom Then
                VoucherDescriptionsAr = "فرق عمولات التجاوز "
                VoucherDescriptionsEn = "Credit Commission Differences "
            End If

            '-----Insert Total Transaction--
            cmd.Connection = cnPririnor
            cmd.Transaction = Transaction
            ' -1 means there is no header to reuse. After the duplicate check for a Final voucher
            ' of this kind (its description) on this date, a new header and voucher number are
            ' taken. VNumber is ByVal, so the new number reaches only the preview rows built here.
            If transID = -1 Then
                NewHeader = True
                Dim rResult As SqlClient.SqlDataReader
                cmd.CommandText = "SELECT transId FROM AccTransactionHeader WHERE VoucherReference = @VoucherReference AND ReferenceType = @ReferenceType" _
                & " And Status<>4 And VoucherDate=@VoucherDate And Description=@Description"
                cmd.Parameters.AddWithValue("@VoucherReference", ID)
                cmd.Parameters.AddWithValue("@ReferenceType", CInt(Common.clsCommon.InteresrReferenceType.Final))
                cmd.Parameters.AddWithValue("@VoucherDate", Me.dtpToDate.Value.Date)
                cmd.Parameters.AddWithValue("@Description", VoucherDescriptionsAr)
                rResult = cmd.ExecuteReader()
                If rResult.Read Then
                    MessageBox.Show("Voucher Exists")
                    rResult.Close()
                    Return False
                End If
                GetTempTransactionNUmber = True
                rResult.Close()
                VNumber = acc.GetVoucherNumber(Common.clsAccounting.VoucherTypes.AutoVoucher, Common.clsCommon.SystemSettings.DefaultChartOfAccount, Me.dtpToDate.Value.Date.Year, Me.dtpToDate.Value.Date, Transaction)
                If GetTempTransactionNUmber Then
                    transID = acc.AddTransactionHeader(Me.dtpToDate.Value.Date, Common.clsAccounting.VoucherTypes.AutoVoucher, VNumber, Me.dtpToDate.Value.Date, Common.clsCommon.VoucherHeaderField.Interest, VoucherDescriptionsAr, VoucherDescriptionsEn, 1, Common.clsCommon.SystemSettings.DefaultChartOfAccount, ID, Common.clsCommon.InteresrReferenceType.Final, Transaction)
                End If
            Else
                ' Reusing the caller's header turns it into a Final voucher. It is already in the
                ' log and posting lists, so nothing is added for it below.
                cmd.CommandText = "Update AccTransactionHeader set  ReferenceType=@ReferenceType Where transId=@transId"
                cmd.Parameters.AddWithValue("@ReferenceType", CInt(Common.clsCommon.InteresrReferenceType.Final))
                cmd.Parameters.AddWithValue("@transId", transID)
                cmd.ExecuteNonQuery()
            End If

            If NewHeader Then
                ' Runs only for a new header, adding its log row and queuing it for posting
                ' exactly once.
                Dim VoucherNumber As Integer = acc.GetTransVoucherNumber(transID, Transaction)
                Dim rowTransID As DataRow = dtHeaderLog.NewRow
                rowTransID.Table.Columns("transId").AutoIncrement = False
                rowTransID("transId") = transID
                rowTransID("VoucherDate") = DateValue(Me.dtpToDate.Value.Date)
                rowTransID("VoucherType") = Common.clsAccounting.VoucherTypes.AutoVoucher
                rowTransID("VoucherNumber") = VoucherNumber
                rowTransID("DueDate") = DateValue(Me.dtpToDate.Value.Date)
                rowTransID("SysID") = Common.clsCommon.VoucherHeaderField.Interest
                rowTransID("Description") = VoucherDescriptionsAr
                rowTransID("DescriptionEn") = VoucherDescriptionsEn
                rowTransID("VoucherReference") = ID
                rowTransID("Status") = 2
                rowTransID("ReferenceType") = Common.clsCommon.InteresrReferenceType.Final
                rowTransID("chartOfAccounts") = cmbChartOfAccounts.SelectedValue
                dtHeaderLog.Rows.Add(rowTransID)
                Dim rowTransIDtoPost As DataRow = dtVouchers.NewRow
                rowTransIDtoPost.Item("ID") = transID
                dtVouchers.Rows.Add(rowTransIDtoPost)
            End If

            Dim ExtraAmount As Double
            Dim CurrencySign As Int16
            ' Applies the same sign rule as the main loop to the final amounts. Example for debit
            ' interest: 10.00 gives Sign.Cridet and -4.00 gives Sign.Debit, leaving ExtraAmount at
            ' 6.00.
            For Each row As DataRow In dt.Rows 'loop for required sources 
                If Type = Common.clsBankAccounts.InterestTransactionType.CreditInterest Then
                    If row.Item("Amount") = 0 Then
                        CurrencySign = Common.clsCommon.Sign.Cancel
                    ElseIf row.Item("Amount") < 0 Then
                        CurrencySign = Common.clsCommon.Sign.Cridet
                    ElseIf row.Item("Amount") > 0 Then
                        CurrencySign = Common.clsCommon.Sign.Debit
                    End If
                Else
                    If row.Item("Amount") = 0 Then
                        CurrencySign = Common.clsCommon.Sign.Cancel
                    ElseIf row.Item("Amount") > 0 Then
                        CurrencySign = Common.clsCommon.Sign.Cridet
                    ElseIf row.Item("Amount") < 0 Then
                        CurrencySign = Common.clsCommon.Sign.Debit
                    End If
                End If
                If CurrencySign <> 0 Then
                    ' Every line goes to IntAccount, whatever the account name carried in the row;
                    ' the name only enters the descriptions.
                    result = acc.AddTransactionDetail(transID, Math.Round(Math.Abs(row.Item("Amount")), CurrencyDegits), CurrencySign, VoucherDescriptionsAr & " - " & row.Item("NameAr"),
                                                   VoucherDescriptionsEn & " - " & row.Item("NameEn"), IntAccount, MidConversionRate, Transaction)
                    '-----
                    Dim rowInterest As DataRow
                    rowInterest = dtDetailsLog.NewRow
                    rowInterest.Table.Columns("id").AutoIncrement = False
                    rowInterest("ID") = result
                    rowInterest("transId") = transID
                    rowInterest("Amount") = Math.Round(Math.Abs(row.Item("Amount")), CurrencyDegits)
                    rowInterest("Sign") = CurrencySign
                    rowInterest("DESCRIPTION") = VoucherDescriptionsAr & " - " & row.Item("NameAr")
                    rowInterest("DESCRIPTIONEn") = VoucherDescriptionsEn & " - " & row.Item("NameEn")
                    rowInterest("Account") = IntAccount
                    rowInterest("CurrencyConversionRate") = MidConversionRate
                    dtDetailsLog.Rows.Add(rowInterest)
                    '--------
                    Dim rowPost As DataRow = dt_PrePost.NewRow
                    rowPost("transId") = transID
                    rowPost("Account") = IntAccount
                    rowPost("Amount") = Math.Round(Math.Abs(row.Item("Amount")), CurrencyDegits)
                    rowPost("Sign") = CurrencySign
                    rowPost("DESCRIPTIONAR") = VoucherDescriptionsAr & " - " & row.Item("NameAr")
                    rowPost("DescriptionEn") = VoucherDescriptionsEn & " - " & row.Item("NameEn")
                    rowPost("CurrencyConversionRate") = MidConversionRate
                    rowPost("VoucherDate") = Me.dtpToDate.Value.Date
                    ' For a reused header this is the caller's reserved number; for a new one it
                    ' is the number taken above.
                    rowPost("VoucherNumber") = VNumber
                    rowPost("DueDate") = Me.dtpToDate.Value.Date
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        rowPost.Item("Description") = VoucherDescriptionsAr
                    Else
                        rowPost.Item("Description") = VoucherDescriptionsEn
                    End If
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        rowPost.Item("voucherDescriptionsAr") = "قيد الي"
                    Else
                        rowPost.Item("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    rowPost.Item("Status") = 0

                    dt_PrePost.Rows.Add(rowPost)
                    ' Sums the signed rounded amounts for the balancing line.
                    ExtraAmount = ExtraAmount + Math.Round(row.Item("Amount"), CurrencyDegits)
                End If
            Next
            ' The total is written only when nonzero, on TempAccount. Credit interest uses
            ' acc.Cridet for a negative total; the other types use acc.Cridet for a positive one,
            ' so 6.00 for debit interest gives acc.Cridet.
            If dt.Rows.Count > 0 And ExtraAmount <> 0 Then
                If Type = Common.clsBankAccounts.InterestTransactionType.CreditInterest Then
                    result = acc.AddTransactionDetail(transID, Math.Round(Math.Abs(ExtraAmount), CurrencyDegits), IIf(ExtraAmount < 0 _
                    , acc.Cridet, acc.Debit), VoucherDescriptionsAr, VoucherDescriptionsAr, TempAccount, MidConversionRate, Transaction)
                    Dim rowInterest As DataRow
                    rowInterest = dtDetailsLog.NewRow
                    rowInterest.Table.Columns("id").AutoIncrement = False
                    rowInterest("ID") = result
                    rowInterest("transId") = transID
                    rowInterest("Amount") = Math.Round(Math.Abs(ExtraAmount), CurrencyDegits)
                    rowInterest("Sign") = IIf(ExtraAmount < 0, acc.Cridet, acc.Debit)
                    rowInterest("DESCRIPTION") = VoucherDescriptionsAr
                    rowInterest("DESCRIPTIONEn") = VoucherDescriptionsEn
                    rowInterest("Account") = TempAccount
                    rowInterest("CurrencyConversionRate") = MidConversionRate
                    dtDetailsLog.Rows.Add(rowInterest)

                    '--------------------
                    Dim rowPost As DataRow = dt_PrePost.NewRow
                    rowPost("transId") = transID
                    rowPost("Account") = TempAccount
                    rowPost("Amount") = Math.Round(Math.Abs(ExtraAmount), CurrencyDegits)
                    rowPost("Sign") = IIf(ExtraAmount < 0, acc.Cridet, acc.Debit)
                    rowPost("DESCRIPTIONAR") = VoucherDescriptionsAr
                    rowPost("DescriptionEn") = VoucherDescriptionsEn
                    rowPost("CurrencyConversionRate") = MidConversionRate
                    rowPost("VoucherDate") = Me.dtpToDate.Value.Date
                    rowPost("VoucherNumber") = VNumber
                    rowPost("DueDate") = Me.dtpToDate.Value.Date
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        rowPost.Item("Description") = VoucherDescriptionsAr
                    Else
                        rowPost.Item("Description") = VoucherDescriptionsEn
                    End If

                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        rowPost.Item("voucherDescriptionsAr") = "قيد الي"
                    Else
                        rowPost.Item("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    rowPost.Item("Status") = 0
                    dt_PrePost.Rows.Add(rowPost)
                Else
                    result = acc.AddTransactionDetail(transID, Math.Round(Math.Abs(ExtraAmount), CurrencyDegits), IIf(ExtraAmount > 0, acc.Cridet, acc.Debit), VoucherDescriptionsAr, VoucherDescriptionsAr, TempAccount, MidConversionRate, Transaction)
                    Dim rowInterest As DataRow
                    rowInterest = dtDetailsLog.NewRow
                    rowInterest.Table.Columns("id").AutoIncrement = False
                    rowInterest("ID") = result
                    rowInterest("transId") = transID
                    rowInterest("Amount") = Math.Round(Math.Abs(ExtraAmount), CurrencyDegits)
                    rowInterest("Sign") = IIf(ExtraAmount > 0, acc.Cridet, acc.Debit)
                    rowInterest("DESCRIPTION") = VoucherDescriptionsAr
                    rowInterest("DESCRIPTIONEn") = VoucherDescriptionsEn
                    rowInterest("Account") = TempAccount
                    rowInterest("CurrencyConversionRate") = MidConversionRate
                    dtDetailsLog.Rows.Add(rowInterest)
                    '--------------------
                    Dim rowPost As DataRow = dt_PrePost.NewRow
                    rowPost("transId") = transID
                    rowPost("Account") = TempAccount
                    rowPost("Amount") = Math.Round(Math.Abs(ExtraAmount), CurrencyDegits)
                    rowPost("Sign") = IIf(ExtraAmount > 0, acc.Cridet, acc.Debit)
                    rowPost("DESCRIPTIONAR") = VoucherDescriptionsAr
                    rowPost("DescriptionEn") = VoucherDescriptionsEn
                    rowPost("CurrencyConversionRate") = MidConversionRate
                    rowPost("VoucherDate") = Me.dtpToDate.Value.Date
                    rowPost("VoucherNumber") = VNumber
                    rowPost("DueDate") = Me.dtpToDate.Value.Date
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        rowPost.Item("Description") = VoucherDescriptionsAr
                    Else
                        rowPost.Item("Description") = VoucherDescriptionsEn
                    End If

                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        rowPost.Item("voucherDescriptionsAr") = "قيد الي"
                    Else
                        rowPost.Item("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    rowPost.Item("Status") = 0
                    dt_PrePost.Rows.Add(rowPost)
                End If
            End If
            ' After an error the function ends without reaching this Return, and so returns False.
            Return True
        Catch This As Exception
            MessageBox.Show(This.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the newest Status 1 detail date for the type. With no such detail it returns the
    ''' picker date, so the caller's comparison passes. It takes no transaction, so it must run
    ''' before posting begins. An error shows a message and returns the default Date, which does not
    ''' match the picker and stops the caller.
    ''' </summary>
    Private Function GetLastCalculationDate(ByVal AccountType As Integer) As Date
        Dim LastCalculationDateResult As Date
        Dim CleanupDataCon As Boolean
        Try
            Dim MainCommand As New SqlClient.SqlCommand
            Dim rResult As SqlClient.SqlDataReader
            Try
                MainCommand.Connection = Me.cnPririnor
                MainCommand.CommandText = "SELECT MAX(cmnCustomersInterestDetails.[Date]) AS LastDate "
                MainCommand.CommandText &= "FROM cmnCustomersInterestDetails INNER JOIN cmnCustomersInterestHeader "
                MainCommand.CommandText &= "ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
                MainCommand.CommandText &= "WHERE (cmnCustomersInterestDetails.Status = 1) AND (cmnCustomersInterestHeader.InterestAccountType = @AccountType)"
                MainCommand.Parameters.Add("@AccountType", AccountType)
                If Me.cnPririnor.State = ConnectionState.Closed Then
                    Me.cnPririnor.Open()
                    CleanupDataCon = True
                End If
                rResult = MainCommand.ExecuteReader
                If rResult.Read Then
                    ' MAX over no rows gives one row holding NULL, which is treated the same as
                    ' having no calculation.
                    If rResult(0) Is DBNull.Value Then
                        LastCalculationDateResult = Me.dtpToDate.Value.Date
                    Else
                        LastCalculationDateResult = rResult(0)
                    End If
                Else
                    LastCalculationDateResult = Me.dtpToDate.Value.Date
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Finally
            ' Closes only a connection this function opened, leaving a caller's open connection
            ' untouched.
            If CleanupDataCon Then
                Me.cnPririnor.Close()
            End If
        End Try
        Return LastCalculationDateResult
    End Function
End Class
