' Lets a user review and override the final amounts of pending customer interest or commission for
' one chart of accounts, interest account type and interest type, then store the overrides. Load
' sets up the connection, the type list, the lookups and the clsacc helper. btnFill loads net
' amounts per interest account with the final amounts already stored and shows the remainder in
' the grid. btnSave writes only the rows edited since that fill, inside one transaction.
' ForAccounts switches both queries from stored procedures to inline SQL limited to the Accounts
' list, and PostDate picks which stored final amounts are read back.
Imports System.Data.SqlClient


Public Class frmChangeCustomersInterest
    Inherits Common.frmGeneralForm
    ''' <summary>
    ''' Built by the chart handler and used in btnFill to turn each interest account ID into its
    ''' display account number, so it must exist before Fill is pressed.
    ''' </summary>
    Dim clsacc As Common.clsAccounts
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Load assigns its Connection. Save
    ''' uses it for the pass-level check and the entry log.
    ''' </summary>
    Private CommonUser As Common.clsSecurity
    Public Property CurrentUser() As common.clsSecurity
        Get
            CurrentUser = CommonUser
        End Get
        Set(ByVal Value As common.clsSecurity)
            CommonUser = Value
        End Set
    End Property

    Dim Post_date As Date
    Public WriteOnly Property PostDate() As Date
        Set(ByVal Value As Date)
            Post_date = Value
        End Set
    End Property

    Dim For_Accounts As Boolean
    Public WriteOnly Property ForAccounts() As Boolean
        Set(ByVal Value As Boolean)
            For_Accounts = Value
        End Set
    End Property

    ''' <summary>
    ''' Comma-separated account IDs. They pass through SafeAccountList before being spliced into the
    ''' inline SQL.
    ''' </summary>
    Dim mAccounts As String
    Public WriteOnly Property Accounts() As String
        Set(ByVal Value As String)
            mAccounts = Value
        End Set
    End Property


    Dim clsCom As New Common.clsCommon
    ''' <summary>
    ''' Holds the stored final amounts per interest account. It is reused and cleared on each fill.
    ''' </summary>
    Dim dtFinal As New DataTable
    Private Sub frmChangeCustomersInterest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            If Common.clsCommon.SystemSettings.HasRelatedDataBases Then
                If Common.clsCommon.SystemSettings.ExtraAccountingDataConnection = "" Then
                Else
                    Me.cnPririnor.ConnectionString = Common.clsCommon.SystemSettings.ExtraAccountingDataConnection
                End If
            End If
            ' The password is appended after the optional connection switch, so it applies to
            ' whichever connection string is in use.
            Me.cnPririnor.ConnectionString = Me.cnPririnor.ConnectionString & ";password=" & Common.clsCommon.SystemSettings.DataSourcePassword
            ' The item order matters: the selected index is sent as @Type, and the inline SQL maps
            ' 0, 1 and 2 to DebitInterest, CreditInterest and ExcessInterest.
            If common.clsCommon.SystemSettings.CurentLanguage = 0 Then
                cmbType.Items.Add("فوائد مدينة")
                cmbType.Items.Add("فوائد دائنة")
                cmbType.Items.Add("عمولات تجاوز")
            Else
                cmbType.Items.Add("Debit Interest")
                cmbType.Items.Add("Credit Interest")
                cmbType.Items.Add("Credit Commission")
            End If
            CommonUser.Connection = cnPririnor
            ' Hooking the final-amount cell's text box through the WithEvents field routes its
            ' keystrokes to col_KeyPress.
            col = Me.colFinalAmount.TextBox
            clsCom.Connection = cnPririnor
            ' The lookups are filled before the handler call below, because that handler reads the
            ' chart combo's SelectedValue.
            Me.daChartsOfAccounts.Fill(Me.dsLookup)
            Me.daInterestAccountTypes.Fill(Me.dsLookup)
            Me.cmbType.SelectedIndex = 0
            Me.cmbChartOfAccounts_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only when called, as Load does. clsacc therefore reflects
    ''' the chart selected at that moment.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        clsacc = New Common.clsAccounts(CInt(Me.cmbChartOfAccounts.SelectedValue), cnPririnor, Date.Now, common.clsCommon.SystemSettings.AccountSeperator, 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub

    Dim WithEvents dt_Sort As New DataTable

    Dim WithEvents col As DataGridTextBox

    ''' <summary>
    ''' Keeps only entries that parse as whole numbers, after trimming spaces and single quotes. For
    ''' example "12, '34',x" gives "12,34". Null or no valid entries gives an empty string.
    ''' </summary>
    Private Function SafeAccountList(ByVal list As String) As String
        Dim ids As New List(Of String)
        If list Is Nothing Then Return ""
        For Each part As String In list.Split(","c)
            Dim id As Long
            If Long.TryParse(part.Trim().Trim("'"c), id) Then ids.Add(id.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", ids)
    End Function

    Private Sub btnFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFill.Click
        Try
            ' The button is disabled because Application.DoEvents in the loop below could
            ' otherwise let a second click start another fill.
            btnFill.Enabled = False

            ' dt_Sort refers to the same dataset table that daInterest fills below, so the grid
            ' shows the filled rows directly.
            Me.dt_Sort = Me.dsInterest.Tables("cmnCustomersInterest_SelectInterest")
            dt_Sort.DefaultView.AllowNew = False
            dt_Sort.DefaultView.AllowDelete = False
            dt_Sort.DefaultView.ApplyDefaultSort = True

            dg.DataSource = dt_Sort

            colAmount.Format = "###0.000"
            colFinalAmount.Format = "###0.000"

            ' Parameters are re-added on every click, so clearing them first keeps duplicate names
            ' from accumulating.
            daInterest.SelectCommand.Parameters.Clear()
            If For_Accounts Then
                Dim st As String
                st = "SELECT '' AS accountNo, accAccounts.Account, accAccounts.NameAr, accAccounts.NameEn,"
                st = st & "Round(SUM(cmnCustomersInterestDetails.Amount),cmnCurrencies.NumberOfDigits) AS NetAmount,MAX(cmnCustomersInterestDetails.[Date]) AS LAstDate,"
                st = st & "0 as FinalAmount, cmnCustomersInterestDetails.InterestAccount,cmnCurrencies.NumberOfDigits,accAccounts.AccountNumber "
                st = st & "FROM  cmnCustomersInterestDetails INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account "
                st = st & "INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
                st = st & "INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency WHERE (cmnCustomersInterestDetails.Type = @Type) "
                st = st & "AND (cmnCustomersInterestHeader.ChartOfAccount = @Chart) AND  (cmnCustomersInterestDetails.Status = 1) "
                st = st & "AND (cmnCustomersInterestHeader.Status = 0) AND (cmnCustomersInterestHeader.InterestAccountType=@AccType) "
                st = st & "AND (cmnCustomersInterestDetails.InterestAccount in (" & SafeAccountList(mAccounts) & ")) GROUP BY accAccounts.Account, accAccounts.NameAr, accAccounts.NameEn, cmnCustomersInterestDetails.Type, "
                st = st & "cmnCustomersInterestDetails.InterestAccount,cmnCurrencies.NumberOfDigits,accAccounts.AccountNumber "
                ' Accounts whose rounded net amount is zero are left out of the grid.
                st = st & "Having Round(SUM(cmnCustomersInterestDetails.Amount),cmnCurrencies.NumberOfDigits) <>0 ORDER BY accAccounts.AccountNumber"
                Me.daInterest.SelectCommand.CommandType = CommandType.Text
                Me.daInterest.SelectCommand.CommandText = st
            Else
                Me.daInterest.SelectCommand.CommandType = CommandType.StoredProcedure
                Me.daInterest.SelectCommand.CommandText = "cmnCustomersInterest_SelectInterest"
            End If
            Me.daInterest.SelectCommand.Parameters.Add("@Type", Me.cmbType.SelectedIndex)
            Me.daInterest.SelectCommand.Parameters.Add("@Chart", Me.cmbChartOfAccounts.SelectedValue)
            Me.daInterest.SelectCommand.Parameters.Add("@AccType", Me.cmbAccType.SelectedValue)
            ' Clearing before the fill keeps a repeated Fill from appending to the previous rows.
            Me.dsInterest.Tables("cmnCustomersInterest_SelectInterest").Clear()
            daInterest.Fill(dsInterest, "cmnCustomersInterest_SelectInterest")

            ' A second query reads the final amounts stored at Post_date for the same type, chart
            ' and account type. These are matched to the grid rows by InterestAccount.
            Dim daTemp As New SqlDataAdapter
            Dim dt As DataTable
            Dim Comm As New SqlCommand
            Comm.Connection = cnPririnor
            If For_Accounts Then
                Comm.CommandType = CommandType.Text
                Dim st As String
                st = "SELECT  cmnCustomersInterestDetails.InterestAccount, cmnCustomersInterestDetails.FinalAmount,CASE WHEN cmnCustomersInterestDetails.Type = 0 THEN cmnCustomersInterest.DebitInterest WHEN cmnCustomersInterestDetails.Type = 1 THEN cmnCustomersInterest.CreditInterest "
                st = st & "WHEN cmnCustomersInterestDetails.Type = 2 THEN cmnCustomersInterest.ExcessInterest END AS Interest "
                st = st & "FROM cmnCustomersInterestDetails INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID "
                st = st & "INNER JOIN cmnCustomersInterest ON cmnCustomersInterestDetails.CustomerInterestID = cmnCustomersInterest.ID "
                st = st & "WHERE (cmnCustomersInterestDetails.Type = @Type) AND (cmnCustomersInterestHeader.ChartOfAccount = @Chart) "
                st = st & "AND (cmnCustomersInterestDetails.Status = 1) AND (cmnCustomersInterestHeader.Status = 0) AND (cmnCustomersInterestHeader.InterestAccountType = @AccType) "
                st = st & "AND (cmnCustomersInterestDetails.[Date] = @Date) AND (cmnCustomersInterestDetails.InterestAccount in (" & SafeAccountList(mAccounts) & "))"
                Comm.CommandText = st
            Else
                Comm.CommandType = CommandType.StoredProcedure
                Comm.CommandText = "cmnCustomersInterest_SelectInterestFinal"
            End If
            Comm.Parameters.Add("@Type", Me.cmbType.SelectedIndex)
            Comm.Parameters.Add("@Chart", Me.cmbChartOfAccounts.SelectedValue)
            Comm.Parameters.Add("@AccType", Me.cmbAccType.SelectedValue)
            ' @Date is added on both paths; the inline query filters on it.
            Comm.Parameters.Add("@Date", Post_date)

            daTemp.SelectCommand = Comm
            dtFinal.Clear()
            daTemp.Fill(dtFinal)

            ' Both columns are made writable before the loop below assigns to them.
            Me.dsInterest.Tables("cmnCustomersInterest_SelectInterest").Columns("accountNo").ReadOnly = False
            Me.dsInterest.Tables("cmnCustomersInterest_SelectInterest").Columns("FinalAmount").ReadOnly = False
            prog.Visible = True
            prog.Maximum = Me.dsInterest.Tables("cmnCustomersInterest_SelectInterest").Rows.Count
            Dim r As DataRow
            For Each r In Me.dsInterest.Tables("cmnCustomersInterest_SelectInterest").Rows
                r("accountNo") = clsacc.GetAccountNumber(r("InterestAccount"))
                ' When a stored final amount exists, the grid shows what remains after it. For
                ' example, NetAmount 120.5 with 20.5 stored gives 100. Rows without a match keep
                ' the FinalAmount the query returned.
                If dtFinal.Select("InterestAccount=" & r("InterestAccount")).GetUpperBound(0) > -1 Then
                    r("FinalAmount") = r("NetAmount") - dtFinal.Select("InterestAccount=" & r("InterestAccount"))(0)("FinalAmount")
                End If
                prog.Value += 1
                ' Lets the progress bar repaint while rows are processed.
                Application.DoEvents()
            Next
            ' Accepted after the loop's assignments to accountNo and FinalAmount, so GetChanges in
            ' btnSave_Click returns only the rows the user edited.
            dt_Sort.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The progress bar is reset and the button re-enabled whether the fill succeeds or
            ' fails.
            prog.Value = 0
            prog.Visible = False
            btnFill.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves each edited row: it resets the account's stored final amounts, then stores NetAmount
    ''' minus the entered FinalAmount on the row at LAstDate. This is the reverse of the subtraction
    ''' in btnFill.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Comm, InterestComm, GetGateway As SqlCommand
        Dim da As SqlDataAdapter
        Dim Transaction As SqlTransaction
        Try
            Dim strMsg As String
            ' When the status check returns 2, saving continues only if both settings allow it and
            ' the user passes PassLevel. Otherwise the read-only message is shown.
            If clsCom.GetSystemCurrentStatus(Common.clsCommon.SystemSettings.CurrentDate, Nothing) = 2 Then
                If common.clsCommon.SystemSettings.CanOpenClosedDay And Not common.clsCommon.SystemSettings.BackDatedEntriesOnlyForInternationalTrs Then
                    strMsg = ""
                    If Not CurrentUser.PassLevel(32768, 2, strMsg, 0, Nothing) Then Exit Sub
                Else
                    MessageBox.Show("The System Is Read Only")
                    Exit Sub
                End If
            End If
            btnSave.Enabled = False
            InterestComm = New SqlCommand
            InterestComm.Connection = Me.cnPririnor
            ' Clears the final amount on every Status 1 detail row of the account and type,
            ' whatever their date, before any new value is written.
            InterestComm.CommandText = "Update cmnCustomersInterestDetails Set HasFinalAmount=0, FinalAmount=0 Where InterestAccount=@InterestAccount AND Type=@Type AND Status=1"
            InterestComm.Parameters.Add("@InterestAccount", GetType(Integer))
            InterestComm.Parameters.Add("@Type", Me.cmbType.SelectedIndex)

            Dim dtChanges As DataTable
            ' Holds only rows edited after the AcceptChanges in btnFill, or Nothing when none were
            ' edited.
            dtChanges = Me.dt_Sort.GetChanges

            Comm = New SqlCommand
            Comm.Connection = Me.cnPririnor
            Comm.CommandText = "Update cmnCustomersInterestDetails Set HasFinalAmount=1, FinalAmount=@FinalAmount Where [Date]=@Date And InterestAccount=@InterestAccount AND Type=@Type And Status=1"
            Comm.Parameters.Add("@Date", GetType(Date))
            Comm.Parameters.Add("@FinalAmount", GetType(Double))
            Comm.Parameters.Add("@InterestAccount", GetType(Integer))
            Comm.Parameters.Add("@Type", Me.cmbType.SelectedIndex)

            GetGateway = New SqlCommand
            GetGateway.Connection = Me.cnPririnor
            ' Finds the ID of the detail row about to be updated, so that row can be written to
            ' the entry log.
            GetGateway.CommandText = "Select ID from cmnCustomersInterestDetails Where [Date]=@Date And InterestAccount=@InterestAccount AND Type=@Type And Status=1"
            GetGateway.Parameters.Add("@Date", GetType(Date))
            GetGateway.Parameters.Add("@InterestAccount", GetType(Integer))
            GetGateway.Parameters.Add("@Type", Me.cmbType.SelectedIndex)
            da = New SqlDataAdapter
            Dim dtGateway As New DataTable
            da.SelectCommand = GetGateway
            ' The connection is opened explicitly because the commands run directly. Each command
            ' gets the transaction, as SqlClient requires once a transaction is pending on the
            ' connection.
            Me.cnPririnor.Open()
            Transaction = Me.cnPririnor.BeginTransaction()
            Comm.Transaction = Transaction
            InterestComm.Transaction = Transaction
            GetGateway.Transaction = Transaction
            ' With no edited rows, nothing is executed or committed, but "Done" is still shown.
            If Not dtChanges Is Nothing Then
                Me.prog.Visible = True
                Me.prog.Maximum = dtChanges.Rows.Count
                Dim r As DataRow
                For Each r In dtChanges.Rows
                    dtGateway.Clear()
                    InterestComm.Parameters("@InterestAccount").Value = r("InterestAccount")
                    InterestComm.ExecuteNonQuery()
                    ' A row whose FinalAmount equals NetAmount is only reset, so nothing is stored
                    ' for it.
                    If r("FinalAmount") <> r("NetAmount") Then
                        GetGateway.Parameters("@Date").Value = r("LAstDate")
                        GetGateway.Parameters("@InterestAccount").Value = r("InterestAccount")
                        da.Fill(dtGateway)
                        ' A nonzero row count counts as True. The first matched row is logged
                        ' within the same transaction.
                        If dtGateway.Rows.Count Then CommonUser.AddEntryLogFile(CommonUser.UserId, "cmnCustomersInterestDetails", dtGateway.Rows(0), "ID", 1, Transaction)

                        Comm.Parameters("@Date").Value = r("LAstDate")
                        ' The value is rounded to the currency's digits. For example, NetAmount
                        ' 120.5 with 100 entered and 3 digits stores 20.5.
                        Comm.Parameters("@FinalAmount").Value = Math.Round(r("NetAmount") - r("FinalAmount"), r("NumberOfDigits"))
                        Comm.Parameters("@InterestAccount").Value = r("InterestAccount")
                        Comm.ExecuteNonQuery()
                    End If

                    prog.Value += 1
                    Application.DoEvents()
                Next
                Transaction.Commit()
            End If
            MessageBox.Show("Done")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Rollback is attempted only if BeginTransaction was reached.
            If Not Transaction Is Nothing Then Transaction.Rollback()
        Finally
            ' The connection is closed in every case, since Save opened it itself.
            Me.cnPririnor.Close()
            prog.Value = 0
            prog.Visible = False
            Me.btnSave.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Whether each key is kept depends on clsCom.CheckNumbersKey, given the key and the cell's
    ''' current text. A rejected key is marked handled so it is not typed.
    ''' </summary>
    Private Sub col_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles col.KeyPress
        If clsCom.CheckNumbersKey(e.KeyChar, True, CType(sender, TextBox).Text) Then
            e.Handled = False   'return the key to be written
        Else
            e.Handled = True    'reject the input key
        End If
    End Sub

End Class
