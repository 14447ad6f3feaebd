' Maintains per-customer interest records on top of the shared data-entry base form, which Load
' wires to stored procedures for navigation and to the cnPririnor connection. On each record
' change, PositionChanged turns the stored account IDs into numbers, names, currency symbols and a
' parent node. GetInterestRanges then loads that node's allowed rate and commission bounds into
' fields. BeforeSave checks those bounds, the currencies, the day counts and the interest
' sub-account before the base form writes. RecordUpdatedWithTransaction then posts a note voucher
' of changed values inside the same transaction and commits it, while labels carry the stored
' status, closed and facilities flags and paired handlers keep them in step with their check
' boxes.
Imports Common

Partial Class frmCustomersInterest
    Inherits Common.frmDataEntry

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Members "
    ''' <summary>
    ''' Account lookups for the selected chart, created in Load and replaced by the chart combo
    ''' handler; every account number, name, ID, node and browser dataset on this form comes through
    ''' it.
    ''' </summary>
    Private clsacc As Common.clsAccounts
    Private clsCom As New Common.clsCommon
    Private ClsL As New Utilities.clsLanguage
    Private cls_Acng As New Common.clsAccounting
    Private AccLevels As Integer
    Private NodeLevel As Integer
    ''' <summary>
    ''' Single facilities window, created once in Load, shown by btnFacilities_Click, given the
    ''' current customer on each position change and closed together with this form.
    ''' </summary>
    Private frm As frmFacilities
    ''' <summary>
    ''' Currency IDs of the customer account, the interest sub-account and the selected interest
    ''' type; BeforeSave cancels unless each account currency equals AccountCurrency.
    ''' </summary>
    Private CustomerAccountCurrency As Integer
    Private CustomerSubAccountCurrency As Integer
    Private AccountCurrency As Integer
    ''' <summary>
    ''' Node of the mapped margin investor account, read in Load only when MarginInterestType is
    ''' set; otherwise it stays 0, the same value Node takes for an empty or rejected account.
    ''' </summary>
    Private MarginNode As Integer
    ''' <summary>
    ''' Parent node IDs of the account and sub-account, found by keeping the first segment of the
    ''' number and filling the rest with zeros; Node selects the range row and the margin check, and
    ''' SubNode is -1 when no sub-account is set.
    ''' </summary>
    Private Node As Integer
    Private SubNode As Integer
    ''' <summary>
    ''' Allowed bounds read from cmnCustomersInterestNodes for Node; -1 means no row or a failed
    ''' read, and BeforeSave skips a range check whenever its minimum is -1.
    ''' </summary>
    Private MaxDrInt As Double
    Private MinDrInt As Double
    Private MaxCrInt As Double
    Private MinCrInt As Double
    Private MaxExCommission As Double
    Private MinExCommission As Double
    ''' <summary>
    ''' Rates, excess fee and line as last loaded or saved; RecordUpdatedWithTransaction compares
    ''' the entered values with these to decide which change notes to post, then moves them to the
    ''' saved figures.
    ''' </summary>
    Private OriginalCr As Double
    Private OriginalDr As Double
    Private OriginalEx As Double
    Private OriginalLine As Double
#End Region

#Region " Form Events "
    Private Sub frmCustomersInterest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string is completed first because the lookup fills, the accounting
        ' helpers and the margin query below all use cnPririnor.
        Try
            ' Setting Connections Strings for datasources
            If clsCommon.SystemSettings.HasRelatedDataBases Then
                'Account Connection String
                If clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
            End If

            ' Setting data source property
            Me.cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword
            ' These names tell the base form which table to fill and which stored procedures step
            ' between records, so they must be set before MoveFirst runs at the end of Load.
            Me.TableName = "cmnCustomersInterest_Select"
            Me.DataAdapter = daCustomersInterest
            Me.DataSet = dsCustomerInterest
            Me.Connection = cnPririnor
            Me.MoveFirstProcedure = "cmnCustomersInterest_MoveFirst"
            Me.MovePreviousProcedure = "cmnCustomersInterest_MovePrevious"
            Me.MoveNextProcedure = "cmnCustomersInterest_MoveNext"
            Me.MoveLastProcedure = "cmnCustomersInterest_MoveLast"

            ' Both lookups go into dsLookup; cmbInterestType_SelectedIndexChanged later searches
            ' it for the selected interest type's currency and symbol.
            daChartsOfAccounts.Fill(Me.dsLookup)
            daInterestAccountTypes.Fill(dsLookup)

            ' clsacc takes the chart from the combo's current selection and today's date as a
            ' short date string.
            clsacc = New Common.clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, Now.Date.ToShortDateString())

            Me.DataSourceTableName = "cmnCustomersInterest"
            Me.IdFieldName = "ID"
            Me.clsCom.Connection = Me.cnPririnor
            Me.cls_Acng.Connection = Me.cnPririnor

            frm = New frmFacilities

            ' RecordUpdatedWithTransaction commits or rolls back the transaction it receives, so a
            ' save is not finished until that handler returns.
            Me.AfterSaveTransaction = True

            ' Margin mode: the investor account mapped for the configured market must exist, must
            ' be a node and must not create child accounts; only then is MarginNode set, otherwise
            ' a message is shown and MarginNode keeps its value.
            If Common.clsCommon.SystemSettings.MarginInterestType Then
                Dim cmd As New SqlClient.SqlCommand
                cmd.Parameters.Clear()
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "GetMarketAccount"
                cmd.Connection = cnPririnor
                cmd.Parameters.Add("@market", Common.clsCommon.SystemSettings.ASE_Market)
                cmd.Parameters.Add("@accountType", clsASEMarketAccounts.CustomerAccounts.InvestorAccount)
                cnPririnor.Open()
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                If dr.Read Then
                    If dr("Account") Is DBNull.Value Then
                        dr.Close()
                        MessageBox.Show("Please Perform Account Mapping First")
                    ElseIf dr("AccountIsNode") = False Or dr("CreateChildAccout") = True Then
                        MessageBox.Show("Incorrect Account Mapping")
                        dr.Close()
                    Else
                        MarginNode = dr("Account")
                    End If
                Else
                    MessageBox.Show("Please Perform Account Mapping First")
                    dr.Close()
                End If
                dr.Close()
                cnPririnor.Close()
            End If

            ' MoveFirst loads the first record, and the interest-type handler is called directly
            ' so AccountCurrency and lblSymbol match that record before the user touches the
            ' combo.
            Me.MoveFirst()
            cmbInterestType_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on every path, including when the margin query raised before its own Close.
            cnPririnor.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Encodes the two check boxes into lblStatus as one of four State values;
    ''' lblStatus_TextChanged decodes them back, and because Checked and Text raise their events
    ''' only on a real change, the pair settles after one round.
    ''' </summary>
    Private Sub chkInterest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDBInterest.CheckedChanged, chkCrInterest.CheckedChanged
        If Me.chkDBInterest.Checked Then
            If Me.chkCrInterest.Checked Then
                Me.lblStatus.Text = InterestLibrary.clsCustomersInterest.State.DBCrInterest
            Else
                Me.lblStatus.Text = InterestLibrary.clsCustomersInterest.State.InterestOnDB
            End If
        Else
            If Me.chkCrInterest.Checked Then
                Me.lblStatus.Text = InterestLibrary.clsCustomersInterest.State.InterestOnCr
            Else
                Me.lblStatus.Text = InterestLibrary.clsCustomersInterest.State.NoInterest
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decodes lblStatus back into the two check boxes whenever its text changes; text matching
    ''' none of the four State values leaves both boxes as they are.
    ''' </summary>
    Private Sub lblStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStatus.TextChanged
        Select Case Me.lblStatus.Text
            Case InterestLibrary.clsCustomersInterest.State.NoInterest
                Me.chkDBInterest.Checked = False
                Me.chkCrInterest.Checked = False
            Case InterestLibrary.clsCustomersInterest.State.InterestOnDB
                Me.chkDBInterest.Checked = True
                Me.chkCrInterest.Checked = False
            Case InterestLibrary.clsCustomersInterest.State.InterestOnCr
                Me.chkDBInterest.Checked = False
                Me.chkCrInterest.Checked = True
            Case InterestLibrary.clsCustomersInterest.State.DBCrInterest
                Me.chkDBInterest.Checked = True
                Me.chkCrInterest.Checked = True
        End Select

    End Sub

    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Rebuilds the lookups for the selected chart, this time also passing the account
        ' separator setting.
        clsacc = New Common.clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, Date.Now, clsCommon.SystemSettings.AccountSeperator)
    End Sub

    ''' <summary>
    ''' Ctrl+F in either account box opens the account browser over the deepest chart level and
    ''' writes the chosen account number into the box that raised the key.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSubAccount.KeyDown, txtAccount.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim bi As New Common.clsBrowserItems
            Dim ch As Common.frmBrowser
            Dim test As String
            Dim selectedRow As DataRow
            Dim dt As DataTable
            Dim ds As DataSet
            Dim ind As Integer

            ds = New DataSet
            dt = New DataTable
            ch = New Common.frmBrowser

            ' Widths for the two columns that remain after the removals below.
            Dim colWidth() As Integer = {300, 125}
            test = ""

            ds = clsacc.GetDataset
            ' The table named level plus GetLevelCount is the deepest level; Clone copies only its
            ' schema and ImportRow copies the rows, so removing columns leaves the dataset from
            ' clsacc untouched.
            dt = ds.Tables("level" & clsacc.GetLevelCount()).Clone
            For Each selectedRow In ds.Tables("level" & clsacc.GetLevelCount()).Rows
                dt.ImportRow(selectedRow)
            Next

            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                dt.Columns(8).ColumnName = "رقم الحساب"
                dt.Columns(0).ColumnName = "اسم الحساب"
            Else
                dt.Columns(8).ColumnName = "Account Number"
                dt.Columns(0).ColumnName = "Account Name"
            End If

            ' Removing from the highest index down keeps the remaining indexes valid: 13 to 9 and
            ' then 7 to 1 leave only original columns 0 and 8, so the name ends at index 0 and the
            ' number at index 1. The table needs at least 14 columns.
            For ind = 13 To 9 Step -1
                dt.Columns.RemoveAt(ind)
            Next

            For ind = 7 To 1 Step -1
                dt.Columns.RemoveAt(ind)
            Next

            bi.BrowserDataTable = dt
            bi.BrowserColumnsWidth = colWidth
            bi.ComboItem = test

            Dim BrowserItems(0) As Common.clsBrowserItems
            BrowserItems(0) = bi

            ch.BrowserItems = BrowserItems

            selectedRow = ch.Browse

            If Not selectedRow Is Nothing Then
                ' After the removals Item(1) is the account number, which the Leave handler of the
                ' box then validates.
                CType(sender, TextBox).Text = selectedRow.Item(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the typed account on leaving the box: empty clears its labels, an unknown number
    ''' or a node is rejected with Node reset to 0, and a postable account fills its ID, name,
    ''' currency and symbol before the ranges of its parent node are loaded.
    ''' </summary>
    Private Sub txtAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.Leave
        Dim CurrencyStatus As Boolean
        Try
            If txtAccount.Text = "" Then
                lblAccountName.Text = ""
                lblAccSymbol.Text = ""
            Else
                Try
                    ' IsNode returning True means the number is a parent node, which is rejected
                    ' below; an exception means clsacc could not resolve the number at all.
                    CurrencyStatus = clsacc.IsNode(txtAccount.Text)
                Catch exp As Exception
                    Node = 0
                    MessageBox.Show("Invalid Account")
                    Me.lblAccountName.Text = ""
                    Exit Sub
                End Try

                If CurrencyStatus Then
                    MessageBox.Show("Invalid Account")
                    Me.lblAccountName.Text = ""
                    Node = 0
                Else
                    Dim acg As New Common.clsAccounting
                    Dim cur As New Common.clsCurrencies
                    acg.Connection = cnPririnor
                    cur.Connection = cnPririnor

                    lblAccountID.Text = clsacc.GetAccountId(txtAccount.Text)
                    lblAccountName.Text = clsacc.GetAccountName(Val(lblAccountID.Text))
                    ' Example: with separator "-" and AccountLength 3, "12-345" splits to "12",
                    ' the loop builds "000", and the node number becomes "12-000".
                    Dim ch() As String = Split(txtAccount.Text, clsCommon.SystemSettings.AccountSeperator)
                    Dim os As String
                    Dim i As Integer
                    For i = 1 To clsCommon.SystemSettings.AccountLength
                        os += "0"
                    Next
                    Node = clsacc.GetNodeId(ch(0) & clsCommon.SystemSettings.AccountSeperator & os)

                    CustomerAccountCurrency = cur.GetCurrencyId(acg.GetCurrencyAccountNumber(CInt(lblAccountID.Text)))
                    Me.lblAccSymbol.Text = cls_Acng.GetCurrencySymbol(lblAccountID.Text)
                End If
                ' Runs for a rejected node as well, then with Node 0; only the exception path
                ' above exits before reaching it.
                Call GetInterestRanges(Node)

            End If


        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same check for the interest sub-account, storing SubNode and its currency; a rejected entry
    ''' leaves SubNode and CustomerSubAccountCurrency unchanged, and no ranges are loaded because
    ''' the bounds follow the main account only.
    ''' </summary>
    Private Sub txtSubAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubAccount.Leave
        Dim CurrencyStatus As Boolean
        Try
            If txtSubAccount.Text = "" Then
                lblSubAccName.Text = ""
                lblSubAccSymbol.Text = ""
            Else
                Try
                    CurrencyStatus = clsacc.IsNode(txtSubAccount.Text)
                Catch exp As Exception
                    MessageBox.Show("Invalid Account")
                    Me.lblSubAccName.Text = ""
                    Exit Sub
                End Try

                If CurrencyStatus Then
                    MessageBox.Show("Invalid Account")
                    Me.lblSubAccName.Text = ""
                Else
                    Dim acg As New Common.clsAccounting
                    Dim cur As New Common.clsCurrencies
                    acg.Connection = cnPririnor
                    cur.Connection = cnPririnor

                    lblSubAccountID.Text = clsacc.GetAccountId(txtSubAccount.Text)
                    lblSubAccName.Text = clsacc.GetAccountName(Val(lblSubAccountID.Text))
                    Dim ch() As String = Split(txtSubAccount.Text, clsCommon.SystemSettings.AccountSeperator)
                    Dim os As String
                    Dim i As Integer
                    For i = 1 To clsCommon.SystemSettings.AccountLength
                        os += "0"
                    Next
                    SubNode = clsacc.GetNodeId(ch(0) & clsCommon.SystemSettings.AccountSeperator & os)

                    CustomerSubAccountCurrency = cur.GetCurrencyId(acg.GetCurrencyAccountNumber(CInt(lblSubAccountID.Text)))
                    Me.lblSubAccSymbol.Text = cls_Acng.GetCurrencySymbol(lblSubAccountID.Text)
                End If


            End If


        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the base form moves to a record and rebuilds everything the ID labels do not
    ''' carry: account numbers, names, currencies, symbols, nodes, ranges, the Original values and
    ''' which controls are enabled.
    ''' </summary>
    Private Sub frmCustomersInterest_PositionChanged(ByVal currentPosition As Integer) Handles MyBase.PositionChanged
        Try
            Dim acg As New Common.clsAccounting
            Dim cur As New Common.clsCurrencies
            acg.Connection = cnPririnor
            cur.Connection = cnPririnor

            'Set Account
            If lblAccountID.Text = "" Then
                Node = 0
            Else
                Dim ch() As String
                Dim os As String
                Dim i As Integer
                ' lblAccountID holds the stored account ID; number, name and currency are derived
                ' from it, and Node is built the same way as in txtAccount_Leave.
                txtAccount.Text = clsacc.GetAccountNumber(CInt(lblAccountID.Text))
                lblAccountName.Text = clsacc.GetAccountName(CInt(lblAccountID.Text))
                CustomerAccountCurrency = cur.GetCurrencyId(acg.GetCurrencyAccountNumber(CInt(lblAccountID.Text)))
                Me.lblAccSymbol.Text = cls_Acng.GetCurrencySymbol(lblAccountID.Text)
                ch = Split(txtAccount.Text, clsCommon.SystemSettings.AccountSeperator)

                For i = 1 To clsCommon.SystemSettings.AccountLength
                    os += "0"
                Next
                Node = clsacc.GetNodeId(ch(0) & clsCommon.SystemSettings.AccountSeperator & os)
            End If
            ' Called even with no account, in which case the bounds come from node 0.
            Call GetInterestRanges(Node)

            'Set Interest Account
            If lblSubAccountID.Text = "" Then
                txtSubAccount.Text = ""
                lblSubAccName.Text = ""
                ' -1 marks a record without an interest sub-account.
                SubNode = -1
                Me.lblSubAccSymbol.Text = ""
            Else
                Dim ch() As String
                Dim os As String
                Dim i As Integer
                txtSubAccount.Text = clsacc.GetAccountNumber(CInt(lblSubAccountID.Text))
                lblSubAccName.Text = clsacc.GetAccountName(CInt(lblSubAccountID.Text))
                CustomerSubAccountCurrency = cur.GetCurrencyId(acg.GetCurrencyAccountNumber(CInt(lblSubAccountID.Text)))
                Me.lblSubAccSymbol.Text = cls_Acng.GetCurrencySymbol(lblSubAccountID.Text)
                ch = Split(txtSubAccount.Text, clsCommon.SystemSettings.AccountSeperator)

                For i = 1 To clsCommon.SystemSettings.AccountLength
                    os += "0"
                Next
                SubNode = clsacc.GetNodeId(ch(0) & clsCommon.SystemSettings.AccountSeperator & os)
            End If

            ' CDbl raises on empty or non-numeric rate text, which goes to the Catch and skips the
            ' rest of this handler; Val on the next two lines returns 0 for such text instead.
            OriginalCr = CDbl(txtCrRate.Text)
            OriginalDr = CDbl(txtDBRate.Text)
            OriginalEx = Val(txtExcessFees.Text)
            OriginalLine = Val(txtCreditLimit.Text)

            ' The facilities window receives the record position as its customer number together
            ' with the account name.
            frm.CustomerNumber = currentPosition
            frm.CustomerName = Me.lblAccountName.Text


            'Handle Actions
            If Node = MarginNode Then
                Me.txtAccount.Enabled = False
                Me.txtDbDays.Enabled = False
                Me.txtDBRate.Enabled = False
                Me.txtCreditLimit.Enabled = False
                Me.chkFacilities.Enabled = False
                Me.cmbInterestType.Enabled = False
                Me.cmbInterestType.Enabled = False
            Else
                Me.chkClosed.Enabled = False

                Me.txtAccount.Enabled = True
                Me.txtDbDays.Enabled = True
                Me.txtDBRate.Enabled = True
                Me.txtCreditLimit.Enabled = True
                Me.chkFacilities.Enabled = True
                Me.cmbInterestType.Enabled = True
                Me.cmbInterestType.Enabled = True
            End If

            ' Error marks left by validating the previous record are cleared.
            Me.errProv.SetError(Me.txtCrRate, "")
            Me.errProv.SetError(Me.txtDBRate, "")
            Me.errProv.SetError(Me.txtExcessFees, "")
            Me.errProv.SetError(Me.txtFacilities, "")
            Me.errProv.SetError(Me.txtDBRate, "")
            Me.errProv.SetError(Me.txtCrDays, "")
            Me.errProv.SetError(Me.txtDbDays, "")
            Me.errProv.SetError(Me.txtCreditLimit, "")

        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel is ByRef, so a failed check sets it and the base form skips the write; mode is ByRef
    ''' too and may become Insert at the end. Most check groups below run only while Cancel is still
    ''' False.
    ''' </summary>
    Private Sub frmCustomersInterest_BeforeSave(ByRef Cancel As Boolean, ByVal Status As Common.frmDataEntry.RecordState, ByRef mode As Common.frmDataEntry.UpdateMode) Handles MyBase.BeforeSave
        ' The read-only check sets Cancel but does not exit, so the margin check and later marks
        ' may still run.
        If clsCom.GetSystemCurrentStatus(clsCommon.SystemSettings.CurrentDate) = Common.SystemStatus.ReadOnly Then
            MessageBox.Show("The System Is " & "Read Only")
            Cancel = True
        End If

        ' Example: with MarginInterestType off, MarginNode is 0, so a record whose account is
        ' empty or was rejected also has Node 0 and is refused here.
        If mode = UpdateMode.Update Or mode = UpdateMode.Origional Then
            If Node = MarginNode Then
                MessageBox.Show("margin Account")
                Cancel = True
                Exit Sub
            End If
        End If

        ' All remaining validation applies only when mode is not Update.
        If mode <> UpdateMode.Update Then
            'Checking Account Key
            If lblAccountName.Text = "" Then
                If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    Me.errProv.SetError(Me.txtAccount, "ادخل رقم الحساب")
                Else
                    Me.errProv.SetError(Me.txtAccount, "Insert A Valid Account")
                End If
                Cancel = True
            Else
                Me.errProv.SetError(Me.txtAccount, "")
            End If

            'Checking Currencies
            If Not Cancel Then
                ' The account and, further down, a named sub-account must share the currency of
                ' the selected interest type.
                If AccountCurrency <> CustomerAccountCurrency Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        MessageBox.Show("عملات الحسابات مختلفة")
                    Else
                        MessageBox.Show("Invalid accounts' currencies")
                    End If
                    Cancel = True
                End If

                ' The account and the sub-account must differ, compared by the text of their ID
                ' labels.
                If lblAccountID.Text = lblSubAccountID.Text Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        Me.errProv.SetError(Me.txtSubAccount, "حساب الفائدة المعلقة هو نفس حساب الفائدة")
                    Else
                        Me.errProv.SetError(Me.txtSubAccount, "Account is the same as Interest Account")
                    End If
                    Cancel = True
                Else
                    Me.errProv.SetError(Me.txtSubAccount, "")
                End If

            End If

            'Checking Days
            If Not Cancel Then
                ' Days must be above zero; Val reads non-numeric text as 0, so such text fails as
                ' well.
                If Val(txtCrDays.Text) <= 0 Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        Me.errProv.SetError(Me.txtCrDays, "خطأ في عدد الايام")
                    Else
                        Me.errProv.SetError(Me.txtCrDays, "Invalid number of days")
                    End If
                    Cancel = True
                Else
                    Me.errProv.SetError(Me.txtCrDays, "")
                End If

                If Val(txtDbDays.Text) <= 0 Then
                    If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                        Me.errProv.SetError(Me.txtDbDays, "خطأ في عدد الايام")
                    Else
                        Me.errProv.SetError(Me.txtDbDays, "Invalid number of days")
                    End If
                    Cancel = True
                Else
                    Me.errProv.SetError(Me.txtDbDays, "")
                End If
            End If

            'Checking Subaccount Currency
            If Not Cancel Then
                If lblSubAccName.Text <> "" Then
                    If AccountCurrency <> CustomerSubAccountCurrency Then
                        If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                            MessageBox.Show("عملات الحسابات مختلفة")
                        Else
                            MessageBox.Show("Invalid accounts' currencies")
                        End If
                        Cancel = True
                    End If
                End If
            End If

            'Checking Ranges
            If Not Cancel Then
                ' Example: with MinDrInt 2 and MaxDrInt 5, a debit rate of 6 or 1.5 is marked and
                ' cancels while 2 and 5 pass, since both bounds are inclusive.
                If chkDBInterest.Checked Then
                    If MinDrInt > -1 Then
                        If Val(txtDBRate.Text) > MaxDrInt Or Val(txtDBRate.Text) < MinDrInt Then
                            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                errProv.SetError(txtDBRate, "الفائدة يجب ان تكون ضمن الحد المسموح" & vbCrLf & "Max: " & MaxDrInt & vbCrLf & "Min: " & MinDrInt)
                            Else
                                errProv.SetError(txtDBRate, "Interest out of range" & vbCrLf & "Max: " & MaxDrInt & vbCrLf & "Min: " & MinDrInt)
                            End If
                            Cancel = True
                        Else
                            errProv.SetError(txtDBRate, "")
                        End If
                    End If
                End If

                If chkCrInterest.Checked Then
                    If MinCrInt > -1 Then
                        If Val(txtCrRate.Text) > MaxCrInt Or Val(txtCrRate.Text) < MinCrInt Then
                            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                errProv.SetError(txtCrRate, "الفائدة يجب ان تكون ضمن الحد المسموح" & vbCrLf & "Max: " & MaxCrInt & vbCrLf & "Min: " & MinCrInt)
                            Else
                                errProv.SetError(txtCrRate, "Interest out of range" & vbCrLf & "Max: " & MaxCrInt & vbCrLf & "Min: " & MinCrInt)
                            End If
                            Cancel = True
                        Else
                            errProv.SetError(txtCrRate, "")
                        End If
                    End If
                End If

                ' The excess fee is checked against the commission bounds only while facilities
                ' are on.
                If chkFacilities.Checked Then
                    If MinExCommission > -1 Then
                        If Val(txtExcessFees.Text) > MaxExCommission Or Val(txtExcessFees.Text) < MinExCommission Then
                            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                                errProv.SetError(txtExcessFees, "العمولة يجب ان تكون ضمن الحد المسموح" & vbCrLf & "Max: " & MaxExCommission & vbCrLf & "Min: " & MinExCommission)
                            Else
                                errProv.SetError(txtExcessFees, "Interest out of range" & vbCrLf & "Max: " & MaxExCommission & vbCrLf & "Min: " & MinExCommission)
                            End If
                            Cancel = True
                        Else
                            errProv.SetError(txtExcessFees, "")
                        End If
                    End If
                End If

            End If
        End If

        ' Without a sub-account, the SubAccount column of row 0 is set to NULL and mode becomes
        ' Insert, which is the mode RecordUpdatedWithTransaction requires before posting notes.
        If mode <> UpdateMode.Update Then
            If Me.lblSubAccName.Text = "" Then
                dsCustomerInterest.Tables("cmnCustomersInterest_Select").Rows(0)("SubAccount") = DBNull.Value
                mode = UpdateMode.Insert
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the typed character; CheckAccountKey decides from the key and
    ''' the text already typed.
    ''' </summary>
    Private Sub txtAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccount.KeyPress
        If Me.clsCom.CheckAccountKey(e.KeyChar, txtAccount.Text) = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Day boxes pass False to CheckNumbersKey, while the rate boxes below pass True and their
    ''' current text.
    ''' </summary>
    Private Sub txtDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCrDays.KeyPress, txtDbDays.KeyPress
        If Me.clsCom.CheckNumbersKey(e.KeyChar, False) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCrRate.KeyPress, txtDBRate.KeyPress
        If Me.clsCom.CheckNumbersKey(e.KeyChar, True, CType(sender, TextBox).Text) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Resets the form for a new record: value labels get neutral values, the facilities window is
    ''' detached from any customer, facility fields stay disabled until chkFacilities is checked,
    ''' and the account and debit controls are re-enabled.
    ''' </summary>
    Private Sub frmCustomersInterest_NewRecord() Handles MyBase.NewRecord
        ' A new record starts from no rates, so its notes don't compare with the last record shown.
        OriginalCr = 0
        OriginalDr = 0
        OriginalEx = 0
        OriginalLine = 0
        Me.lblSubAccName.Text = ""
        Me.lblSubAccSymbol.Text = ""
        Me.txtSubAccount.Text = ""
        Me.lblStatus.Text = 0
        Me.txtAccount.Text = ""
        Me.lblAccountName.Text = ""
        Me.lblAccountID.Text = 0
        Me.lblSymbol.Text = ""
        Me.lblAccSymbol.Text = ""
        frm.CustomerNumber = 0
        frm.CustomerName = ""
        ' Writing these labels fires their TextChanged handlers, which uncheck chkFacilities and
        ' chkClosed when the text actually changes.
        Me.lblFacilities.Text = "False"
        Me.lblClosed.Text = "False"
        Me.dtBeginDate.Enabled = False
        Me.dtEndDate.Enabled = False
        Me.txtCreditLimit.Enabled = False
        Me.txtExcessFees.Enabled = False
        Me.txtFacilities.Enabled = False
        Me.chkClosed.Enabled = False

        Me.txtAccount.Enabled = True
        Me.txtDbDays.Enabled = True
        Me.txtDBRate.Enabled = True
        Me.txtCreditLimit.Enabled = True
        Me.chkFacilities.Enabled = True
        Me.cmbInterestType.Enabled = True
        Me.cmbInterestType.Enabled = True

        ' Focus goes to the account box, so leaving it runs txtAccount_Leave and loads the ranges
        ' for the new account.
        Me.txtAccount.Focus()

    End Sub

    ''' <summary>
    ''' Shows the single facilities instance as a child of this form's MDI parent, without a toolbar
    ''' and under this form's user; its customer was set on the last position change or new record.
    ''' </summary>
    Private Sub btnFacilities_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFacilities.Click
        Try
            frm.MdiParent = MdiParent
            If Common.clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.English Then
                frm.Text = "Facilities"
            Else
                frm.Text = "التسهيلات"
            End If

            frm.HasToolbar = False
            frm.CurrentUser = Me.CurrentUser
            frm.BringToFront()
            frm.Show()

        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen type in dsLookup for its currency and symbol; an empty combo or no
    ''' matching row leaves AccountCurrency unchanged. The selected value is joined into the filter
    ''' as the ID.
    ''' </summary>
    Private Sub cmbInterestType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInterestType.SelectedIndexChanged
        Try
            If cmbInterestType.Text <> "" Then
                Dim AccountTypeRow() As DataRow = dsLookup.Tables("cmnCustomerInterestAccountTypes").Select("ID=" & cmbInterestType.SelectedValue)
                If AccountTypeRow.GetUpperBound(0) <> -1 Then
                    AccountCurrency = AccountTypeRow(0)("Currency")
                    lblSymbol.Text = AccountTypeRow(0)("symbol")
                End If
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The facilities window lives as long as this form and is closed with it.
    ''' </summary>
    Private Sub frmCustomersInterest_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            frm.Close()
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing a facility disables the date, amount and facilities controls and writes "True" to
    ''' lblClosed; lblClosed_TextChanged maps the label back, so the stored flag and the box stay in
    ''' step.
    ''' </summary>
    Private Sub chkClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClosed.CheckedChanged
        If chkClosed.Checked Then
            dtBeginDate.Enabled = False
            dtEndDate.Enabled = False
            txtFacilities.Enabled = False
            txtExcessFees.Enabled = False
            txtCreditLimit.Enabled = False
            chkFacilities.Enabled = False
            Me.lblClosed.Text = "True"
        Else
            dtBeginDate.Enabled = True
            dtEndDate.Enabled = True
            txtFacilities.Enabled = True
            txtExcessFees.Enabled = True
            txtCreditLimit.Enabled = True
            chkFacilities.Enabled = True
            Me.lblClosed.Text = "False"
        End If
    End Sub

    Private Sub lblClosed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClosed.TextChanged
        If Me.lblClosed.Text = "True" Then
            Me.chkClosed.Checked = True
        Else
            Me.chkClosed.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Turning facilities on enables its fields and chkClosed and blanks both dates; turning it off
    ''' disables them. lblFacilities carries the flag back and forth the same way lblClosed does.
    ''' </summary>
    Private Sub chkFacilities_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFacilities.CheckedChanged
        If Me.chkFacilities.Checked Then
            dtBeginDate.Enabled = True
            dtEndDate.Enabled = True
            txtCreditLimit.Enabled = True
            txtExcessFees.Enabled = True
            txtFacilities.Enabled = True
            chkClosed.Enabled = True
            dtBeginDate.Text = ""
            dtEndDate.Text = ""
            lblFacilities.Text = "True"
        Else
            dtBeginDate.Enabled = False
            dtEndDate.Enabled = False
            txtCreditLimit.Enabled = False
            txtExcessFees.Enabled = False
            txtFacilities.Enabled = False
            chkClosed.Enabled = False
            lblFacilities.Text = "False"
        End If
    End Sub

    Private Sub lblFacilities_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFacilities.TextChanged
        If lblFacilities.Text = "True" Then
            Me.chkFacilities.Checked = True
        Else
            Me.chkFacilities.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Receives the open transaction after the base form's write, posts a note voucher when needed
    ''' and commits; any exception sets Cancel and rolls back while the transaction still has a
    ''' connection.
    ''' </summary>
    Private Sub frmCustomersInterest_RecordUpdatedWithTransaction(ByVal id As Integer, ByVal mode As Common.frmDataEntry.UpdateMode, ByRef Transaction As System.Data.SqlClient.SqlTransaction, ByRef Cancel As Boolean) Handles MyBase.RecordUpdatedWithTransaction
        Try
            ' Notes are posted only in Insert mode with the note voucher type configured, and only
            ' when at least one of the four values differs from its Original.
            If mode = UpdateMode.Insert AndAlso clsCommon.SystemSettings.HasNoteVoucherType Then
                If OriginalCr <> Val(txtCrRate.Text) Or _
                OriginalDr <> Val(txtDBRate.Text) Or _
                OriginalLine <> Val(txtCreditLimit.Text) Or _
                OriginalEx <> Val(txtExcessFees.Text) Then
                    Dim acc As New Common.clsAccounting
                    acc.Connection = cnPririnor
                    Dim ano As Integer = lblAccountID.Text
                    Dim Ni As New System.Text.StringBuilder("ملاحظات")
                    Dim Ne As New System.Text.StringBuilder("Notes")
                    ' Voucher number and header are taken inside the same transaction, so a later
                    ' failure rolls them back together with the record.
                    Dim VoucherNumber As Integer = acc.GetVoucherNumber(100, clsCommon.SystemSettings.DefaultChartOfAccount, clsCommon.SystemSettings.CurrentDate.Year, clsCommon.SystemSettings.CurrentDate, Transaction)
                    Dim VoucherID As Integer = acc.AddTransactionHeader(DateValue(clsCommon.SystemSettings.CurrentDate), 100, VoucherNumber, DateValue(clsCommon.SystemSettings.CurrentDate), 650, Ni.ToString, Ne.ToString, 2, clsCommon.SystemSettings.DefaultChartOfAccount, 0, 0, Transaction)

                    ' Each changed value adds one detail line against the account ID. Example:
                    ' OriginalCr 3 and a credit rate of 3.5 add "Change Credit Interest Rate From
                    ' 3% To 3.5%" along with its Arabic text.
                    If OriginalCr <> Val(txtCrRate.Text) Then
                        Ni = New System.Text.StringBuilder("تغيير سعر الفائدة الدائنة من " & OriginalCr & "% الى " & txtCrRate.Text & "%")
                        Ne = New System.Text.StringBuilder("Change Credit Interest Rate From " & OriginalCr & "% To " & txtCrRate.Text & "%")
                        acc.AddTransactionDetail(VoucherID, 0, acc.Cridet, Ni.ToString, Ne.ToString, ano, 1, Transaction)
                    End If

                    If OriginalDr <> Val(txtDBRate.Text) Then
                        Ni = New System.Text.StringBuilder("تغيير سعر الفائدة من " & OriginalDr & "% الى " & txtDBRate.Text & "%")
                        Ne = New System.Text.StringBuilder("Change Interest Rate From " & OriginalDr & "% To " & txtDBRate.Text & "%")
                        acc.AddTransactionDetail(VoucherID, 0, acc.Cridet, Ni.ToString, Ne.ToString, ano, 1, Transaction)
                    End If

                    If OriginalLine <> Val(txtCreditLimit.Text) Then
                        Ni = New System.Text.StringBuilder("تغيير سقف التمويل من " & OriginalLine & " الى " & txtCreditLimit.Text)
                        Ne = New System.Text.StringBuilder("Change Line From " & OriginalLine & " To " & txtCreditLimit.Text)
                        acc.AddTransactionDetail(VoucherID, 0, acc.Cridet, Ni.ToString, Ne.ToString, ano, 1, Transaction)
                    End If

                    If OriginalEx <> Val(txtExcessFees.Text) Then
                        Ni = New System.Text.StringBuilder("تغيير عمولة التجاوز من " & OriginalEx & "% الى " & txtExcessFees.Text & "%")
                        Ne = New System.Text.StringBuilder("Change Excess Fees Margin From " & OriginalEx & "% To " & txtExcessFees.Text & "%")
                        acc.AddTransactionDetail(VoucherID, 0, acc.Cridet, Ni.ToString, Ne.ToString, ano, 1, Transaction)
                    End If
                End If

            End If
            ' The commit happens here in every mode; the Original values then move to the saved
            ' figures so the next save notes only newer changes.
            Transaction.Commit()
            OriginalCr = Val(txtCrRate.Text)
            OriginalDr = Val(txtDBRate.Text)
            OriginalLine = Val(txtCreditLimit.Text)
            OriginalEx = Val(txtExcessFees.Text)
        Catch exp As Exception
            Cancel = True
            If Not Transaction.Connection Is Nothing Then Transaction.Rollback()
            MessageBox.Show(exp.Message)
        End Try
    End Sub

