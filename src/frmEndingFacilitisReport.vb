' Builds a report of customer facility end dates that fall before a chosen number of days from the
' system date, for one interest account type. On load, the form sets the connection, fills the
' lookup lists and creates an account helper for the selected chart of accounts. When OK is
' pressed, the form fills the report table, fills in each row's account name and number through
' that helper, and then prints the Crystal report or shows it in the viewer. The helper must exist
' before OK is pressed, so the load handler builds it up front.
Imports System.Data.SqlClient
Imports System.Data
Imports Common
Imports Common.clsAccounts
Imports common.clsCommon
Imports Common.clsAccounting
Imports Common.clsSecurity
Imports Common.Accounts_Interest
Imports Common.clsInterestOperations
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports InterestLibrary.rptInterestReportFacilities

Public Class frmEndingFacilitisReport
    Private clsacc As clsAccounts
    Private clsCom As New clsCommon
    Private cls_Acng As New clsAccounting

    ''' <summary>
    ''' The button handler logs with this user, so it must be set before the form is used.
    ''' </summary>
    Private CommonUser As clsSecurity
    Public Property CurrentUser() As clsSecurity
        Get
            Return CommonUser
        End Get
        Set(ByVal Value As clsSecurity)
            CommonUser = Value
        End Set
    End Property

    Private Sub frmEndingFacilitisReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If clsCommon.SystemSettings.HasRelatedDataBases AndAlso clsCommon.SystemSettings.ExtraAccountingDataConnection <> "" Then
                cnPririnor.ConnectionString = clsCommon.SystemSettings.ExtraAccountingDataConnection
            End If
            ' The password from the settings is added to whatever connection string is in place at
            ' this point.
            cnPririnor.ConnectionString &= ";password=" & clsCommon.SystemSettings.DataSourcePassword
            clsCom.Connection = cnPririnor
            cls_Acng.Connection = cnPririnor
            daInterestAccountTypes.Fill(dsLookup)
            daChartsOfAccounts.Fill(dsLookup)
            ' This call builds clsacc for the first chart of accounts, so the name lookups in
            ' btnOk_Click have a helper even if the user never changes the selection.
            Me.cmbChartOfAccounts_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbChartOfAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChartOfAccounts.SelectedIndexChanged
        ' The helper is rebuilt with the current time on each chart change, so name and number
        ' lookups always use the selected chart.
        clsacc = New clsAccounts(CInt(cmbChartOfAccounts.SelectedValue), cnPririnor, Now, clsCommon.SystemSettings.AccountSeperator, 1, 0, 0, False, Nothing, 0, False, 0, 0, False, 0, False, False)
    End Sub

    Private Sub txtDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDays.KeyPress
        ' A keystroke is blocked whenever CheckNumbersKey returns False.
        If clsCom.CheckNumbersKey(e.KeyChar, False, "") Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            btnOk.Enabled = False
            dsReports.cmnCustomersInterest_Facilities.Clear()

            ' Val reads the leading number and gives 0 for empty or non-numeric text; for example,
            ' "30" gives the current date plus 30 days, and "" gives the current date.
            Dim CheckDate As DateTime = clsCommon.SystemSettings.CurrentDate.AddDays(Val(Me.txtDays.Text))


            daReports.SelectCommand.Parameters("@Type").Value = cmbAccType.SelectedValue
            daReports.SelectCommand.Parameters("@Date").Value = CheckDate
            daReports.Fill(dsReports.cmnCustomersInterest_Facilities)

            ' These columns are unlocked so the loop below can write the names and numbers it
            ' looks up.
            dsReports.cmnCustomersInterest_Facilities.Columns("AccountName").ReadOnly = False
            dsReports.cmnCustomersInterest_Facilities.Columns("AccountNumber").ReadOnly = False
            prog.Visible = True
            ' The maximum equals the row count, and each row adds one, so the bar fills exactly at
            ' the end of the loop.
            prog.Maximum = dsReports.cmnCustomersInterest_Facilities.Rows.Count
            For Each mRow As DataRow In dsReports.cmnCustomersInterest_Facilities.Rows
                mRow("AccountName") = clsacc.GetAccountName(mRow("Account"))
                mRow("AccountNumber") = clsacc.GetAccountNumber(mRow("Account"))
                prog.Value += 1
                ' DoEvents lets the progress bar repaint during the lookups, one per row.
                System.Windows.Forms.Application.DoEvents()
            Next

            Dim rp As ReportClass
            rp = New rptInterestReportFacilities

            rp.Database.Tables("cmnCustomersInterest_Facilities").SetDataSource(dsReports)

            ' Each formula value is wrapped in single quotes so Crystal reads it as a string
            ' literal.
            rp.DataDefinition.FormulaFields("ReportTitle").Text = "'" & "تواريخ انتهاء تسهيلات العملاء" & "'"
            rp.DataDefinition.FormulaFields("ReportTitle2").Text = "'" & Me.cmbAccType.Text & "'"
            If clsCommon.SystemSettings.CurentLanguage = 0 Then
                rp.DataDefinition.FormulaFields("Firm").Text = "'" & clsCommon.SystemSettings.Firm & "'"
            Else
                rp.DataDefinition.FormulaFields("Firm").Text = "'" & clsCommon.SystemSettings.FirmEn & "'"
            End If
            rp.DataDefinition.FormulaFields("Days").Text = "'" & Me.txtDays.Text & "'"
            rp.DataDefinition.FormulaFields("UserID").Text = "'" & Me.CurrentUser.UserId & "'"

            If Me.chkToPrinter.Checked Then
                rp.PrintToPrinter(1, False, 0, 0)
                rp.Close()
                rp.Dispose()
            Else


                CrystalReportViewer1.DisplayGroupTree = False
                ' The previous report is closed and disposed only after the viewer points to the
                ' new one.
                Dim oldRp As ReportDocument = TryCast(CrystalReportViewer1.ReportSource, ReportDocument)
                CrystalReportViewer1.ReportSource = rp
                If oldRp IsNot Nothing Then
                    oldRp.Close()
                    oldRp.Dispose()
                End If
            End If

            ' The log entry is written only when the report was printed or shown without an
            ' exception.
            CommonUser.AddLogFile(Me, CommonUser, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The Finally block resets the progress bar and the button on both success and
            ' failure.
            prog.Value = 0
            prog.Visible = False
            btnOk.Enabled = True
        End Try


    End Sub

End Class
