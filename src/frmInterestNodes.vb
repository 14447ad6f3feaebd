' Maintains interest settings records for customer account nodes of one account type, and can push
' those settings onto every account under a node. The caller sets AccountType, AccountName,
' Currency and AccountingClass before the form loads. Load binds the inherited data-entry
' machinery to the stored procedures and shares one connection with the helper classes. Navigation
' asks a stored procedure for a record ID and hands it to Find, which raises PositionChanged to
' refresh the visible account numbers and names. BeforeSave validates in stages, and
' btnAddAccounts_Click runs one transaction per click over the node's child accounts.
Imports Common
Imports Utilities.clsLanguage

Partial Public Class frmInterestNodes

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Account_Type As Integer
    Private Account_Name As String
    ''' <summary>
    ''' Currency the selected account must use; BeforeSave compares the account's currency ID
    ''' against it.
    ''' </summary>
    Private m_Currency As Integer
    ''' <summary>
    ''' Account lookup helper supplied through AccountingClass; every validation, browse and refresh
    ''' path calls it, so it must be set before the user edits anything.
    ''' </summary>
    Private clsacc As clsAccounts
    ''' <summary>
    ''' ID of the shown record, or -1 when no record was found or a new record is being entered.
    ''' </summary>
    Private currentPosition As Integer
    ''' <summary>
    ''' Reused by each navigation method for its stored procedure call; Reposition runs it.
    ''' </summary>
    Private cm As SqlClient.SqlCommand

    ''' <summary>
    ''' Written by txtNode_Leave to check that a node sits exactly one level above the deepest
    ''' level.
    ''' </summary>
    Private AccLevels, NodeLevel As Integer
    Private clsCom As New clsCommon
    Private clsCurr As New clsCurrencies
    Private acc As New clsAccounting

    Public WriteOnly Property AccountType() As Integer
        Set(ByVal Value As Integer)
            Account_Type = Value
        End Set
    End Property

    Public WriteOnly Property AccountName() As String
        Set(ByVal Value As String)
            Account_Name = Value
        End Set
    End Property

    Public WriteOnly Property Currency() As Integer
        Set(ByVal Value As Integer)
            m_Currency = Value
        End Set
    End Property

    Public WriteOnly Property AccountingClass() As clsAccounts
        Set(ByVal Value As clsAccounts)
            clsacc = Value
        End Set
    End Property

    ''' <summary>
    ''' Jumps to the first record of the current account type; MovePrevious also falls back to it.
    ''' </summary>
    Protected Overrides Sub MoveFirst()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestNodes_MoveFirst", cnPririnor)
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.Add("@IDD", Account_Type)
        Reposition(cm)
    End Sub


    ''' <summary>
    ''' Sends the current ID so the procedure can return the record before it. When nothing comes
    ''' back, Reposition sets -1 and the form reloads the first record instead of staying empty.
    ''' </summary>
    Protected Overrides Sub MovePrevious()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestNodes_MovePrevious", cnPririnor)
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.Add("@ID", currentPosition)
        cm.Parameters.Add("@IDD", Account_Type)
        Reposition(cm)
        If currentPosition = -1 Then MoveFirst()
    End Sub

    ''' <summary>
    ''' Mirrors MovePrevious: when no next record exists, the form falls back to the last one.
    ''' </summary>
    Protected Overrides Sub MoveNext()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestNodes_MoveNext", cnPririnor)
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.Add("@ID", currentPosition)
        cm.Parameters.Add("@IDD", Account_Type)
        Reposition(cm)
        If currentPosition = -1 Then MoveLast()
    End Sub

    Protected Overrides Sub MoveLast()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestNodes_MoveLast", cnPririnor)
        cm.CommandType = CommandType.StoredProcedure
        cm.Parameters.Add("@IDD", Account_Type)
        Reposition(cm)
    End Sub

    ''' <summary>
    ''' Opens the shared connection, reads the first column of the first row as the new ID (-1 when
    ''' there is no row), and passes it to Find. Finally closes the connection, so callers must not
    ''' leave it open when calling this.
    ''' </summary>
    Private Sub Reposition(ByVal cmd As SqlClient.SqlCommand)
        Try
            cnPririnor.Open()
            Dim dtrReader As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If dtrReader.Read() Then
                currentPosition = dtrReader.GetValue(0)
            Else
                currentPosition = -1
            End If
            dtrReader.Close()
            Me.Find(currentPosition)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnPririnor.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Account_Type and Account_Name must already be set, because they are shown here and used by
    ''' the first MoveFirst.
    ''' </summary>
    Private Sub frmInterestNodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' When related databases are configured and a separate accounting connection string
            ' exists, it replaces the designer's string before the password is appended.
            If clsCommon.SystemSettings.HasRelatedDataBases Then
                If clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
            End If
            cnPririnor.ConnectionString = cnPririnor.ConnectionString + ";password=" + clsCommon.SystemSettings.DataSourcePassword
            Me.lblAccType.Text = Account_Type
            Me.lblInterestName.Text = Account_Name
            ' These settings tell the inherited data-entry base which procedure, adapter, dataset,
            ' table and key column to use; they must be in place before MoveFirst triggers Find.
            Me.TableName = "cmnCustomersInterestNodes_Select"
            Me.DataAdapter = Me.daCustomersInterestNode
            Me.DataSet = Me.dsCustomersInterestNode
            Me.Connection = Me.cnPririnor
            Me.DataSourceTableName = "cmnCustomersInterestNodes"
            Me.IdFieldName = "ID"
            Me.CurrentUser = Me.CurrentUser
            ' The helper classes run their queries on the same connection as the form.
            clsCom.Connection = Me.cnPririnor
            clsCurr.Connection = Me.cnPririnor
            acc.Connection = Me.cnPririnor
            MoveFirst()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Clears the account and node inputs for a new record and sets currentPosition to -1, so later
    ''' navigation starts from "no record".
    ''' </summary>
    Private Sub frmInterestNodes_NewRecord() Handles MyBase.NewRecord
        Me.dtEndDate.Text = ""
        Me.txtAccount.Text = ""
        Me.lblAccountName.Text = ""
        Me.txtNode.Text = ""
        Me.lblNodeName.Text = ""
        Me.lblAccType.Text = Account_Type
        currentPosition = -1
    End Sub

    ''' <summary>
    ''' Only a posting account is accepted: if the lookup reports the number as a node, or throws,
    ''' the name is cleared. Otherwise the hidden ID label is filled first and the name is looked up
    ''' from that ID.
    ''' </summary>
    Private Sub txtAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.Leave
        Try
            If txtAccount.Text <> "" Then
                Dim AccountExist As Boolean
                Try
                    AccountExist = clsacc.IsNode(txtAccount.Text)
                Catch ex As Exception
                    MessageBox.Show("Invalid Account")
                    lblAccountName.Text = ""
                    Exit Sub
                End Try
                If AccountExist Then
                    MessageBox.Show("Invalid Account")
                    lblAccountName.Text = ""
                Else
                    lblAccountID.Text = clsacc.GetAccountId(txtAccount.Text, False)
                    lblAccountName.Text = clsacc.GetAccountName(Val(lblAccountID.Text))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+F opens a browser over the deepest account level, where the posting accounts sit.
    ''' </summary>
    Private Sub BroweAcc(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtAccount.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim br As New clsBrowserItems
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim Browser As New frmBrowser
            Dim width() As Integer = {300, 125}
            Dim cmbItem As String = ""
            ds = clsacc.GetDataset()
            ' Copies the deepest level table into a clone so that renaming and removing columns
            ' leaves the helper's dataset unchanged.
            dt = ds.Tables("level" & clsacc.GetLevelCount(Nothing)).Clone()
            Dim row As DataRow
            For Each row In ds.Tables("level" & clsacc.GetLevelCount(Nothing)).Rows()
                dt.ImportRow(row)
            Next
            If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                dt.Columns(8).ColumnName = "رقم الحساب"
                dt.Columns(0).ColumnName = "اسم الحساب"
            Else
                dt.Columns(8).ColumnName = "Account Number"
                dt.Columns(0).ColumnName = "Account Name"
            End If
            ' Columns are removed from highest index down so earlier removals do not shift the
            ' ones still to go. With 14 columns (0-13), deleting 13..9 and then 7..1 leaves only
            ' the name (old 0) and the number (old 8), now at indexes 0 and 1, which matches the
            ' two widths.
            For i As Integer = 13 To 9 Step -1
                dt.Columns.RemoveAt(i)
            Next
            For i As Integer = 7 To 1 Step -1
                dt.Columns.RemoveAt(i)
            Next
            br.BrowserDataTable = dt
            br.BrowserColumnsWidth = width
            br.ComboItem = cmbItem
            Dim b(0) As clsBrowserItems
            b(0) = br
            Browser.BrowserItems = b
            row = Browser.Browse()
            If Not row Is Nothing Then
                ' Index 1 is the account number after the column removal; the chosen number goes
                ' into the text box and is validated when focus leaves.
                CType(sender, TextBox).Text = row.Item(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only a node exactly one level above the deepest level. Example: with 4 levels, a
    ''' level 3 node gives 4 - 3 = 1 and is kept, while a level 2 node gives 2 and is rejected. On
    ''' any rejection the name is cleared and the ID label is set to "0".
    ''' </summary>
    Private Sub txtNode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNode.Leave
        Try
            If txtNode.Text <> "" Then
                Dim IsNode As Boolean
                Try
                    IsNode = clsacc.IsNode(txtNode.Text)
                Catch ex As Exception
                    MessageBox.Show("Invalid Account")
                    lblNodeName.Text = ""
                    lblNodeID.Text = "0"
                    Exit Sub
                End Try
                If IsNode Then
                    AccLevels = clsacc.GetLevelCount(Nothing)
                    lblNodeID.Text = clsacc.GetNodeId(txtNode.Text)
                    lblNodeName.Text = clsacc.GetNodeAccountName(lblNodeID.Text)
                    NodeLevel = clsacc.GetNodeLevel(clsacc.GetAccountId(txtNode.Text, False), Nothing)
                    If (AccLevels - NodeLevel) <> 1 Then
                        MessageBox.Show("Invalid Account")
                        lblNodeName.Text = ""
                        lblNodeID.Text = "0"

                    End If
                Else
                    MessageBox.Show("Invalid Account")
                    lblNodeName.Text = ""
                    lblNodeID.Text = "0"

                End If


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Ctrl+F browses the level just above the deepest one, the only level txtNode_Leave accepts.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNode.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim br As New clsBrowserItems
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim Browser As New frmBrowser
            ' One width per column of the unpruned level table: only column 0 (name) and column 8
            ' (number) get a visible width.
            Dim width() As Integer = {300, 0, 0, 0, 0, 0, 0, 0, 125, 0, 0, 0, 0, 0}
            ds = clsacc.GetDataset
            ' The subtraction binds tighter than string concatenation, so with 4 levels this reads
            ' table "level3".
            dt = ds.Tables("level" & clsacc.GetLevelCount(Nothing) - 1).Clone
            Dim row As DataRow
            For Each row In ds.Tables("level" & clsacc.GetLevelCount(Nothing) - 1).Rows()
                dt.ImportRow(row)
            Next
            dt.Columns(8).ColumnName = "رقم الحساب"
            dt.Columns(0).ColumnName = "اسم الحساب"
            Dim b(0) As clsBrowserItems
            br.BrowserDataTable = dt
            br.BrowserColumnsWidth = width
            br.ComboItem = "المستوى رقم " & (clsacc.GetLevelCount(Nothing) - 1)
            b(0) = br
            Browser.BrowserItems = b
            row = Browser.Browse()
            If Not row Is Nothing Then
                ' Column 8 is the account number in the unpruned table.
                txtNode.Text = row.Item(8)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The parameter hides the currentPosition field, so this handler does not change it. The
    ''' hidden ID labels hold the stored IDs, and this turns them back into visible account numbers
    ''' and names, then clears leftover validation errors.
    ''' </summary>
    Private Sub frmInterestNodes_PositionChanged(ByVal currentPosition As Integer) Handles MyBase.PositionChanged
        Try
            If lblNodeID.Text <> "" Then
                txtNode.Text = clsacc.GetNodeAccountNumber(CInt(lblNodeID.Text))
                lblNodeName.Text = clsacc.GetNodeAccountName(CInt(lblNodeID.Text))
            End If
            If lblAccountID.Text <> "" Then
                txtAccount.Text = clsacc.GetAccountNumber(CInt((lblAccountID.Text)))
                lblAccountName.Text = clsacc.GetAccountName(CInt(lblAccountID.Text))
            End If
            erProv.SetError(txtNode, "")
            erProv.SetError(txtCommission, "")
            erProv.SetError(txtDebitInterest, "")
            erProv.SetError(txtCrRate, "")
            erProv.SetError(txtDbDays, "")
            erProv.SetError(txtCrDays, "")
            erProv.SetError(txtDefaultExcessInterest, "")
            erProv.SetError(txtDefaultExcessInterest, "")
            erProv.SetError(txtMinDbInt, "")
            erProv.SetError(txtMinCrInt, "")
            erProv.SetError(txtMinExCom, "")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs in stages. A system status of 2 cancels any save, including deletes, as read-only.
    ''' Deletes then skip validation. Sign checks run together so every bad field is flagged at
    ''' once. Range checks run only if those passed, and the currency check only if everything
    ''' passed. A CDbl failure on blank or non-numeric text lands in the Catch, which cancels the
    ''' save.
    ''' </summary>
    Private Sub frmInterestNodes_BeforeSave(ByRef Cancel As Boolean, ByVal Status As Common.frmDataEntry.RecordState, ByRef mode As Common.frmDataEntry.UpdateMode) Handles MyBase.BeforeSave
        Dim Currency As Integer
        Try
            If clsCom.GetSystemCurrentStatus(clsCommon.SystemSettings.CurrentDate, Nothing) = 2 Then
                MessageBox.Show("The System Is Read Only")
                Cancel = True
                Exit Sub
            End If

            If mode = UpdateMode.Delete Then Exit Sub
            If lblNodeName.Text = "" Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtNode, "ادخل الحساب الرئيس")
                Else
                    erProv.SetError(txtNode, "Insert Node Number")
                End If
                Cancel = True
            Else
                erProv.SetError(txtNode, "")
            End If
            ' Commission, interest rates and excess interest may be zero but not negative.
            If CDbl(txtCommission.Text) < 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtCommission, "المبلغ يجب ان يكون اكبر من صفر")
                Else
                    erProv.SetError(txtCommission, "Invalid Commission")
                End If
                Cancel = True
            Else
                erProv.SetError(txtCommission, "")
            End If

            If CDbl(txtDebitInterest.Text) < 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtDebitInterest, "الفائدة يجب ان تكون اكبر من صفر")
                Else
                    erProv.SetError(txtDebitInterest, "Invalid Commission")
                End If
                Cancel = True
            Else
                erProv.SetError(txtDebitInterest, "")
            End If

            If CDbl(txtCrRate.Text) < 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtCrRate, "الفائدة يجب ان تكون اكبر من صفر")
                Else
                    erProv.SetError(txtCrRate, "Invalid Interest")
                End If
                Cancel = True
            Else
                erProv.SetError(txtCrRate, "")
            End If

            ' Day counts must be strictly positive; zero is rejected as well.
            If CDbl(txtDbDays.Text) <= 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtDbDays, "عدد الايام يجب ان يكون اكبر من صفر")
                Else
                    erProv.SetError(txtDbDays, "Invalid Interest")
                End If
                Cancel = True
            Else
                erProv.SetError(txtDbDays, "")
            End If

            If CDbl(txtCrDays.Text) <= 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtCrDays, "عدد الايام يجب ان يكون اكبر من صفر")
                Else
                    erProv.SetError(txtCrDays, "Invalid Interest")
                End If
                Cancel = True
            Else
                erProv.SetError(txtCrDays, "")
            End If

            If CDbl(txtDefaultExcessInterest.Text) < 0 Then
                If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                    erProv.SetError(txtDefaultExcessInterest, "العمولة يجب ان تكون اكبر من صفر")
                Else
                    erProv.SetError(txtDefaultExcessInterest, "Invalid Commission")
                End If
                Cancel = True
            Else
                erProv.SetError(txtDefaultExcessInterest, "")
            End If

            ' Val turns a blank or non-numeric bound into 0, so a blank maximum with a positive
            ' minimum fails here.
            If Cancel = False And mode <> UpdateMode.Delete Then
                If Val(txtMinDbInt.Text) > Val(txtMaxDbInt.Text) Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        erProv.SetError(txtMinDbInt, "الحد الادنى يجب ان يكون اقل من الحد الاعلى")
                    Else
                        erProv.SetError(txtMinDbInt, "Min. range sould be less than max range")
                    End If
                    Cancel = True
                Else
                    erProv.SetError(txtMinDbInt, "")
                End If

                If Val(txtMinCrInt.Text) > Val(txtMaxCrInt.Text) Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        erProv.SetError(txtMinCrInt, "الحد الادنى يجب ان يكون اقل من الحد الاعلى")
                    Else
                        erProv.SetError(txtMinCrInt, "Min. range sould be less than max range")
                    End If
                    Cancel = True
                Else
                    erProv.SetError(txtMinCrInt, "")
                End If

                If Val(txtMinExCom.Text) > Val(txtMaxExCom.Text) Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        erProv.SetError(txtMinExCom, "الحد الادنى يجب ان يكون اقل من الحد الاعلى")
                    Else
                        erProv.SetError(txtMinExCom, "Min. range sould be less than max range")
                    End If
                    Cancel = True
                Else
                    erProv.SetError(txtMinExCom, "")
                End If

            End If

            If Cancel = False And mode <> UpdateMode.Delete Then
                ' Each rate must lie inside its inclusive min-max range. Example: min 2 and max 5
                ' accept 2 through 5, but 6 is flagged.
                If (Val(txtDebitInterest.Text) > Val(txtMaxDbInt.Text) Or Val(txtDebitInterest.Text) < Val(txtMinDbInt.Text)) Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        erProv.SetError(txtDebitInterest, "الفائدة يجب ان تكون ضمن الحد المسموح")
                    Else
                        erProv.SetError(txtDebitInterest, "Interest out of range")
                    End If
                    Cancel = True
                Else
                    erProv.SetError(txtDebitInterest, "")
                End If

                If (Val(txtCrRate.Text) > Val(txtMaxCrInt.Text) Or Val(txtCrRate.Text) < Val(txtMinCrInt.Text)) Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        erProv.SetError(txtCrRate, "الفائدة يجب ان تكون ضمن الحد المسموح")
                    Else
                        erProv.SetError(txtCrRate, "Interest out of range")
                    End If
                    Cancel = True
                Else
                    erProv.SetError(txtCrRate, "")
                End If

                If (Val(txtDefaultExcessInterest.Text) > Val(txtMaxExCom.Text) Or Val(txtDefaultExcessInterest.Text) < Val(txtMinExCom.Text)) Then
                    If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                        erProv.SetError(txtDefaultExcessInterest, "العمولة يجب ان تكون ضمن الحد المسموح")
                    Else
                        erProv.SetError(txtDefaultExcessInterest, "Interest out of range")
                    End If
                    Cancel = True
                Else
                    erProv.SetError(txtDefaultExcessInterest, "")
                End If

            End If
            If mode <> UpdateMode.Delete Then
                If Cancel = False Then
                    If lblAccountName.Text <> "" Then
                        ' Looks up the currency of the selected account from its stored ID and
                        ' compares it with the currency the caller set.
                        Currency = clsCurr.GetCurrencyId(acc.GetCurrencyAccountNumber(CInt(lblAccountID.Text), Nothing, ""), Nothing, False, "")

                        If Currency <> m_Currency Then
                            Cancel = True
                            If clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                                MessageBox.Show("عملة الحساب خاطئة \ " & acc.GetCurrencySymbol(CInt(lblAccountID.Text), Nothing, False))
                            Else
                                MessageBox.Show("Invalid Account Currency \ " & acc.GetCurrencySymbol(CInt(lblAccountID.Text), Nothing, False))
                            End If
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Shared filter for the decimal fields; keys the helper rejects are swallowed by setting
    ''' Handled.
    ''' </summary>
    Private Sub txtCommission_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCommission.KeyPress, txtCrRate.KeyPress, txtDebitInterest.KeyPress, txtDefaultExcessInterest.KeyPress, txtMaxCrInt.KeyPress, txtMaxDbInt.KeyPress, txtMaxExCom.KeyPress, txtMinCrInt.KeyPress, txtMinDbInt.KeyPress, txtMinExCom.KeyPress
        If clsCom.CheckNumbersKey(e.KeyChar, True, CType(sender, TextBox).Text) = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Day fields use the same filter, called with False and no current text.
    ''' </summary>
    Private Sub txtDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCrDays.KeyPress, txtDbDays.KeyPress
        If clsCom.CheckNumbersKey(e.KeyChar, False, "") = True Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the on-screen interest settings to every child account of the selected node in one
    ''' transaction. It refuses while edits are unsaved, so the values used match the saved record.
    ''' </summary>
    Private Sub btnAddAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAccounts.Click
        Dim tr As SqlClient.SqlTransaction
        Dim ErrorCode As Boolean
        Dim BankAccounts As clsBankAccounts
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim dr As DataRow
        Dim dt As DataTable
        Dim recalculate As Boolean
        Dim InterestCalculationType As clsBankAccounts.InterestCalculationTypes
        Try
            If HasChanges() Then
                MessageBox.Show("الرجاء حفظ التفاصيل")
                Exit Sub
            End If
            If MessageBox.Show("هل انت متأكد من اضافة حسابات الفائدة لجميع الحسابات تحت مستوى " & vbNewLine & lblNodeName.Text & "؟", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then


                ' The calculation type comes from which rates are non-zero. Example: debit 1.5
                ' with credit 0 gives DebitInterest. With both zero it exits at once, and because
                ' the exit happens inside Try, the log entry below is skipped.
                If Val(txtDebitInterest.Text) <> 0 And Val(txtCrRate.Text) <> 0 Then
                    InterestCalculationType = clsBankAccounts.InterestCalculationTypes.DebitAndCreditInterest
                ElseIf Val(txtDebitInterest.Text) <> 0 Then
                    InterestCalculationType = clsBankAccounts.InterestCalculationTypes.DebitInterest
                ElseIf Val(txtCrRate.Text) <> 0 Then
                    InterestCalculationType = clsBankAccounts.InterestCalculationTypes.CreditInterest
                Else
                    Exit Sub
                End If


                cmd = New SqlClient.SqlCommand
                BankAccounts = New clsBankAccounts
                da = New SqlClient.SqlDataAdapter
                dt = New DataTable
                BankAccounts.Connection = cnPririnor
                cmd.Connection = cnPririnor
                ' Loads the node's direct child accounts with a parameterized query. Fill runs
                ' before the explicit Open, so the adapter opens and closes the connection itself.
                cmd.CommandText = "SELECT AccountNumber, Account FROM accAccounts " & _
                            "WHERE (Parent = @Node)"
                cmd.Parameters.Add("@Node", lblNodeID.Text)
                da.SelectCommand = cmd
                da.Fill(dt)
                Me.cnPririnor.Open()
                ' Each child account's call receives this transaction, so all of them commit
                ' together at the end or roll back together in the Catch.
                tr = cnPririnor.BeginTransaction()
                If dt.Rows.Count > 0 Then
                    For Each dr In dt.Rows
                        If recalculate Then
                            BankAccounts.AddInterestForAllNodeAccounts(CInt(lblNodeID.Text), Account_Type, dr.Item("Account"), InterestCalculationType, CDbl(txtDebitInterest.Text), _
                             CInt(txtDbDays.Text), CDbl(txtCrRate.Text), CInt(txtCrDays.Text), recalculate, CDbl(txtDefaultExcessInterest.Text), _
                             CDbl(txtCommission.Text), clsCommon.SystemSettings.CurrentDate, dtEndDate.Value.Date, ErrorCode, 0, tr)
                        Else
                            BankAccounts.AddInterestForAllNodeAccounts(CInt(lblNodeID.Text), Account_Type, dr.Item("Account"), InterestCalculationType, CDbl(txtDebitInterest.Text), _
                             CInt(txtDbDays.Text), CDbl(txtCrRate.Text), CInt(txtCrDays.Text), recalculate, CDbl(txtDefaultExcessInterest.Text), _
                             CDbl(txtCommission.Text), clsCommon.SystemSettings.CurrentDate, dtEndDate.Value.Date, ErrorCode, 0, tr)
                        End If
                    Next
                    tr.Commit()
                    MessageBox.Show("Done")
                Else
                    MessageBox.Show("لا يوجد حسابات تحت هذا المستوى")
                End If
            End If
            ' Outside the confirmation test, so a log entry is also written when the user answers
            ' No. Tag names the action for the log and is cleared in Finally.
            Me.Tag = "Add Interest Accounts For Node"
            CurrentUser.AddLogFile(Me, CurrentUser, Nothing)
        Catch ex As Exception
            ' The transaction is rolled back only if it was started before the failure.
            If tr Is Nothing Then
            Else : tr.Rollback()
            End If
            MessageBox.Show(ex.Message)
        Finally
            Me.Tag = ""
            Me.cnPririnor.Close()
        End Try
    End Sub
End Class