#End Region

#Region " Functions "
    ''' <summary>
    ''' If the node has no row, every bound is set to -1, which BeforeSave reads as "no limit". A
    ''' NULL column makes CDbl raise, so the message is shown and every bound is set to -1.
    ''' </summary>
    Private Sub GetInterestRanges(ByVal nodeId As Integer)
        ' The adapter opens and closes cnPririnor itself when it is closed, and only the first row
        ' returned for the node is used.
        Try
            Dim comm As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            Dim dt As New DataTable
            comm.Connection = cnPririnor
            comm.CommandText = "SELECT MinDbInt, MaxDbInt, MinCrInt, MaxCrInt, MinExCommission, MaxExCommission FROM cmnCustomersInterestNodes WHERE (Node = @Node)"
            comm.Parameters.Add("@Node", nodeId)
            adp.SelectCommand = comm
            adp.Fill(dt)
            If dt.Rows.Count = 0 Then
                MaxDrInt = -1
                MinDrInt = -1
                MaxCrInt = -1
                MinCrInt = -1
                MaxExCommission = -1
                MinExCommission = -1
            Else
                MaxDrInt = CDbl(dt.Rows(0)("MaxDbInt"))
                MinDrInt = CDbl(dt.Rows(0)("MinDbInt"))
                MaxCrInt = CDbl(dt.Rows(0)("MaxCrInt"))
                MinCrInt = CDbl(dt.Rows(0)("MinCrInt"))
                MaxExCommission = CDbl(dt.Rows(0)("MaxExCommission"))
                MinExCommission = CDbl(dt.Rows(0)("MinExCommission"))
            End If
        Catch exp As Exception
            MaxDrInt = -1
            MinDrInt = -1
            MaxCrInt = -1
            MinCrInt = -1
            MaxExCommission = -1
            MinExCommission = -1
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same deepest-level account browser as Ctrl+F, then moves the form to the interest
    ''' record whose Account equals the chosen account's ID.
    ''' </summary>
    Private Sub btnFindAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindAccount.Click
        Try
            Dim bi As New Common.clsBrowserItems
            Dim ch As Common.frmBrowser
            Dim test As String
            Dim selectedRow As DataRow
            Dim dt As DataTable
            Dim ds As DataSet
            Dim ind As Integer

            ds = New DataSet
            dt = New DataTable
            ch = New Common.frmBrowser

            Dim colWidth() As Integer = {300, 125}
            test = ""

            ds = clsacc.GetDataset
            dt = ds.Tables("level" & clsacc.GetLevelCount()).Clone
            For Each selectedRow In ds.Tables("level" & clsacc.GetLevelCount()).Rows
                dt.ImportRow(selectedRow)
            Next

            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                dt.Columns(8).ColumnName = "رقم الحساب"
                dt.Columns(0).ColumnName = "اسم الحساب"
            Else
                dt.Columns(8).ColumnName = "Account Number"
                dt.Columns(0).ColumnName = "Account Name"
            End If

            For ind = 13 To 9 Step -1
                dt.Columns.RemoveAt(ind)
            Next

            For ind = 7 To 1 Step -1
                dt.Columns.RemoveAt(ind)
            Next

            bi.BrowserDataTable = dt
            bi.BrowserColumnsWidth = colWidth
            bi.ComboItem = test

            Dim BrowserItems(0) As Common.clsBrowserItems
            BrowserItems(0) = bi

            ch.BrowserItems = BrowserItems

            selectedRow = ch.Browse

            If Not selectedRow Is Nothing Then
                ' selectedRow(1) is the account number left after the column removals; it becomes
                ' an account ID, then the record ID passed to Find.
                Me.Find(Me.GetInterestRecordID(clsacc.GetAccountId(CStr(selectedRow(1)))))
            End If

        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the ID of the first interest record for the account ID; with no row or a raised
    ''' query it falls through and returns the Integer default 0.
    ''' </summary>
    Private Function GetInterestRecordID(ByVal Account As Integer) As Integer
        Dim AddedConnection As Boolean

        Try
            ' The connection is opened only when closed and closed only when opened here, so a
            ' caller's open connection stays open.
            If cnPririnor.State = ConnectionState.Closed Then
                cnPririnor.Open()
                AddedConnection = True
            End If

            Dim comm As New SqlClient.SqlCommand
            comm.CommandType = CommandType.Text
            comm.CommandText = "SELECT ID FROM cmnCustomersInterest WHERE (Account = @Account)"
            comm.Connection = cnPririnor
            comm.Parameters.Add("@Account", Account)

            Dim dr As SqlClient.SqlDataReader = comm.ExecuteReader
            If dr.Read Then
                Dim result As Integer = dr(0)
                dr.Close()
                Return result
            End If
            dr.Close()
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        Finally
            If AddedConnection Then
                cnPririnor.Close()
            End If
        End Try

    End Function

#End Region

End Class
