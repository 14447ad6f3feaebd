' Builds a report of customer interest settings for one interest account type, optionally narrowed
' to a single account. On load the form points its connection at the accounting database, fills
' the interest account type and chart of accounts lookups, and creates the account helper for the
' selected chart. Typing an account, or picking one with Ctrl+F, resolves it to AccountID. The OK
' button uses AccountID as a query parameter, adds each row's account name, number and latest
' interest date, then prints the Crystal report or shows it in the viewer.
Imports Utilities.clsLanguage
Imports System.Resources
Imports System.Data.SqlClient
Public Class frmInterestReport
    Inherits Common.frmGeneralForm
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Backing field of CurrentUser; btnOk_Click reads its UserId and passes it to AddLogFile, so
    ''' it must be assigned before a report is run.
    ''' </summary>
    Dim CommonUser As Common.clsSecurity
    ''' <summary>
    ''' Rebuilt whenever the chart of accounts selection changes, so account lookups in
    ''' txtAccount_Leave, Browe and btnOk_Click always use the chart currently selected.
    ''' </summary>
    Dim clsacc As Common.clsAccounts
    Dim clsCom As New Common.clsCommon()
    ''' <summary>
    ''' Set in txtAccount_Leave from the currency of the accepted account.
    ''' </summary>
    Dim CustomerAccountCurrency, CurrencyDegits As Integer
    Dim cls_Acng As New Common.clsAccounting
    Dim AccountID As Integer
    ''' <summary>
    ''' Taken from the Currency column of the selected interest account type row.
    ''' </summary>
    Dim CurrencyDig As Integer
    Public Property CurrentUser() As Common.clsSecurity
        Get
            Return CommonUser
        End Get
        Set(ByVal Value As Common.clsSecurity)
            CommonUser = Value
        End Set
    End Property
#End Region

