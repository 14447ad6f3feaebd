Imports Utilities
Imports Common

Partial Public Class frmInterestAccountTypes
    Inherits Common.frmDataEntry

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents lblTempAccountName As System.Windows.Forms.Label
    Friend WithEvents txtTempAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblTempAccount As System.Windows.Forms.Label
    Friend WithEvents lblProfitAccountName As System.Windows.Forms.Label
    Friend WithEvents txtProfitAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblProfitAccount As System.Windows.Forms.Label
    Friend WithEvents txtNameAr As System.Windows.Forms.TextBox
    Friend WithEvents dsCustomerInterestAccountTypes As InterestLibrary.ds
    Friend WithEvents lblNameAr As System.Windows.Forms.Label
    Friend WithEvents txtNameEn As System.Windows.Forms.TextBox
    Friend WithEvents lblNameEn As System.Windows.Forms.Label
    Friend WithEvents daCustomerInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblProfitAccID As System.Windows.Forms.Label
    Friend WithEvents lblTempAccID As System.Windows.Forms.Label
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblProfitSymbol As System.Windows.Forms.Label
    Friend WithEvents lblTempSymbol As System.Windows.Forms.Label
    Friend WithEvents lblTempESymbol As System.Windows.Forms.Label
    Friend WithEvents lblExpenseSymbol As System.Windows.Forms.Label
    Friend WithEvents lblTempEAccountName As System.Windows.Forms.Label
    Friend WithEvents txtTempEAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblTempEAccount As System.Windows.Forms.Label
    Friend WithEvents lblExpenseAccountName As System.Windows.Forms.Label
    Friend WithEvents txtExpenseAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblExpenseAccount As System.Windows.Forms.Label
    Friend WithEvents lblExpenseID As System.Windows.Forms.Label
    Friend WithEvents lblTempEID As System.Windows.Forms.Label
    Friend WithEvents lblExcessSymbol As System.Windows.Forms.Label
    Friend WithEvents lblCommissionAccountName As System.Windows.Forms.Label
    Friend WithEvents txtCommissionAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblCommissionAccount As System.Windows.Forms.Label
    Friend WithEvents lblExcessAccountName As System.Windows.Forms.Label
    Friend WithEvents txtExcessAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblExcessAccount As System.Windows.Forms.Label
    Friend WithEvents lblCommissionSymbol As System.Windows.Forms.Label
    Friend WithEvents lblCommissionID As System.Windows.Forms.Label
    Friend WithEvents lblExcessID As System.Windows.Forms.Label
    Friend WithEvents er As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnNodes As System.Windows.Forms.Button
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents chkCheckDrBalance As System.Windows.Forms.CheckBox
    Friend WithEvents chkCheckCrBalance As System.Windows.Forms.CheckBox
    Friend WithEvents lblCheckDrBalance As System.Windows.Forms.Label
    Friend WithEvents lblCheckCrBalance As System.Windows.Forms.Label
    Friend WithEvents chkAsTradeDate As System.Windows.Forms.CheckBox
    Friend WithEvents lblAsTradeDate As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.lblTempAccountName = New System.Windows.Forms.Label
        Me.txtTempAccount = New System.Windows.Forms.TextBox
        Me.lblTempAccount = New System.Windows.Forms.Label
        Me.lblProfitAccountName = New System.Windows.Forms.Label
        Me.txtProfitAccount = New System.Windows.Forms.TextBox
        Me.lblProfitAccount = New System.Windows.Forms.Label
        Me.txtNameAr = New System.Windows.Forms.TextBox
        Me.dsCustomerInterestAccountTypes = New InterestLibrary.ds
        Me.lblNameAr = New System.Windows.Forms.Label
        Me.txtNameEn = New System.Windows.Forms.TextBox
        Me.lblNameEn = New System.Windows.Forms.Label
        Me.daCustomerInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.lblProfitAccID = New System.Windows.Forms.Label
        Me.lblTempAccID = New System.Windows.Forms.Label
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.lblProfitSymbol = New System.Windows.Forms.Label
        Me.lblTempSymbol = New System.Windows.Forms.Label
        Me.lblTempESymbol = New System.Windows.Forms.Label
        Me.lblExpenseSymbol = New System.Windows.Forms.Label
        Me.lblTempEAccountName = New System.Windows.Forms.Label
        Me.txtTempEAccount = New System.Windows.Forms.TextBox
        Me.lblTempEAccount = New System.Windows.Forms.Label
        Me.lblExpenseAccountName = New System.Windows.Forms.Label
        Me.txtExpenseAccount = New System.Windows.Forms.TextBox
        Me.lblExpenseAccount = New System.Windows.Forms.Label
        Me.lblExpenseID = New System.Windows.Forms.Label
        Me.lblTempEID = New System.Windows.Forms.Label
        Me.lblExcessSymbol = New System.Windows.Forms.Label
        Me.lblCommissionAccountName = New System.Windows.Forms.Label
        Me.txtCommissionAccount = New System.Windows.Forms.TextBox
        Me.lblCommissionAccount = New System.Windows.Forms.Label
        Me.lblExcessAccountName = New System.Windows.Forms.Label
        Me.txtExcessAccount = New System.Windows.Forms.TextBox
        Me.lblExcessAccount = New System.Windows.Forms.Label
        Me.lblCommissionSymbol = New System.Windows.Forms.Label
        Me.lblCommissionID = New System.Windows.Forms.Label
        Me.lblExcessID = New System.Windows.Forms.Label
        Me.er = New System.Windows.Forms.ErrorProvider
        Me.btnNodes = New System.Windows.Forms.Button
        Me.chkCheckDrBalance = New System.Windows.Forms.CheckBox
        Me.chkCheckCrBalance = New System.Windows.Forms.CheckBox
        Me.lblCheckDrBalance = New System.Windows.Forms.Label
        Me.lblCheckCrBalance = New System.Windows.Forms.Label
        Me.chkAsTradeDate = New System.Windows.Forms.CheckBox
        Me.lblAsTradeDate = New System.Windows.Forms.Label
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCustomerInterestAccountTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(141, 8)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 0
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(407, 8)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(152, 21)
        Me.lblChartOfAccounts.TabIndex = 55
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'lblTempAccountName
        '
        Me.lblTempAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempAccountName.Location = New System.Drawing.Point(5, 104)
        Me.lblTempAccountName.Name = "lblTempAccountName"
        Me.lblTempAccountName.Size = New System.Drawing.Size(240, 20)
        Me.lblTempAccountName.TabIndex = 69
        '
        'txtTempAccount
        '
        Me.txtTempAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTempAccount.Location = New System.Drawing.Point(293, 104)
        Me.txtTempAccount.Name = "txtTempAccount"
        Me.txtTempAccount.Size = New System.Drawing.Size(112, 20)
        Me.txtTempAccount.TabIndex = 4
        Me.txtTempAccount.Tag = "ادخل حساب فوائد مستحقة و غير مقبوضة"
        Me.txtTempAccount.Text = ""
        '
        'lblTempAccount
        '
        Me.lblTempAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempAccount.Location = New System.Drawing.Point(407, 104)
        Me.lblTempAccount.Name = "lblTempAccount"
        Me.lblTempAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTempAccount.Size = New System.Drawing.Size(152, 20)
        Me.lblTempAccount.TabIndex = 67
        Me.lblTempAccount.Text = "حساب فوائد مستحقة و غير مقبوضة"
        '
        'lblProfitAccountName
        '
        Me.lblProfitAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProfitAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProfitAccountName.Location = New System.Drawing.Point(5, 80)
        Me.lblProfitAccountName.Name = "lblProfitAccountName"
        Me.lblProfitAccountName.Size = New System.Drawing.Size(240, 20)
        Me.lblProfitAccountName.TabIndex = 66
        '
        'txtProfitAccount
        '
        Me.txtProfitAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfitAccount.Location = New System.Drawing.Point(293, 80)
        Me.txtProfitAccount.Name = "txtProfitAccount"
        Me.txtProfitAccount.Size = New System.Drawing.Size(112, 20)
        Me.txtProfitAccount.TabIndex = 3
        Me.txtProfitAccount.Tag = "ادخل حساب ايراد الفوائد"
        Me.txtProfitAccount.Text = ""
        '
        'lblProfitAccount
        '
        Me.lblProfitAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProfitAccount.Location = New System.Drawing.Point(407, 80)
        Me.lblProfitAccount.Name = "lblProfitAccount"
        Me.lblProfitAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblProfitAccount.Size = New System.Drawing.Size(152, 20)
        Me.lblProfitAccount.TabIndex = 64
        Me.lblProfitAccount.Text = "حساب ايراد الفوائد"
        '
        'txtNameAr
        '
        Me.txtNameAr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameAr.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.NameAr"))
        Me.txtNameAr.Location = New System.Drawing.Point(141, 32)
        Me.txtNameAr.Name = "txtNameAr"
        Me.txtNameAr.Size = New System.Drawing.Size(264, 20)
        Me.txtNameAr.TabIndex = 1
        Me.txtNameAr.Tag = "ادخل الوصف بالعربية"
        Me.txtNameAr.Text = ""
        '
        'dsCustomerInterestAccountTypes
        '
        Me.dsCustomerInterestAccountTypes.DataSetName = "ds"
        Me.dsCustomerInterestAccountTypes.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'lblNameAr
        '
        Me.lblNameAr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNameAr.Location = New System.Drawing.Point(407, 32)
        Me.lblNameAr.Name = "lblNameAr"
        Me.lblNameAr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNameAr.Size = New System.Drawing.Size(152, 20)
        Me.lblNameAr.TabIndex = 70
        Me.lblNameAr.Text = "الوصف (Ar)"
        '
        'txtNameEn
        '
        Me.txtNameEn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNameEn.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.NameEn"))
        Me.txtNameEn.Location = New System.Drawing.Point(141, 56)
        Me.txtNameEn.Name = "txtNameEn"
        Me.txtNameEn.Size = New System.Drawing.Size(264, 20)
        Me.txtNameEn.TabIndex = 2
        Me.txtNameEn.Tag = "ادخل الوصف بالعربية"
        Me.txtNameEn.Text = ""
        '
        'lblNameEn
        '
        Me.lblNameEn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNameEn.Location = New System.Drawing.Point(407, 56)
        Me.lblNameEn.Name = "lblNameEn"
        Me.lblNameEn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNameEn.Size = New System.Drawing.Size(152, 20)
        Me.lblNameEn.TabIndex = 72
        Me.lblNameEn.Text = "الوصف (En)"
        '
        'daCustomerInterestAccountTypes
        '
        Me.daCustomerInterestAccountTypes.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCustomerInterestAccountTypes.InsertCommand = Me.SqlInsertCommand1
        Me.daCustomerInterestAccountTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daCustomerInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes_Select", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("ProfitAccount", "ProfitAccount"), New System.Data.Common.DataColumnMapping("TempAccount", "TempAccount"), New System.Data.Common.DataColumnMapping("ExpensesAccount", "ExpensesAccount"), New System.Data.Common.DataColumnMapping("TempEAccount", "TempEAccount"), New System.Data.Common.DataColumnMapping("ExcessAccount", "ExcessAccount"), New System.Data.Common.DataColumnMapping("TempExcessAccount", "TempExcessAccount"), New System.Data.Common.DataColumnMapping("CheckCrBalance", "CheckCrBalance"), New System.Data.Common.DataColumnMapping("CheckDrBalance", "CheckDrBalance"), New System.Data.Common.DataColumnMapping("AsTradeDate", "AsTradeDate")})})
        Me.daCustomerInterestAccountTypes.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[cmnCustomerInterestAccountTypes_Delete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.cnPririnor
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AsTradeDate", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AsTradeDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckCrBalance", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckCrBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckDrBalance", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckDrBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExcessAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExcessAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExpensesAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExpensesAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NameAr", System.Data.SqlDbType.NVarChar, 128, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NameAr", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NameEn", System.Data.SqlDbType.NVarChar, 128, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NameEn", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProfitAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfitAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TempAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TempAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TempEAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TempEAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TempExcessAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TempExcessAccount", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(appSettings.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[cmnCustomerInterestAccountTypes_Insert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.cnPririnor
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NameAr", System.Data.SqlDbType.NVarChar, 128, "NameAr"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NameEn", System.Data.SqlDbType.NVarChar, 128, "NameEn"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfitAccount", System.Data.SqlDbType.Int, 4, "ProfitAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TempAccount", System.Data.SqlDbType.Int, 4, "TempAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExpensesAccount", System.Data.SqlDbType.Int, 4, "ExpensesAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TempEAccount", System.Data.SqlDbType.Int, 4, "TempEAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExcessAccount", System.Data.SqlDbType.Int, 4, "ExcessAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TempExcessAccount", System.Data.SqlDbType.Int, 4, "TempExcessAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckCrBalance", System.Data.SqlDbType.Bit, 1, "CheckCrBalance"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckDrBalance", System.Data.SqlDbType.Bit, 1, "CheckDrBalance"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AsTradeDate", System.Data.SqlDbType.Bit, 1, "AsTradeDate"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[cmnCustomerInterestAccountTypes_Select]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[cmnCustomerInterestAccountTypes_Update]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.cnPririnor
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NameAr", System.Data.SqlDbType.NVarChar, 128, "NameAr"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NameEn", System.Data.SqlDbType.NVarChar, 128, "NameEn"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfitAccount", System.Data.SqlDbType.Int, 4, "ProfitAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TempAccount", System.Data.SqlDbType.Int, 4, "TempAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExpensesAccount", System.Data.SqlDbType.Int, 4, "ExpensesAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TempEAccount", System.Data.SqlDbType.Int, 4, "TempEAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExcessAccount", System.Data.SqlDbType.Int, 4, "ExcessAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TempExcessAccount", System.Data.SqlDbType.Int, 4, "TempExcessAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckCrBalance", System.Data.SqlDbType.Bit, 1, "CheckCrBalance"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckDrBalance", System.Data.SqlDbType.Bit, 1, "CheckDrBalance"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AsTradeDate", System.Data.SqlDbType.Bit, 1, "AsTradeDate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AsTradeDate", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AsTradeDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckCrBalance", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckCrBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CheckDrBalance", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CheckDrBalance", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExcessAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExcessAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExpensesAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExpensesAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NameAr", System.Data.SqlDbType.NVarChar, 128, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NameAr", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_NameEn", System.Data.SqlDbType.NVarChar, 128, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "NameEn", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProfitAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfitAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TempAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TempAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TempEAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TempEAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TempExcessAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TempExcessAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'lblProfitAccID
        '
        Me.lblProfitAccID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.ProfitAccount"))
        Me.lblProfitAccID.Location = New System.Drawing.Point(192, 40)
        Me.lblProfitAccID.Name = "lblProfitAccID"
        Me.lblProfitAccID.Size = New System.Drawing.Size(32, 8)
        Me.lblProfitAccID.TabIndex = 74
        '
        'lblTempAccID
        '
        Me.lblTempAccID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.TempAccount"))
        Me.lblTempAccID.Location = New System.Drawing.Point(208, 60)
        Me.lblTempAccID.Name = "lblTempAccID"
        Me.lblTempAccID.Size = New System.Drawing.Size(40, 8)
        Me.lblTempAccID.TabIndex = 75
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
        'lblProfitSymbol
        '
        Me.lblProfitSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProfitSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProfitSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblProfitSymbol.Location = New System.Drawing.Point(245, 80)
        Me.lblProfitSymbol.Name = "lblProfitSymbol"
        Me.lblProfitSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblProfitSymbol.TabIndex = 76
        '
        'lblTempSymbol
        '
        Me.lblTempSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTempSymbol.Location = New System.Drawing.Point(245, 104)
        Me.lblTempSymbol.Name = "lblTempSymbol"
        Me.lblTempSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblTempSymbol.TabIndex = 77
        '
        'lblTempESymbol
        '
        Me.lblTempESymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempESymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempESymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTempESymbol.Location = New System.Drawing.Point(245, 152)
        Me.lblTempESymbol.Name = "lblTempESymbol"
        Me.lblTempESymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblTempESymbol.TabIndex = 85
        '
        'lblExpenseSymbol
        '
        Me.lblExpenseSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExpenseSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpenseSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblExpenseSymbol.Location = New System.Drawing.Point(245, 128)
        Me.lblExpenseSymbol.Name = "lblExpenseSymbol"
        Me.lblExpenseSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblExpenseSymbol.TabIndex = 84
        '
        'lblTempEAccountName
        '
        Me.lblTempEAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempEAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTempEAccountName.Location = New System.Drawing.Point(5, 152)
        Me.lblTempEAccountName.Name = "lblTempEAccountName"
        Me.lblTempEAccountName.Size = New System.Drawing.Size(240, 20)
        Me.lblTempEAccountName.TabIndex = 83
        '
        'txtTempEAccount
        '
        Me.txtTempEAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTempEAccount.Location = New System.Drawing.Point(293, 152)
        Me.txtTempEAccount.Name = "txtTempEAccount"
        Me.txtTempEAccount.Size = New System.Drawing.Size(112, 20)
        Me.txtTempEAccount.TabIndex = 6
        Me.txtTempEAccount.Text = ""
        '
        'lblTempEAccount
        '
        Me.lblTempEAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTempEAccount.Location = New System.Drawing.Point(407, 152)
        Me.lblTempEAccount.Name = "lblTempEAccount"
        Me.lblTempEAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTempEAccount.Size = New System.Drawing.Size(152, 20)
        Me.lblTempEAccount.TabIndex = 81
        Me.lblTempEAccount.Text = "حساب فوائد مستحقة و غير مدفوعة"
        '
        'lblExpenseAccountName
        '
        Me.lblExpenseAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExpenseAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpenseAccountName.Location = New System.Drawing.Point(5, 128)
        Me.lblExpenseAccountName.Name = "lblExpenseAccountName"
        Me.lblExpenseAccountName.Size = New System.Drawing.Size(240, 20)
        Me.lblExpenseAccountName.TabIndex = 80
        '
        'txtExpenseAccount
        '
        Me.txtExpenseAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExpenseAccount.Location = New System.Drawing.Point(293, 128)
        Me.txtExpenseAccount.Name = "txtExpenseAccount"
        Me.txtExpenseAccount.Size = New System.Drawing.Size(112, 20)
        Me.txtExpenseAccount.TabIndex = 5
        Me.txtExpenseAccount.Text = ""
        '
        'lblExpenseAccount
        '
        Me.lblExpenseAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExpenseAccount.Location = New System.Drawing.Point(407, 128)
        Me.lblExpenseAccount.Name = "lblExpenseAccount"
        Me.lblExpenseAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblExpenseAccount.Size = New System.Drawing.Size(152, 20)
        Me.lblExpenseAccount.TabIndex = 78
        Me.lblExpenseAccount.Text = "حساب مصروف الفوائد"
        '
        'lblExpenseID
        '
        Me.lblExpenseID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.ExpensesAccount"))
        Me.lblExpenseID.Location = New System.Drawing.Point(240, 40)
        Me.lblExpenseID.Name = "lblExpenseID"
        Me.lblExpenseID.Size = New System.Drawing.Size(32, 8)
        Me.lblExpenseID.TabIndex = 86
        '
        'lblTempEID
        '
        Me.lblTempEID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.TempEAccount"))
        Me.lblTempEID.Location = New System.Drawing.Point(264, 60)
        Me.lblTempEID.Name = "lblTempEID"
        Me.lblTempEID.Size = New System.Drawing.Size(32, 8)
        Me.lblTempEID.TabIndex = 87
        '
        'lblExcessSymbol
        '
        Me.lblExcessSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExcessSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExcessSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblExcessSymbol.Location = New System.Drawing.Point(245, 176)
        Me.lblExcessSymbol.Name = "lblExcessSymbol"
        Me.lblExcessSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblExcessSymbol.TabIndex = 94
        '
        'lblCommissionAccountName
        '
        Me.lblCommissionAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCommissionAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCommissionAccountName.Location = New System.Drawing.Point(5, 200)
        Me.lblCommissionAccountName.Name = "lblCommissionAccountName"
        Me.lblCommissionAccountName.Size = New System.Drawing.Size(240, 20)
        Me.lblCommissionAccountName.TabIndex = 93
        '
        'txtCommissionAccount
        '
        Me.txtCommissionAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommissionAccount.Location = New System.Drawing.Point(293, 200)
        Me.txtCommissionAccount.Name = "txtCommissionAccount"
        Me.txtCommissionAccount.Size = New System.Drawing.Size(112, 20)
        Me.txtCommissionAccount.TabIndex = 8
        Me.txtCommissionAccount.Text = ""
        '
        'lblCommissionAccount
        '
        Me.lblCommissionAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCommissionAccount.Location = New System.Drawing.Point(407, 200)
        Me.lblCommissionAccount.Name = "lblCommissionAccount"
        Me.lblCommissionAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCommissionAccount.Size = New System.Drawing.Size(152, 20)
        Me.lblCommissionAccount.TabIndex = 92
        Me.lblCommissionAccount.Text = "حساب عمولات مستحقة و غير مقبوضة"
        '
        'lblExcessAccountName
        '
        Me.lblExcessAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExcessAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExcessAccountName.Location = New System.Drawing.Point(5, 176)
        Me.lblExcessAccountName.Name = "lblExcessAccountName"
        Me.lblExcessAccountName.Size = New System.Drawing.Size(240, 20)
        Me.lblExcessAccountName.TabIndex = 91
        '
        'txtExcessAccount
        '
        Me.txtExcessAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExcessAccount.Location = New System.Drawing.Point(293, 176)
        Me.txtExcessAccount.Name = "txtExcessAccount"
        Me.txtExcessAccount.Size = New System.Drawing.Size(112, 20)
        Me.txtExcessAccount.TabIndex = 7
        Me.txtExcessAccount.Text = ""
        '
        'lblExcessAccount
        '
        Me.lblExcessAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExcessAccount.Location = New System.Drawing.Point(407, 176)
        Me.lblExcessAccount.Name = "lblExcessAccount"
        Me.lblExcessAccount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblExcessAccount.Size = New System.Drawing.Size(152, 20)
        Me.lblExcessAccount.TabIndex = 90
        Me.lblExcessAccount.Text = "حساب ايراد عمولات التجاوز"
        '
        'lblCommissionSymbol
        '
        Me.lblCommissionSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCommissionSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCommissionSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCommissionSymbol.Location = New System.Drawing.Point(245, 200)
        Me.lblCommissionSymbol.Name = "lblCommissionSymbol"
        Me.lblCommissionSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblCommissionSymbol.TabIndex = 95
        '
        'lblCommissionID
        '
        Me.lblCommissionID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.TempExcessAccount"))
        Me.lblCommissionID.Location = New System.Drawing.Point(304, 60)
        Me.lblCommissionID.Name = "lblCommissionID"
        Me.lblCommissionID.Size = New System.Drawing.Size(32, 8)
        Me.lblCommissionID.TabIndex = 97
        '
        'lblExcessID
        '
        Me.lblExcessID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.ExcessAccount"))
        Me.lblExcessID.Location = New System.Drawing.Point(280, 40)
        Me.lblExcessID.Name = "lblExcessID"
        Me.lblExcessID.Size = New System.Drawing.Size(32, 8)
        Me.lblExcessID.TabIndex = 96
        '
        'er
        '
        Me.er.ContainerControl = Me
        '
        'btnNodes
        '
        Me.btnNodes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNodes.Location = New System.Drawing.Point(8, 32)
        Me.btnNodes.Name = "btnNodes"
        Me.btnNodes.TabIndex = 98
        Me.btnNodes.Text = "التفاصيل"
        '
        'chkCheckDrBalance
        '
        Me.chkCheckDrBalance.Enabled = False
        Me.chkCheckDrBalance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCheckDrBalance.Location = New System.Drawing.Point(271, 250)
        Me.chkCheckDrBalance.Name = "chkCheckDrBalance"
        Me.chkCheckDrBalance.Size = New System.Drawing.Size(288, 24)
        Me.chkCheckDrBalance.TabIndex = 10
        Me.chkCheckDrBalance.Text = "قيد الفائدة المدينة حسب الرصيد اخر فترة الاحتساب"
        '
        'chkCheckCrBalance
        '
        Me.chkCheckCrBalance.Enabled = False
        Me.chkCheckCrBalance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCheckCrBalance.Location = New System.Drawing.Point(271, 274)
        Me.chkCheckCrBalance.Name = "chkCheckCrBalance"
        Me.chkCheckCrBalance.Size = New System.Drawing.Size(288, 24)
        Me.chkCheckCrBalance.TabIndex = 11
        Me.chkCheckCrBalance.Text = "قيد الفائدة الدائنة حسب الرصيد اخر فترة الاحتساب"
        '
        'lblCheckDrBalance
        '
        Me.lblCheckDrBalance.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.CheckDrBalance"))
        Me.lblCheckDrBalance.Location = New System.Drawing.Point(112, 208)
        Me.lblCheckDrBalance.Name = "lblCheckDrBalance"
        Me.lblCheckDrBalance.Size = New System.Drawing.Size(100, 8)
        Me.lblCheckDrBalance.TabIndex = 101
        '
        'lblCheckCrBalance
        '
        Me.lblCheckCrBalance.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.CheckCrBalance"))
        Me.lblCheckCrBalance.Location = New System.Drawing.Point(304, 264)
        Me.lblCheckCrBalance.Name = "lblCheckCrBalance"
        Me.lblCheckCrBalance.Size = New System.Drawing.Size(100, 8)
        Me.lblCheckCrBalance.TabIndex = 102
        '
        'chkAsTradeDate
        '
        Me.chkAsTradeDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAsTradeDate.Location = New System.Drawing.Point(271, 225)
        Me.chkAsTradeDate.Name = "chkAsTradeDate"
        Me.chkAsTradeDate.Size = New System.Drawing.Size(288, 24)
        Me.chkAsTradeDate.TabIndex = 9
        Me.chkAsTradeDate.Text = "احتساب الفائدة حسب تاريخ الحركة"
        '
        'lblAsTradeDate
        '
        Me.lblAsTradeDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterestAccountTypes, "cmnCustomerInterestAccountTypes_Select.AsTradeDate"))
        Me.lblAsTradeDate.Location = New System.Drawing.Point(280, 232)
        Me.lblAsTradeDate.Name = "lblAsTradeDate"
        Me.lblAsTradeDate.Size = New System.Drawing.Size(100, 8)
        Me.lblAsTradeDate.TabIndex = 103
        '
        'frmInterestAccountTypes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(562, 304)
        Me.Controls.Add(Me.chkAsTradeDate)
        Me.Controls.Add(Me.lblAsTradeDate)
        Me.Controls.Add(Me.chkCheckDrBalance)
        Me.Controls.Add(Me.chkCheckCrBalance)
        Me.Controls.Add(Me.lblCommissionAccountName)
        Me.Controls.Add(Me.lblCheckCrBalance)
        Me.Controls.Add(Me.lblCheckDrBalance)
        Me.Controls.Add(Me.btnNodes)
        Me.Controls.Add(Me.txtNameEn)
        Me.Controls.Add(Me.txtNameAr)
        Me.Controls.Add(Me.lblCommissionID)
        Me.Controls.Add(Me.lblExcessID)
        Me.Controls.Add(Me.lblCommissionSymbol)
        Me.Controls.Add(Me.lblExcessSymbol)
        Me.Controls.Add(Me.txtCommissionAccount)
        Me.Controls.Add(Me.lblCommissionAccount)
        Me.Controls.Add(Me.lblExcessAccountName)
        Me.Controls.Add(Me.txtExcessAccount)
        Me.Controls.Add(Me.lblExcessAccount)
        Me.Controls.Add(Me.lblTempEID)
        Me.Controls.Add(Me.lblExpenseID)
        Me.Controls.Add(Me.lblTempESymbol)
        Me.Controls.Add(Me.lblExpenseSymbol)
        Me.Controls.Add(Me.lblTempEAccountName)
        Me.Controls.Add(Me.txtTempEAccount)
        Me.Controls.Add(Me.lblTempEAccount)
        Me.Controls.Add(Me.lblExpenseAccountName)
        Me.Controls.Add(Me.txtExpenseAccount)
        Me.Controls.Add(Me.lblExpenseAccount)
        Me.Controls.Add(Me.lblTempSymbol)
        Me.Controls.Add(Me.lblProfitSymbol)
        Me.Controls.Add(Me.lblTempAccID)
        Me.Controls.Add(Me.lblProfitAccID)
        Me.Controls.Add(Me.lblNameEn)
        Me.Controls.Add(Me.lblNameAr)
        Me.Controls.Add(Me.lblTempAccountName)
        Me.Controls.Add(Me.txtTempAccount)
        Me.Controls.Add(Me.lblTempAccount)
        Me.Controls.Add(Me.lblProfitAccountName)
        Me.Controls.Add(Me.txtProfitAccount)
        Me.Controls.Add(Me.lblProfitAccount)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Name = "frmInterestAccountTypes"
        Me.Text = ""
        Me.Controls.SetChildIndex(Me.lblChartOfAccounts, 0)
        Me.Controls.SetChildIndex(Me.cmbChartOfAccounts, 0)
        Me.Controls.SetChildIndex(Me.lblProfitAccount, 0)
        Me.Controls.SetChildIndex(Me.txtProfitAccount, 0)
        Me.Controls.SetChildIndex(Me.lblProfitAccountName, 0)
        Me.Controls.SetChildIndex(Me.lblTempAccount, 0)
        Me.Controls.SetChildIndex(Me.txtTempAccount, 0)
        Me.Controls.SetChildIndex(Me.lblTempAccountName, 0)
        Me.Controls.SetChildIndex(Me.lblNameAr, 0)
        Me.Controls.SetChildIndex(Me.lblNameEn, 0)
        Me.Controls.SetChildIndex(Me.lblProfitAccID, 0)
        Me.Controls.SetChildIndex(Me.lblTempAccID, 0)
        Me.Controls.SetChildIndex(Me.lblProfitSymbol, 0)
        Me.Controls.SetChildIndex(Me.lblTempSymbol, 0)
        Me.Controls.SetChildIndex(Me.lblExpenseAccount, 0)
        Me.Controls.SetChildIndex(Me.txtExpenseAccount, 0)
        Me.Controls.SetChildIndex(Me.lblExpenseAccountName, 0)
        Me.Controls.SetChildIndex(Me.lblTempEAccount, 0)
        Me.Controls.SetChildIndex(Me.txtTempEAccount, 0)
        Me.Controls.SetChildIndex(Me.lblTempEAccountName, 0)
        Me.Controls.SetChildIndex(Me.lblExpenseSymbol, 0)
        Me.Controls.SetChildIndex(Me.lblTempESymbol, 0)
        Me.Controls.SetChildIndex(Me.lblExpenseID, 0)
        Me.Controls.SetChildIndex(Me.lblTempEID, 0)
        Me.Controls.SetChildIndex(Me.lblExcessAccount, 0)
        Me.Controls.SetChildIndex(Me.txtExcessAccount, 0)
        Me.Controls.SetChildIndex(Me.lblExcessAccountName, 0)
        Me.Controls.SetChildIndex(Me.lblCommissionAccount, 0)
        Me.Controls.SetChildIndex(Me.txtCommissionAccount, 0)
        Me.Controls.SetChildIndex(Me.lblExcessSymbol, 0)
        Me.Controls.SetChildIndex(Me.lblCommissionSymbol, 0)
        Me.Controls.SetChildIndex(Me.lblExcessID, 0)
        Me.Controls.SetChildIndex(Me.lblCommissionID, 0)
        Me.Controls.SetChildIndex(Me.txtNameAr, 0)
        Me.Controls.SetChildIndex(Me.txtNameEn, 0)
        Me.Controls.SetChildIndex(Me.btnNodes, 0)
        Me.Controls.SetChildIndex(Me.lblCheckDrBalance, 0)
        Me.Controls.SetChildIndex(Me.lblCheckCrBalance, 0)
        Me.Controls.SetChildIndex(Me.lblCommissionAccountName, 0)
        Me.Controls.SetChildIndex(Me.chkCheckCrBalance, 0)
        Me.Controls.SetChildIndex(Me.chkCheckDrBalance, 0)
        Me.Controls.SetChildIndex(Me.lblAsTradeDate, 0)
        Me.Controls.SetChildIndex(Me.chkAsTradeDate, 0)
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCustomerInterestAccountTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
