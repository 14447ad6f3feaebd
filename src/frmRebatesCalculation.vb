' Implements a Windows form that calculates interest rebates for a portfolio type, previews them
' as journal lines and, if the user agrees, posts them as one accounting voucher. Choosing a
' portfolio type loads the last calculation date into FDate, and the OK button checks the chosen
' up-to date against it. The OK button then opens the shared connection and starts one SQL
' transaction. Inside it, the button writes the voucher header, a history row per customer, the
' detail lines, the posting and the audit-log entries. Only a full pass commits; a refusal, a
' posting failure or an exception rolls everything back.
Imports System.Data.SqlClient
Imports Common

Partial Public Class frmRebatesCalculation

    ''' <summary>
    ''' These helper objects have no connection of their own until the Load handler gives each of
    ''' them cnPririnor, so none of them should be used before the form has loaded.
    ''' </summary>
    Dim clsCom As New Common.clsCommon
    Dim clsM As New Common.clsMargin
    Dim cls_Accounting As New Common.clsAccounting
    Dim cls_Ase As New Common.clsASEMarketAccounts
    Dim clsB As New Common.clsBankAccounts
    ''' <summary>
    ''' Holds the last rebate calculation date for the selected portfolio type, as set by the
    ''' combo-box handler. The OK button refuses any up-to date that is not later than this value,
    ''' and it uses the value as the start date in the voucher descriptions.
    ''' </summary>
    Dim FDate As Date
    ''' <summary>
    ''' Set through CurrentUser by the code that opens the form. The OK button calls PassProcedure
    ''' and AddEntryLogFile on it without a null check, so it must be assigned before the user
    ''' clicks OK.
    ''' </summary>
    Private CommonUser As Common.clsSecurity

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public WriteOnly Property CurrentUser() As Common.clsSecurity
        Set(ByVal Value As Common.clsSecurity)
            CommonUser = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds the lookup query, gives every helper the shared connection and selects the first
    ''' portfolio type so that FDate is filled before the user can click OK. Any failure, such as an
    ''' empty type list making SelectedIndex = 0 throw, is only shown in a message box.
    ''' </summary>
    Private Sub frmRebatesCalculation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The password from SystemSettings is appended to the configured connection string
            ' here. Every command that uses cnPririnor depends on this having run first.
            cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword
            ' The inner join keeps only portfolio types that have at least one row in
            ' cmnInterestRebatesRanges. The GROUP BY collapses the many range rows of one type
            ' into a single lookup row.
            Me.daPortfolioTypes.SelectCommand.CommandText = "SELECT prtPortfolioTypes.PorfolioType, prtPortfolioTypes.DescriptionAr, prtPortfolioTypes.DescriptionEn "
            Me.daPortfolioTypes.SelectCommand.CommandText &= "FROM prtPortfolioTypes INNER JOIN cmnInterestRebatesRanges ON prtPortfolioTypes.PorfolioType = cmnInterestRebatesRanges.AccountType "
            Me.daPortfolioTypes.SelectCommand.CommandText &= "GROUP BY prtPortfolioTypes.PorfolioType, prtPortfolioTypes.DescriptionAr, prtPortfolioTypes.DescriptionEn"
            Me.daPortfolioTypes.Fill(Me.dsLookup, "prtPortfolioTypes")
            Me.clsCom.Connection = Me.cnPririnor
            Me.clsM.Connection = Me.cnPririnor
            Me.cls_Ase.Connection = Me.cnPririnor
            Me.cls_Accounting.Connection = Me.cnPririnor
            Me.clsB.Connection = Me.cnPririnor
            ' The handler is also called directly, so FDate and the label are filled even if
            ' setting the index raises no change event, for example when the index was already 0.
            combPortfolioType.SelectedIndex = 0
            combPortfolioType_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole calculate, preview and post sequence inside one transaction. Each Exit Sub
    ''' inside the Try still passes through the Finally block, which closes the connection and
    ''' enables the button again.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim tr As SqlTransaction
        ' Disabling the button stops a second click while DoEvents is processing messages during
        ' the loops below.
        btnOk.Enabled = False
        Try
            ' When the current-date status is 2, the code treats the system as read-only. It
            ' continues only if closed days may be reopened, back-dated entries are not limited to
            ' international transfers, and the user passes the PassProcedure check. Otherwise it
            ' shows the read-only message and stops.
            If Me.clsCom.GetSystemCurrentStatus(clsCommon.SystemSettings.CurrentDate, Nothing) = 2 Then
                If clsCommon.SystemSettings.CanOpenClosedDay And Not clsCommon.SystemSettings.BackDatedEntriesOnlyForInternationalTrs Then
                    If Not CommonUser.PassProcedure(524288, 2, "", 0, Nothing) Then
                        MessageBox.Show("The System Is Read Only")
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("The System Is Read Only")
                    Exit Sub
                End If
            End If

            Dim RebateTable As New DataTable
            Dim HedgeTable As New DataTable

            Dim dr, LogRow, rDr, dr1, dr2Selected, tdrSelected() As DataRow
            Dim un As Double
            Dim AllDt, VoucherTable, VoucherDetailTable As DataTable
            Dim VoucherHeaderID, MarginInterestIncomeAccount As Integer
            Dim LastCalculationDate As DateTime
            ' An up-to date on or before FDate would give an empty or reversed period, so it is
            ' rejected before any rebates are read. Otherwise GetInterestRebates computes the
            ' rebate rows up to the chosen date and also returns the last calculation date.
            If Me.dtUpToDate.Value.Date <= Me.FDate Then
                MessageBox.Show("تاريخ الاحتساب خاطئ")
                Exit Sub
            Else
                RebateTable = Me.clsM.GetInterestRebates(Me.dtUpToDate.Value.Date, True, LastCalculationDate, Nothing)
            End If


            ' The rebate rows are handed to the edit form, and its EditTable becomes HedgeTable.
            ' HedgeTable, not RebateTable, is what feeds the voucher lines and the history inserts
            ' below.
            Dim F As New frmEditInterestRebates
            F.RebateTable = RebateTable
            HedgeTable = F.EditTable

            ' The empty check is made on RebateTable. Returning here happens before the connection
            ' is opened or any transaction is started.
            If RebateTable.Rows.Count = 0 Then
                cnPririnor.Close()
                MessageBox.Show("لا يوجد حركات للترحيل")
                Exit Sub
            End If
            ' The chart-of-accounts object is built on the same connection and attached to
            ' cls_Accounting. Voucher numbering and posting then use the default chart and the
            ' configured account format.
            Dim ca As New Common.clsAccounts(clsCommon.SystemSettings.DefaultChartOfAccount, cnPririnor, Date.Now, clsCommon.SystemSettings.AccountSeperator, 1, 0, 0, _
            False, Nothing, 0, False, 0, 0, False, 0, False, False)
            Dim selectedRowsToPostID As Integer

            cls_Accounting.ChartOfAccounts = ca
            cls_Accounting.Connection = cnPririnor
            cls_Accounting.AccountLength = clsCommon.SystemSettings.AccountLength
            cls_Accounting.AccountSeperator = clsCommon.SystemSettings.AccountSeperator
            cls_Accounting.MemoLength = clsCommon.SystemSettings.MemoLength
            ' Collects the IDs of the voucher headers to be posted. Here it only ever receives the
            ' single header created below.
            Dim ErrorVoucherTable As New DataTable
            ErrorVoucherTable.Columns.Add("ID", GetType(Integer))
            CommonUser.Connection = cnPririnor
            VoucherTable = New DataTable
            VoucherDetailTable = New DataTable
            ' Copies of the header and detail table layouts. They are filled with the rows
            ' actually written and are later passed to AddEntryLogFile for the audit log.
            VoucherTable = clsCom.GetTableSchema("accTransactionHeader", Nothing)
            VoucherDetailTable = clsCom.GetTableSchema("accTransactionDetails", Nothing)

            ' AllDt holds the proposed journal lines. It serves first as the preview report data
            ' and then, if the user agrees to post, as the source for AddTransactionDetail.
            AllDt = New DataTable
            AllDt.Columns.Add("transId", GetType(Integer))
            AllDt.Columns.Add("Amount", GetType(Double))
            AllDt.Columns.Add("Sign", GetType(Int16))
            AllDt.Columns.Add("DESCRIPTIONAR", GetType(String))
            AllDt.Columns.Add("DescriptionEn", GetType(String))
            AllDt.Columns.Add("Account", GetType(Integer))
            AllDt.Columns.Add("CurrencyConversionRate", GetType(Double))
            AllDt.Columns.Add("VoucherDate", GetType(DateTime))
            AllDt.Columns.Add("VoucherNumber", GetType(Integer))
            AllDt.Columns.Add("DueDate", GetType(DateTime))
            AllDt.Columns.Add("Description", GetType(String))
            AllDt.Columns.Add("Status", GetType(Integer))
            AllDt.Columns.Add("voucherDescriptionsAr", GetType(String))
            ' This parameterised insert records one history row per customer in
            ' cmnInterestRebateCalculation. Its parameter values are reset on each loop pass
            ' below.
            Dim HCM As New SqlCommand
            HCM.Connection = cnPririnor
            HCM.CommandType = CommandType.Text
            HCM.CommandText = "INSERT INTO cmnInterestRebateCalculation (Customer, AccountType, FromDate, ToDate, DealVolume, NotDealVolume, DealTurnOver, NotDealTurnOver, CurrentInterest, RebateInterest, RebateAmount)"
            HCM.CommandText &= "VALUES (@Customer, @AccountType, @FromDate, @ToDate, @DealVolume, @NotDealVolume, @DealTurnOver, @NotDealTurnOver, @CurrentInterest, @RebateInterest, @RebateAmount)"
            HCM.Parameters.Add("@Customer", GetType(Int32))
            HCM.Parameters.Add("@AccountType", GetType(Int32))
            HCM.Parameters.Add("@FromDate", GetType(DateTime))
            HCM.Parameters.Add("@ToDate", GetType(DateTime))
            HCM.Parameters.Add("@DealVolume", GetType(Double))
            HCM.Parameters.Add("@NotDealVolume", GetType(Double))
            HCM.Parameters.Add("@DealTurnOver", GetType(Double))
            HCM.Parameters.Add("@NotDealTurnOver", GetType(Double))
            HCM.Parameters.Add("@CurrentInterest", GetType(Double))
            HCM.Parameters.Add("@RebateInterest", GetType(Double))
            HCM.Parameters.Add("@RebateAmount", GetType(Double))
            ' The transaction starts before the voucher header is created. A refusal at the post
            ' prompt therefore removes the header and the history rows together with everything
            ' else.
            cnPririnor.Open()
            tr = cnPririnor.BeginTransaction
            HCM.Transaction = tr
            Dim Descriptionar, Descriptionen As String
            ' The description period runs from FDate to the chosen up-to date. It is written in
            ' both Arabic and English and reused for the header and every line.
            Descriptionar = "خصم فائدة من تاريخ " & Me.FDate.Date & " الى " & Me.dtUpToDate.Value.Date
            Descriptionen = "Interest Rebates From " & Me.FDate.Date & " To " & Me.dtUpToDate.Value.Date
            ' The voucher number is taken inside the same transaction and passed straight into the
            ' new header. selectedRowsToPostID keeps its default of 0, so 0 is stored as the
            ' header reference.
            VoucherHeaderID = Me.cls_Accounting.AddTransactionHeader(clsCommon.SystemSettings.CurrentDate, Common.clsAccounting.VoucherTypes.AutoMarginInterstFees, _
             Me.cls_Accounting.GetVoucherNumber(Common.clsAccounting.VoucherTypes.AutoMarginInterstFees, clsCommon.SystemSettings.DefaultChartOfAccount, clsCommon.SystemSettings.CurrentDate.Year, clsCommon.SystemSettings.CurrentDate, tr, 0), clsCommon.SystemSettings.CurrentDate, _
              100, Descriptionar, Descriptionen, 1, clsCommon.SystemSettings.DefaultChartOfAccount, selectedRowsToPostID, Common.clsAccounting.AccountingTransactionTypes.MarginInterstFees, tr)
            Dim VoucherNumber As Integer
            ' The voucher number is read back from the stored header so that the log row and the
            ' preview lines show the number actually saved.
            VoucherNumber = cls_Accounting.GetTransVoucherNumber(VoucherHeaderID, tr)
            LogRow = VoucherTable.NewRow
            ' The schema read from the database can mark transId as auto-increment. Turning that
            ' off lets the row carry the header ID that the database returned.
            LogRow.Table.Columns("transId").AutoIncrement = False
            LogRow("transId") = VoucherHeaderID
            LogRow("VoucherDate") = clsCommon.SystemSettings.CurrentDate
            LogRow("VoucherType") = Common.clsAccounting.VoucherTypes.AutoMarginInterstFees
            LogRow("VoucherNumber") = VoucherNumber
            LogRow("DueDate") = clsCommon.SystemSettings.CurrentDate
            LogRow("SysID") = 100
            LogRow("Description") = Descriptionar
            LogRow("DescriptionEn") = Descriptionen
            LogRow("VoucherReference") = selectedRowsToPostID
            LogRow("Status") = 2
            LogRow("ReferenceType") = Common.clsAccounting.AccountingTransactionTypes.MarginInterstFees
            LogRow("chartOfAccounts") = clsCommon.SystemSettings.DefaultChartOfAccount
            VoucherTable.Rows.Add(LogRow)

            dr2Selected = ErrorVoucherTable.NewRow
            dr2Selected("ID") = VoucherHeaderID
            ErrorVoucherTable.Rows.Add(dr2Selected)
            ' Picks the income account for the balancing debit line. Customer-wise mode uses the
            ' market's margin-fees income account; any other mode uses ProfitAccount from the
            ' first interest-parameter row of the margin account node. If the lookup fails, the
            ' method stops without committing, and closing the connection in Finally discards the
            ' open transaction.
            Try
                If clsCommon.SystemSettings.MarginInterestType = Common.clsMargin.MarginInterestMode.CustomerWise Then
                    MarginInterestIncomeAccount = cls_Ase.GetASEMarketAccount(Common.clsASEMarketAccounts.ASEMarketAccounts.ASE_MarginFeesIncome, tr)
                Else
                    MarginInterestIncomeAccount = clsB.GetNodeInterestParameters(clsCom.GetLocalAccountNode(clsCommon.SystemSettings.MarginAccount_Type, clsCommon.SystemSettings.DefaultMarketID, tr), tr).Rows(0).Item("ProfitAccount")

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            ' Adds one credit line per customer whose rounded FinalAmount is not zero and adds
            ' each rounded amount to un. For example, with Curr_Degits = 2, amounts of 10.456,
            ' 5.004 and 0.001 become 10.46, 5.00 and 0.00. The last one is skipped, leaving un at
            ' 15.46.
            For Each rDr In HedgeTable.Rows
                If Math.Round(rDr("FinalAmount"), clsCommon.SystemSettings.Curr_Degits) <> 0 Then
                    dr1 = AllDt.NewRow
                    dr1("transId") = VoucherHeaderID
                    dr1("Account") = rDr("Account")
                    dr1("Amount") = Math.Round(rDr("FinalAmount"), clsCommon.SystemSettings.Curr_Degits)
                    dr1("Sign") = cls_Accounting.Cridet
                    dr1("DESCRIPTIONAR") = Descriptionar
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        dr1("DESCRIPTION") = Descriptionar
                        dr1("voucherDescriptionsAr") = "قيد الي"
                    Else
                        dr1("DESCRIPTION") = Descriptionen
                        dr1("voucherDescriptionsAr") = "Auto Journal Voucher"
                    End If
                    dr1("DescriptionEn") = Descriptionen
                    dr1("CurrencyConversionRate") = 1
                    dr1("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                    dr1("VoucherNumber") = VoucherNumber
                    dr1("DueDate") = clsCommon.SystemSettings.CurrentDate
                    dr1("Status") = 0
                    un += dr1("Amount")
                    AllDt.Rows.Add(dr1)
                End If
            Next

            ' A single debit line to the income account for the rounded total balances all the
            ' credit lines. In the example above, that debit is 15.46 against credits of 10.46 and
            ' 5.00. When the total rounds to zero, no debit line is added.
            If Math.Round(un, clsCommon.SystemSettings.Curr_Degits) <> 0 Then
                dr1 = AllDt.NewRow
                dr1("transId") = VoucherHeaderID
                dr1("Account") = MarginInterestIncomeAccount
                dr1("Amount") = Math.Round(un, clsCommon.SystemSettings.Curr_Degits)
                dr1("Sign") = cls_Accounting.Debit
                dr1("DESCRIPTIONAR") = Descriptionar
                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    dr1("DESCRIPTION") = Descriptionar
                    dr1("voucherDescriptionsAr") = "قيد الي"
                Else
                    dr1("DESCRIPTION") = Descriptionen
                    dr1("voucherDescriptionsAr") = "Auto Journal Voucher"
                End If
                dr1("DescriptionEn") = Descriptionen
                dr1("CurrencyConversionRate") = 1
                dr1("VoucherDate") = clsCommon.SystemSettings.CurrentDate
                dr1("VoucherNumber") = VoucherNumber
                dr1("DueDate") = clsCommon.SystemSettings.CurrentDate
                dr1("Status") = 0
                un += dr1("Amount")
                AllDt.Rows.Add(dr1)
            End If
            ' History rows are written for every row of HedgeTable, including customers whose
            ' amount rounded to zero and so got no voucher line. Each row's period ends on the
            ' chosen up-to date.
            For Each rDr In HedgeTable.Rows
                HCM.Parameters("@Customer").Value = rDr("ID")
                HCM.Parameters("@AccountType").Value = clsCommon.SystemSettings.MarginAccount_Type
                ' FromDate is the day after LastCalculationDate, which GetInterestRebates returned. For
                ' example, a LastCalculationDate of 31 March gives a FromDate of 1 April. The period
                ' therefore starts just after the previous one and ends on dtUpToDate.
                HCM.Parameters("@FromDate").Value = LastCalculationDate.AddDays(1)
                HCM.Parameters("@ToDate").Value = Me.dtUpToDate.Value.Date
                HCM.Parameters("@DealVolume").Value = rDr("DealVolume")
                HCM.Parameters("@NotDealVolume").Value = rDr("NotDealVolume")
                HCM.Parameters("@DealTurnOver").Value = rDr("DealTurnOver")
                HCM.Parameters("@NotDealTurnOver").Value = rDr("NotDealTurnOver")
                HCM.Parameters("@CurrentInterest").Value = rDr("OriginalRate")
                HCM.Parameters("@RebateInterest").Value = rDr("Rate")
                HCM.Parameters("@RebateAmount").Value = rDr("FinalAmount")
                HCM.ExecuteNonQuery()
            Next
            ' The proposed lines are shown as a voucher report before the user is asked to post.
            ' Nothing has been committed yet, so this is a preview of what posting would write.
            Dim F1 As New Common.frmPrintToDefine
            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                F1.ReportCaption = "قيود الخصم"
            Else
                F1.ReportCaption = "Rebates Vouchers"
            End If
            F1.ReportTable = AllDt
            F1.ReportType = Common.frmPrintToDefine.ReportTypes.Vouchers
            F1.CheckMultiCurrenyVoucher = False
            F1.ShowDialog()

            Dim PostMsg As String
            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                PostMsg = "هل تريد الترحيل"
            Else
                PostMsg = "Do You Want To Post"
            End If
            ' Yes adds the lines, posts the voucher and writes the audit log inside the open
            ' transaction. No leads to the rollback in the Else branch.
            If MessageBox.Show(PostMsg, _
            "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.Yes Then

                ' Each preview row becomes a stored detail line, and a matching log row is built
                ' from the returned detail ID. The Arabic description is what goes into the log
                ' row's DESCRIPTION column.
                For Each dr In AllDt.Rows
                    Dim DetailID As Integer
                    DetailID = cls_Accounting.AddTransactionDetail(VoucherHeaderID, CDbl(dr("Amount")), CType(dr("Sign"), Int16), dr("DESCRIPTIONAR"), _
                    dr("DESCRIPTIONEn"), CInt(dr("Account")), dr("CurrencyConversionRate") _
                     , tr)


                    LogRow = VoucherDetailTable.NewRow
                    LogRow.Table.Columns("id").AutoIncrement = False
                    LogRow("ID") = DetailID
                    LogRow("transId") = VoucherHeaderID
                    LogRow("Amount") = dr("Amount")
                    LogRow("Sign") = dr("Sign")
                    LogRow("DESCRIPTION") = dr("DESCRIPTIONAR")
                    LogRow("DESCRIPTIONEn") = dr("DESCRIPTIONEn")
                    LogRow("Account") = dr("Account")
                    LogRow("CurrencyConversionRate") = dr("CurrencyConversionRate")

                    VoucherDetailTable.Rows.Add(LogRow)
                    Application.DoEvents()
                Next
                ' PostAccountingTrans fills TempTAble with any lines that hit suspended, frozen or
                ' closed accounts. A False result from it rolls back the whole voucher.
                Dim TempTAble As DataTable = cls_Accounting.GetSuspendedAccountsSchema
                For Each dr2Selected In ErrorVoucherTable.Rows
                    If cls_Accounting.PostAccountingTrans(dr2Selected("ID"), Common.clsAccounting.VoucherModes.Posting, TempTAble, tr, True, Nothing, False) = False Then
                        MessageBox.Show("Error In Posting")
                        tr.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    Application.DoEvents()
                Next
                ' If posting touched restricted accounts, the user sees the report first. Frozen
                ' or closed accounts always cancel the posting. Suspended accounts alone only need
                ' the user's confirmation and a further PassProcedure check.
                If TempTAble.Rows.Count > 0 Then
                    Dim FPo As New Common.frmPrintToDefine
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        FPo.ReportCaption = "الحسابات المحجوزة,المجمدة,المغلقة"
                    Else
                        FPo.ReportCaption = "Suspended,Frozen And Closed Accounts"
                    End If
                    FPo.ReportTable = TempTAble
                    FPo.ReportType = Common.frmPrintToDefine.ReportTypes.SuspendedAccounts
                    FPo.ShowDialog()
                    Dim ClosedAccount_Existence As Boolean = False
                    Dim FreezedAccount_Existence As Boolean = False
                    Dim Suspended_Existence As Boolean = False
                    Dim strMsg As String

                    ' Select returns an array, so GetUpperBound(0) > -1 means at least one row has
                    ' that suspension type code.
                    tdrSelected = TempTAble.Select("suspensionTypeCode=" & Common.clsCommon.SuspendedAccountsTypes.Closed)
                    If tdrSelected.GetUpperBound(0) > -1 Then
                        ClosedAccount_Existence = True
                    End If

                    tdrSelected = TempTAble.Select("suspensionTypeCode=" & Common.clsCommon.SuspendedAccountsTypes.Freezed)
                    If tdrSelected.GetUpperBound(0) > -1 Then
                        FreezedAccount_Existence = True
                    End If

                    tdrSelected = TempTAble.Select("suspensionTypeCode=" & Common.clsCommon.SuspendedAccountsTypes.Suspended)
                    If tdrSelected.GetUpperBound(0) > -1 Then
                        Suspended_Existence = True
                    End If

                    ' strMsg starts as Nothing and is only appended to for frozen or closed hits.
                    ' A non-Nothing value below therefore means the posting must be cancelled.
                    If FreezedAccount_Existence Then
                        If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                            strMsg &= "يوجد حركات على حسابات مجمدة" & vbCrLf
                        Else
                            strMsg &= "Transactions on a Freezed acccounts found" & vbCrLf
                        End If
                    End If
                    If ClosedAccount_Existence Then
                        If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                            strMsg &= "يوجد حركات على حسابات مغلقة" & vbCrLf
                        Else
                            strMsg &= "Transactions on a closed acccounts found" & vbCrLf
                        End If
                    End If
                    ' Both language variants end with a cancellation notice. The rollback then
                    ' removes the header, the history rows and the posted lines.
                    If strMsg IsNot Nothing Then
                        If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                            strMsg &= "سيتم الغاء عملية الترحيل"
                        Else
                            strMsg &= "Posting Cancelled"
                        End If
                        MessageBox.Show(strMsg)
                        tr.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    Else
                        ' When only suspended accounts are hit, No rolls back. Yes still needs the
                        ' PassProcedure check, which here runs inside the transaction.
                        If Suspended_Existence Then
                            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                strMsg = "هل تريد المتابعة؟"
                            Else
                                strMsg = "Do you want to continue?"
                            End If
                            If MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                                tr.Rollback()
                                cnPririnor.Close()
                                Exit Sub
                            Else
                                If Not CommonUser.PassProcedure(65536, 2, "", 0, tr) Then
                                    tr.Rollback()
                                    cnPririnor.Close()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
                ' Writes audit-log entries for the header row and then for each detail row. Any
                ' failure rolls back the whole voucher, so the log and the posted data stay in
                ' step.
                CommonUser.Connection = cnPririnor
                For Each dr In VoucherTable.Rows
                    If CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionHeader", dr, "transId", 0, tr) = False Then
                        MessageBox.Show("Error In Posting")
                        tr.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    Application.DoEvents()
                Next
                For Each dr In VoucherDetailTable.Rows
                    If CommonUser.AddEntryLogFile(CommonUser.UserId, "accTransactionDetails", dr, "ID", 0, tr) = False Then
                        MessageBox.Show("Error In Posting")
                        tr.Rollback()
                        cnPririnor.Close()
                        Exit Sub
                    End If
                    Application.DoEvents()
                Next

                ' The commit is reached only after posting, the restricted-account checks and
                ' every log entry have succeeded.
                tr.Commit()
                MessageBox.Show("Done")
            Else

                ' Declining to post rolls back the header and the history rows already written in
                ' this transaction.
                tr.Rollback()


            End If
        Catch ex As Exception
            ' tr is still Nothing if the exception came before BeginTransaction, so the rollback
            ' is only attempted once a transaction exists.
            If tr IsNot Nothing Then
                tr.Rollback()

            End If
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            ' Runs on every exit path, including the early Exit Sub calls, so the button is always
            ' enabled again.
            cnPririnor.Close()
            btnOk.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads FDate whenever the portfolio type changes. The Load handler also calls it directly
    ''' for the first type.
    ''' </summary>
    Private Sub combPortfolioType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combPortfolioType.SelectedIndexChanged
        ' During data binding the combo can raise this event with no text. In that case FDate is
        ' left unchanged.
        If combPortfolioType.Text = "" Then Exit Sub
        ' The last calculation date is looked up for the system's current date and the selected
        ' portfolio type, and the label shows it to the user.
        Me.FDate = Me.clsM.GetInterestRebateLastCalculationDate(clsCommon.SystemSettings.CurrentDate, combPortfolioType.SelectedValue, Nothing)
        Me.lblDt.Text = Me.FDate
    End Sub
End Class
