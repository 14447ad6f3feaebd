''' <summary>
''' Builds an interest report for one interest account type and date range, optionally narrowed to
''' one customer account, then shows it in the Crystal Reports viewer or sends it to the printer.
''' Load points cnPririnor at the extra accounting database when one is configured, fills the
''' lookups and runs both combo handlers, so that clsacc and CurrencyDig are ready before the user
''' acts. txtAccount_Leave, fed by typing or by the Ctrl+F browser, turns the typed account number
''' into AccountID. btnOk_Click reads AccountID when chkCustomer is checked. It runs a sum query and
''' a report query, reworks each row (account number, final amount, type name, sign, suppression)
''' and binds the result to the report.
''' </summary>
Public Class frmPostedInterestReport
    Inherits Common.frmGeneralForm
    ''' <summary>
    ''' Set by the caller through CurrentUser. btnOk_Click reads UserId from it and logs through it,
    ''' so it must be set before a report is run.
    ''' </summary>
    Private CommonUser As Common.clsSecurity
    Dim clsacc As Common.clsAccounts
    Dim clsCom As New Common.clsCommon
    Private CustomerAccountCurrency As Integer
    Private CurrencyDegits As Integer
    Dim cls_Acng As New Common.clsAccounting
    ''' <summary>
    ''' 0 means no account is accepted. It is reset on every Leave of txtAccount and whenever
    ''' chkCustomer is unchecked.
    ''' </summary>
    Private AccountID As Integer
    ''' <summary>
    ''' Taken from the Currency column of the selected interest account type row and passed to the
    ''' report's NoDigits formula.
    ''' </summary>
    Dim CurrencyDig As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Property CurrentUser() As Common.clsSecurity
        Get
            Return CommonUser
        End Get
        Set(ByVal Value As Common.clsSecurity)
            CommonUser = Value
        End Set
    End Property

    Private Sub frmPostedInterestReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The configured extra connection replaces the designer's string only when related
            ' databases are enabled and the string is not empty. The password below is appended in
            ' both cases.
            If Common.clsCommon.SystemSettings.HasRelatedDataBases _
            AndAlso Common.clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then cnPririnor.ConnectionString = Common.clsCommon.SystemSettings.ExtraAccountingDataConnection
            cnPririnor.ConnectionString &= ";password=" & Common.clsCommon.SystemSettings.DataSourcePassword
            ' Every helper and adapter on the form shares this one connection, so they all query
            ' the same database.
            clsCom.Connection = cnPririnor
            cls_Acng.Connection = cnPririnor
            ' Both lookups must be filled before the handler calls below, which read dsLookup and
            ' the chart combo's selected value.
            daInterestAccountTypes.Fill(dsLookup)
            daChartsOfAccounts.Fill(dsLookup)
            ' Called directly so that clsacc and CurrencyDig are set even if no selection-change
            ' event fires while the form loads.
            cmbChartOfAccounts_SelectedIndexChanged(sender, e)
            cmbAccType_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        ' clsacc is rebuilt for each chart selection. IsNode, GetAccountId, GetAccountName,
        ' GetAccountNumber and GetDataset all work on the chart chosen here. The remaining
        ' arguments are fixed.
        clsacc = New Common.clsAccounts(cmbChartOfAccounts.SelectedValue, cnPririnor, Now, Common.clsCommon.SystemSettings.AccountSeperator, 1.0, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub

    Private Sub txtAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.Leave
        Try
            ' Cleared first, so a rejected or failed lookup leaves AccountID at 0 and the report
            ' does not use a stale account.
            AccountID = 0
            If txtAccount.Text = "" Then
                lblAccountName.Text = ""
                lblAccSymbol.Text = ""
            Else
                Dim bool As Boolean
                ' An exception from IsNode is reported as an invalid account. Only the name label
                ' is cleared on this path.
                Try
                    bool = clsacc.IsNode(txtAccount.Text)
                Catch ex As Exception
                    MessageBox.Show("Invalid Account")
                    lblAccountName.Text = ""
                    Exit Sub
                End Try

                ' An account for which IsNode is True is rejected. Only accounts that are not
                ' nodes get an AccountID.
                If bool = True Then
                    MessageBox.Show("Invalid Account")
                    lblAccountName.Text = ""
                    Exit Sub
                Else
                    Dim clsAc As New Common.clsAccounting
                    Dim clsercur As New Common.clsCurrencies
                    clsAc.Connection = cnPririnor
                    clsercur.Connection = cnPririnor
                    AccountID = clsacc.GetAccountId(txtAccount.Text)
                    lblAccountName.Text = clsacc.GetAccountName(AccountID)

                    Dim arr() As String = Split(txtAccount.Text, "/")
                    Dim ZeroAcc As String
                    For zero As Integer = 1 To Common.clsCommon.SystemSettings.AccountLength
                        ZeroAcc = ZeroAcc & "0"
                    Next
                    ' The currency id comes from the account's currency account number. The symbol
                    ' label is filled through cls_Acng, using the same AccountID.
                    CustomerAccountCurrency = clsercur.GetCurrencyId(clsAc.GetCurrencyAccountNumber(AccountID))
                    lblAccSymbol.Text = cls_Acng.GetCurrencySymbol(AccountID)
                    CurrencyDegits = cls_Acng.GetCurrencyDigits(cls_Acng.GetAccountCurrency(AccountID))
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+F opens a browser over the deepest level of the chart, the table named "level" plus the
    ''' level count. Clone and ImportRow make a separate copy, so the renames and removals below
    ''' leave clsacc's dataset untouched.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim cls As New Common.clsBrowserItems
            Dim ds As New DataSet
            Dim Dt As New DataTable
            Dim R As DataRow
            Dim F As New Common.frmBrowser
            Dim arr() As Integer = New Integer() {300, 125}
            Dim cond As String = ""
            ds = clsacc.GetDataset
            Dt = ds.Tables("level" & clsacc.GetLevelCount(Nothing)).Clone
            For Each R In ds.Tables("level" & clsacc.GetLevelCount(Nothing)).Rows
                Dt.ImportRow(R)
            Next
            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                ' Columns 8 and 0 are renamed first. The removals below then run from high index
                ' to low, so each index still points at the intended column. For a 14-column table
                ' this leaves the name at index 0 and the number at index 1, matching the widths
                ' 300 and 125.
                Dt.Columns(8).ColumnName = "رقم الحساب"
                Dt.Columns(0).ColumnName = "اسم الحساب"
            Else
                Dt.Columns(8).ColumnName = "Account Number"
                Dt.Columns(0).ColumnName = "Account Name"
            End If
            Dim i As Integer
            For i = 13 To 9 Step -1
                Dt.Columns.RemoveAt(i)
            Next
            For i = 7 To 1 Step -1
                Dt.Columns.RemoveAt(i)
            Next
            cls.BrowserDataTable = Dt
            cls.BrowserColumnsWidth = arr
            cls.ComboItem = cond
            Dim clsArr(0) As Common.clsBrowserItems
            clsArr(0) = cls
            F.BrowserItems = clsArr

            R = F.Browse
            If IsNothing(R) = False Then
                ' Index 1 is the account-number column left by the removals above. The textbox's
                ' Leave handler resolves it once focus moves on.
                DirectCast(sender, TextBox).Text = R(1)
            End If
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Disabled so the report cannot be started twice while it runs. The Finally block
            ' enables it again.
            btnOk.Enabled = False
            Dim da As New SqlClient.SqlDataAdapter, dasum As New SqlClient.SqlDataAdapter
            Dim r As DataRow
            Dim dt As New DataTable
            dasum.SelectCommand = New SqlClient.SqlCommand
            ' Sums FinalAmount for each interest account and type, over rows marked Calculated and
            ' HasFinalAmount, for the same type and range. The result dt is read only in total
            ' mode, to fill finalAmount.
            dasum.SelectCommand.CommandText = "SELECT InterestAccount, SUM(FinalAmount) AS FinalAmount,cmnCustomersInterestDetails.Type FROM cmnCustomersInterestDetails "
            dasum.SelectCommand.CommandText &= "INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
            dasum.SelectCommand.CommandText &= "WHERE (Calculated = 1) AND (HasFinalAmount = 1) AND cmnCustomersInterestHeader.InterestAccountType=@Type "
            dasum.SelectCommand.CommandText &= "AND cmnCustomersInterestDetails.Date Between @Date And @ToDate "
            dasum.SelectCommand.CommandText &= "Group by cmnCustomersInterestDetails.InterestAccount,cmnCustomersInterestDetails.Type"
            dasum.SelectCommand.Parameters.Add("@Date", dtDate.Value.Date)
            dasum.SelectCommand.Parameters.Add("@ToDate", dtToDate.Value.Date)
            dasum.SelectCommand.Parameters.Add("@Type", cmbAccType.SelectedValue)
            dasum.SelectCommand.Connection = cnPririnor
            dasum.Fill(dt)
            ' da gets its own parameter objects because a SqlParameter can belong to only one
            ' command's collection at a time.
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = cnPririnor
            da.SelectCommand.Parameters.Add("@Date", dtDate.Value.Date)
            da.SelectCommand.Parameters.Add("@ToDate", dtToDate.Value.Date)
            da.SelectCommand.Parameters.Add("@Type", cmbAccType.SelectedValue)

            Dim cmdText, rptName As String
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass
            ' Total mode groups by account and type over the whole range. Detail mode also groups
            ' by Date, giving one row per account, type and day. In both modes finalAmount starts
            ' as a float 0 placeholder.
            If chkTotal.Checked Then
                cmdText = "SELECT '' AS AccNo, cmnCustomersInterestDetails.InterestAccount, SUM(cmnCustomersInterestDetails.Amount) AS InterestAmount,"
                cmdText &= "cmnCustomersInterestDetails.Type,'' as TypeName, CONVERT(float, 0) AS finalAmount, accAccounts.NameAr, accAccounts.NameEn "
                cmdText &= "FROM cmnCustomersInterestDetails INNER JOIN "
                cmdText &= "accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account INNER JOIN "
                cmdText &= "cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
                cmdText &= "WHERE (cmnCustomersInterestDetails.Calculated = 1) AND (cmnCustomersInterestHeader.InterestAccountType = @Type) AND "
                ' Checked selects rows with Status below 2. Unchecked selects only Status 2.
                If chkCalculated.Checked Then
                    cmdText &= "(cmnCustomersInterestDetails.Status < 2) "
                Else
                    cmdText &= "(cmnCustomersInterestDetails.Status = 2) "
                End If
                If chkCustomer.Checked Then
                    cmdText &= "AND cmnCustomersInterestDetails.InterestAccount=@Account "
                    ' @Account is added only when the query text uses it. AccountID is set by
                    ' txtAccount_Leave and is 0 when no account is accepted.
                    da.SelectCommand.Parameters.Add("@Account", AccountID)
                End If
                cmdText &= "AND cmnCustomersInterestDetails.Date Between @Date And @ToDate "
                cmdText &= "GROUP BY cmnCustomersInterestDetails.InterestAccount, cmnCustomersInterestDetails.Type, accAccounts.NameAr, accAccounts.NameEn, "
                cmdText &= "cmnCustomersInterestHeader.InterestAccountType"
                rptName = "rptTotalCustomersInterestReport"
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    rpt = New rptCustomersInterestReport
                Else
                    rpt = New rptCustomersInterestReport
                End If
            Else
                cmdText = "SELECT '' AS AccNo, cmnCustomersInterestDetails.InterestAccount, SUM(cmnCustomersInterestDetails.Amount) AS InterestAmount,"
                cmdText &= "cmnCustomersInterestDetails.Type,'' as TypeName, CONVERT(float, 0) AS finalAmount, accAccounts.NameAr, accAccounts.NameEn,cmnCustomersInterestDetails.[Date] "
                cmdText &= "FROM cmnCustomersInterestDetails INNER JOIN "
                cmdText &= "accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account INNER JOIN "
                cmdText &= "cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
                cmdText &= "WHERE (cmnCustomersInterestDetails.Calculated = 1) AND (cmnCustomersInterestHeader.InterestAccountType = @Type) AND "
                If chkCalculated.Checked Then
                    cmdText &= "(cmnCustomersInterestDetails.Status < 2) "
                Else
                    cmdText &= "(cmnCustomersInterestDetails.Status = 2) "
                End If
                If chkCustomer.Checked Then
                    cmdText &= "AND cmnCustomersInterestDetails.InterestAccount=@Account "
                    da.SelectCommand.Parameters.Add("@Account", AccountID)
                End If
                cmdText &= "AND cmnCustomersInterestDetails.Date Between @Date And @ToDate "
                cmdText &= "GROUP BY cmnCustomersInterestDetails.InterestAccount, cmnCustomersInterestDetails.Type, accAccounts.NameAr, accAccounts.NameEn, "
                cmdText &= "cmnCustomersInterestHeader.InterestAccountType,cmnCustomersInterestDetails.[Date]"
                rptName = "rptCustomersInterestReport"
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    rpt = New rptCustomersInterestDetailsReport
                Else
                    rpt = New rptCustomersInterestDetailsReport
                End If
            End If
            da.SelectCommand.CommandText = cmdText

            ' Fill appends to an existing table. The Clear here and after the report runs keeps
            ' one run's rows out of the next.
            If dsReports.Tables.Contains(rptName) Then dsReports.Tables(rptName).Clear()
            da.Fill(dsReports, rptName)
            prog.Visible = True
            prog.Value = 0
            prog.Maximum = dsReports.Tables(rptName).Rows.Count
            ' Opened for writing because the loop below overwrites these columns in place.
            dsReports.Tables(rptName).Columns("AccNo").ReadOnly = False
            dsReports.Tables(rptName).Columns("TypeName").ReadOnly = False
            dsReports.Tables(rptName).Columns("FinalAmount").ReadOnly = False
            dsReports.Tables(rptName).Columns("InterestAmount").ReadOnly = False
            For Each r In dsReports.Tables(rptName).Rows
                ' AccNo arrives as an empty string from the query and is replaced with the
                ' account's number from clsacc.
                r("AccNo") = clsacc.GetAccountNumber(r("InterestAccount"))
                If chkTotal.Checked Then
                    ' The filter is built from the row's own numeric values, for example
                    ' "InterestAccount=1500 AND Type=1". GetUpperBound(0) > -1 means at least one
                    ' sum row matched, and the first match's FinalAmount is copied across.
                    If dt.Select("InterestAccount=" & r("InterestAccount") & " AND Type=" & r("Type")).GetUpperBound(0) > -1 Then
                        r("FinalAmount") = dt.Select("InterestAccount=" & r("InterestAccount") & " AND Type=" & r("Type"))(0)("FinalAmount")
                    End If
                End If
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    Select Case r("Type")
                        Case Common.clsBankAccounts.InterestTransactionType.Debit
                            r("TypeName") = "فائدة مدينة"
                        Case Common.clsBankAccounts.InterestTransactionType.Credit
                            r("TypeName") = "فائدة دائنة"
                            ' Credit rows are shown negated. An interest of 250 becomes -250, and
                            ' a copied final amount of 40 becomes -40. In detail mode finalAmount
                            ' is still 0, so it stays 0.
                            r("InterestAmount") = -1 * r("InterestAmount")
                            r("FinalAmount") = -1 * r("FinalAmount")
                        Case Common.clsBankAccounts.InterestTransactionType.CreditCommissions
                            r("TypeName") = "عمولات تجاوز"
                    End Select
                Else
                    Select Case r("Type")
                        Case Common.clsBankAccounts.InterestTransactionType.Debit
                            r("TypeName") = "Debit Interest"
                        Case Common.clsBankAccounts.InterestTransactionType.Credit
                            r("TypeName") = "Credit Interest"
                            r("InterestAmount") = -1 * r("InterestAmount")
                            r("FinalAmount") = -1 * r("FinalAmount")
                        Case Common.clsBankAccounts.InterestTransactionType.CreditCommissions
                            r("TypeName") = "Credit Commission"
                    End Select
                End If
                ' With suppression on, a row whose interest and final amount are both 0 is
                ' removed. Whether suppression is on or off, chkEditedInterest also removes rows
                ' whose finalAmount is 0.
                If chkSupressIfZero.Checked Then
                    If CBool(r("InterestAmount") = 0 And r("finalamount") = 0) Then
                        ' The rows were accepted by Fill, so Delete only marks them Deleted. They
                        ' stay in the collection, and the For Each goes on undisturbed.
                        r.Delete()
                    ElseIf chkEditedInterest.Checked = True AndAlso r("finalAmount") = 0 Then
                        r.Delete()
                    End If
                Else
                    ' chkEditedInterest can only be checked in total mode (see
                    ' chkTotal_CheckedChanged). In detail mode finalAmount is always 0, so this
                    ' rule would otherwise remove every row.
                    If chkEditedInterest.Checked = True AndAlso r("finalAmount") = 0 Then
                        r.Delete()
                    End If
                End If
                prog.Value += 1
                ' Lets the progress bar repaint during long runs. Re-entry through the button is
                ' blocked because it stays disabled.
                System.Windows.Forms.Application.DoEvents()
            Next
            rpt.Database.Tables(rptName).SetDataSource(dsReports)
            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.English Then
                ' Formula text is a quoted literal, so the selected type's display text is placed
                ' inside single quotes.
                rpt.DataDefinition.FormulaFields("ReportTitle").Text = "'Interest Report - " & cmbAccType.Text & "'"
            Else
                rpt.DataDefinition.FormulaFields("ReportTitle").Text = "'كشف بالفائدة - " & cmbAccType.Text & "'"
            End If
            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                rpt.DataDefinition.FormulaFields("Firm").Text = "'" & Common.clsCommon.SystemSettings.Firm & "'"
            Else
                rpt.DataDefinition.FormulaFields("Firm").Text = "'" & Common.clsCommon.SystemSettings.FirmEn & "'"
            End If
            rpt.DataDefinition.FormulaFields("UserID").Text = "'" & CurrentUser.UserId & "'"
            ' Uses the digit value stored by cmbAccType_SelectedIndexChanged for the selected
            ' type, not the one derived from the customer account.
            rpt.DataDefinition.FormulaFields("NoDigits").Text = CurrencyDig
            If chkToPrinter.Checked Then
                rpt.PrintToPrinter(1, False, 0, 0)
                rpt.Close()
                rpt.Dispose()
            Else
                CrystalReportViewer1.DisplayGroupTree = False
                ' The previous report is closed only after the viewer has the new one, so the
                ' viewer never holds a disposed document.
                Dim oldRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                CrystalReportViewer1.ReportSource = rpt
                If oldRpt IsNot Nothing Then
                    oldRpt.Close()
                    oldRpt.Dispose()
                End If
            End If
            ' Pairs with the Clear before Fill, so the next run starts from an empty table.
            dsReports.Tables(rptName).Clear()
            ' Records the report run in the log through the current user object.
            CommonUser.AddLogFile(Me, CommonUser, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            btnOk.Enabled = True
            prog.Visible = False
        End Try
    End Sub

    Private Sub cmbAccType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAccType.SelectedIndexChanged
        Try
            If cmbAccType.Text <> "" Then
                ' Looks up the selected type by its ID. The empty-text check skips the lookup when
                ' nothing is selected, and the code takes the first matching row.
                Dim R() As DataRow = dsLookup.Tables("cmnCustomerInterestAccountTypes").Select("ID=" & cmbAccType.SelectedValue)
                CurrencyDig = R(0)("Currency")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub chkCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomer.CheckedChanged
        ' Unchecking clears the account and its labels and resets AccountID, so a later report
        ' cannot filter on an old account.
        If chkCustomer.Checked Then
            txtAccount.Enabled = True
        Else
            txtAccount.Text = ""
            txtAccount.Enabled = False
            AccountID = 0
            lblAccSymbol.Text = ""
            lblAccountName.Text = ""
        End If
    End Sub

    Private Sub chkTotal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTotal.CheckedChanged
        ' Final amounts are filled only in total mode, so the edited-interest filter is allowed
        ' only there and is forced off when total mode is turned off.
        If chkTotal.Checked Then
            chkEditedInterest.Enabled = True
        Else
            chkEditedInterest.Enabled = False
            chkEditedInterest.Checked = False
        End If
    End Sub
End Class
