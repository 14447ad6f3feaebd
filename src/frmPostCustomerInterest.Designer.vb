<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostCustomerInterest
    Inherits Common.frmGeneralForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents daList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents lst As System.Windows.Forms.ListView
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents btnVoucher As System.Windows.Forms.Button
    Friend WithEvents AccountNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents AccountName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Account As System.Windows.Forms.ColumnHeader
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents btnChangeInterest As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.lst = New System.Windows.Forms.ListView
        Me.AccountNo = New System.Windows.Forms.ColumnHeader
        Me.AccountName = New System.Windows.Forms.ColumnHeader
        Me.Account = New System.Windows.Forms.ColumnHeader
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.cmbAccType = New System.Windows.Forms.ComboBox
        Me.lblAccType = New System.Windows.Forms.Label
        Me.daList = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.btnFill = New System.Windows.Forms.Button
        Me.btnVoucher = New System.Windows.Forms.Button
        Me.btnChangeInterest = New System.Windows.Forms.Button
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'daChartsOfAccounts
        '
        Me.daChartsOfAccounts.SelectCommand = Me.SqlCommand1
        Me.daChartsOfAccounts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "GetChartsOfAccounts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Node", "Node"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "[GetChartsOfAccounts]"
        Me.SqlCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlCommand1.Connection = Me.cnPririnor
        Me.SqlCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(configurationAppSettings.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'lst
        '
        Me.lst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AccountNo, Me.AccountName, Me.Account})
        Me.lst.Location = New System.Drawing.Point(8, 64)
        Me.lst.Name = "lst"
        Me.lst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lst.Size = New System.Drawing.Size(488, 280)
        Me.lst.TabIndex = 0
        Me.lst.Tag = "Customers"
        '
        'AccountNo
        '
        Me.AccountNo.Text = ""
        Me.AccountNo.Width = 150
        '
        'AccountName
        '
        Me.AccountName.Text = "ColumnHeader"
        Me.AccountName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AccountName.Width = 330
        '
        'Account
        '
        Me.Account.Text = ""
        Me.Account.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Account.Width = 0
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(156, 8)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 56
        Me.cmbChartOfAccounts.Tag = "Chart Of Accounts"
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(382, 8)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 57
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlSelectCommand3
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes_Customers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol"), New System.Data.Common.DataColumnMapping("ProfitAccount", "ProfitAccount"), New System.Data.Common.DataColumnMapping("TempAccount", "TempAccount"), New System.Data.Common.DataColumnMapping("ExpensesAccount", "ExpensesAccount"), New System.Data.Common.DataColumnMapping("TempEAccount", "TempEAccount"), New System.Data.Common.DataColumnMapping("ExcessAccount", "ExcessAccount"), New System.Data.Common.DataColumnMapping("TempExcessAccount", "TempExcessAccount"), New System.Data.Common.DataColumnMapping("MidConversionRate", "MidConversionRate"), New System.Data.Common.DataColumnMapping("NumberOfDigits", "NumberOfDigits"), New System.Data.Common.DataColumnMapping("CheckCrBalance", "CheckCrBalance"), New System.Data.Common.DataColumnMapping("CheckDrBalance", "CheckDrBalance")})})
        '
        'SqlSelectCommand3
        '
        Me.SqlSelectCommand3.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr, cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.Currency, cmnCurrencies.Symbol, cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.TempAccount, cmnCustomerInterestAccountTypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount, cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAccount, cmnCurrencies.MidConversionRate, cmnCurrencies.NumberOfDigits, cmnCustomerInterestAccountTypes.CheckCrBalance, cmnCustomerInterestAccountTypes.CheckDrBalance FROM cmnCustomerInterestAccountTypes INNER JOIN accAccounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand3.Connection = Me.cnPririnor
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr, cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.Currency, cmnCurrencies.Symbol, cmnCustomerInterestAccountTypes.ProfitAccount, cmnCustomerInterestAccountTypes.TempAccount, cmnCustomerInterestAccountTypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount, cmnCustomerInterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAccount, cmnCurrencies.MidConversionRate, cmnCurrencies.NumberOfDigits FROM cmnCustomerInterestAccountTypes INNER JOIN accAccounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand2.Connection = Me.cnPririnor
        '
        'cmbAccType
        '
        Me.cmbAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccType.DataSource = Me.dsLookup
        Me.cmbAccType.DisplayMember = "cmnCustomerInterestAccountTypes_Customers.NameAr"
        Me.cmbAccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccType.Location = New System.Drawing.Point(156, 32)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(264, 21)
        Me.cmbAccType.TabIndex = 64
        Me.cmbAccType.Tag = "Interest Account Type"
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes_Customers.ID"
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccType.Location = New System.Drawing.Point(382, 32)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(112, 21)
        Me.lblAccType.TabIndex = 65
        Me.lblAccType.Text = "نوع الفائدة"
        '
        'daList
        '
        Me.daList.SelectCommand = Me.SqlSelectCommand1
        Me.daList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterestDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("accountNo", "accountNo"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("InterestAccount", "InterestAccount"), New System.Data.Common.DataColumnMapping("Checked", "Checked")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT '' AS accountNo, accAccounts.NameAr, accAccounts.NameEn, cmnCustomersInterestDetails.InterestAccount, 0 AS Checked FROM cmnCustomersInterestDetails INNER JOIN accAccounts ON cmnCustomersInterestDetails.InterestAccount = accAccounts.Account INNER JOIN cmnCustomersInterestHeader ON cmnCustomersInterestDetails.TransID = cmnCustomersInterestHeader.ID WHERE (cmnCustomersInterestHeader.InterestAccountType = @IntType) GROUP BY accAccounts.NameAr, accAccounts.NameEn, cmnCustomersInterestDetails.InterestAccount"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IntType", System.Data.SqlDbType.Int, 4, "InterestAccountType"))
        '
        'btnFill
        '
        Me.btnFill.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFill.Location = New System.Drawing.Point(8, 32)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.TabIndex = 66
        Me.btnFill.Text = "تنفيذ"
        '
        'btnVoucher
        '
        Me.btnVoucher.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVoucher.Location = New System.Drawing.Point(104, 360)
        Me.btnVoucher.Name = "btnVoucher"
        Me.btnVoucher.Size = New System.Drawing.Size(120, 23)
        Me.btnVoucher.TabIndex = 67
        Me.btnVoucher.Text = "ترحيل القيد"
        '
        'btnChangeInterest
        '
        Me.btnChangeInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeInterest.Location = New System.Drawing.Point(280, 360)
        Me.btnChangeInterest.Name = "btnChangeInterest"
        Me.btnChangeInterest.Size = New System.Drawing.Size(120, 23)
        Me.btnChangeInterest.TabIndex = 68
        Me.btnChangeInterest.Text = "تعديل مبلغ الفائدة"
        '
        'frmPostCustomerInterest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 398)
        Me.Controls.Add(Me.btnChangeInterest)
        Me.Controls.Add(Me.btnVoucher)
        Me.Controls.Add(Me.btnFill)
        Me.Controls.Add(Me.cmbAccType)
        Me.Controls.Add(Me.lblAccType)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Controls.Add(Me.lst)
        Me.Name = "frmPostCustomerInterest"
        Me.Tag = "Post Interest For A certain Customers "
        Me.Text = "frmPostCustomerInterest"
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
