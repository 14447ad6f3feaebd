Partial Class frmCustomersInterest
    Inherits Common.frmDataEntry

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents daCustomersInterest As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents dsCustomerInterest As ds
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents lblAccountID As System.Windows.Forms.Label
    Friend WithEvents lblDbD As System.Windows.Forms.Label
    Friend WithEvents lblPer As System.Windows.Forms.Label
    Friend WithEvents txtCrDays As System.Windows.Forms.TextBox
    Friend WithEvents lblCrDays As System.Windows.Forms.Label
    Friend WithEvents txtCrRate As System.Windows.Forms.TextBox
    Friend WithEvents lblCrRate As System.Windows.Forms.Label
    Friend WithEvents lblCrD As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtDbDays As System.Windows.Forms.TextBox
    Friend WithEvents lblDbDays As System.Windows.Forms.Label
    Friend WithEvents txtDBRate As System.Windows.Forms.TextBox
    Friend WithEvents lblDbRate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents chkCrInterest As System.Windows.Forms.CheckBox
    Friend WithEvents chkDBInterest As System.Windows.Forms.CheckBox
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents cmbInterestType As System.Windows.Forms.ComboBox
    Friend WithEvents lblIntType As System.Windows.Forms.Label
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblAccSymbol As System.Windows.Forms.Label
    Friend WithEvents lblSymbol As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents dtBeginDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblClosed As System.Windows.Forms.Label
    Friend WithEvents txtExcessFees As System.Windows.Forms.TextBox
    Friend WithEvents lblExcessFees As System.Windows.Forms.Label
    Friend WithEvents txtFacilities As System.Windows.Forms.TextBox
    Friend WithEvents lblFacilitiesFees As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblFacilitiesBeginDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents chkFacilities As System.Windows.Forms.CheckBox
    Friend WithEvents lblFacilities As System.Windows.Forms.Label
    Friend WithEvents txtSubAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblSubAccSymbol As System.Windows.Forms.Label
    Friend WithEvents lblSubAccName As System.Windows.Forms.Label
    Friend WithEvents lblSubAccount As System.Windows.Forms.Label
    Friend WithEvents lblSubAccountID As System.Windows.Forms.Label
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents btnFindAccount As System.Windows.Forms.Button
    Friend WithEvents btnFacilities As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.daCustomersInterest = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.dsCustomerInterest = New InterestLibrary.ds
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.errProv = New System.Windows.Forms.ErrorProvider
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnFindAccount = New System.Windows.Forms.Button
        Me.btnFacilities = New System.Windows.Forms.Button
        Me.lblSubAccName = New System.Windows.Forms.Label
        Me.lblSubAccountID = New System.Windows.Forms.Label
        Me.txtSubAccount = New System.Windows.Forms.TextBox
        Me.lblSubAccSymbol = New System.Windows.Forms.Label
        Me.lblSubAccount = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.lblAccSymbol = New System.Windows.Forms.Label
        Me.lblSymbol = New System.Windows.Forms.Label
        Me.lblAccountName = New System.Windows.Forms.Label
        Me.cmbInterestType = New System.Windows.Forms.ComboBox
        Me.lblIntType = New System.Windows.Forms.Label
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.lblAccountID = New System.Windows.Forms.Label
        Me.lblDbD = New System.Windows.Forms.Label
        Me.lblPer = New System.Windows.Forms.Label
        Me.txtCrDays = New System.Windows.Forms.TextBox
        Me.lblCrDays = New System.Windows.Forms.Label
        Me.txtCrRate = New System.Windows.Forms.TextBox
        Me.lblCrRate = New System.Windows.Forms.Label
        Me.lblCrD = New System.Windows.Forms.Label
        Me.lbl = New System.Windows.Forms.Label
        Me.txtDbDays = New System.Windows.Forms.TextBox
        Me.lblDbDays = New System.Windows.Forms.Label
        Me.txtDBRate = New System.Windows.Forms.TextBox
        Me.lblDbRate = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.chkCrInterest = New System.Windows.Forms.CheckBox
        Me.chkDBInterest = New System.Windows.Forms.CheckBox
        Me.lblAccount = New System.Windows.Forms.Label
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkFacilities = New System.Windows.Forms.CheckBox
        Me.chkClosed = New System.Windows.Forms.CheckBox
        Me.lblFacilities = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtBeginDate = New System.Windows.Forms.DateTimePicker
        Me.lblClosed = New System.Windows.Forms.Label
        Me.txtExcessFees = New System.Windows.Forms.TextBox
        Me.lblExcessFees = New System.Windows.Forms.Label
        Me.txtFacilities = New System.Windows.Forms.TextBox
        Me.lblFacilitiesFees = New System.Windows.Forms.Label
        Me.txtCreditLimit = New System.Windows.Forms.TextBox
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.lblFacilitiesBeginDate = New System.Windows.Forms.Label
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        CType(Me.dsCustomerInterest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'daCustomersInterest
        '
        Me.daCustomersInterest.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCustomersInterest.InsertCommand = Me.SqlInsertCommand1
        Me.daCustomersInterest.SelectCommand = Me.SqlSelectCommand1
        Me.daCustomersInterest.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterest_Select", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("InterestAccountType", "InterestAccountType"), New System.Data.Common.DataColumnMapping("Account", "Account"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("CreditInterest", "CreditInterest"), New System.Data.Common.DataColumnMapping("CrInterestYearDays", "CrInterestYearDays"), New System.Data.Common.DataColumnMapping("DebitInterest", "DebitInterest"), New System.Data.Common.DataColumnMapping("DrInterestYearDays", "DrInterestYearDays"), New System.Data.Common.DataColumnMapping("HasFacilities", "HasFacilities"), New System.Data.Common.DataColumnMapping("CreditLimit", "CreditLimit"), New System.Data.Common.DataColumnMapping("FacilitiesBeginingDate", "FacilitiesBeginingDate"), New System.Data.Common.DataColumnMapping("FacilitiesEndDate", "FacilitiesEndDate"), New System.Data.Common.DataColumnMapping("ExcessInterest", "ExcessInterest"), New System.Data.Common.DataColumnMapping("FacilitiesFees", "FacilitiesFees"), New System.Data.Common.DataColumnMapping("Closed", "Closed"), New System.Data.Common.DataColumnMapping("SubAccount", "SubAccount")})})
        Me.daCustomersInterest.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[cmnCustomersInterest_Delete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.cnPririnor
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Account", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Account", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Closed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Closed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CrInterestYearDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CrInterestYearDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditLimit", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebitInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebitInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DrInterestYearDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DrInterestYearDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExcessInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExcessInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesBeginingDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesFees", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesFees", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HasFacilities", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HasFacilities", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestAccountType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestAccountType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(AppReader.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[cmnCustomersInterest_Insert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.cnPririnor
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestAccountType", System.Data.SqlDbType.Int, 4, "InterestAccountType"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Account", System.Data.SqlDbType.Int, 4, "Account"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.TinyInt, 1, "Type"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditInterest", System.Data.SqlDbType.Float, 8, "CreditInterest"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CrInterestYearDays", System.Data.SqlDbType.Int, 4, "CrInterestYearDays"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebitInterest", System.Data.SqlDbType.Float, 8, "DebitInterest"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DrInterestYearDays", System.Data.SqlDbType.Int, 4, "DrInterestYearDays"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HasFacilities", System.Data.SqlDbType.Bit, 1, "HasFacilities"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditLimit", System.Data.SqlDbType.Float, 8, "CreditLimit"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesBeginingDate"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesEndDate"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExcessInterest", System.Data.SqlDbType.Float, 8, "ExcessInterest"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesFees", System.Data.SqlDbType.Float, 8, "FacilitiesFees"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Bit, 1, "Closed"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubAccount", System.Data.SqlDbType.Int, 4, "SubAccount"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[cmnCustomersInterest_Select]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[cmnCustomersInterest_Update]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.cnPririnor
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestAccountType", System.Data.SqlDbType.Int, 4, "InterestAccountType"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Account", System.Data.SqlDbType.Int, 4, "Account"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.TinyInt, 1, "Type"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditInterest", System.Data.SqlDbType.Float, 8, "CreditInterest"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CrInterestYearDays", System.Data.SqlDbType.Int, 4, "CrInterestYearDays"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DebitInterest", System.Data.SqlDbType.Float, 8, "DebitInterest"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DrInterestYearDays", System.Data.SqlDbType.Int, 4, "DrInterestYearDays"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HasFacilities", System.Data.SqlDbType.Bit, 1, "HasFacilities"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditLimit", System.Data.SqlDbType.Float, 8, "CreditLimit"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesBeginingDate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesEndDate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExcessInterest", System.Data.SqlDbType.Float, 8, "ExcessInterest"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesFees", System.Data.SqlDbType.Float, 8, "FacilitiesFees"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Bit, 1, "Closed"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubAccount", System.Data.SqlDbType.Int, 4, "SubAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Account", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Account", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Closed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Closed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CrInterestYearDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CrInterestYearDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditLimit", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DebitInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DebitInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DrInterestYearDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DrInterestYearDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExcessInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExcessInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesBeginingDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesFees", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesFees", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HasFacilities", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HasFacilities", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestAccountType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestAccountType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'dsCustomerInterest
        '
        Me.dsCustomerInterest.DataSetName = "ds"
        Me.dsCustomerInterest.Locale = New System.Globalization.CultureInfo("en-US")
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
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnFindAccount)
        Me.GroupBox1.Controls.Add(Me.lblSubAccName)
        Me.GroupBox1.Controls.Add(Me.lblSubAccountID)
        Me.GroupBox1.Controls.Add(Me.txtSubAccount)
        Me.GroupBox1.Controls.Add(Me.lblSubAccSymbol)
        Me.GroupBox1.Controls.Add(Me.lblSubAccount)
        Me.GroupBox1.Controls.Add(Me.txtAccount)
        Me.GroupBox1.Controls.Add(Me.lblAccSymbol)
        Me.GroupBox1.Controls.Add(Me.lblSymbol)
        Me.GroupBox1.Controls.Add(Me.lblAccountName)
        Me.GroupBox1.Controls.Add(Me.cmbInterestType)
        Me.GroupBox1.Controls.Add(Me.lblIntType)
        Me.GroupBox1.Controls.Add(Me.cmbChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.lblChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.lblAccountID)
        Me.GroupBox1.Controls.Add(Me.lblDbD)
        Me.GroupBox1.Controls.Add(Me.lblPer)
        Me.GroupBox1.Controls.Add(Me.txtCrDays)
        Me.GroupBox1.Controls.Add(Me.lblCrDays)
        Me.GroupBox1.Controls.Add(Me.txtCrRate)
        Me.GroupBox1.Controls.Add(Me.lblCrRate)
        Me.GroupBox1.Controls.Add(Me.lblCrD)
        Me.GroupBox1.Controls.Add(Me.lbl)
        Me.GroupBox1.Controls.Add(Me.txtDbDays)
        Me.GroupBox1.Controls.Add(Me.lblDbDays)
        Me.GroupBox1.Controls.Add(Me.txtDBRate)
        Me.GroupBox1.Controls.Add(Me.lblDbRate)
        Me.GroupBox1.Controls.Add(Me.lblStatus)
        Me.GroupBox1.Controls.Add(Me.chkCrInterest)
        Me.GroupBox1.Controls.Add(Me.chkDBInterest)
        Me.GroupBox1.Controls.Add(Me.lblAccount)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(563, 197)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnFindAccount
        '
        Me.btnFindAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindAccount.Location = New System.Drawing.Point(8, 67)
        Me.btnFindAccount.Name = "btnFindAccount"
        Me.btnFindAccount.Size = New System.Drawing.Size(24, 20)
        Me.btnFindAccount.TabIndex = 84
        Me.btnFindAccount.Text = "..."
        '
        'btnFacilities
        '
        Me.btnFacilities.Location = New System.Drawing.Point(8, 16)
        Me.btnFacilities.Name = "btnFacilities"
        Me.btnFacilities.Size = New System.Drawing.Size(90, 23)
        Me.btnFacilities.Text = "التسهيلات"
        '
        'lblSubAccName
        '
        Me.lblSubAccName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubAccName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubAccName.Location = New System.Drawing.Point(35, 169)
        Me.lblSubAccName.Name = "lblSubAccName"
        Me.lblSubAccName.Size = New System.Drawing.Size(248, 20)
        Me.lblSubAccName.TabIndex = 81
        '
        'lblSubAccountID
        '
        Me.lblSubAccountID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.SubAccount"))
        Me.lblSubAccountID.Location = New System.Drawing.Point(216, 176)
        Me.lblSubAccountID.Name = "lblSubAccountID"
        Me.lblSubAccountID.Size = New System.Drawing.Size(48, 8)
        Me.lblSubAccountID.TabIndex = 83
        '
        'txtSubAccount
        '
        Me.txtSubAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubAccount.Location = New System.Drawing.Point(339, 169)
        Me.txtSubAccount.Name = "txtSubAccount"
        Me.txtSubAccount.Size = New System.Drawing.Size(120, 20)
        Me.txtSubAccount.TabIndex = 79
        Me.txtSubAccount.Tag = ""
        Me.txtSubAccount.Text = ""
        '
        'lblSubAccSymbol
        '
        Me.lblSubAccSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubAccSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubAccSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSubAccSymbol.Location = New System.Drawing.Point(286, 169)
        Me.lblSubAccSymbol.Name = "lblSubAccSymbol"
        Me.lblSubAccSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblSubAccSymbol.TabIndex = 82
        '
        'lblSubAccount
        '
        Me.lblSubAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSubAccount.Location = New System.Drawing.Point(456, 169)
        Me.lblSubAccount.Name = "lblSubAccount"
        Me.lblSubAccount.TabIndex = 80
        Me.lblSubAccount.Text = "حساب الفائدة المعلقة"
        '
        'txtAccount
        '
        Me.txtAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccount.Location = New System.Drawing.Point(339, 67)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(120, 20)
        Me.txtAccount.TabIndex = 2
        Me.txtAccount.Tag = "ادخل رقم الحساب"
        Me.txtAccount.Text = ""
        '
        'lblAccSymbol
        '
        Me.lblAccSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccSymbol.Location = New System.Drawing.Point(286, 67)
        Me.lblAccSymbol.Name = "lblAccSymbol"
        Me.lblAccSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblAccSymbol.TabIndex = 78
        '
        'lblSymbol
        '
        Me.lblSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSymbol.Location = New System.Drawing.Point(141, 42)
        Me.lblSymbol.Name = "lblSymbol"
        Me.lblSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblSymbol.TabIndex = 77
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.Location = New System.Drawing.Point(35, 67)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(248, 20)
        Me.lblAccountName.TabIndex = 16
        '
        'cmbInterestType
        '
        Me.cmbInterestType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInterestType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.dsCustomerInterest, "cmnCustomersInterest_Select.InterestAccountType"))
        Me.cmbInterestType.DataSource = Me.dsLookup
        Me.cmbInterestType.DisplayMember = "cmnCustomerInterestAccountTypes.NameAr"
        Me.cmbInterestType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterestType.Location = New System.Drawing.Point(195, 42)
        Me.cmbInterestType.Name = "cmbInterestType"
        Me.cmbInterestType.Size = New System.Drawing.Size(264, 21)
        Me.cmbInterestType.TabIndex = 1
        Me.cmbInterestType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblIntType
        '
        Me.lblIntType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIntType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblIntType.Location = New System.Drawing.Point(444, 42)
        Me.lblIntType.Name = "lblIntType"
        Me.lblIntType.Size = New System.Drawing.Size(112, 21)
        Me.lblIntType.TabIndex = 56
        Me.lblIntType.Text = "نوع الفائدة"
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(195, 16)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 0
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(444, 16)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 53
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'lblAccountID
        '
        Me.lblAccountID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.Account"))
        Me.lblAccountID.Location = New System.Drawing.Point(312, 72)
        Me.lblAccountID.Name = "lblAccountID"
        Me.lblAccountID.Size = New System.Drawing.Size(48, 8)
        Me.lblAccountID.TabIndex = 51
        '
        'lblDbD
        '
        Me.lblDbD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDbD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDbD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDbD.Location = New System.Drawing.Point(323, 144)
        Me.lblDbD.Name = "lblDbD"
        Me.lblDbD.Size = New System.Drawing.Size(32, 20)
        Me.lblDbD.TabIndex = 50
        Me.lblDbD.Text = "يوم"
        '
        'lblPer
        '
        Me.lblPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPer.Location = New System.Drawing.Point(58, 118)
        Me.lblPer.Name = "lblPer"
        Me.lblPer.Size = New System.Drawing.Size(16, 20)
        Me.lblPer.TabIndex = 49
        Me.lblPer.Text = "%"
        '
        'txtCrDays
        '
        Me.txtCrDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCrDays.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.CrInterestYearDays"))
        Me.txtCrDays.Location = New System.Drawing.Point(75, 144)
        Me.txtCrDays.Name = "txtCrDays"
        Me.txtCrDays.TabIndex = 8
        Me.txtCrDays.Tag = "ادخل عدد ايام السنة"
        Me.txtCrDays.Text = ""
        '
        'lblCrDays
        '
        Me.lblCrDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCrDays.Location = New System.Drawing.Point(155, 144)
        Me.lblCrDays.Name = "lblCrDays"
        Me.lblCrDays.TabIndex = 47
        Me.lblCrDays.Text = "عدد ايام السنة"
        '
        'txtCrRate
        '
        Me.txtCrRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCrRate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.CreditInterest"))
        Me.txtCrRate.Location = New System.Drawing.Point(75, 118)
        Me.txtCrRate.Name = "txtCrRate"
        Me.txtCrRate.TabIndex = 6
        Me.txtCrRate.Tag = "ادخل الفائدة الدائنة"
        Me.txtCrRate.Text = ""
        '
        'lblCrRate
        '
        Me.lblCrRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCrRate.Location = New System.Drawing.Point(155, 118)
        Me.lblCrRate.Name = "lblCrRate"
        Me.lblCrRate.TabIndex = 45
        Me.lblCrRate.Text = "الفائدة الدائنة"
        '
        'lblCrD
        '
        Me.lblCrD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCrD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCrD.Location = New System.Drawing.Point(42, 144)
        Me.lblCrD.Name = "lblCrD"
        Me.lblCrD.Size = New System.Drawing.Size(32, 20)
        Me.lblCrD.TabIndex = 44
        Me.lblCrD.Text = "يوم"
        '
        'lbl
        '
        Me.lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl.Location = New System.Drawing.Point(339, 118)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(16, 20)
        Me.lbl.TabIndex = 38
        Me.lbl.Text = "%"
        '
        'txtDbDays
        '
        Me.txtDbDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDbDays.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.DrInterestYearDays"))
        Me.txtDbDays.Location = New System.Drawing.Point(359, 144)
        Me.txtDbDays.Name = "txtDbDays"
        Me.txtDbDays.TabIndex = 7
        Me.txtDbDays.Tag = "ادخل عدد ايام السنة"
        Me.txtDbDays.Text = ""
        '
        'lblDbDays
        '
        Me.lblDbDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDbDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDbDays.Location = New System.Drawing.Point(456, 144)
        Me.lblDbDays.Name = "lblDbDays"
        Me.lblDbDays.TabIndex = 22
        Me.lblDbDays.Text = "عدد ايام السنة"
        '
        'txtDBRate
        '
        Me.txtDBRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDBRate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.DebitInterest"))
        Me.txtDBRate.Location = New System.Drawing.Point(359, 118)
        Me.txtDBRate.Name = "txtDBRate"
        Me.txtDBRate.TabIndex = 5
        Me.txtDBRate.Tag = "ادخل الفائدة المدينة"
        Me.txtDBRate.Text = ""
        '
        'lblDbRate
        '
        Me.lblDbRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDbRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDbRate.Location = New System.Drawing.Point(456, 118)
        Me.lblDbRate.Name = "lblDbRate"
        Me.lblDbRate.TabIndex = 20
        Me.lblDbRate.Text = "الفائدة المدينة"
        '
        'lblStatus
        '
        Me.lblStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.Type"))
        Me.lblStatus.Location = New System.Drawing.Point(40, 72)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(48, 8)
        Me.lblStatus.TabIndex = 19
        '
        'chkCrInterest
        '
        Me.chkCrInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCrInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCrInterest.Location = New System.Drawing.Point(167, 93)
        Me.chkCrInterest.Name = "chkCrInterest"
        Me.chkCrInterest.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkCrInterest.Size = New System.Drawing.Size(88, 20)
        Me.chkCrInterest.TabIndex = 4
        Me.chkCrInterest.Tag = ""
        Me.chkCrInterest.Text = "فائدة الدائنة"
        '
        'chkDBInterest
        '
        Me.chkDBInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkDBInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDBInterest.Location = New System.Drawing.Point(371, 93)
        Me.chkDBInterest.Name = "chkDBInterest"
        Me.chkDBInterest.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkDBInterest.Size = New System.Drawing.Size(88, 20)
        Me.chkDBInterest.TabIndex = 3
        Me.chkDBInterest.Tag = ""
        Me.chkDBInterest.Text = "فائدة مدينة"
        '
        'lblAccount
        '
        Me.lblAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccount.Location = New System.Drawing.Point(456, 67)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.TabIndex = 14
        Me.lblAccount.Text = "رقم حساب العميل"
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlSelectCommand2
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr" & _
            ", cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.Currency, cmnCurrencies." & _
            "Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAccounts ON cmnCustome" & _
            "rInterestAccountTypes.ProfitAccount = accAccounts.Account INNER JOIN cmnCurrenci" & _
            "es ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand2.Connection = Me.cnPririnor
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnFacilities)
        Me.GroupBox2.Controls.Add(Me.chkFacilities)
        Me.GroupBox2.Controls.Add(Me.chkClosed)
        Me.GroupBox2.Controls.Add(Me.lblFacilities)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtBeginDate)
        Me.GroupBox2.Controls.Add(Me.lblClosed)
        Me.GroupBox2.Controls.Add(Me.txtExcessFees)
        Me.GroupBox2.Controls.Add(Me.lblExcessFees)
        Me.GroupBox2.Controls.Add(Me.txtFacilities)
        Me.GroupBox2.Controls.Add(Me.lblFacilitiesFees)
        Me.GroupBox2.Controls.Add(Me.txtCreditLimit)
        Me.GroupBox2.Controls.Add(Me.lblCreditLimit)
        Me.GroupBox2.Controls.Add(Me.lblFacilitiesBeginDate)
        Me.GroupBox2.Controls.Add(Me.dtEndDate)
        Me.GroupBox2.Controls.Add(Me.lblToDate)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 202)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(563, 128)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'chkFacilities
        '
        Me.chkFacilities.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFacilities.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFacilities.Location = New System.Drawing.Point(455, 16)
        Me.chkFacilities.Name = "chkFacilities"
        Me.chkFacilities.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFacilities.Size = New System.Drawing.Size(100, 20)
        Me.chkFacilities.TabIndex = 0
        Me.chkFacilities.Tag = ""
        Me.chkFacilities.Text = "تسهيلات"
        '
        'chkClosed
        '
        Me.chkClosed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkClosed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClosed.Location = New System.Drawing.Point(122, 93)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkClosed.Size = New System.Drawing.Size(100, 20)
        Me.chkClosed.TabIndex = 6
        Me.chkClosed.Tag = ""
        Me.chkClosed.Text = "مغلق"
        '
        'lblFacilities
        '
        Me.lblFacilities.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.HasFacilities"))
        Me.lblFacilities.Location = New System.Drawing.Point(472, 24)
        Me.lblFacilities.Name = "lblFacilities"
        Me.lblFacilities.Size = New System.Drawing.Size(32, 8)
        Me.lblFacilities.TabIndex = 52
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(101, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 20)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "%"
        '
        'dtBeginDate
        '
        Me.dtBeginDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtBeginDate.CustomFormat = "yyyy/MM/dd"
        Me.dtBeginDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.FacilitiesBeginingDate"))
        Me.dtBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtBeginDate.Location = New System.Drawing.Point(359, 42)
        Me.dtBeginDate.Name = "dtBeginDate"
        Me.dtBeginDate.Size = New System.Drawing.Size(100, 20)
        Me.dtBeginDate.TabIndex = 1
        Me.dtBeginDate.Tag = ""
        '
        'lblClosed
        '
        Me.lblClosed.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.Closed"))
        Me.lblClosed.Location = New System.Drawing.Point(144, 99)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(32, 8)
        Me.lblClosed.TabIndex = 40
        '
        'txtExcessFees
        '
        Me.txtExcessFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExcessFees.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.ExcessInterest"))
        Me.txtExcessFees.Location = New System.Drawing.Point(122, 67)
        Me.txtExcessFees.Name = "txtExcessFees"
        Me.txtExcessFees.TabIndex = 4
        Me.txtExcessFees.Tag = ""
        Me.txtExcessFees.Text = ""
        '
        'lblExcessFees
        '
        Me.lblExcessFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExcessFees.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExcessFees.Location = New System.Drawing.Point(228, 67)
        Me.lblExcessFees.Name = "lblExcessFees"
        Me.lblExcessFees.TabIndex = 33
        Me.lblExcessFees.Text = "عمولة التجاوز"
        '
        'txtFacilities
        '
        Me.txtFacilities.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFacilities.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.FacilitiesFees"))
        Me.txtFacilities.Location = New System.Drawing.Point(359, 67)
        Me.txtFacilities.Name = "txtFacilities"
        Me.txtFacilities.TabIndex = 3
        Me.txtFacilities.Tag = ""
        Me.txtFacilities.Text = ""
        '
        'lblFacilitiesFees
        '
        Me.lblFacilitiesFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFacilitiesFees.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFacilitiesFees.Location = New System.Drawing.Point(455, 67)
        Me.lblFacilitiesFees.Name = "lblFacilitiesFees"
        Me.lblFacilitiesFees.Size = New System.Drawing.Size(100, 20)
        Me.lblFacilitiesFees.TabIndex = 30
        Me.lblFacilitiesFees.Text = "عمولة منح التسهيلات"
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCreditLimit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.CreditLimit"))
        Me.txtCreditLimit.Location = New System.Drawing.Point(359, 93)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.TabIndex = 5
        Me.txtCreditLimit.Tag = ""
        Me.txtCreditLimit.Text = ""
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreditLimit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreditLimit.Location = New System.Drawing.Point(455, 93)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.TabIndex = 28
        Me.lblCreditLimit.Text = "حد السحب"
        '
        'lblFacilitiesBeginDate
        '
        Me.lblFacilitiesBeginDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFacilitiesBeginDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFacilitiesBeginDate.Location = New System.Drawing.Point(455, 42)
        Me.lblFacilitiesBeginDate.Name = "lblFacilitiesBeginDate"
        Me.lblFacilitiesBeginDate.Size = New System.Drawing.Size(100, 20)
        Me.lblFacilitiesBeginDate.TabIndex = 27
        Me.lblFacilitiesBeginDate.Text = "تاريخ منح التسهيلات"
        '
        'dtEndDate
        '
        Me.dtEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEndDate.CustomFormat = "yyyy/MM/dd"
        Me.dtEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomerInterest, "cmnCustomersInterest_Select.FacilitiesEndDate"))
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEndDate.Location = New System.Drawing.Point(122, 42)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.dtEndDate.TabIndex = 2
        Me.dtEndDate.Tag = ""
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToDate.Location = New System.Drawing.Point(216, 42)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(112, 20)
        Me.lblToDate.TabIndex = 26
        Me.lblToDate.Text = "تاريخ انتهاء التسهيلات"
        '
        'frmCustomersInterest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(570, 344)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmCustomersInterest"
        Me.Text = ""
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        CType(Me.dsCustomerInterest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
