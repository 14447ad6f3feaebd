' Lists customers whose interest has been calculated for one interest account type, lets the user
' tick them, and posts their debit interest, credit interest and excess commission as accounting
' vouchers inside a single SQL transaction. Load finishes the connection string and lookups and
' builds the chart helper, btnFill loads dtList and the list view, and lst_ItemCheck copies each
' tick into dtList's Checked column, which btnVoucher then reads. btnVoucher checks the system
' day, the last calculation date and whether calculation is complete, then runs the types 0, 1 and
' 2 in turn. Each type gets a header, one line per ticked account and one offsetting line on a
' temporary account; final-amount differences go through ReconcilVouchers and the interest rows
' are marked through UpdateHeaderRecord. The user then sees a preview and confirms, and the
' vouchers are posted, checked for suspended accounts, logged, and committed or rolled back
' together.
Imports Utilities
Imports Utilities.clsExtendedDataGrid
Imports Common
Imports Common.clsBankAccounts
Imports Common.clsAccounts
Imports Common.clsAccounting
Imports Common.clsLogsTables
Imports Common.clsCommon
Imports System.Data.SqlClient
Imports System.IO
Imports System.Globalization.CultureInfo
Imports System.Configuration.AppSettingsReader
''' <summary>
''' Every database call made by the form goes through the cnPririnor connection, and every voucher
''' setting comes from the dsLookup row whose ID equals cmbAccType.SelectedValue.
''' </summary>
Public Class frmPostCustomerInterest
    Inherits Common.frmGeneralForm

    ''' <summary>
    ''' Rebuilt whenever the chart selection changes. btnFill uses it to turn InterestAccount ids
    ''' into account numbers, CheckEndOfPeriodBalance reads account balances through it, and
    ''' btnVoucher hands it to acc before posting.
    ''' </summary>
    Dim clsacc As clsAccounts
    ''' <summary>
    ''' Only set through CurrentUser. btnVoucher and btnChangeInterest call into it without checking
    ''' for Nothing, so the caller must assign it before the form is used.
    ''' </summary>
    Dim CommonUser As clsSecurity
    ''' <summary>
    ''' Filled by btnFill and cleared whenever the chart or the account type changes, so ticks made
    ''' under another selection are never posted. Its Checked column is written only by
    ''' lst_ItemCheck.
    ''' </summary>
    Dim dtList As New DataTable
    ''' <summary>
    ''' Gets its connection at the end of Load. btnVoucher uses it for the system day status and for
    ''' the table schemas of the log rows.
    ''' </summary>
    Dim clsCom As New clsCommon
    ''' <summary>
    ''' Shared by btnVoucher and ReconcilVouchers. Both create headers and details through it inside
    ''' the same transaction, after btnVoucher has set its ChartOfAccounts and Connection.
    ''' </summary>
    Dim acc As New clsAccounting

    Public WriteOnly Property CurrentUser() As clsSecurity
        Set(ByVal Value As clsSecurity)
            CommonUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Steps run in a fixed order: complete the connection string, fill the lookups, build clsacc,
    ''' then give clsCom the connection. If an earlier step throws, the later steps are skipped, and
    ''' only a message is shown.
    ''' </summary>
    Private Sub frmPostCustomerInterest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The connection string is swapped only when both conditions hold: related databases
            ' are enabled and the extra accounting connection is not empty. Otherwise the
            ' designer's string is kept.
            If clsCommon.SystemSettings.HasRelatedDataBases And clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
            End If
            ' The password is appended after the possible swap, so it is added whichever
            ' connection string is in use. It must be present before any fill or open below.
            cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword
            ' The interest account types table loaded here is the source of every per-type setting
            ' btnVoucher reads by ID: profit, expense, excess and temporary accounts,
            ' NumberOfDigits, MidConversionRate, the names and the CheckDrBalance and
            ' CheckCrBalance flags.
            daChartsOfAccounts.Fill(dsLookup)
            daInterestAccountTypes.Fill(dsLookup, "cmnCustomerInterestAccountTypes_Customers")
            ' The chart handler is called directly so that clsacc is built with the now complete
            ' connection string before btnFill or btnVoucher need it.
            cmbChartOfAccounts_SelectedIndexChanged(sender, e)
            clsCom.Connection = cnPririnor
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The longer constructor, with its trailing True, is used only when either end-of-period
    ''' balance posting setting is on. CheckEndOfPeriodBalance later reads balances through clsacc
    ''' under those same settings. Both forms use the system current date.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting Or clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then
            clsacc = New clsAccounts(CType(cmbChartOfAccounts.SelectedValue, Integer), cnPririnor, clsCommon.SystemSettings.CurrentDate, , , , , True)
        Else
            clsacc = New clsAccounts(CType(cmbChartOfAccounts.SelectedValue, Integer), cnPririnor, clsCommon.SystemSettings.CurrentDate)
        End If
        ' The lists are emptied because account numbers in them came from the previous clsacc, and
        ' ticks for another chart must not reach posting. The user has to press Fill again.
        lst.Items.Clear()
        dtList.Clear()
    End Sub

    ''' <summary>
    ''' Reloads the candidate rows for the selected interest type and rebuilds the list from
    ''' scratch. Any ticks made before are lost, because dtList is cleared first.
    ''' </summary>
    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        Try
            Dim row As DataRow
            Dim rowString As String
            Dim col As Integer


            ' Only indices 1 and 2 are read; the loop at the end maps headers(col + 1) onto list
            ' columns 0 and 1.
            Dim headers(3) As String
            lst.Items.Clear()
            dtList.Clear()

            ' The selected interest type is the only filter passed to daList. The rows it returns
            ' must have InterestAccount, AccountNo and Checked columns, which the code below and
            ' btnVoucher use.
            daList.SelectCommand.Parameters("@IntType").Value = cmbAccType.SelectedValue

            daList.Fill(dtList)

            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                headers(1) = "رقم الحساب"
                headers(2) = "اسم الحساب"

            Else
                headers(1) = "Account Number"
                headers(2) = "Account Name"

            End If

            'apply formating to the list
            lst.View = View.Details
            lst.AllowColumnReorder = True
            lst.CheckBoxes = True
            lst.FullRowSelect = True
            lst.GridLines = True
            ' AccountNo is unlocked because each row's value is overwritten in the loop below.
            ' Without this the assignment would throw on a read-only column.
            dtList.Columns.Item("AccountNo").ReadOnly = False
            'populate the list
            For Each row In dtList.Rows
                ' The number shown comes from clsacc for the currently selected chart, not from
                ' the database query. An InterestAccount that is DBNull makes the CType throw, and
                ' the whole fill stops with a message.
                row.Item("AccountNo") = clsacc.GetAccountNumber(CType(row("InterestAccount"), Integer))
                ' Column 0 of the row becomes the item text, which is also SubItems(0) of the
                ' item.
                rowString = row.Item(0).ToString
                Dim lvItem As New ListViewItem(rowString)
                Dim colIndex As Integer
                ' Each item gets two subitems: column 1 in Arabic or column 2 in English, and then
                ' column 3 in both. For a row (A, nameAr, nameEn, 57) in Arabic the item shows A,
                ' nameAr, 57. lst_ItemCheck reads SubItems(2), so column 3 of daList's result must
                ' be the InterestAccount value.
                For colIndex = 1 To 3
                    If colIndex = 1 And clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        lvItem.SubItems.Add(row.Item(colIndex).ToString)
                    End If
                    If colIndex = 2 And clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.English Then
                        lvItem.SubItems.Add(row.Item(colIndex).ToString)
                    End If
                    If colIndex = 3 Then
                        lvItem.SubItems.Add(row.Item(colIndex).ToString)
                    End If
                Next
                lst.Items.Add(lvItem)
            Next
            'set listview columns according to its header
            For col = 0 To 1
                lst.Columns.Item(col).Text = headers(col + 1)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check box changes, so the new state is taken from e.NewValue
    ''' rather than the item. CheckState.Checked is 1 and Unchecked is 0, which matches the
    ''' Checked=1 filter that btnVoucher and btnChangeInterest use.
    ''' </summary>
    Private Sub lst_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lst.ItemCheck
        Try
            Dim Item As DataRow
            ' Column 3 of dtList, shown as SubItems(2), is parsed back to an integer to find the
            ' matching data rows. A non-numeric value throws and only a message is shown.
            Dim LstItem As Integer = CInt(lst.Items.Item(e.Index).SubItems(2).Text)

            ' Every row with the same InterestAccount gets the new value, so duplicate rows for
            ' one account are always ticked or unticked together.
            For Each Item In dtList.Rows
                If Item("InterestAccount") = LstItem Then
                    Item("Checked") = e.NewValue
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Everything written to the database runs inside one transaction opened below, and only the
    ''' final Commit makes it permanent. Each early exit after BeginTransaction rolls back first;
    ''' the checks before it write nothing, so they need no rollback.
    ''' </summary>
    Private Sub btnVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoucher.Click
        Dim Transaction As SqlTransaction
        Dim PostTransaction As Boolean
        Try
            ' When the status for the current date is 2, posting continues only if closed days may
            ' be reopened, back-dated entries are not limited to international transactions, and
            ' the user passes the EnableBackDateEntries check. Otherwise a read-only message ends
            ' the click.
            If clsCom.GetSystemCurrentStatus(clsCommon.SystemSettings.CurrentDate) = 2 Then
                If clsCommon.SystemSettings.CanOpenClosedDay And Not clsCommon.SystemSettings.BackDatedEntriesOnlyForInternationalTrs Then
                    If CommonUser.PassProcedure(clsSecurity.Procedures.EnableBackDateEntries, clsSecurity.PrivilageType.Normal_User, "") = False Then
                        MessageBox.Show("The System Is Read Only")
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("The System Is Read Only")
                    Exit Sub
                End If
            End If

            ' The button is re-enabled only in the Finally block. Exits before this line leave it
            ' enabled, and every path after it passes through Finally.
            btnVoucher.Enabled = False

            '---
            Dim TransactionDetailsInsertCmd, TransactionHeaderInsertCmd As SqlCommand

            Dim HeadersDa, details_Da As SqlDataAdapter


            Dim dtResult As DataTable

            Dim HeaderLogDT As DataTable
            Dim TransactionDetailsLogDT As DataTable
            Dim VoucherDT, dtVouchers As DataTable
            Dim HeaderRow, PreVoucherRow, detailsRow, VoucherRow As DataRow

            Dim TotalDiffAmount As Double
            Dim VNumber, StartID As Integer

            Dim Description, DescriptionEn As String
            Dim Cr, Extra, CustomerAccount, ReferenceType As Integer
            Dim Amount As Double

            Dim Sign As Short

            Dim PreVoucher_dt As DataTable

            '----
            Dim DetailID, HeaderID As Integer

            'Fromes
            Dim frm As frmPrintToDefine

            Dim bolHasValues As Boolean
            Dim ManuallyPost As Boolean

            Dim SuspendedAccounts_dt As DataTable

            Dim IsConfirm As Boolean
            Dim SuspendedMessages As String

            Dim dRows, dRows2 As DataRow()

            ' Holds every line that goes into the preview report shown before the user confirms
            ' posting. It is also passed ByRef to ReconcilVouchers, which adds its difference
            ' lines here too.
            PreVoucher_dt = New DataTable
            PreVoucher_dt.Columns.Add("transId", GetType(Integer))
            PreVoucher_dt.Columns.Add("Amount", GetType(Double))
            PreVoucher_dt.Columns.Add("Sign", GetType(Short))
            PreVoucher_dt.Columns.Add("DESCRIPTIONAR", GetType(String))
            PreVoucher_dt.Columns.Add("DescriptionEn", GetType(String))
            PreVoucher_dt.Columns.Add("Account", GetType(Integer))
            PreVoucher_dt.Columns.Add("CurrencyConversionRate", GetType(Double))
            PreVoucher_dt.Columns.Add("VoucherDate", GetType(Date))
            PreVoucher_dt.Columns.Add("VoucherNumber", GetType(Integer))
            PreVoucher_dt.Columns.Add("DueDate", GetType(Date))
            PreVoucher_dt.Columns.Add("Description", GetType(String))
            PreVoucher_dt.Columns.Add("voucherDescriptionsAr", GetType(String))
            PreVoucher_dt.Columns.Add("Status", GetType(Short))

            ' Posting is allowed only when the newest calculated detail for this type is dated on
            ' the system current date. When there are no such details, GetLastCalculationDate
            ' returns the current date, so this check passes.
            If GetLastCalculationDate(CInt(cmbAccType.SelectedValue)) <> clsCommon.SystemSettings.CurrentDate Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("تاريخ الترحيل لا يساوي تاريخ اخر احتساب")
                Else
                    MessageBox.Show("Calculation date is not equal to the last calculation date")
                End If

                Exit Sub
            End If
            CommonUser.Connection = cnPririnor

            ' An upper bound of -1 means the Select found no ticked rows.
            If dtList.Select("Checked=" & 1).GetUpperBound(0) = -1 Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("الرجاء اختيار العملاء")
                Else
                    MessageBox.Show("Select Customers")
                End If
                Exit Sub
            End If

            TransactionDetailsInsertCmd = New SqlCommand
            TransactionHeaderInsertCmd = New SqlCommand

            HeadersDa = New SqlDataAdapter
            details_Da = New SqlDataAdapter

            dtResult = New DataTable
            VoucherDT = New DataTable
            HeaderLogDT = New DataTable
            TransactionDetailsLogDT = New DataTable
            dtVouchers = New DataTable


            '________________________________________________________________
            '________________________________________________________________
            'Generate Voucher Body
            dtVouchers.Columns.Add("ID", GetType(Integer))
            ' Empty copies of the header and detail table layouts. They gather one log row per
            ' inserted header and detail, and those rows are written to the entry log only after
            ' posting succeeds.
            HeaderLogDT = clsCom.GetTableSchema("accTransactionHeader")
            TransactionDetailsLogDT = clsCom.GetTableSchema("accTransactionDetails")


            ' Per type, holds accounts whose final amount is non-zero after rounding. It is
            ' cleared for each type and, when not empty, passed to ReconcilVouchers.
            VoucherDT.Columns.Add("NameAr", GetType(String))
            VoucherDT.Columns.Add("NameEn", GetType(String))
            VoucherDT.Columns.Add("Amount", GetType(Double))
            VoucherDT.Columns.Add("Type", GetType(Short))


            TransactionDetailsInsertCmd.CommandType = CommandType.StoredProcedure
            TransactionDetailsInsertCmd.Connection = cnPririnor


            ' This stored procedure is the select command of HeadersDa and returns the pending
            ' interest rows for one account (@ID) and one type (@Type). Only row 0 of its result
            ' feeds the voucher; CheckEndOfPeriodBalance is given the whole result.
            TransactionDetailsInsertCmd.CommandText = "cmnCustomersInterestTransactionsForPosting_Customers"
            TransactionDetailsInsertCmd.Parameters.Add("@ID", GetType(Integer))
            TransactionDetailsInsertCmd.Parameters.Add("@Type", GetType(Short))


            HeadersDa.SelectCommand = TransactionDetailsInsertCmd

            Dim updateCmd As SqlCommand
            updateCmd = New SqlCommand
            updateCmd.Connection = cnPririnor
            updateCmd.CommandType = CommandType.Text


            ' Returns chart-wide final amounts for one type, which are matched to accounts by
            ' InterestAccount. @Chart and @Date are fixed for the whole run, while @Type and
            ' @AccType are set on each pass of the type loop.
            Dim dtResultHDR As DataTable
            dtResultHDR = New DataTable
            Dim da_HDR As SqlDataAdapter
            da_HDR = New SqlDataAdapter
            Dim select_Cmd_HDR As SqlCommand
            select_Cmd_HDR = New SqlCommand
            select_Cmd_HDR.Connection = cnPririnor
            select_Cmd_HDR.CommandType = CommandType.StoredProcedure
            select_Cmd_HDR.CommandText = "cmnCustomersInterest_SelectInterestFinal"
            select_Cmd_HDR.Parameters.Add("@Type", GetType(Short))
            select_Cmd_HDR.Parameters.Add("@Chart", cmbChartOfAccounts.SelectedValue)
            select_Cmd_HDR.Parameters.Add("@AccType", GetType(Short))
            select_Cmd_HDR.Parameters.Add("@Date", clsCommon.SystemSettings.CurrentDate)

            da_HDR.SelectCommand = select_Cmd_HDR

            ' True means at least one detail of this type still has status 0, so calculation is
            ' incomplete and nothing is posted. It runs before the connection is opened, so
            ' CheckStatus opens and closes the connection itself.
            If CheckStatus(CInt(cmbAccType.SelectedValue)) Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show(" لم يتم انهاء احتساب " & Me.cmbAccType.Text)
                Else
                    MessageBox.Show("The calculation of - " & Me.cmbAccType.Text & " - is not completed")
                End If
                Exit Sub
            End If
            acc.ChartOfAccounts = clsacc
            'Check Suppended Accounts
            CommonUser.Connection = cnPririnor
            Dim Counter As Integer
            ' From here on the connection stays open for the whole run, and the Finally block
            ' closes it. Helper functions that find it open leave it open, so the transaction
            ' survives their calls.
            cnPririnor.Open()
            Transaction = cnPririnor.BeginTransaction()

            ' SqlClient requires every command run on a connection with a pending local
            ' transaction to carry that transaction, otherwise execution throws.
            TransactionHeaderInsertCmd.Transaction = Transaction
            HeadersDa.SelectCommand.Transaction = Transaction
            updateCmd.Transaction = Transaction
            select_Cmd_HDR.Transaction = Transaction

            acc.Connection = cnPririnor
            ' Counter drives a pass per type: 0 debit interest, 1 credit interest, 2 excess
            ' commission, as the descriptions below show. The same value goes to the stored
            ' procedures' @Type and is cast to InterestTransactionType for ReconcilVouchers.
            For Counter = 0 To 2
                ' These are reset for each type. HeaderID, StartID, Description, Cr, Extra and
                ' ReferenceType keep their values from the previous type. They are only read when
                ' this type adds lines, and by then they have been set again.
                IsConfirm = False
                bolHasValues = False
                TotalDiffAmount = 0

                dtResultHDR.Clear()
                VoucherDT.Clear()

                select_Cmd_HDR.Parameters("@Type").Value = Counter
                select_Cmd_HDR.Parameters("@AccType").Value = Me.cmbAccType.SelectedValue

                ' The chart-wide final amounts for this type are read before the account loop, and
                ' again after each end-of-period balance check, and looked up per account by
                ' InterestAccount.
                da_HDR.Fill(dtResultHDR)

                For Each Dataitem As DataRow In dtList.Rows
                    If Dataitem.Item("Checked") = 1 Then

                        ' The account and type are set before each fill, and dtResult is cleared
                        ' so only this account's rows are read. If the procedure returns no rows,
                        ' the account is skipped for this type.
                        HeadersDa.SelectCommand.Parameters("@ID").Value = Dataitem("InterestAccount")
                        HeadersDa.SelectCommand.Parameters("@Type").Value = Counter
                        dtResult.Clear()
                        HeadersDa.Fill(dtResult)


                        If dtResult.Rows.Count > 0 Then
                            Dim IsCheckDrBalance, IsCheckCrBalance As Boolean

                            ' Select(...)(0) throws if the selected type is missing from the
                            ' lookup table. The catch at the end then rolls the transaction back.
                            IsCheckDrBalance = CBool(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("CheckDrBalance"))
                            IsCheckCrBalance = CBool(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("CheckCrBalance"))

                            ' The first ticked account that has rows for this type creates the
                            ' type's header. Its begin and last dates and its TransID go into the
                            ' header description and VoucherReference, and all later accounts of
                            ' the type add lines to this same HeaderID.
                            If Not bolHasValues Then

                                ' Each type picks its accounts from the lookup row. Cr, the income
                                ' or expense account, is given to ReconcilVouchers. Extra, the
                                ' temporary account, takes the offsetting line of both the type
                                ' voucher and the difference voucher.
                                Select Case Counter
                                    Case 0
                                        Description = "الفائدة المدينة لمجموعة عملاء من تاريخ " & dtResult.Rows(0)("BegintDate") & " الى تاريخ " & dtResult.Rows(0)("LastDate") & " - " & _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NameAr")
                                        DescriptionEn = "Debit Interest for number of customers From Date " & dtResult.Rows(0)("BegintDate") & " To Date " & dtResult.Rows(0)("LastDate") & " - " & _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NameEn")

                                        Cr = CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("ProfitAccount"))
                                        Extra = CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("TempAccount"))
                                        ReferenceType = InteresrReferenceType.DebitInterestDeferralReversing
                                    Case 1
                                        Description = "الفائدة الدائنة لمجموعة عملاء من تاريخ " & dtResult.Rows(0)("BegintDate") & " الى تاريخ " & dtResult.Rows(0)("LastDate") & " - " & _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NameAr")
                                        DescriptionEn = "Credit Interest number of customers From Date " & dtResult.Rows(0)("BegintDate") & " To Date " & dtResult.Rows(0)("LastDate") & " - " & _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NameEn")

                                        ' Credit interest cannot be posted unless both its expense
                                        ' and temporary accounts are set. A missing one rolls back
                                        ' everything done so far, including earlier types.
                                        If Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("ExpensesAccount") Is DBNull.Value Or _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("TempEAccount") Is DBNull.Value Then
                                            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                                                MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                                Transaction.Rollback()
                                            Else
                                                MessageBox.Show("حسابات الفائدة المدينة المحتسبة غير معرفة")
                                                Transaction.Rollback()
                                            End If
                                            Exit Sub
                                        End If

                                        Cr = CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("ExpensesAccount"))
                                        Extra = CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("TempEAccount"))
                                        ReferenceType = InteresrReferenceType.CreditInterestDeferralReversing
                                    Case 2
                                        Description = "عمولات التجاوز لمجموعة عملاء المحتسبة من تاريخ " & dtResult.Rows(0)("BegintDate") & " الى تاريخ " & dtResult.Rows(0)("LastDate") & " - " & _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NameAr")
                                        DescriptionEn = "Credit Commission For number of customers From Date " & dtResult.Rows(0)("BegintDate") & " To Date " & dtResult.Rows(0)("LastDate") & " - " & _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NameEn")

                                        ' Excess commission needs both the excess and temporary
                                        ' excess accounts. A missing one rolls back the whole run
                                        ' in the same way.
                                        If Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("ExcessAccount") Is DBNull.Value Or _
                                        Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("TempExcessAccount") Is DBNull.Value Then
                                            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                                                MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                                Transaction.Rollback()
                                            Else
                                                MessageBox.Show("حسابات عمولات التجاوز المحتسبة غير معرفة")
                                                Transaction.Rollback()
                                            End If
                                            Exit Sub
                                        End If
                                        Cr = CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("ExcessAccount"))
                                        Extra = CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("TempExcessAccount"))
                                        ReferenceType = InteresrReferenceType.ExcessFeeDeferralReversing
                                End Select

                                ' StartID is the number reserved for the voucher and is put on the
                                ' preview rows. VNumber is read back from the stored header and is
                                ' put on the log row.
                                StartID = acc.GetVoucherNumber(VoucherTypes.InterestVoucher, clsCommon.SystemSettings.DefaultChartOfAccount, clsCommon.SystemSettings.CurrentDate.Year, clsCommon.SystemSettings.CurrentDate, Transaction)
                                HeaderID = acc.AddTransactionHeader(clsCommon.SystemSettings.CurrentDate, VoucherTypes.InterestVoucher, StartID, clsCommon.SystemSettings.CurrentDate, VoucherHeaderField.Interest, Description, DescriptionEn, 1, _
                                    clsCommon.SystemSettings.DefaultChartOfAccount, CInt(dtResult.Rows(0)("TransID")), ReferenceType, Transaction)
                                VNumber = acc.GetTransVoucherNumber(HeaderID, Transaction)


                                'Add main Header
                                HeaderRow = HeaderLogDT.NewRow
                                ' Auto-increment is switched off so the id that
                                ' AddTransactionHeader returned can be stored in the log row.
                                HeaderRow.Table.Columns.Item("transId").AutoIncrement = False
                                HeaderRow("transId") = HeaderID
                                HeaderRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                                HeaderRow("VoucherType") = VoucherTypes.InterestVoucher
                                HeaderRow("VoucherNumber") = VNumber
                                HeaderRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                                HeaderRow("SysID") = VoucherHeaderField.Interest
                                HeaderRow("Description") = Description
                                HeaderRow("DescriptionEn") = DescriptionEn
                                HeaderRow("VoucherReference") = dtResult.Rows(0)("TransID")
                                HeaderRow("Status") = 2
                                HeaderRow("ReferenceType") = ReferenceType
                                HeaderRow("chartOfAccounts") = cmbChartOfAccounts.SelectedValue

                                HeaderLogDT.Rows.Add(HeaderRow)


                                'Add PrePost Header
                                PreVoucherRow = dtVouchers.NewRow
                                PreVoucherRow("ID") = HeaderID
                                dtVouchers.Rows.Add(PreVoucherRow)


                                bolHasValues = True
                                ' Set once any type creates a header. If it is still False after
                                ' all three types, there is nothing to post and the transaction is
                                ' rolled back.
                                PostTransaction = True
                            End If
                            ' The check is called only when a system setting and at least one of
                            ' the type's own flags are on; AndAlso skips the call when neither
                            ' flag is set. dtResultHDR is re-read whenever a system setting is on,
                            ' so amounts stored by the check are picked up.
                            If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting Or clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then

                                ' The balance check runs for each account, on its rows, and the final
                                ' amounts it stores are read again. A failure, or an exception inside
                                ' it, returns False and rolls everything back.
                                If (IsCheckDrBalance Or IsCheckCrBalance) AndAlso CheckEndOfPeriodBalance(dtResult, CShort(Counter), IsCheckCrBalance, IsCheckDrBalance, Transaction) = False Then

                                    MessageBox.Show("Checking credit balance failed")

                                    Transaction.Rollback()
                                    Exit Sub
                                End If
                                dtResultHDR.Clear()
                                da_HDR.Fill(dtResultHDR)
                            End If
                            ' By here bolHasValues has been set for this type, so the block runs
                            ' for every account with rows.
                            If bolHasValues Then

                                ''calculate Differences
                                Dim diffResult As DataRow() = dtResultHDR.Select("InterestAccount=" & dtResult.Rows(0)("InterestAccount"))
                                If diffResult.GetUpperBound(0) > -1 Then
                                    dtResult.Rows(0)("FinalAmount") = dtResultHDR.Select("InterestAccount=" & dtResult.Rows(0)("InterestAccount"))(0)("FinalAmount")
                                    If clsCommon.SystemSettings.UseHistoricalInterestRate = False Then
                                        dtResult.Rows(0)("Interest") = dtResultHDR.Select("InterestAccount=" & dtResult.Rows(0)("InterestAccount"))(0)("Interest")
                                    End If
                                End If
                                ' With a final amount, only Amount minus FinalAmount goes on the
                                ' customer line, and the rounded final amount goes to VoucherDT
                                ' for ReconcilVouchers. For example, Amount 120.456, FinalAmount
                                ' 20.004 and 2 digits give a line of 100.45 and a VoucherDT row of
                                ' 20.00. A FinalAmount of 0.004 rounds to 0, so no VoucherDT row
                                ' is made, but the line is still 120.45.
                                If dtResult.Rows(0)("FinalAmount") <> 0 Then
                                    Amount = CDbl(dtResult.Rows(0)("Amount") - dtResult.Rows(0)("FinalAmount"))
                                    If Math.Round(dtResult.Rows(0)("FinalAmount"), Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")) <> 0 Then
                                        VoucherRow = VoucherDT.NewRow
                                        VoucherRow("NameAr") = dtResult.Rows(0)("NameAr")
                                        VoucherRow("NameEn") = dtResult.Rows(0)("NameEn")
                                        VoucherRow("Amount") = Math.Round(dtResult.Rows(0)("FinalAmount"), Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits"))
                                        VoucherRow("Type") = Counter
                                        VoucherDT.Rows.Add(VoucherRow)
                                    End If
                                Else
                                    ' With no final amount the whole calculated amount is posted.
                                    Amount = CDbl(dtResult.Rows(0)("Amount"))
                                End If
                                ' Credit interest keeps the amount's sign, while debit interest
                                ' and excess commission reverse it. For example, 50 gives Sign 1
                                ' for Counter 1 and -1 for Counter 0 or 2. A zero amount gives
                                ' Sign 0, and the account then gets no line.
                                If Counter = 1 Then
                                    Select Case Amount
                                        Case 0
                                            Sign = 0
                                        Case Is < 0
                                            Sign = -1
                                        Case Is > 0
                                            Sign = 1
                                    End Select
                                Else
                                    Select Case Amount
                                        Case 0
                                            Sign = 0
                                        Case Is > 0
                                            Sign = -1
                                        Case Is < 0
                                            Sign = 1
                                    End Select
                                End If
                                If Sign <> 0 Then
                                    ' The suspension check gets the rounded absolute amount and a
                                    ' direction from Sign, with Sign 1 mapped to
                                    ' SuspensionSign.Debit. Only a SuspendOneWay result changes
                                    ' the target account below.
                                    SuspendedAccounts_dt = acc.CheckSuspendedAccount(CInt(dtResult.Rows(0)("InterestAccount")), VoucherTypes.InterestVoucher, Math.Round(Math.Abs(Amount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits"))), CType(IIf(Sign = 1, SuspensionSign.Debit, SuspensionSign.Dept), clsAccounting.SuspensionSign), Transaction)

                                    If SuspendedAccounts_dt.Rows.Count > 0 Then
                                        dRows = SuspendedAccounts_dt.Select("suspensionTypeCode=" & Suspension.SuspendOneWay)
                                        If dRows.GetUpperBound(0) > -1 Then
                                            ' A one-way suspended account is posted to its
                                            ' SubAccount when it has one. Without one, the line
                                            ' stays on InterestAccount and ManuallyPost is set.
                                            ' ManuallyPost cancels the run later only if posting
                                            ' also reports rows in PostedVouchers.
                                            If Not dtResult.Rows(0)("SubAccount") Is DBNull.Value Then
                                                CustomerAccount = CInt(dtResult.Rows(0)("SubAccount"))
                                            Else
                                                CustomerAccount = CInt(dtResult.Rows(0)("InterestAccount"))
                                                ManuallyPost = True
                                            End If
                                        Else
                                            CustomerAccount = CInt(dtResult.Rows(0)("InterestAccount"))
                                        End If

                                    Else
                                        CustomerAccount = CInt(dtResult.Rows(0)("InterestAccount"))

                                    End If
                                    ' Once any customer line exists for this type,
                                    ' ReconcilVouchers is given -1 and creates its own header.
                                    ' When no line exists, it reuses this type's HeaderID.
                                    IsConfirm = True
                                    ' The customer line is rounded to the type's NumberOfDigits
                                    ' and carries the interest rate in both descriptions. The log
                                    ' and preview rows written below mirror it.
                                    DetailID = acc.AddTransactionDetail(HeaderID, Math.Round(Math.Abs(Amount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits"))), Sign, Description & " -  -  بنسبة " & dtResult.Rows(0)("Interest") & "%", DescriptionEn & " -  @ " & dtResult.Rows(0)("Interest"), CustomerAccount, CDbl(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")), Transaction)

                                    ' The signed amounts, each rounded, are summed, not their
                                    ' absolute values. For example, lines of 100.45 and -20.10
                                    ' give 80.35, and the offsetting line below uses the size and
                                    ' sign of that sum.
                                    TotalDiffAmount += Math.Round(Amount, CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))

                                    'Add Detail Row
                                    detailsRow = TransactionDetailsLogDT.NewRow
                                    detailsRow.Table.Columns.Item("id").AutoIncrement = False
                                    detailsRow("ID") = DetailID
                                    detailsRow("transId") = HeaderID
                                    detailsRow("Amount") = Math.Round(Math.Abs(Amount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))
                                    detailsRow("Sign") = Sign
                                    detailsRow("DESCRIPTION") = Description & " - " & dtResult.Rows(0)("NameAr") & " -  بنسبة " & dtResult.Rows(0)("Interest") & "%"
                                    detailsRow("DESCRIPTIONEn") = DescriptionEn & dtResult.Rows(0)("NameEn") & " -  @ " & dtResult.Rows(0)("Interest")
                                    detailsRow("Account") = CustomerAccount
                                    detailsRow("CurrencyConversionRate") = Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")
                                    TransactionDetailsLogDT.Rows.Add(detailsRow)

                                    'Add Detail Row to PrePost Table
                                    PreVoucherRow = PreVoucher_dt.NewRow
                                    PreVoucherRow("transId") = HeaderID
                                    PreVoucherRow("Account") = CustomerAccount
                                    PreVoucherRow("Amount") = Math.Round(Math.Abs(Amount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))
                                    PreVoucherRow("Sign") = Sign
                                    PreVoucherRow("DESCRIPTIONAR") = Description & " -  -  بنسبة " & dtResult.Rows(0)("Interest") & "%"
                                    PreVoucherRow("DescriptionEn") = DescriptionEn & " -  @ " & dtResult.Rows(0)("Interest")
                                    PreVoucherRow("CurrencyConversionRate") = Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")
                                    PreVoucherRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                                    PreVoucherRow("VoucherNumber") = StartID
                                    PreVoucherRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                                        PreVoucherRow("Description") = Description
                                    Else
                                        PreVoucherRow("Description") = DescriptionEn
                                    End If
                                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                                        PreVoucherRow("voucherDescriptionsAr") = "قيد الي"
                                    Else
                                        PreVoucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                                    End If
                                    PreVoucherRow("Status") = 0
                                    PreVoucher_dt.Rows.Add(PreVoucherRow)
                                End If
                            End If
                        End If

                        If dtResult.Rows.Count > 0 Then
                            If Not UpdateHeaderRecord(CInt(Dataitem.Item("InterestAccount")), CInt(dtResult.Rows(0)("TransID")), clsCommon.SystemSettings.CurrentDate, CShort(Counter), Transaction) Then
                                Transaction.Rollback()
                                MessageBox.Show("Posting Failed")
                                Exit Sub
                            End If

                        End If
                    End If
                Next
                ' After all accounts, one line on the Extra account for the absolute total is
                ' added to the last header of the type. For credit interest a negative total uses
                ' acc.Cridet and any other total uses acc.Debit; the other types reverse this. For
                ' example, Counter 0 with lines of +100.45 and +20 gives an acc.Cridet line of
                ' 120.45.
                If TotalDiffAmount <> 0 Then
                    If Counter = 1 Then
                        DetailID = acc.AddTransactionDetail(HeaderID, Math.Round(Math.Abs(TotalDiffAmount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits"))), CShort(IIf(TotalDiffAmount < 0, acc.Cridet, acc.Debit)), Description, Description, Extra, CDbl(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")), Transaction)

                        'Add Detail Row
                        detailsRow = TransactionDetailsLogDT.NewRow
                        detailsRow.Table.Columns.Item("id").AutoIncrement = False
                        detailsRow("ID") = DetailID
                        detailsRow("transId") = HeaderID
                        detailsRow("Amount") = Math.Round(Math.Abs(TotalDiffAmount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))
                        detailsRow("Sign") = IIf(TotalDiffAmount < 0, acc.Cridet, acc.Debit)
                        detailsRow("DESCRIPTION") = Description
                        detailsRow("DESCRIPTIONEn") = DescriptionEn
                        detailsRow("Account") = Extra
                        detailsRow("CurrencyConversionRate") = Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")
                        TransactionDetailsLogDT.Rows.Add(detailsRow)

                        'Add Detail Row to PrePost Table
                        PreVoucherRow = PreVoucher_dt.NewRow
                        PreVoucherRow("transId") = HeaderID
                        PreVoucherRow("Account") = Extra
                        PreVoucherRow("Amount") = Math.Round(Math.Abs(TotalDiffAmount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))
                        PreVoucherRow("Sign") = IIf(TotalDiffAmount < 0, acc.Cridet, acc.Debit)
                        PreVoucherRow("DESCRIPTIONAR") = Description
                        PreVoucherRow("DescriptionEn") = DescriptionEn
                        PreVoucherRow("CurrencyConversionRate") = Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")
                        PreVoucherRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                        PreVoucherRow("VoucherNumber") = StartID
                        PreVoucherRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            PreVoucherRow("Description") = Description
                        Else
                            PreVoucherRow("Description") = DescriptionEn
                        End If
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            PreVoucherRow("voucherDescriptionsAr") = "قيد الي"
                        Else
                            PreVoucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                        End If
                        PreVoucherRow("Status") = 0
                        PreVoucher_dt.Rows.Add(PreVoucherRow)
                    Else
                        ' For debit interest and excess commission, a positive total uses
                        ' acc.Cridet and any other total uses acc.Debit, which is the reverse of
                        ' the credit interest rule.
                        DetailID = acc.AddTransactionDetail(HeaderID, Math.Round(Math.Abs(TotalDiffAmount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits"))), CShort(IIf(TotalDiffAmount > 0, acc.Cridet, acc.Debit)), Description, Description, Extra, CDbl(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")), Transaction)
                        'Add Detail Row
                        detailsRow = TransactionDetailsLogDT.NewRow
                        detailsRow.Table.Columns.Item("id").AutoIncrement = False
                        detailsRow("ID") = DetailID
                        detailsRow("transId") = HeaderID
                        detailsRow("Amount") = Math.Round(Math.Abs(TotalDiffAmount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))
                        detailsRow("Sign") = IIf(TotalDiffAmount > 0, acc.Cridet, acc.Debit)
                        detailsRow("DESCRIPTION") = Description
                        detailsRow("DESCRIPTIONEn") = DescriptionEn
                        detailsRow("Account") = Extra
                        detailsRow("CurrencyConversionRate") = Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")
                        TransactionDetailsLogDT.Rows.Add(detailsRow)

                        'Add Detail Row to PrePost Table
                        PreVoucherRow = PreVoucher_dt.NewRow
                        PreVoucherRow("transId") = HeaderID
                        PreVoucherRow("Account") = Extra
                        PreVoucherRow("Amount") = Math.Round(Math.Abs(TotalDiffAmount), CInt(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits")))
                        PreVoucherRow("Sign") = IIf(TotalDiffAmount > 0, acc.Cridet, acc.Debit)
                        PreVoucherRow("DESCRIPTIONAR") = Description
                        PreVoucherRow("DescriptionEn") = DescriptionEn
                        PreVoucherRow("CurrencyConversionRate") = Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")
                        PreVoucherRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                        PreVoucherRow("VoucherNumber") = StartID
                        PreVoucherRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            PreVoucherRow("Description") = Description
                        Else
                            PreVoucherRow("Description") = DescriptionEn
                        End If
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            PreVoucherRow("voucherDescriptionsAr") = "قيد الي"
                        Else
                            PreVoucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                        End If
                        PreVoucherRow("Status") = 0
                        PreVoucher_dt.Rows.Add(PreVoucherRow)
                    End If
                End If

                ' Difference lines are built only when some account had a non-zero rounded final
                ' amount. A False result, which includes an exception inside ReconcilVouchers,
                ' rolls back the whole run.
                If VoucherDT.Rows.Count > 0 Then
                    If Not ReconcilVouchers(VoucherDT, 0, CType(Counter, clsBankAccounts.InterestTransactionType), CType(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("NumberOfDigits"), Short), CDbl(Me.dsLookup.Tables("cmnCustomerInterestAccountTypes_Customers").Select("ID=" & Me.cmbAccType.SelectedValue)(0)("MidConversionRate")), Cr, Extra, HeaderLogDT, TransactionDetailsLogDT, dtVouchers, PreVoucher_dt, CInt(IIf(IsConfirm, -1, HeaderID)), StartID, CType(ReferenceType, clsCommon.InteresrReferenceType), Transaction) Then
                        Transaction.Rollback()
                        MessageBox.Show("Posting Failed - Reconciling Voucher")
                        Exit Sub
                    End If
                End If
            Next


            ''''''''''''''''''''''''''''''Audit Trails''''''''''''''''''''''''''''''''

            If PostTransaction Then
                ' The form's log entry is written inside the same transaction, so a later rollback
                ' also removes it.
                CommonUser.AddLogFile(Me, CommonUser, Transaction)
            Else
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("لا يوجد حركات للترحيل")
                Else
                    MessageBox.Show("No transactions to post")
                End If
                ' Without any header there is nothing to post, so the transaction is rolled back
                ' even though interest rows may have been passed to UpdateHeaderRecord.
                Transaction.Rollback()
                Exit Sub
            End If

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''Print Voucher Form
            frm = New frmPrintToDefine

            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                frm.ReportCaption = "قيود ما قبل الترحيل"
            Else : frm.ReportCaption = "Vouchers"
            End If

            frm.ReportTable = PreVoucher_dt
            frm.ReportType = frmPrintToDefine.ReportTypes.Vouchers
            frm.CheckMultiCurrenyVoucher = True
            frm.ShowDialog()

            Dim Trans As DialogResult
            Dim ConfirmationMessage As String
            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                ConfirmationMessage = "هل تريد الترحيل"
            Else
                ConfirmationMessage = "Do You Want To Post"
            End If

            Trans = MessageBox.Show(ConfirmationMessage, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, CType(&H80000, System.Windows.Forms.MessageBoxOptions))
            ' Answering No discards every header, detail and status change made in this run.
            If Trans = Windows.Forms.DialogResult.No Then
                Transaction.Rollback()
                cnPririnor.Close()
                Exit Sub
            End If

            ' This table is passed to PostAccountingTrans for each header, and the code afterwards
            ' reads suspensionTypeCode from any rows it gains.
            Dim PostedVouchers As DataTable = acc.GetSuspendedAccountsSchema

            Dim PostedRowID As DataRow
            Dim itt As frmPrintToDefine


            ' Headers made by the type loop and by ReconcilVouchers are posted in the order they
            ' were added. The first failure rolls back everything, including headers already
            ' posted.
            For Each PostedRowID In dtVouchers.Rows
                If acc.PostAccountingTrans(CInt(PostedRowID("ID")), VoucherModes.Posting, PostedVouchers, Transaction) = False Then
                    MessageBox.Show("Error In Posting")
                    Transaction.Rollback()
                    cnPririnor.Close()
                    Exit Sub

                End If
                Application.DoEvents()
            Next

            'Check PostedVoucher Table
            If PostedVouchers.Rows.Count > 0 Then
                itt = New frmPrintToDefine
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    itt.ReportCaption = "الحسابات المحجوزة,المجمدة,المغلقة"
                Else : itt.ReportCaption = "Suspended,Frozen And Closed Accounts"
                End If
                itt.ReportTable = PostedVouchers
                itt.ReportType = frmPrintToDefine.ReportTypes.SuspendedAccouns
                itt.ShowDialog()

                Dim ClosedAccountsFound, FrozenAccountFound, SuspendedAccountsFound As Boolean
                dRows2 = PostedVouchers.Select("suspensionTypeCode=" & Suspension.Close)
                If dRows2.GetUpperBound(0) > -1 Then
                    ClosedAccountsFound = True
                End If
                dRows2 = PostedVouchers.Select("suspensionTypeCode=" & Suspension.Freeze)
                If dRows2.GetUpperBound(0) > -1 Then
                    FrozenAccountFound = True
                End If

                dRows2 = PostedVouchers.Select("suspensionTypeCode=" & Suspension.SuspendOneWay)
                If dRows2.GetUpperBound(0) > -1 Then
                    SuspendedAccountsFound = True
                End If

                If FrozenAccountFound Then
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        ' SuspendedMessages starts as Nothing, so the Is Nothing test below tells
                        ' whether a frozen or closed line was added.
                        SuspendedMessages += "يوجد حركات على حسابات مجمدة" & vbCrLf
                    Else
                        SuspendedMessages += "Transactions on a Freezed acccounts found" & vbCrLf
                    End If

                End If
                If ClosedAccountsFound Then
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        SuspendedMessages += "يوجد حركات على حسابات مغلقة" & vbCrLf
                    Else
                        SuspendedMessages += "Transactions on a closed acccounts found" & vbCrLf
                    End If
                End If
                If Not SuspendedMessages Is Nothing Then
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        SuspendedMessages &= "سيتم الغاء عملية الترحيل"
                    Else
                        SuspendedMessages &= "Posting Cancelled"
                    End If
                    MessageBox.Show(SuspendedMessages)
                    Transaction.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If

                ' ManuallyPost marks an account that was one-way suspended and had no SubAccount,
                ' so its line stayed on the account itself.
                If ManuallyPost Then

                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        SuspendedMessages = "سيتم الغاء عملية الترحيل"
                    Else
                        SuspendedMessages = "Posting Cancelled"
                    End If
                    MessageBox.Show(SuspendedMessages)
                    Transaction.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If

                If SuspendedAccountsFound Then
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        SuspendedMessages = "هل تريد المتابعة؟"
                    Else
                        SuspendedMessages = "Do you want to continue?"
                    End If
                    If MessageBox.Show(SuspendedMessages, "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Transaction.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If

                    ' A user who agreed to continue must still pass this right inside the
                    ' transaction. If the check fails, the run is rolled back with no message from
                    ' this code.
                    If CommonUser.PassProcedure(clsSecurity.Procedures.AbilityToPostSuspendedAccounts, clsSecurity.PrivilageType.Post_Transaction, "", VoucherHeaderField.Interest, Transaction) = False Then
                        Transaction.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If

                End If

            End If


#Region "Add Header and Detail Log File"

            ' Log entries are written for every header and detail only after posting and the
            ' suspension checks pass. A log failure rolls back the posting too.
            For Each DTR As DataRow In HeaderLogDT.Rows
                If CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionHeader", DTR, "transId", 0, Transaction) = False Then
                    MessageBox.Show("Log Error")
                    Transaction.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                Application.DoEvents()
            Next

            For Each DTR2 As DataRow In TransactionDetailsLogDT.Rows
                If CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionDetails", DTR2, "ID", 0, Transaction) = False Then
                    MessageBox.Show("Log Error")
                    Transaction.Rollback()
                    cnPririnor.Close()
                    Exit Sub
                End If
                Application.DoEvents()
            Next

#End Region

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Transaction.Commit()
            ' Reached only after Commit, so the message means everything in this run is saved.
            MessageBox.Show("Done")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Errors from any step, including a failed Select on the lookup table, end here. The
            ' transaction is rolled back only if it was started.
            If Not Transaction Is Nothing Then Transaction.Rollback()
        Finally
            ' Runs on every exit, including the early ones. Closing a connection that is already
            ' closed does not throw.
            cnPririnor.Close()
            btnVoucher.Enabled = True
        End Try

    End Sub


    ''' <summary>
    ''' Returns the newest date among status 1 details for the type. If no status 1 detail exists,
    ''' or the maximum is DBNull, it returns the system current date, so the callers' date check
    ''' passes.
    ''' </summary>
    Private Function GetLastCalculationDate(ByVal AccountType As Integer) As Date

        'This function is used to retrieve customer last preposted date
        'for posting its attendance only after the last pre post date

        Dim ce As SqlCommand
        Dim dr As SqlDataReader
        'internal variable
        Dim bolOpendByMe As Boolean
        Try
            ce = New SqlCommand
            ce.Connection = cnPririnor

            ce.CommandText = "SELECT MAX(cmnCustomersInterestDetails.[Date]) AS LastDate "
            ce.CommandText &= "FROM cmnCustomersInterestDetails INNER JOIN cmnCustomersInterestHeader "
            ce.CommandText &= "ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
            ce.CommandText &= "WHERE (cmnCustomersInterestDetails.Status = 1) AND (cmnCustomersInterestHeader.InterestAccountType = @AccountType)"
            ce.Parameters.Add("@AccountType", AccountType)
            ' The connection is opened and closed here only when it was closed on entry. Both
            ' callers call this function before a transaction exists.
            If cnPririnor.State = ConnectionState.Closed Then
                cnPririnor.Open()
                bolOpendByMe = True
            End If

            dr = ce.ExecuteReader
            If dr.Read Then
                If dr(0) Is DBNull.Value Then Return CDate(SystemSettings.CurrentDate) Else Return CDate(dr(0))
            Else
                Return CDate(SystemSettings.CurrentDate)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If bolOpendByMe = True Then cnPririnor.Close()
        End Try
    End Function

    ''' <summary>
    ''' True when any detail of the type still has status 0, which btnVoucher treats as calculation
    ''' not completed.
    ''' </summary>
    Private Function CheckStatus(ByVal AccountType As Integer, Optional ByVal Transaction As SqlTransaction = Nothing) As Boolean

        Dim ce As SqlCommand
        Dim dr As SqlDataReader
        'internal variables
        Dim bolOpendByMe, a As Boolean
        Try
            ce = New SqlCommand
            ce.Connection = cnPririnor
            ce.Transaction = Transaction

            ce.CommandText = "SELECT cmnCustomersInterestDetails.ID FROM cmnCustomersInterestHeader INNER JOIN "
            ce.CommandText &= "cmnCustomersInterestDetails ON cmnCustomersInterestHeader.ID = cmnCustomersInterestDetails.TransID "
            ce.CommandText &= "WHERE (cmnCustomersInterestDetails.Status = 0) AND cmnCustomersInterestHeader.InterestAccountType=@AccountType"
            ce.Parameters.Add("@AccountType", AccountType)

            ' Opened only when closed on entry, and then closed again in Finally. btnVoucher calls
            ' this function before it opens the connection.
            If cnPririnor.State = ConnectionState.Closed Then
                cnPririnor.Open()
                bolOpendByMe = True
            End If

            dr = ce.ExecuteReader
            If dr.Read Then
                a = True
            Else
                a = False
            End If
            ' The reader is closed before returning, so the connection is free for the next
            ' command.
            dr.Close()
            Return a

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If bolOpendByMe = True Then cnPririnor.Close()
        End Try
    End Function

    ''' <summary>
    ''' For each row in dt it clears the stored final amounts of the row's account and then stores
    ''' the row Amount as FinalAmount on the detail dated LastDate. Credit interest (Type 1) is
    ''' handled only when Cr is set and the balance is below zero. Any other type is handled only
    ''' when Db is set and the balance is above zero.
    ''' </summary>
    Private Function CheckEndOfPeriodBalance(ByVal dt As DataTable, ByVal Type As Short, ByVal Cr As Boolean, ByVal Db As Boolean, Optional ByVal Transaction As SqlTransaction = Nothing) As Boolean
        Dim bolOpendByMe As Boolean
        Try
            'Check Banance below zero starting last calculation date

            Dim ce As New SqlCommand
            ce.Transaction = Transaction
            ce.Connection = cnPririnor
            ' ce resets HasFinalAmount and FinalAmount on all status 1 details of one account and
            ' type. ce2 then marks the one detail dated LastDate, so at most one detail per
            ' account keeps a final amount.
            ce.CommandText = "Update cmnCustomersInterestDetails Set HasFinalAmount=0, FinalAmount=0 Where InterestAccount=@InterestAccount AND Type=@Type AND Status=1"
            ce.Parameters.Add("@InterestAccount", GetType(Integer))
            ce.Parameters.Add("@Type", Type)


            Dim ce2 As New SqlCommand
            ce2.Transaction = Transaction
            ce2.Connection = cnPririnor
            ce2.CommandText = "Update cmnCustomersInterestDetails Set HasFinalAmount=1, FinalAmount=@FinalAmount Where [Date]=@Date And InterestAccount=@InterestAccount AND Type=@Type"
            ce2.Parameters.Add("@Date", GetType(Date))
            ce2.Parameters.Add("@FinalAmount", GetType(Double))
            ce2.Parameters.Add("@InterestAccount", GetType(Integer))
            ce2.Parameters.Add("@Type", Type)

            ' Inside btnVoucher the connection is already open under the transaction, so
            ' bolOpendByMe stays False and the connection is left open for the caller.
            If cnPririnor.State = ConnectionState.Closed Then
                cnPririnor.Open()
                bolOpendByMe = True
            End If

            For Each ItemRow As DataRow In dt.Rows
                If Type = 1 Then
                    If Cr Then
                        'Populate Debit Interest Table for for reconciling the amounts with the voucher corrections after pre-posting
                        If clsacc.GetLevelAcconts(clsacc.GetLevelCount(Transaction)).Select("Account=" & ItemRow("InterestAccount"))(0)("Balance") < 0 Then
                            ce.Parameters("@InterestAccount").Value = ItemRow("InterestAccount")
                            ' For Type 1 both commands get InterestTransactionType.CrInterest
                            ' instead of the Type argument.
                            ce.Parameters("@Type").Value = InterestTransactionType.CrInterest
                            ce.ExecuteNonQuery()

                            ' The row's LastDate picks the detail that receives the final amount.
                            ' btnVoucher then re-reads the chart-wide final amounts, so this value
                            ' is what reaches VoucherDT.
                            ce2.Parameters("@Date").Value = ItemRow("LastDate")
                            ce2.Parameters("@FinalAmount").Value = ItemRow("Amount")
                            ce2.Parameters("@InterestAccount").Value = ItemRow("InterestAccount")
                            ce2.Parameters("@Type").Value = InterestTransactionType.CrInterest
                            ce2.ExecuteNonQuery()
                        End If
                    End If
                Else
                    If Db Then
                        'Populate Credit Interest Table for for reconciling the amounts with the voucher corrections after pre-posting 
                        If clsacc.GetLevelAcconts(clsacc.GetLevelCount(Transaction)).Select("Account=" & ItemRow("InterestAccount"))(0)("Balance") > 0 Then

                            ce.Parameters("@InterestAccount").Value = ItemRow("InterestAccount")
                            ce.Parameters("@Type").Value = Type
                            ce.ExecuteNonQuery()

                            ce2.Parameters("@Date").Value = ItemRow("LastDate")
                            ce2.Parameters("@FinalAmount").Value = ItemRow("Amount")
                            ce2.Parameters("@InterestAccount").Value = ItemRow("InterestAccount")
                            ce2.Parameters("@Type").Value = Type
                            ce2.ExecuteNonQuery()

                        End If
                    End If
                End If
            Next

            ' Reached only when every row was handled. An exception shows a message and returns
            ' the default False, which the caller turns into a rollback.
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If bolOpendByMe = True Then cnPririnor.Close()
        End Try
    End Function


    ''' <summary>
    ''' Writes the difference voucher for one type from dt, whose rows carry NameAr, NameEn and the
    ''' rounded final amount as Amount. Each row gets a line on IntAccount, and one offsetting line
    ''' goes on TempAccount. The header, details and preview rows are added to the caller's tables
    ''' passed ByRef, so btnVoucher logs and posts them with everything else.
    ''' </summary>
    Private Function ReconcilVouchers(ByVal dt As DataTable, ByVal ID As Integer, ByVal Type As InterestTransactionType, ByVal CurrencyDegits As Short, ByVal MidConversionRate As Double, ByVal IntAccount As Integer, ByVal TempAccount As Integer, ByRef dtHeaderLog As DataTable, ByRef dtDetailsLog As DataTable, ByRef dtVouchers As DataTable, ByRef dt_PrePost As DataTable, ByVal transID As Integer, ByVal VNumber As Integer, ByVal ReferenceType As clsCommon.InteresrReferenceType, Optional ByVal Transaction As SqlTransaction = Nothing) As Boolean
        Dim cmd As SqlCommand
        Dim HeaderRow, DetailsRow, PreVoucherRow As DataRow

        Dim TotalVoucherDifference As Double
        Dim HeaderDescription, HeaderDescriptionEn As String

        Dim DetailID As Integer
        Dim Sign As Short
        Dim NewHeader As Boolean

        Try
            cmd = New SqlCommand

            ' Any other Type leaves both header descriptions as Nothing.
            If Type = InterestTransactionType.DbInterest Then
                HeaderDescription = "فرق الفائدة المدينة "
                HeaderDescriptionEn = "Debit Interest Differences "
            ElseIf Type = InterestTransactionType.CrInterest Then
                HeaderDescription = "فرق الفائدة الدائنة "
                HeaderDescriptionEn = "Credit Interest Differences "
            ElseIf Type = InterestTransactionType.SDCommissions Then
                HeaderDescription = "فرق عمولات التجاوز "
                HeaderDescriptionEn = "Credit Commission Differences "
            End If

            cmd.Connection = cnPririnor
            cmd.Transaction = Transaction

            ' -1 means the caller already wrote customer lines, so a new header with ReferenceType
            ' Final is made and its number replaces VNumber. Any other value reuses that header
            ' and only replaces its ReferenceType with the type's reference.
            If transID = -1 Then
                NewHeader = True
                VNumber = acc.GetVoucherNumber(VoucherTypes.InterestVoucher, clsCommon.SystemSettings.DefaultChartOfAccount, clsCommon.SystemSettings.CurrentDate.Year, clsCommon.SystemSettings.CurrentDate, Transaction)
                transID = acc.AddTransactionHeader(clsCommon.SystemSettings.CurrentDate, VoucherTypes.InterestVoucher, VNumber, clsCommon.SystemSettings.CurrentDate, VoucherHeaderField.Interest, HeaderDescription, HeaderDescriptionEn, 1, clsCommon.SystemSettings.DefaultChartOfAccount, ID, InteresrReferenceType.Final, Transaction)
            Else
                cmd.CommandText = "Update AccTransactionHeader set  ReferenceType=@ReferenceType Where transId=@transId"
                cmd.Parameters.Add("@ReferenceType", CInt(ReferenceType))
                cmd.Parameters.Add("@transId", transID)
                cmd.ExecuteNonQuery()
            End If
            ' The stored voucher number goes on the log row, while VNumber goes on the preview
            ' rows.
            Dim voucherNo As Integer = acc.GetTransVoucherNumber(transID, Transaction)
            'Generate Voucher Body
            'Add PrePost Header
            If NewHeader Then
                HeaderRow = dtHeaderLog.NewRow
                HeaderRow.Table.Columns.Item("transId").AutoIncrement = False
                HeaderRow("transId") = transID
                HeaderRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                HeaderRow("VoucherType") = VoucherTypes.InterestVoucher
                HeaderRow("VoucherNumber") = voucherNo
                HeaderRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                HeaderRow("SysID") = VoucherHeaderField.Interest
                HeaderRow("Description") = HeaderDescription
                HeaderRow("DescriptionEn") = HeaderDescriptionEn
                ' VoucherReference is the ID argument, which btnVoucher passes as 0.
                HeaderRow("VoucherReference") = ID
                HeaderRow("Status") = 2
                HeaderRow("ReferenceType") = InteresrReferenceType.Final
                HeaderRow("chartOfAccounts") = cmbChartOfAccounts.SelectedValue
                dtHeaderLog.Rows.Add(HeaderRow)


                PreVoucherRow = dtVouchers.NewRow
                PreVoucherRow("ID") = transID
                dtVouchers.Rows.Add(PreVoucherRow)
            End If


            ' Each row's sign follows the same rule as the customer lines: credit interest keeps
            ' the amount's sign and the other types reverse it. For example, a debit interest row
            ' of 20.00 gets Sign -1 on IntAccount, and a zero row is skipped.
            For Each row As DataRow In dt.Rows
                'Take sign from old amount
                If Type = InterestTransactionType.CrInterest Then
                    Select Case row("Amount")
                        Case 0
                            Sign = 0
                        Case Is < 0
                            Sign = -1
                        Case Is > 0
                            Sign = 1
                    End Select
                Else
                    Select Case row("Amount")
                        Case 0
                            Sign = 0
                        Case Is > 0
                            Sign = -1
                        Case Is < 0
                            Sign = 1
                    End Select
                End If

                If Sign <> 0 Then
                    ' Each difference line goes to IntAccount, the type's profit, expense or
                    ' excess account, and carries the customer's names in its descriptions. The
                    ' log row below uses only the header descriptions.
                    DetailID = acc.AddTransactionDetail(transID, Math.Round(Math.Abs(row("Amount")), CurrencyDegits), Sign, HeaderDescription & " - " & row("NameAr"), HeaderDescriptionEn & " - " & row("NameEn"), IntAccount, MidConversionRate, Transaction)

                    'Add Detail Row
                    DetailsRow = dtDetailsLog.NewRow
                    DetailsRow.Table.Columns.Item("id").AutoIncrement = False
                    DetailsRow("ID") = DetailID
                    DetailsRow("transId") = transID
                    DetailsRow("Amount") = Math.Round(Math.Abs(row("Amount")), CurrencyDegits)
                    DetailsRow("Sign") = Sign
                    DetailsRow("DESCRIPTION") = HeaderDescription
                    DetailsRow("DESCRIPTIONEn") = HeaderDescriptionEn
                    DetailsRow("Account") = IntAccount
                    DetailsRow("CurrencyConversionRate") = MidConversionRate
                    dtDetailsLog.Rows.Add(DetailsRow)


                    'Add Detail Row to PrePost Table
                    PreVoucherRow = dt_PrePost.NewRow
                    PreVoucherRow("transId") = transID
                    PreVoucherRow("Account") = IntAccount
                    PreVoucherRow("Amount") = Math.Round(Math.Abs(row("Amount")), CurrencyDegits)
                    PreVoucherRow("Sign") = Sign
                    PreVoucherRow("DESCRIPTIONAR") = HeaderDescription
                    PreVoucherRow("DescriptionEn") = HeaderDescriptionEn
                    PreVoucherRow("CurrencyConversionRate") = MidConversionRate
                    PreVoucherRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                    PreVoucherRow("VoucherNumber") = VNumber
                    PreVoucherRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        PreVoucherRow("Description") = HeaderDescription
                    Else
                        PreVoucherRow("Description") = HeaderDescriptionEn
                    End If
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        PreVoucherRow("voucherDescriptionsAr") = "قيد الي"
                    Else
                        PreVoucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    PreVoucherRow("Status") = 0
                    dt_PrePost.Rows.Add(PreVoucherRow)

                    ' The signed rounded amounts are summed. For example, debit interest rows of
                    ' 20.00 and 5.00 give 25.00, which then produces one acc.Cridet line of 25.00
                    ' on TempAccount.
                    TotalVoucherDifference += Math.Round(row("Amount"), CurrencyDegits)
                End If
            Next

            If dt.Rows.Count > 0 And TotalVoucherDifference <> 0 Then
                ' The direction of the offsetting line follows the same rule as the type voucher
                ' in btnVoucher: credit interest uses acc.Cridet for a negative total, and the
                ' other types use acc.Cridet for a positive total.
                If Type = InterestTransactionType.CrInterest Then
                    DetailID = acc.AddTransactionDetail(transID, Math.Round(Math.Abs(TotalVoucherDifference), CInt(CurrencyDegits)), CShort(IIf(TotalVoucherDifference < 0, acc.Cridet, acc.Debit)), HeaderDescription, HeaderDescription, TempAccount, MidConversionRate, Transaction)

                    'Add Detail Row
                    DetailsRow = dtDetailsLog.NewRow
                    DetailsRow.Table.Columns.Item("id").AutoIncrement = False
                    DetailsRow("ID") = DetailID
                    DetailsRow("transId") = transID
                    DetailsRow("Amount") = Math.Round(Math.Abs(TotalVoucherDifference), CInt(CurrencyDegits))
                    DetailsRow("Sign") = (IIf(TotalVoucherDifference < 0, acc.Cridet, acc.Debit))
                    DetailsRow("DESCRIPTION") = HeaderDescription
                    DetailsRow("DESCRIPTIONEn") = HeaderDescriptionEn
                    DetailsRow("Account") = TempAccount
                    DetailsRow("CurrencyConversionRate") = MidConversionRate
                    dtDetailsLog.Rows.Add(DetailsRow)


                    'Add Detail Row to PrePost Table
                    PreVoucherRow = dt_PrePost.NewRow
                    PreVoucherRow("transId") = transID
                    PreVoucherRow("Account") = TempAccount
                    PreVoucherRow("Amount") = Math.Round(Math.Abs(TotalVoucherDifference), CInt(CurrencyDegits))
                    PreVoucherRow("Sign") = (IIf(TotalVoucherDifference < 0, acc.Cridet, acc.Debit))
                    PreVoucherRow("DESCRIPTIONAR") = HeaderDescription
                    PreVoucherRow("DescriptionEn") = HeaderDescriptionEn
                    PreVoucherRow("CurrencyConversionRate") = MidConversionRate
                    PreVoucherRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                    PreVoucherRow("VoucherNumber") = VNumber
                    PreVoucherRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        PreVoucherRow("Description") = HeaderDescription
                    Else
                        PreVoucherRow("Description") = HeaderDescriptionEn
                    End If
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        PreVoucherRow("voucherDescriptionsAr") = "قيد الي"
                    Else
                        PreVoucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    PreVoucherRow("Status") = 0
                    dt_PrePost.Rows.Add(PreVoucherRow)
                Else
                    ' For debit interest and excess commission, a positive total uses acc.Cridet
                    ' and any other total uses acc.Debit.
                    DetailID = acc.AddTransactionDetail(transID, Math.Round(Math.Abs(TotalVoucherDifference), CInt(CurrencyDegits)), CShort(IIf(TotalVoucherDifference > 0, acc.Cridet, acc.Debit)), HeaderDescription, HeaderDescription, TempAccount, MidConversionRate, Transaction)

                    'Add Detail Row
                    DetailsRow = dtDetailsLog.NewRow
                    DetailsRow.Table.Columns.Item("id").AutoIncrement = False
                    DetailsRow("ID") = DetailID
                    DetailsRow("transId") = transID
                    DetailsRow("Amount") = Math.Round(Math.Abs(TotalVoucherDifference), CInt(CurrencyDegits))
                    DetailsRow("Sign") = (IIf(TotalVoucherDifference > 0, acc.Cridet, acc.Debit))
                    DetailsRow("DESCRIPTION") = HeaderDescription
                    DetailsRow("DESCRIPTIONEn") = HeaderDescriptionEn
                    DetailsRow("Account") = TempAccount
                    DetailsRow("CurrencyConversionRate") = MidConversionRate
                    dtDetailsLog.Rows.Add(DetailsRow)


                    'Add Detail Row to PrePost Table
                    PreVoucherRow = dt_PrePost.NewRow
                    PreVoucherRow("transId") = transID
                    PreVoucherRow("Account") = TempAccount
                    PreVoucherRow("Amount") = Math.Round(Math.Abs(TotalVoucherDifference), CInt(CurrencyDegits))
                    PreVoucherRow("Sign") = (IIf(TotalVoucherDifference > 0, acc.Cridet, acc.Debit))
                    PreVoucherRow("DESCRIPTIONAR") = HeaderDescription
                    PreVoucherRow("DescriptionEn") = HeaderDescriptionEn
                    PreVoucherRow("CurrencyConversionRate") = MidConversionRate
                    PreVoucherRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                    PreVoucherRow("VoucherNumber") = VNumber
                    PreVoucherRow("DueDate") = clsCommon.SystemSettings.CurrentDate
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        PreVoucherRow("Description") = HeaderDescription
                    Else
                        PreVoucherRow("Description") = HeaderDescriptionEn
                    End If
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        PreVoucherRow("voucherDescriptionsAr") = "قيد الي"
                    Else
                        PreVoucherRow("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    PreVoucherRow("Status") = 0
                    dt_PrePost.Rows.Add(PreVoucherRow)
                End If
            End If
            ' An exception shows a message and returns the default False, which btnVoucher turns
            ' into a rollback.
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Marks the Status 1 details of the account and type in header HID as posted (status 2).
    ''' When the header has no Status 1 details left, it also closes the header with ToDate = mDate.
    ''' </summary>
    Private Function UpdateHeaderRecord(ByVal InterestAccount As Integer, ByVal HID As Integer, ByVal mDate As Date, ByVal Type As Short, Optional ByVal Transaction As SqlTransaction = Nothing) As Boolean
        Dim ce As SqlCommand
        Dim dr As SqlDataReader
        Dim bolOpendByMe, bolResult As Boolean
        Dim HasItems As Boolean
        Try
            ce = New SqlCommand
            ce.Connection = cnPririnor
            ce.Transaction = Transaction

            ' btnVoucher calls this for every ticked account with rows in each type, even when its
            ' amount was zero and no line was written, so those details also leave status 1.
            ce.CommandText = "Update cmnCustomersInterestDetails Set status=2 where InterestAccount=@ID And Type=@Type And TransID=@HID And Status=1"
            ce.Parameters.Clear()
            ce.Parameters.Add("@ID", InterestAccount)
            ce.Parameters.Add("@Type", Type)
            ce.Parameters.Add("@HID", HID)
            ce.ExecuteNonQuery()

            ce.Parameters.Clear()
            ' This query checks the whole header, across all accounts and types. The header is
            ' closed only when no status 1 detail remains anywhere under it.
            ce.CommandText = "SELECT cmnCustomersInterestHeader.Status FROM cmnCustomersInterestHeader INNER JOIN cmnCustomersInterestDetails ON cmnCustomersInterestHeader.ID = cmnCustomersInterestDetails.TransID WHERE (cmnCustomersInterestDetails.Status = 1) AND (cmnCustomersInterestHeader.ID = @ID)"
            ce.Parameters.Add("@ID", HID)

            ' Inside btnVoucher the connection is already open under the transaction, so it is
            ' neither opened nor closed here. The update above already ran on it.
            If cnPririnor.State = ConnectionState.Closed Then
                cnPririnor.Open()
                bolOpendByMe = True
            End If

            dr = ce.ExecuteReader
            If dr.Read Then
                HasItems = True
            End If
            dr.Close()

            If Not HasItems Then
                ' The @ID parameter from the query, holding HID, is reused, and only @Date is
                ' added.
                ce.CommandText = "Update cmnCustomersInterestHeader Set status=2,ToDate=@Date where ID=@ID"
                ce.Parameters.Add("@Date", mDate)
                ce.ExecuteNonQuery()
            End If

            bolResult = True
            Return bolResult
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If bolOpendByMe = True Then cnPririnor.Close()
        End Try
    End Function

    ''' <summary>
    ''' Changing the type discards the list and its ticks, so btnFill must be pressed again before
    ''' posting.
    ''' </summary>
    Private Sub cmbAccType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccType.SelectedIndexChanged
        Try
            lst.Items.Clear()
            dtList.Clear()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same date and selection checks as btnVoucher, then opens the change dialog for
    ''' the ticked accounts. The list is not reloaded after the dialog closes.
    ''' </summary>
    Private Sub btnChangeInterest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeInterest.Click
        Try
            If GetLastCalculationDate(CInt(cmbAccType.SelectedValue)) <> clsCommon.SystemSettings.CurrentDate Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("تاريخ الترحيل لا يساوي تاريخ اخر احتساب")
                Else
                    MessageBox.Show("Calculation date is not equal to the last calculation date")
                End If
                Exit Sub
            End If

            Dim Rows As DataRow()
            Dim Row As DataRow
            Dim Accounts As String
            Dim FirstAccountFound As Boolean

            ' Only ticked rows are passed to the dialog.
            Rows = dtList.Select("Checked=1")
            If Rows.GetUpperBound(0) = -1 Then
                If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                    MessageBox.Show("الرجاء اختيار العملاء")
                Else
                    MessageBox.Show("Select Customers")
                End If
                Exit Sub
            End If
            ' The InterestAccount values are joined with commas, for example 57, 61 and 90 become
            ' "57,61,90". Duplicate rows for one account add it more than once.
            For Each Row In Rows
                If Not FirstAccountFound Then
                    Accounts = Row("InterestAccount")
                    FirstAccountFound = True
                Else
                    Accounts &= "," & Row("InterestAccount")
                End If
            Next

            Dim frm As New frmChangeCustomersInterest
            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                frm.Text = "تغيير مبلغ الفائدة"
            Else
                frm.Text = "Change Interest Amount"
            End If
            ' The dialog gets the system current date, the current user and the account list, with
            ' ForAccounts set so that it works on the listed accounts.
            frm.PostDate = clsCommon.SystemSettings.CurrentDate
            frm.CurrentUser = CommonUser
            frm.ForAccounts = True
            frm.Accounts = Accounts
            frm.ShowDialog()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