#Region " Others "
    Private Sub frmInterestReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The extra accounting connection replaces the designer connection string only when
            ' related databases are enabled and that setting is non-empty; either way the password
            ' is appended afterwards.
            If Common.clsCommon.SystemSettings.HasRelatedDataBases Then
                If Common.clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                    cnPririnor.ConnectionString = Common.clsCommon.SystemSettings.ExtraAccountingDataConnection
                End If
            End If
            cnPririnor.ConnectionString += ";password=" + Common.clsCommon.SystemSettings.DataSourcePassword
            clsCom.Connection = cnPririnor
            cls_Acng.Connection = cnPririnor
            ' The lookups are filled before the two handlers are called directly, so that clsacc
            ' and CurrencyDig are set from the first selected items even if no change event fired.
            Me.daInterestAccountTypes.Fill(Me.dsLookup)
            Me.daChartsOfAccounts.Fill(Me.dsLookup)
            cmbChartOfAccounts_SelectedIndexChanged(sender, e)
            cmbAccType_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        ' The chart id comes from the combo's SelectedValue and the date is the current time; the
        ' remaining arguments are fixed.
        clsacc = New Common.clsAccounts(CInt(Me.cmbChartOfAccounts.SelectedValue), cnPririnor, Date.Now, Common.clsCommon.SystemSettings.AccountSeperator, 1.0, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub
    Private Sub txtAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccount.Leave
        Try
            ' Cleared first so an empty or rejected account leaves 0, not the previously resolved
            ' id.
            AccountID = 0
            If Me.txtAccount.Text = "" Then
                lblAccountName.Text = ""
                lblAccSymbol.Text = ""
                Exit Sub
            End If
            Dim BoolIsNode As Boolean
            Dim i As Integer
            Dim TpCurrency As String
            Dim myarray() As String
            Try
                ' An exception from IsNode is treated the same as an invalid account.
                BoolIsNode = clsacc.IsNode(CStr(Me.txtAccount.Text))

            Catch exp As Exception
                MessageBox.Show("Invalid Account")
                Me.lblAccountName.Text = ""
                Exit Sub
            End Try
            ' Accounts that IsNode reports as true are rejected, and only the others are resolved
            ' to an id, name and currency.
            If BoolIsNode = True Then
                MessageBox.Show("Invalid Account")
                lblAccountName.Text = ""
            Else
                Dim cls_acc As New Common.clsAccounting
                Dim clsCurency As New Common.clsCurrencies

                cls_acc.Connection = cnPririnor
                clsCurency.Connection = cnPririnor

                AccountID = clsacc.GetAccountId(Me.txtAccount.Text, False)
                Me.lblAccountName.Text = clsacc.GetAccountName(AccountID)

                myarray = Split(txtAccount.Text, "/")
                For i = 1 To Common.clsCommon.SystemSettings.AccountLength
                    TpCurrency += "0"
                Next
                ' The currency id is found through the account's currency account number rather
                ' than directly from the account id.
                Me.CustomerAccountCurrency = clsCurency.GetCurrencyId(cls_acc.GetCurrencyAccountNumber(AccountID, Nothing, ""), Nothing, False, "")
                lblAccSymbol.Text = cls_Acng.GetCurrencySymbol(AccountID, Nothing, False)
                CurrencyDegits = cls_Acng.GetCurrencyDigits(cls_Acng.GetAccountCurrency(AccountID, Nothing), Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Ctrl+F in the account box opens a browser over the deepest account level and writes the
    ''' chosen account number back into the box.
    ''' </summary>
    Private Sub Browe(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccount.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim clsBrowserItems As New Common.clsBrowserItems
            Dim combostring As String
            Dim myAccount As DataRow
            Dim dstAcc As DataSet
            Dim dttAccount As DataTable
            dttAccount = New DataTable
            Dim wfrm As New Common.frmBrowser
            Dim colwidth() As Integer = {300, 125}
            combostring = ""
            dstAcc = clsacc.GetDataset

            ' With three levels the table is "level3"; Clone copies only the schema and the rows
            ' are imported, so renaming and removing columns leaves the dataset held by clsacc
            ' unchanged.
            dttAccount = dstAcc.Tables("level" & clsacc.GetLevelCount(Nothing)).Clone
            For Each myAccount In dstAcc.Tables("level" & clsacc.GetLevelCount(Nothing)).Rows
                dttAccount.ImportRow(myAccount)
            Next

            If Common.clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                dttAccount.Columns(8).ColumnName = "رقم الحساب"
                dttAccount.Columns(0).ColumnName = "اسم الحساب"

            Else
                dttAccount.Columns(8).ColumnName = "Account Number"
                dttAccount.Columns(0).ColumnName = "Account Name"

            End If
            ' Columns are removed from the highest index down so earlier indices don't shift:
            ' removing 13 to 9 and then 7 to 1 leaves only column 0 (name) and column 8 (number),
            ' which match the two widths in colwidth. That is why Item(1) below is the account
            ' number.
            For i As Integer = 13 To 9 Step -1
                dttAccount.Columns.RemoveAt(i)
            Next


            For i As Integer = 7 To 1 Step -1
                dttAccount.Columns.RemoveAt(i)
            Next

            clsBrowserItems.BrowserDataTable = dttAccount
            clsBrowserItems.BrowserColumnsWidth = colwidth
            clsBrowserItems.ComboItem = combostring
            wfrm.BrowserItems = New Common.clsBrowserItems() {clsBrowserItems}
            myAccount = wfrm.Browse
            If Not myAccount Is Nothing Then
                CType(sender, TextBox).Text = myAccount.Item(1)
            End If
        End If
    End Sub

    Private Sub cmbAccType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccType.SelectedIndexChanged
        Try
            If Me.cmbAccType.Text <> "" Then
                ' Builds a filter such as "ID=4"; if no row matches, myrow(0) throws and the
                ' message is shown.
                Dim myrow() As DataRow = dsLookup.Tables("cmnCustomerInterestAccountTypes").Select("ID=" & Me.cmbAccType.SelectedValue)
                CurrencyDig = myrow(0).Item("Currency")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            btnOk.Enabled = False
            ' The adapter is reused on every click, so old parameters are removed; otherwise a
            ' second run would add @InterestAccountType again.
            Me.daReports.SelectCommand.Parameters.Clear()
            Me.daReports.SelectCommand.Parameters.Add("@InterestAccountType", Me.cmbAccType.SelectedValue)
            Dim strSQLCommand As String
            ' isnull turns a missing ExcessInterest into 0.
            strSQLCommand = "SELECT Account, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYearDays, HasFacilities, CreditLimit, isnull(ExcessInterest,0) As ExcessInterest "
            strSQLCommand &= "FROM cmnCustomersInterest Where InterestAccountType=@InterestAccountType "
            If Me.chkCustomer.Checked = True Then
                strSQLCommand &= " AND Account=@Account "
                Me.daReports.SelectCommand.Parameters.Add("@Account", AccountID)
            End If
            Me.daReports.SelectCommand.CommandText = strSQLCommand
            ' Fill appends to the table, which is why it is cleared before the fill and after the
            ' report is produced.
            Me.dsReports.Tables("cmnCustomersInterest").Clear()
            Me.daReports.Fill(dsReports.cmnCustomersInterest)

            ' A second query finds, for each InterestAccount of the type, the latest detail Date
            ' among details with Status 2.
            Dim selCom As New SqlCommand
            Dim selDa As New SqlDataAdapter
            Dim dtHeader As New DataTable
            Dim fnd As DataRow()
            Dim mydr As DataRow
            selCom.Connection = cnPririnor
            selCom.CommandText = "SELECT MAX([Date]) AS MaxDate, InterestAccount FROM  cmnCustomersInterestDetails INNER JOIN " & _
                                "cmnCustomersInterestHeader ON cmnCustomersInterestHeader.ID = cmnCustomersInterestDetails.TransID "
            selCom.CommandText &= "Where cmnCustomersInterestDetails.Status=2 AND cmnCustomersInterestHeader.InterestAccountType=@InterestAccountType "
            If Me.chkCustomer.Checked = True Then
                selCom.CommandText &= " AND InterestAccount=@Account "
                selCom.Parameters.Add("@Account", AccountID)
            End If
            selCom.CommandText &= "GROUP BY InterestAccount "
            selCom.Parameters.Add("@InterestAccountType", Me.cmbAccType.SelectedValue)
            selDa.SelectCommand = selCom
            selDa.Fill(dtHeader)
            ' These columns are filled in code below, so they are made writable first.
            dsReports.cmnCustomersInterest.Columns("AccountName").ReadOnly = False
            dsReports.cmnCustomersInterest.Columns("AccountNumber").ReadOnly = False
            dsReports.cmnCustomersInterest.Columns("interestDate").ReadOnly = False
            prog.Visible = True
            prog.Maximum = dsReports.cmnCustomersInterest.Rows.Count
            For Each mydr In dsReports.cmnCustomersInterest.Rows
                mydr("AccountName") = clsacc.GetAccountName(CInt(mydr("Account")))

                mydr("AccountNumber") = clsacc.GetAccountNumber(CInt(mydr("Account")))
                ' Builds a filter such as "InterestAccount=57"; when no header row matches,
                ' interestDate is left unset for that row.
                fnd = dtHeader.Select("InterestAccount=" & mydr("Account"))
                If fnd.GetUpperBound(0) > -1 Then
                    mydr("interestDate") = fnd(0).Item("MaxDate")

                End If
                ' Maximum equals the row count, so Value reaches exactly Maximum; DoEvents lets
                ' the bar repaint during the loop.
                prog.Value += 1
                Application.DoEvents()
            Next
            ' A new report instance is created on every click and filled from dsReports.
            Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportClass = New rptInterestReport
            rptDoc.Database.Tables("cmnCustomersInterest").SetDataSource(Me.dsReports)

            If Common.clsCommon.SystemSettings.CurentLanguage = Language.English Then
                ' Formula text is wrapped in single quotes so Crystal treats it as a string
                ' literal.
                rptDoc.DataDefinition.FormulaFields.Item("ReportTitle").Text = "'Customer Interest'"
            Else
                rptDoc.DataDefinition.FormulaFields.Item("ReportTitle").Text = "'نسب فوائد العملاء'"
            End If
            If Common.clsCommon.SystemSettings.CurentLanguage = Language.Arabic Then
                rptDoc.DataDefinition.FormulaFields.Item("Firm").Text = "'" & Common.clsCommon.SystemSettings.Firm & "'"
            Else
                rptDoc.DataDefinition.FormulaFields.Item("Firm").Text = "'" & Common.clsCommon.SystemSettings.FirmEn & "'"
            End If
            rptDoc.DataDefinition.FormulaFields.Item("UserID").Text = "'" & CurrentUser.UserId & "'"
            If chkToPrinter.Checked Then
                ' A printed report is not kept by the viewer, so it is closed and disposed
                ' straight away.
                rptDoc.PrintToPrinter(1, False, 0, 0)
                rptDoc.Close()
                rptDoc.Dispose()
            Else
                Me.CrystalReportViewer1.DisplayGroupTree = False
                ' The report already in the viewer is captured first and is only closed after the
                ' new one replaces it, so the viewer never holds a disposed report.
                Dim oldRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(Me.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                Me.CrystalReportViewer1.ReportSource = rptDoc
                If oldRpt IsNot Nothing Then
                    oldRpt.Close()
                    oldRpt.Dispose()
                End If
            End If
            Me.dsReports.Tables("cmnCustomersInterest").Clear()
            ' The log entry is written only after the report has been produced; an exception skips
            ' it.
            CommonUser.AddLogFile(Me, CommonUser, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on success and failure alike, so the progress bar is hidden and OK is
            ' re-enabled even after an error.
            prog.Value = 0
            prog.Visible = False
            btnOk.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking resets the account, so the next report covers every account of the selected type.
    ''' </summary>
    Private Sub chkCustomer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustomer.CheckedChanged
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
#End Region
End Class
