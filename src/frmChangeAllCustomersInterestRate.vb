' Sets one interest rate and year-day basis, for credit, debit or both, on the customer interest
' records of the chosen interest account type. The load handler points cnPririnor at the
' accounting database and fills the interest account type lookup. The key-press and leave handlers
' keep the boxes numeric, and each check box enables its own pair of boxes. The update button runs
' ValidateTxt and reads the margin account mapping and the affected customer accounts. It then
' writes every change in one transaction on cnPririnor, so a failing statement undoes all of them,
' and debit changes can also reach the margin customer tables.
Imports Common.clsCommon
Imports System.Data.SqlClient
Public Class frmChangeAllCustomersInterestRate
    Inherits Common.frmGeneralForm
    Dim clsCom As New Common.clsCommon
    ''' <summary>
    ''' btnUpdate calls AddLogFile on this object after the commit, so it must be set through
    ''' CurrentUser before the update button is used.
    ''' </summary>
    Dim CommonUser As Common.clsSecurity
    Public Property CurrentUser() As Common.clsSecurity
        Get
            Return CommonUser
        End Get
        Set(ByVal Value As Common.clsSecurity)
            CommonUser = Value
        End Set
    End Property
    Private Sub frmChangeAllCustomersInterestRate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            ' The extra accounting connection replaces the existing connection string only when
            ' related databases are enabled and that setting is not empty.
            If clsCommon.SystemSettings.HasRelatedDataBases Then
                If clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                    cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
                End If
            End If
            ' The password is appended whichever connection string ends up in use.
            cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword
            daInterestAccountTypes.Fill(dsLookup)

        Catch ex As Exception
            ' A load failure is only shown to the user, and the form stays open without the lookup
            ' data.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDbDays.KeyPress, txtCrDays.KeyPress
        ' The day boxes pass False and an empty text to CheckNumbersKey, and any key it rejects is
        ' swallowed by setting Handled.
        If clsCom.CheckNumbersKey(e.KeyChar, False, "") = False Then
            e.Handled = True
            Exit Sub
        End If
        e.Handled = False
    End Sub
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDBRate.KeyPress, txtCrRate.KeyPress, txtExcessFees.KeyPress, txtFacilities.KeyPress, txtCreditLimit.KeyPress
        ' The rate and amount boxes pass True and their current text, unlike the day boxes.
        If Not clsCom.CheckNumbersKey(e.KeyChar, True, CType(sender, TextBox).Text) Then
            e.Handled = True
            Exit Sub
        End If
        e.Handled = False
    End Sub
    ''' <summary>
    ''' Only the ticked sections are checked: days must be above zero, and the rate must lie between
    ''' 0 and 100 inclusive. Each failing box gets an Arabic or English ErrorProvider message, and
    ''' each passing box has its message cleared. HasError latches any failure, while IsValid
    ''' reflects only the last check run. So the result is True only when at least one section is
    ''' ticked and none of its checks fails; with both boxes unticked, IsValid stays False and the
    ''' update stops silently.
    ''' </summary>
    Private Function ValidateTxt() As Boolean
        Dim IsValid As Boolean
        Dim HasError As Boolean
        Try
            If chkCrInterest.Checked Then
                ' Val reads only the leading number, so "abc" gives 0 and fails, while "30x" gives
                ' 30 and passes.
                If Val(txtCrDays.Text) <= 0 Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        errProv.SetError(txtCrDays, "خطأ في عدد الايام")
                    Else
                        errProv.SetError(txtCrDays, "Invalid number of days")
                    End If

                    IsValid = False
                    HasError = True
                Else
                    errProv.SetError(txtCrDays, "")
                    IsValid = True
                End If
                ' For example, 100 passes, while 100.5 and -1 fail.
                If Val(txtCrRate.Text) > 100 Or Val(txtCrRate.Text) < 0 Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        errProv.SetError(txtCrRate, "الفائدة يجب ان تكون ضمن الحد المسموح")
                    Else
                        errProv.SetError(txtCrRate, "Interest out of range")
                    End If

                    IsValid = False
                    HasError = True
                Else
                    errProv.SetError(txtCrRate, "")
                    IsValid = True
                End If
            End If
            If chkDr.Checked Then
                If Val(txtDbDays.Text) <= 0 Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        errProv.SetError(txtDbDays, "خطأ في عدد الايام")
                    Else
                        errProv.SetError(txtDbDays, "Invalid number of days")
                    End If

                    IsValid = False
                    HasError = True
                Else
                    errProv.SetError(txtDbDays, "")

                    IsValid = True
                End If
                If Val(txtDBRate.Text) > 100 Or Val(txtDBRate.Text) < 0 Then
                    If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        errProv.SetError(txtDBRate, "الفائدة يجب ان تكون ضمن الحد المسموح")
                    Else
                        errProv.SetError(txtDBRate, "Interest out of range")
                    End If

                    IsValid = False
                    HasError = True
                Else
                    errProv.SetError(txtDBRate, "")
                    IsValid = True
                End If
            End If


            Return IsValid And Not HasError

        Catch ex As Exception
            ' After an exception the function returns the default False, so the update stops.
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' tras stays Nothing until BeginTransaction, and the Catch uses that to decide whether to
        ' roll back.
        Dim tras As SqlClient.SqlTransaction
        ' Set when a debit change is skipped for a margin account, and it picks the final message.
        Dim OtherChildsExists As Boolean
        Try

            If Not ValidateTxt() Then Exit Sub
            Dim tbDynamicAccounts As New DataTable
            Dim AccountsAdapter As New SqlClient.SqlDataAdapter
            Dim AccountsComm As New SqlClient.SqlCommand
            Dim tb As New DataTable
            ' Maps each margin parent node to whether it is the local market margin node or an
            ' international one.
            tbDynamicAccounts.Columns.Add("Node", GetType(Integer))
            tbDynamicAccounts.Columns.Add("IsLocal", GetType(Boolean))
            AccountsComm.Parameters.Clear()
            AccountsComm.CommandType = CommandType.StoredProcedure
            AccountsComm.CommandText = "GetMarketAccount"
            AccountsComm.Connection = cnPririnor
            ' The stored procedure returns the account mapped to margin customer accounts for the
            ' configured market.
            AccountsComm.Parameters.Add("@market", clsCommon.SystemSettings.ASE_Market)
            AccountsComm.Parameters.Add("@accountType", Common.clsASEMarketAccounts.CustomerAccounts.Margin)
            cnPririnor.Open()
            Dim dr As SqlDataReader
            dr = AccountsComm.ExecuteReader
            Dim drAccount As DataRow
            ' A missing row and a null Account both mean no mapping exists.
            If dr.Read = True Then
                If IsDBNull(dr("Account")) Then
                    dr.Close()
                    MessageBox.Show("Please Perform Account Mapping First")
                    Exit Sub
                Else
                    ' The mapped account must be a node that does not create child accounts;
                    ' otherwise the update stops.
                    If dr("AccountIsNode") = False Or dr("CreateChildAccout") = True Then
                        MessageBox.Show("Incorrect Account Mapping")
                        Exit Sub
                    End If


                    drAccount = tbDynamicAccounts.NewRow
                    drAccount.Item("Node") = dr("Account")
                    ' The market's margin node is the local margin node; the marginable
                    ' international nodes are appended below with IsLocal 0, giving the loop a
                    ' Node-to-market lookup.
                    drAccount.Item("IsLocal") = 1
                    tbDynamicAccounts.Rows.Add(drAccount)
                End If
            Else
                dr.Close()
                MessageBox.Show("Please Perform Account Mapping First")
                Exit Sub
            End If


            ' The reader is closed before the connection runs another command, since a
            ' SqlConnection allows only one open reader by default.
            dr.Close()
            AccountsComm.CommandType = CommandType.Text
            ' CONVERT(bit, 0) matches the Boolean IsLocal column, and Fill appends these rows
            ' after the local row.
            AccountsComm.CommandText = "SELECT Node, CONVERT(bit, 0) AS IsLocal FROM cmnInternationalAccountTypes " & _
                "WHERE (Marginable = 1)"
            AccountsAdapter.SelectCommand = AccountsComm
            AccountsAdapter.Fill(tbDynamicAccounts)
            AccountsComm.Parameters.Add("@ID", cmbAccType.SelectedValue)
            ' Parent is later matched against the margin nodes, ID is the customer key for the
            ' margin tables, and Type decides which of credit and debit apply.
            AccountsComm.CommandText = "SELECT accAccounts.Account, accAccounts.Parent, brkCustomers.ID,cmnCustomersInterest.Type "
            AccountsComm.CommandText &= "FROM cmnCustomersInterest INNER JOIN accAccounts ON cmnCustomersInterest.Account = accAccounts.Account INNER JOIN "
            AccountsComm.CommandText &= "brkCustomers ON accAccounts.AccountNumber = brkCustomers.AccountNumber "
            AccountsComm.CommandText &= "WHERE (cmnCustomersInterest.InterestAccountType = @ID)"


            ' This read happens before the transaction, and the loop works only from this
            ' snapshot.
            AccountsAdapter.Fill(tb)
            ' Clearing the command drops the lookup parameters before the credit update defines
            ' its own three.
            AccountsComm.Parameters.Clear()
            AccountsComm.CommandText = "UPDATE cmnCustomersInterest SET CreditInterest =@CreditInterest, CrInterestYearDays =@CrInterestYearDays "
            AccountsComm.CommandText &= "WHERE (Account = @Account)"
            AccountsComm.Parameters.Add("@Account", GetType(Integer))
            AccountsComm.Parameters.Add("@CreditInterest", GetType(Double))
            AccountsComm.Parameters.Add("@CrInterestYearDays", GetType(Integer))
            Dim CustomerInterest As New SqlClient.SqlCommand
            CustomerInterest.Connection = cnPririnor
            CustomerInterest.CommandText = "UPDATE cmnCustomersInterest SET DebitInterest  =@DebitInterest , DrInterestYearDays  =@DrInterestYearDays  "
            CustomerInterest.CommandText &= "WHERE (Account = @Account)"
            CustomerInterest.Parameters.Add("@Account", GetType(Integer))
            CustomerInterest.Parameters.Add("@DebitInterest", GetType(Double))
            CustomerInterest.Parameters.Add("@DrInterestYearDays", GetType(Integer))

            Dim MarginComm As New SqlClient.SqlCommand
            MarginComm.Connection = cnPririnor
            MarginComm.CommandText = "UPDATE cmnMarginCustomers SET Interest = @Interest WHERE (Customer = @Customer)"
            MarginComm.Parameters.Add("@Interest", GetType(Double))
            MarginComm.Parameters.Add("@Customer", GetType(Integer))

            Dim InterMarginComm As New SqlClient.SqlCommand
            InterMarginComm.Connection = cnPririnor
            ' The update is limited to account types whose Node is the customer's parent account,
            ' so other international margin nodes keep their rates.
            InterMarginComm.CommandText = "UPDATE cmnInternationalMarginCustomers SET Interest = @Interest WHERE (Customer = @Customer) AND (AccountType IN "
            InterMarginComm.CommandText &= "(SELECT ID FROM cmnInternationalAccountTypes WHERE (Node = @Node)))"


            InterMarginComm.Parameters.Add("@Interest", GetType(Double))
            InterMarginComm.Parameters.Add("@Customer", GetType(Integer))
            InterMarginComm.Parameters.Add("@Node", GetType(Integer))
            tras = cnPririnor.BeginTransaction
            ' Once BeginTransaction is called, every command run on cnPririnor must carry this
            ' transaction or SqlClient throws, so all four commands are enlisted before the loop.
            ' The lookup reads above ran before the transaction and are not part of it.
            AccountsComm.Transaction = tras
            CustomerInterest.Transaction = tras
            MarginComm.Transaction = tras
            InterMarginComm.Transaction = tras
            For Each drAccount In tb.Rows

                'Change credit interest diretly
                If chkCrInterest.Checked Then
                    ' Credit is applied only to rows of type Credit or Both; Debit rows are left
                    ' alone here.
                    If drAccount.Item("Type") = Common.clsBankAccounts.InterestCalculationTypes.Credit _
                    Or drAccount.Item("Type") = Common.clsBankAccounts.InterestCalculationTypes.Both Then
                        AccountsComm.Parameters.Item("@Account").Value = drAccount.Item("Account")
                        ' The box texts go in as strings and are converted to the parameter types
                        ' on execution, so a text that cannot convert raises an error and rolls
                        ' everything back.
                        AccountsComm.Parameters.Item("@CreditInterest").Value = txtCrRate.Text
                        AccountsComm.Parameters.Item("@CrInterestYearDays").Value = txtCrDays.Text
                        AccountsComm.ExecuteNonQuery()
                    End If
                End If
                'debit interest 
                If chkDr.Checked Then
                    If drAccount.Item("Type") = Common.clsBankAccounts.InterestCalculationTypes.Debit _
                    Or drAccount.Item("Type") = Common.clsBankAccounts.InterestCalculationTypes.Both Then
                        ' With this setting on, accounts whose parent is a margin node are flagged
                        ' and skipped, and only the other accounts get the debit change.
                        If Common.clsCommon.SystemSettings.DontChangeAllMarginInterest Then
                            Dim drResult() As DataRow

                            ' The filter becomes, for example, "Node=1200"; a null Parent fails
                            ' the Integer cast and rolls back every change.
                            drResult = tbDynamicAccounts.Select("Node=" & CType(drAccount.Item("Parent"), Integer))
                            ' An upper bound of -1 means Select found no matching node.
                            If drResult.GetUpperBound(0) = -1 Then
                                CustomerInterest.Parameters.Item("@Account").Value = drAccount.Item("Account")
                                CustomerInterest.Parameters.Item("@DebitInterest").Value = txtDBRate.Text
                                CustomerInterest.Parameters.Item("@DrInterestYearDays").Value = txtDbDays.Text
                                CustomerInterest.ExecuteNonQuery()
                            Else
                                OtherChildsExists = True
                            End If
                        Else



                            ' With the setting off, every debit row is updated, and customers
                            ' under a margin node also get the rate written to a margin table.
                            CustomerInterest.Parameters.Item("@Account").Value = drAccount.Item("Account")
                            CustomerInterest.Parameters.Item("@DebitInterest").Value = txtDBRate.Text
                            CustomerInterest.Parameters.Item("@DrInterestYearDays").Value = txtDbDays.Text
                            CustomerInterest.ExecuteNonQuery()

                            Dim drResult() As DataRow
                            drResult = tbDynamicAccounts.Select("Node=" & CType(drAccount.Item("Parent"), Integer))
                            If drResult.GetUpperBound(0) > -1 Then
                                ' A parent equal to the market margin node updates
                                ' cmnMarginCustomers for that customer ID. A parent equal to a
                                ' marginable international node updates
                                ' cmnInternationalMarginCustomers, limited to that node.
                                If CType(drResult(0)("IsLocal"), Boolean) Then
                                    MarginComm.Parameters.Item("@Interest").Value = txtDBRate.Text
                                    MarginComm.Parameters.Item("@Customer").Value = drAccount.Item("ID")
                                    MarginComm.ExecuteNonQuery()
                                Else
                                    InterMarginComm.Parameters.Item("@Interest").Value = txtDBRate.Text
                                    InterMarginComm.Parameters.Item("@Customer").Value = drAccount.Item("ID")
                                    InterMarginComm.Parameters.Item("@Node").Value = drAccount.Item("Parent")
                                    InterMarginComm.ExecuteNonQuery()
                                End If
                            End If
                        End If
                    End If
                End If

            Next
            ' The commit comes only after every row has been processed; any earlier exception
            ' reaches the rollback.
            tras.Commit()
            CommonUser.AddLogFile(Me, CommonUser, Nothing)

            ' "MarginAccount" tells the user that some debit changes were skipped.
            If OtherChildsExists Then
                MessageBox.Show("MarginAccount")
            Else
                MessageBox.Show("DONE")

            End If
        Catch ex As Exception
            ' Rolls back only when the transaction was actually started.
            If Not tras Is Nothing Then tras.Rollback()
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on every path, including the early exits after the mapping checks, so the
            ' connection is always closed.
            cnPririnor.Close()
        End Try
    End Sub

    Private Sub txtCrDays_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDbDays.Leave, txtCrDays.Leave
        Try
            ' The day text is rounded to a whole number: "2.5" becomes 2 and "3.5" becomes 4 by
            ' round-to-even, and an empty box becomes 0. Any error is swallowed and leaves the
            ' text as it was.
            CType(sender, TextBox).Text = CType(System.Math.Round(Val(CType(sender, TextBox).Text)), Integer)
        Catch ex As Exception
        End Try


    End Sub

    Private Sub txtCreditLimit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFacilities.Leave, txtExcessFees.Leave, txtDBRate.Leave, txtCrRate.Leave, txtCreditLimit.Leave
        Try
            ' The text is replaced by its leading number, so "12.50" becomes 12.5 and "7abc"
            ' becomes 7.
            CType(sender, TextBox).Text = Val(CType(sender, TextBox).Text)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' ValidateTxt and the update loop test the same check box, so disabled debit boxes are neither
    ''' validated nor applied.
    ''' </summary>
    Private Sub chkDr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDr.CheckedChanged
        If chkDr.Checked Then
            txtDbDays.Enabled = True
            txtDBRate.Enabled = True
        Else
            txtDbDays.Enabled = False
            txtDBRate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ValidateTxt and the update loop test the same check box, so disabled credit boxes are
    ''' neither validated nor applied.
    ''' </summary>
    Private Sub chkCrInterest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCrInterest.CheckedChanged
        If chkCrInterest.Checked Then
            txtCrDays.Enabled = True
            txtCrRate.Enabled = True
        Else
            txtCrDays.Enabled = False
            txtCrRate.Enabled = False
        End If
    End Sub
End Class
