' Maintains customer interest account type records on a shared data-entry base form, which Load
' points at a connection, a data adapter and stored procedures for navigation. Each record has six
' account slots: profit, temp, expense, temp E, excess and commission. Each slot has an ID label,
' an account-number text box, a name label, a currency symbol label and a currency field.
' PositionChanged fills a slot's display from its ID, Leave resolves a typed number back to an ID,
' and BeforeSave checks that the required slots are filled and that every filled slot shares the
' profit account's currency. Three checkbox and label pairs keep "True"/"False" text in step with
' their boxes.
Imports Utilities
Imports Common

Partial Public Class frmInterestAccountTypes

    ''' <summary>
    ''' Chart-of-accounts helper that turns account numbers into IDs, names and node checks and
    ''' supplies the browse data. Load creates it and the chart combo rebuilds it; the nodes dialog
    ''' receives this same instance.
    ''' </summary>
    Private clsacc As clsAccounts
    ''' <summary>
    ''' Form-lifetime helper used only for currency symbols; Load gives it the form connection.
    ''' </summary>
    Private cls_Acng As New clsAccounting

    ''' <summary>
    ''' Currency ID of each slot's account, or 0 when the slot is empty after navigation. BeforeSave
    ''' compares them all against ProfitAccountCurrency, and the nodes dialog also receives
    ''' ProfitAccountCurrency.
    ''' </summary>
    Private ProfitAccountCurrency As Int16
    Private TempAccountCurrency As Int16
    Private ExpenseAccountCurrency As Int16
    Private TempEAccountCurrency As Int16
    Private ExcessAccountCurrency As Int16
    Private CommissionAccountCurrency As Int16

    Private clsCom As New clsCommon
    ''' <summary>
    ''' Record key handed to the nodes dialog. It is -1 for an unsaved record and gets the saved id
    ''' from RecordUpdated.
    ''' </summary>
    Private Current_Position As Integer

    Private Sub frmInterestAccountTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The extra accounting connection replaces the existing connection string only when
            ' related databases are on and the setting is non-empty; otherwise the existing string
            ' is kept.
            If clsCommon.SystemSettings.HasRelatedDataBases AndAlso clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
            End If
            ' The password is appended after any replacement, so the string chosen above always
            ' carries it.
            cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword
            ' The chart lookup is filled before the helper is built, because the helper is created
            ' from the chart combo's SelectedValue.
            daChartsOfAccounts.Fill(Me.dsLookup)
            ' The date argument is today at midnight, made by going through the short date string
            ' and back.
            clsacc = New clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, CDate(Now.Date.ToShortDateString), "/", 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
            cls_Acng.Connection = cnPririnor
            clsCom.Connection = cnPririnor
            ' These settings tell the base form which select table, adapter, navigation
            ' procedures, source table and key column to use for loading and saving records.
            Me.TableName = "cmnCustomerInterestAccountTypes_Select"
            Me.DataAdapter = daCustomerInterestAccountTypes
            Me.DataSet = dsCustomerInterestAccountTypes
            Me.Connection = cnPririnor
            Me.MoveFirstProcedure = "cmnCustomerInterestAccountTypes_MoveFirst"
            Me.MovePreviousProcedure = "cmnCustomerInterestAccountTypes_MovePrevious"
            Me.MoveNextProcedure = "cmnCustomerInterestAccountTypes_MoveNext"
            Me.MoveLastProcedure = "cmnCustomerInterestAccountTypes_MoveLast"
            Me.DataSourceTableName = "cmnCustomerInterestAccountTypes"
            Me.IdFieldName = "ID"
            ' Each balance-check box is enabled only when its system setting is on. Otherwise it
            ' keeps its designer state.
            If clsCommon.SystemSettings.CheckEndOfPeriod_DB_Balance_Posting Then
                chkCheckDrBalance.Enabled = True
            End If
            If clsCommon.SystemSettings.CheckEndOfPeriod_CR_Balance_Posting Then
                chkCheckCrBalance.Enabled = True
            End If
            ' MoveFirst comes last because moving raises PositionChanged, which needs the helpers
            ' and connection set above.
            MoveFirst()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each slot with a non-empty ID label, fills in the number, name, symbol and currency ID.
    ''' An empty label clears the slot and sets its currency to 0.
    ''' </summary>
    Private Sub frmInterestAccountTypes_PositionChanged(ByVal currentPosition As Integer) Handles MyBase.PositionChanged
        Try
            ' New accounting and currency objects are made on every call. They give the currency
            ' ID, while the symbol comes from the form-level cls_Acng.
            Dim cls_Accounting As New clsAccounting
            Dim cls_Currency As New clsCurrencies
            cls_Accounting.Connection = Me.cnPririnor
            cls_Currency.Connection = Me.cnPririnor

            If lblProfitAccID.Text <> "" Then
                txtProfitAccount.Text = clsacc.GetAccountNumber(CInt(lblProfitAccID.Text))
                lblProfitAccountName.Text = clsacc.GetAccountName(CInt(lblProfitAccID.Text))
                lblProfitSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblProfitAccID.Text), Nothing, False)
                ' The currency is found in two steps: account ID to currency account number, then
                ' that number to a currency ID. If any lookup throws, the catch shows the message
                ' and the slots after it keep stale values.
                ProfitAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblProfitAccID.Text), Nothing, ""), Nothing, False, "")
            Else
                txtProfitAccount.Text = ""
                lblProfitAccountName.Text = ""
                lblProfitSymbol.Text = ""
                ProfitAccountCurrency = 0
            End If
            If lblTempAccID.Text <> "" Then
                txtTempAccount.Text = clsacc.GetAccountNumber(CInt(lblTempAccID.Text))
                lblTempAccountName.Text = clsacc.GetAccountName(CInt(lblTempAccID.Text))
                lblTempSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblTempAccID.Text), Nothing, False)
                TempAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblTempAccID.Text), Nothing, ""), Nothing, False, "")
            Else
                txtTempAccount.Text = ""
                lblTempAccountName.Text = ""
                lblTempSymbol.Text = ""
                TempAccountCurrency = 0
            End If
            If lblExpenseID.Text <> "" Then
                txtExpenseAccount.Text = clsacc.GetAccountNumber(CInt(lblExpenseID.Text))
                lblExpenseAccountName.Text = clsacc.GetAccountName(CInt(lblExpenseID.Text))
                lblExpenseSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblExpenseID.Text), Nothing, False)
                ExpenseAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblExpenseID.Text), Nothing, ""), Nothing, False, "")
            Else
                txtExpenseAccount.Text = ""
                lblExpenseAccountName.Text = ""
                lblExpenseSymbol.Text = ""
                ExpenseAccountCurrency = 0
            End If
            If lblTempEID.Text <> "" Then
                txtTempEAccount.Text = clsacc.GetAccountNumber(CInt(lblTempEID.Text))
                lblTempEAccountName.Text = clsacc.GetAccountName(CInt(lblTempEID.Text))
                lblTempESymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblTempEID.Text), Nothing, False)
                TempEAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblTempEID.Text), Nothing, ""), Nothing, False, "")
            Else
                txtTempEAccount.Text = ""
                lblTempEAccountName.Text = ""
                lblTempESymbol.Text = ""
                TempEAccountCurrency = 0
            End If

            If lblExcessID.Text <> "" Then
                txtExcessAccount.Text = clsacc.GetAccountNumber(CInt(lblExcessID.Text))
                lblExcessAccountName.Text = clsacc.GetAccountName(CInt(lblExcessID.Text))
                lblExcessSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblExcessID.Text), Nothing, False)
                ExcessAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblExcessID.Text), Nothing, ""), Nothing, False, "")
            Else
                txtExcessAccount.Text = ""
                lblExcessAccountName.Text = ""
                lblExcessSymbol.Text = ""
                ExcessAccountCurrency = 0
            End If

            If lblCommissionID.Text <> "" Then
                txtCommissionAccount.Text = clsacc.GetAccountNumber(CInt(lblCommissionID.Text))
                lblCommissionAccountName.Text = clsacc.GetAccountName(CInt(lblCommissionID.Text))
                lblCommissionSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblCommissionID.Text), Nothing, False)
                CommissionAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblCommissionID.Text), Nothing, ""), Nothing, False, "")
            Else
                txtCommissionAccount.Text = ""
                lblCommissionAccountName.Text = ""
                lblCommissionSymbol.Text = ""
                CommissionAccountCurrency = 0
            End If
            ' Errors are cleared only on the four optional boxes; errors on the profit and temp
            ' boxes are left as they are.
            er.SetError(txtExpenseAccount, "")
            er.SetError(txtTempEAccount, "")
            er.SetError(txtExcessAccount, "")
            er.SetError(txtCommissionAccount, "")
            Current_Position = currentPosition
            ' -1 means there is no current record, so the nodes button stays disabled.
            If currentPosition <> -1 Then
                btnNodes.Enabled = True
            Else
                btnNodes.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six boxes and picks the slot by the control's Name string. A renamed
    ''' box would match no branch and be ignored.
    ''' </summary>
    Private Sub txtTempAccount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTempAccount.Leave, txtExcessAccount.Leave, txtExpenseAccount.Leave, txtTempEAccount.Leave, txtCommissionAccount.Leave, txtProfitAccount.Leave
        Try
            ' A blank box clears the slot's ID, name and symbol but leaves its currency field as
            ' it was. BeforeSave judges slots by the name label, so that stale currency is never
            ' compared.
            If CType(sender, TextBox).Text = "" Then
                If CType(sender, TextBox).Name = "txtTempAccount" Then
                    lblTempAccountName.Text = ""
                    lblTempAccID.Text = ""
                    lblTempSymbol.Text = ""
                ElseIf CType(sender, TextBox).Name = "txtProfitAccount" Then
                    lblProfitAccountName.Text = ""
                    lblProfitAccID.Text = ""
                    lblProfitSymbol.Text = ""
                ElseIf CType(sender, TextBox).Name = "txtExpenseAccount" Then
                    lblExpenseAccountName.Text = ""
                    lblExpenseID.Text = ""
                    lblExpenseSymbol.Text = ""
                ElseIf CType(sender, TextBox).Name = "txtTempEAccount" Then
                    lblTempEAccountName.Text = ""
                    lblTempEID.Text = ""
                    lblTempESymbol.Text = ""
                ElseIf CType(sender, TextBox).Name = "txtExcessAccount" Then
                    lblExcessAccountName.Text = ""
                    lblExcessID.Text = ""
                    lblExcessSymbol.Text = ""
                ElseIf CType(sender, TextBox).Name = "txtCommissionAccount" Then
                    lblCommissionAccountName.Text = ""
                    lblCommissionID.Text = ""
                    lblCommissionSymbol.Text = ""
                End If
            Else
                Dim isNode As Boolean
                Try
                    ' IsNode throws for a number it cannot find. That case is reported as an
                    ' invalid account, the slot's labels are cleared and the sub exits, while the
                    ' typed text stays in the box.
                    isNode = clsacc.IsNode(CType(sender, TextBox).Text)
                Catch ex As Exception
                    MessageBox.Show("Invalid Account")
                    If CType(sender, TextBox).Name = "txtTempAccount" Then
                        lblTempAccountName.Text = ""
                        lblTempAccID.Text = ""
                        lblTempSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtProfitAccount" Then
                        lblProfitAccountName.Text = ""
                        lblProfitAccID.Text = ""
                        lblProfitSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtExpenseAccount" Then
                        lblExpenseAccountName.Text = ""
                        lblExpenseID.Text = ""
                        lblExpenseSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtTempEAccount" Then
                        lblTempEAccountName.Text = ""
                        lblTempEID.Text = ""
                        lblTempESymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtExcessAccount" Then
                        lblExcessAccountName.Text = ""
                        lblExcessID.Text = ""
                        lblExcessSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtCommissionAccount" Then
                        lblCommissionAccountName.Text = ""
                        lblCommissionID.Text = ""
                        lblCommissionSymbol.Text = ""
                    End If
                    ' Exit Sub inside the outer Try still runs the Finally, so the connection is
                    ' closed on this path too.
                    Exit Sub
                End Try

                ' A number for which IsNode is True is rejected in the same way, and its slot is
                ' cleared.
                If isNode Then
                    MessageBox.Show("Invalid Account")
                    If CType(sender, TextBox).Name = "txtTempAccount" Then
                        lblTempAccountName.Text = ""
                        lblTempAccID.Text = ""
                        lblTempSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtProfitAccount" Then
                        lblProfitAccountName.Text = ""
                        lblProfitAccID.Text = ""
                        lblProfitSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtExpenseAccount" Then
                        lblExpenseAccountName.Text = ""
                        lblExpenseID.Text = ""
                        lblExpenseSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtTempEAccount" Then
                        lblTempEAccountName.Text = ""
                        lblTempEID.Text = ""
                        lblTempESymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtExcessAccount" Then
                        lblExcessAccountName.Text = ""
                        lblExcessID.Text = ""
                        lblExcessSymbol.Text = ""
                    ElseIf CType(sender, TextBox).Name = "txtCommissionAccount" Then
                        lblCommissionAccountName.Text = ""
                        lblCommissionID.Text = ""
                        lblCommissionSymbol.Text = ""
                    End If
                Else

                    ' The ID is set first because the currency, symbol and name lookups that
                    ' follow all parse it back from the ID label.
                    Dim cls_Accounting As New clsAccounting
                    Dim cls_Currency As New clsCurrencies
                    cls_Accounting.Connection = Me.cnPririnor
                    cls_Currency.Connection = Me.cnPririnor

                    If CType(sender, TextBox).Name = "txtTempAccount" Then
                        lblTempAccID.Text = clsacc.GetAccountId(CType(txtTempAccount.Text, String), False).ToString
                        TempAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblTempAccID.Text), Nothing, ""), Nothing, False, "")
                        lblTempSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblTempAccID.Text), Nothing, False)
                        lblTempAccountName.Text = clsacc.GetAccountName(CInt(lblTempAccID.Text))
                    ElseIf CType(sender, TextBox).Name = "txtProfitAccount" Then
                        lblProfitAccID.Text = clsacc.GetAccountId(CType(txtProfitAccount.Text, String), False).ToString
                        ProfitAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblProfitAccID.Text), Nothing, ""), Nothing, False, "")
                        lblProfitSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblProfitAccID.Text), Nothing, False)
                        lblProfitAccountName.Text = clsacc.GetAccountName(CInt(lblProfitAccID.Text))
                    ElseIf CType(sender, TextBox).Name = "txtExpenseAccount" Then
                        lblExpenseID.Text = clsacc.GetAccountId(CType(txtExpenseAccount.Text, String), False).ToString
                        ExpenseAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblExpenseID.Text), Nothing, ""), Nothing, False, "")
                        lblExpenseSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblExpenseID.Text), Nothing, False)
                        lblExpenseAccountName.Text = clsacc.GetAccountName(CInt(lblExpenseID.Text))
                    ElseIf CType(sender, TextBox).Name = "txtTempEAccount" Then
                        lblTempEID.Text = clsacc.GetAccountId(CType(txtTempEAccount.Text, String), False).ToString
                        TempEAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblTempEID.Text), Nothing, ""), Nothing, False, "")
                        lblTempESymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblTempEID.Text), Nothing, False)
                        lblTempEAccountName.Text = clsacc.GetAccountName(CInt(lblTempEID.Text))
                    ElseIf CType(sender, TextBox).Name = "txtExcessAccount" Then
                        lblExcessID.Text = clsacc.GetAccountId(CType(txtExcessAccount.Text, String), False).ToString
                        ExcessAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblExcessID.Text), Nothing, ""), Nothing, False, "")
                        lblExcessSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblExcessID.Text), Nothing, False)
                        lblExcessAccountName.Text = clsacc.GetAccountName(CInt(lblExcessID.Text))
                    ElseIf CType(sender, TextBox).Name = "txtCommissionAccount" Then
                        lblCommissionID.Text = clsacc.GetAccountId(CType(txtCommissionAccount.Text, String), False).ToString
                        CommissionAccountCurrency = cls_Currency.GetCurrencyId(cls_Accounting.GetCurrencyAccountNumber(CInt(lblCommissionID.Text), Nothing, ""), Nothing, False, "")
                        lblCommissionSymbol.Text = cls_Acng.GetCurrencySymbol(CInt(lblCommissionID.Text), Nothing, False)
                        lblCommissionAccountName.Text = clsacc.GetAccountName(CInt(lblCommissionID.Text))
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The connection is closed after every Leave, whether the lookup succeeded, was
            ' rejected or threw.
            cnPririnor.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Any failed check sets the ByRef Cancel flag. Messages are in Arabic or English, following
    ''' the current language.
    ''' </summary>
    Private Sub frmInterestAccountTypes_BeforeSave(ByRef Cancel As Boolean, ByVal Status As Common.frmDataEntry.RecordState, ByRef mode As Common.frmDataEntry.UpdateMode) Handles MyBase.BeforeSave
        Try
            ' A status of 2 marks the system read-only, and every check below is skipped. The
            ' block that clears empty optional columns still runs because it sits outside this If.
            If clsCom.GetSystemCurrentStatus(clsCommon.SystemSettings.CurrentDate, Nothing) = 2 Then
                MessageBox.Show("The System Is Read Only")
                Cancel = True
            Else
                ' A required slot counts as missing when its name label is empty, whatever its ID
                ' label holds. Clearing the ID keeps a half-resolved number from being saved.
                If lblProfitAccountName.Text = "" Then
                    lblProfitAccID.Text = ""
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        er.SetError(txtProfitAccount, "ادخل حساب ايراد الفوائد")
                    Else
                        er.SetError(txtProfitAccount, "Insert profit account")
                    End If
                    Cancel = True
                End If
                If lblTempAccountName.Text = "" Then
                    lblTempAccID.Text = ""
                    If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                        er.SetError(txtTempAccount, "ادخل حساب فوائد مستحقة و غير مقبوضة")
                    Else
                        er.SetError(txtTempAccount, "Insert account number")
                    End If
                    Cancel = True
                End If
                ' Currencies are compared only when both required slots are present. For example,
                ' profit currency 1 and temp currency 2 cancel the save with a message.
                If Cancel = False Then
                    If ProfitAccountCurrency <> TempAccountCurrency Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            MessageBox.Show("عملات الحسابات مختلفة")
                        Else
                            MessageBox.Show("Different accounts currencies")
                        End If
                        Cancel = True
                    End If
                End If
                ' Optional slots may stay empty. A filled one must match the profit currency, so
                ' an expense account in currency 2 against profit currency 1 marks the expense box
                ' and cancels.
                If Cancel = False Then
                    If lblExpenseAccountName.Text = "" Then
                        lblExpenseID.Text = ""
                    ElseIf ExpenseAccountCurrency <> ProfitAccountCurrency Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            er.SetError(txtExpenseAccount, "عملة الحساب خاطئة")
                        Else
                            er.SetError(txtExpenseAccount, "Invalid account currency")
                        End If
                        Cancel = True
                    End If
                    If lblTempEAccountName.Text = "" Then
                        lblTempEID.Text = ""
                    ElseIf TempEAccountCurrency <> ProfitAccountCurrency Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            er.SetError(txtTempEAccount, "عملة الحساب خاطئة")
                        Else
                            er.SetError(txtTempEAccount, "Invalid account currency")
                        End If
                        Cancel = True
                    End If
                    If lblExcessAccountName.Text = "" Then
                        lblExcessID.Text = ""
                    ElseIf ExcessAccountCurrency <> ProfitAccountCurrency Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            er.SetError(txtExcessAccount, "عملة الحساب خاطئة")
                        Else
                            er.SetError(txtExcessAccount, "Invalid account currency")
                        End If
                        Cancel = True
                    End If
                    If lblCommissionAccountName.Text = "" Then
                        lblCommissionID.Text = ""
                    ElseIf CommissionAccountCurrency <> ProfitAccountCurrency Then
                        If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                            er.SetError(txtCommissionAccount, "عملة الحساب خاطئة")
                        Else
                            er.SetError(txtCommissionAccount, "Invalid account currency")
                        End If
                        Cancel = True
                    End If
                End If
            End If
            ' This block runs even when Cancel is already True. It writes DBNull into row 0 of the
            ' select table for each empty optional slot, and the commission slot's column is
            ' TempExcessAccount.
            If mode <> Common.frmDataEntry.UpdateMode.Deleted Then
                If lblExpenseAccountName.Text = "" Then dsCustomerInterestAccountTypes.Tables("cmnCustomerInterestAccountTypes_Select").Rows(0)("ExpensesAccount") = DBNull.Value
                If lblTempEAccountName.Text = "" Then dsCustomerInterestAccountTypes.Tables("cmnCustomerInterestAccountTypes_Select").Rows(0)("TempEAccount") = DBNull.Value
                If lblExcessAccountName.Text = "" Then dsCustomerInterestAccountTypes.Tables("cmnCustomerInterestAccountTypes_Select").Rows(0)("ExcessAccount") = DBNull.Value
                If lblCommissionAccountName.Text = "" Then dsCustomerInterestAccountTypes.Tables("cmnCustomerInterestAccountTypes_Select").Rows(0)("TempExcessAccount") = DBNull.Value
                ' Any mode other than Deleted, including a new insert, is passed back to the base
                ' form as Updated.
                mode = frmDataEntry.UpdateMode.Updated
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+F in any of the six boxes opens a browser over the deepest chart level. The picked
    ''' account number is copied into that box, and Leave resolves it when focus moves away.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTempAccount.KeyDown, txtExcessAccount.KeyDown, txtExpenseAccount.KeyDown, txtTempEAccount.KeyDown, txtCommissionAccount.KeyDown, txtProfitAccount.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim items(0) As clsBrowserItems
            Dim item As New clsBrowserItems
            Dim row As DataRow
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim frmSearch As New frmBrowser
            ' Widths for the two columns left after trimming: 300 for the name and 125 for the
            ' number.
            Dim columnswidth() As Integer = {300, 125}
            Dim txt As String = ""
            ds = clsacc.GetDataset()
            ' The table name comes from the level count; four levels give "level4". Clone copies
            ' only the schema, so the rows are imported one by one.
            dt = ds.Tables("level" & clsacc.GetLevelCount(Nothing)).Clone

            For Each row In ds.Tables("level" & clsacc.GetLevelCount(Nothing)).Rows()
                dt.ImportRow(row)
            Next

            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                ' Columns 0 and 8 are renamed before any columns are removed, while those indexes
                ' still point at them.
                dt.Columns(8).ColumnName = "رقم الحساب"
                dt.Columns(0).ColumnName = "اسم الحساب"
            Else
                dt.Columns(8).ColumnName = "Account Number"
                dt.Columns(0).ColumnName = "Account Name"
            End If
            ' Removing from the highest index down keeps the lower indexes in place. Columns 13 to
            ' 9, then 7 to 1, go, so the table needs at least 14 columns, and the old 0 (name) and
            ' 8 (number) end up as 0 and 1.
            For i As Integer = 13 To 9 Step -1
                dt.Columns.RemoveAt(i)
            Next
            For i As Integer = 7 To 1 Step -1 ' remove all extra columns
                dt.Columns.RemoveAt(i) ' we leave only AcNo and AcName Columns
            Next
            item.BrowserDataTable = dt
            item.BrowserColumnsWidth = columnswidth
            item.ComboItem = txt
            items(0) = item
            frmSearch.BrowserItems = items
            ' Browse returns Nothing when no row is chosen. Otherwise column 1, the account
            ' number, goes into the box.
            row = frmSearch.Browse()
            If Not row Is Nothing Then CType(sender, TextBox).Text = row(1)
        End If
    End Sub

    ''' <summary>
    ''' A new helper is built for the newly selected chart. Slots already shown are not refreshed
    ''' until the next navigation or Leave.
    ''' </summary>
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        clsacc = New clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, CDate(Now.Date.ToShortDateString), "/", 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub

    ''' <summary>
    ''' Clears the numbers, names and symbols for a new record; the ID labels and currency fields
    ''' are not touched here. Setting the flag labels to "False" unchecks their boxes through the
    ''' label TextChanged handlers.
    ''' </summary>
    Private Sub frmInterestAccountTypes_NewRecord() Handles MyBase.NewRecord
        txtProfitAccount.Text = ""
        lblProfitAccountName.Text = ""
        lblProfitSymbol.Text = ""
        txtTempAccount.Text = ""
        lblTempAccountName.Text = ""
        lblTempSymbol.Text = ""

        txtExpenseAccount.Text = ""
        lblExpenseAccountName.Text = ""
        lblExpenseSymbol.Text = ""
        txtTempEAccount.Text = ""
        lblTempEAccountName.Text = ""
        lblTempESymbol.Text = ""
        txtExcessAccount.Text = ""
        lblExcessAccountName.Text = ""
        lblExpenseSymbol.Text = ""
        txtCommissionAccount.Text = ""
        lblExcessAccountName.Text = ""
        lblCommissionSymbol.Text = ""
        lblExcessSymbol.Text = ""
        lblCommissionAccountName.Text = ""
        lblCheckCrBalance.Text = "False"
        lblCheckDrBalance.Text = "False"
        lblAsTradeDate.Text = "False"
        ' -1 marks the record as unsaved, and the nodes button stays off until RecordUpdated gives
        ' it an id.
        Current_Position = -1
        btnNodes.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the nodes dialog modally. It receives the record name in the current language, the
    ''' user, the saved record id, the shared accounts helper and the profit currency.
    ''' </summary>
    Private Sub btnNodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNodes.Click
        Try
            Dim frm As New frmInterestNodes
            If clsCommon.SystemSettings.CurentLanguage = clsLanguage.Language.Arabic Then
                frm.Text = "تفاصيل الفائدة"
                frm.AccountName = txtNameAr.Text
            Else
                frm.Text = "Interest Account Details"
                frm.AccountName = txtNameEn.Text
            End If
            frm.CurrentUser = Me.CurrentUser
            frm.AccountType = Current_Position
            frm.AccountingClass = clsacc
            frm.Currency = ProfitAccountCurrency
            frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After a save the record's id is stored for the nodes dialog, and the button is enabled.
    ''' </summary>
    Private Sub frmInterestAccountTypes_RecordUpdated(ByVal id As Integer, ByVal mode As Common.frmDataEntry.UpdateMode) Handles MyBase.RecordUpdated
        btnNodes.Enabled = True
        Current_Position = id
    End Sub

    ''' <summary>
    ''' The label holds the checkbox state as "True"/"False" text. The label handler sets the box
    ''' back only when its value changes, so this pair does not loop.
    ''' </summary>
    Private Sub chkCheckCrBalance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckCrBalance.CheckedChanged
        If chkCheckCrBalance.Checked Then
            lblCheckCrBalance.Text = "True"
        ElseIf chkCheckCrBalance.Checked = False Then
            lblCheckCrBalance.Text = "False"
        End If
    End Sub

    ''' <summary>
    ''' Only "True" and "False" change the box; any other label text leaves it as it is.
    ''' </summary>
    Private Sub lblCheckCrBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckCrBalance.TextChanged
        If lblCheckCrBalance.Text = "True" Then
            chkCheckCrBalance.Checked = True
        ElseIf lblCheckCrBalance.Text = "False" Then
            chkCheckCrBalance.Checked = False
        End If
    End Sub

    Private Sub chkCheckDrBalance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckDrBalance.CheckedChanged
        If chkCheckDrBalance.Checked Then
            lblCheckDrBalance.Text = "True"
        ElseIf chkCheckDrBalance.Checked = False Then
            lblCheckDrBalance.Text = "False"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the debit-balance label onto its checkbox, the same way as the credit pair.
    ''' </summary>
    Private Sub lblDocumentChecked_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCheckDrBalance.TextChanged
        If lblCheckDrBalance.Text = "True" Then
            chkCheckDrBalance.Checked = True
        ElseIf lblCheckDrBalance.Text = "False" Then
            chkCheckDrBalance.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The trade-date checkbox and label follow the same "True"/"False" mirroring as the balance
    ''' pairs.
    ''' </summary>
    Private Sub chkAsTradeDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAsTradeDate.CheckedChanged
        If chkAsTradeDate.Checked Then
            lblAsTradeDate.Text = "True"
        ElseIf chkAsTradeDate.Checked = False Then
            lblAsTradeDate.Text = "False"
        End If
    End Sub

    Private Sub lblAsTradeDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAsTradeDate.TextChanged
        If lblAsTradeDate.Text = "True" Then
            chkAsTradeDate.Checked = True
        ElseIf lblAsTradeDate.Text = "False" Then
            chkAsTradeDate.Checked = False
        End If
    End Sub
End Class
