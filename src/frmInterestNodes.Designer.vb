Partial Class frmInterestNodes
    Inherits Common.frmDataEntry

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents lblAccountID As System.Windows.Forms.Label
    Friend WithEvents lblNodeName As System.Windows.Forms.Label
    Friend WithEvents txtNode As System.Windows.Forms.TextBox
    Friend WithEvents lblNode As System.Windows.Forms.Label
    Friend WithEvents lblNodeID As System.Windows.Forms.Label
    Friend WithEvents lblInterestName As System.Windows.Forms.Label
    Friend WithEvents lblInterest As System.Windows.Forms.Label
    Friend WithEvents lblCommission As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents daCustomersInterestNode As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsCustomersInterestNode As ds
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents erProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtDebitInterest As System.Windows.Forms.TextBox
    Friend WithEvents lblDebitInterest As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtDbDays As System.Windows.Forms.TextBox
    Friend WithEvents lblDbDays As System.Windows.Forms.Label
    Friend WithEvents lblDbD As System.Windows.Forms.Label
    Friend WithEvents lblPer As System.Windows.Forms.Label
    Friend WithEvents txtCrDays As System.Windows.Forms.TextBox
    Friend WithEvents lblCrDays As System.Windows.Forms.Label
    Friend WithEvents txtCrRate As System.Windows.Forms.TextBox
    Friend WithEvents lblCrRate As System.Windows.Forms.Label
    Friend WithEvents lblCrD As System.Windows.Forms.Label
    Friend WithEvents txtDefaultExcessInterest As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultExcessInterest As System.Windows.Forms.Label
    Friend WithEvents lblExc As System.Windows.Forms.Label
    Friend WithEvents txtMaxDbInt As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxDbInt As System.Windows.Forms.Label
    Friend WithEvents lblMdb As System.Windows.Forms.Label
    Friend WithEvents txtMinDbInt As System.Windows.Forms.TextBox
    Friend WithEvents lblMinDbInt As System.Windows.Forms.Label
    Friend WithEvents lblMxdb As System.Windows.Forms.Label
    Friend WithEvents lblMxCr As System.Windows.Forms.Label
    Friend WithEvents txtMaxCrInt As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxCrInt As System.Windows.Forms.Label
    Friend WithEvents lblMCr As System.Windows.Forms.Label
    Friend WithEvents txtMinCrInt As System.Windows.Forms.TextBox
    Friend WithEvents lblMinCrInt As System.Windows.Forms.Label
    Friend WithEvents txtMaxExCom As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxExCom As System.Windows.Forms.Label
    Friend WithEvents txtMinExCom As System.Windows.Forms.TextBox
    Friend WithEvents lblMinExCom As System.Windows.Forms.Label
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents lblMxEx As System.Windows.Forms.Label
    Friend WithEvents lblMEx As System.Windows.Forms.Label
    Friend WithEvents btnAddAccounts As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appSettingsReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.lblAccountName = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.lblAccount = New System.Windows.Forms.Label
        Me.lblAccountID = New System.Windows.Forms.Label
        Me.dsCustomersInterestNode = New ds
        Me.lblNodeName = New System.Windows.Forms.Label
        Me.txtNode = New System.Windows.Forms.TextBox
        Me.lblNode = New System.Windows.Forms.Label
        Me.lblNodeID = New System.Windows.Forms.Label
        Me.lblInterestName = New System.Windows.Forms.Label
        Me.lblInterest = New System.Windows.Forms.Label
        Me.lblCommission = New System.Windows.Forms.Label
        Me.txtCommission = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.daCustomersInterestNode = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.lblAccType = New System.Windows.Forms.Label
        Me.erProv = New System.Windows.Forms.ErrorProvider
        Me.txtDebitInterest = New System.Windows.Forms.TextBox
        Me.lblDebitInterest = New System.Windows.Forms.Label
        Me.txtDbDays = New System.Windows.Forms.TextBox
        Me.lblDbDays = New System.Windows.Forms.Label
        Me.lbl = New System.Windows.Forms.Label
        Me.lblDbD = New System.Windows.Forms.Label
        Me.lblPer = New System.Windows.Forms.Label
        Me.txtCrDays = New System.Windows.Forms.TextBox
        Me.lblCrDays = New System.Windows.Forms.Label
        Me.txtCrRate = New System.Windows.Forms.TextBox
        Me.lblCrRate = New System.Windows.Forms.Label
        Me.lblCrD = New System.Windows.Forms.Label
        Me.txtDefaultExcessInterest = New System.Windows.Forms.TextBox
        Me.lblDefaultExcessInterest = New System.Windows.Forms.Label
        Me.lblExc = New System.Windows.Forms.Label
        Me.txtMaxDbInt = New System.Windows.Forms.TextBox
        Me.lblMaxDbInt = New System.Windows.Forms.Label
        Me.lblMdb = New System.Windows.Forms.Label
        Me.txtMinDbInt = New System.Windows.Forms.TextBox
        Me.lblMinDbInt = New System.Windows.Forms.Label
        Me.lblMxdb = New System.Windows.Forms.Label
        Me.lblMxCr = New System.Windows.Forms.Label
        Me.txtMaxCrInt = New System.Windows.Forms.TextBox
        Me.lblMaxCrInt = New System.Windows.Forms.Label
        Me.lblMCr = New System.Windows.Forms.Label
        Me.txtMinCrInt = New System.Windows.Forms.TextBox
        Me.lblMinCrInt = New System.Windows.Forms.Label
        Me.lblMxEx = New System.Windows.Forms.Label
        Me.txtMaxExCom = New System.Windows.Forms.TextBox
        Me.lblMaxExCom = New System.Windows.Forms.Label
        Me.lblMEx = New System.Windows.Forms.Label
        Me.txtMinExCom = New System.Windows.Forms.TextBox
        Me.lblMinExCom = New System.Windows.Forms.Label
        Me.btnAddAccounts = New System.Windows.Forms.Button
        CType(Me.dsCustomersInterestNode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountName.Location = New System.Drawing.Point(8, 80)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(232, 20)
        Me.lblAccountName.TabIndex = 17
        '
        'txtAccount
        '
        Me.txtAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccount.Location = New System.Drawing.Point(243, 80)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.TabIndex = 1
        Me.txtAccount.Tag = ""
        Me.txtAccount.Text = ""
        '
        'lblAccount
        '
        Me.lblAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccount.Location = New System.Drawing.Point(349, 80)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(128, 20)
        Me.lblAccount.TabIndex = 16
        Me.lblAccount.Text = "حساب عمولة منح التسهيلات"
        '
        'lblAccountID
        '
        Me.lblAccountID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.ProfitAccount"))
        Me.lblAccountID.Location = New System.Drawing.Point(248, 88)
        Me.lblAccountID.Name = "lblAccountID"
        Me.lblAccountID.Size = New System.Drawing.Size(64, 8)
        Me.lblAccountID.TabIndex = 18
        '
        'dsCustomersInterestNode
        '
        Me.dsCustomersInterestNode.DataSetName = "ds"
        Me.dsCustomersInterestNode.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'lblNodeName
        '
        Me.lblNodeName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNodeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNodeName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNodeName.Location = New System.Drawing.Point(8, 56)
        Me.lblNodeName.Name = "lblNodeName"
        Me.lblNodeName.Size = New System.Drawing.Size(232, 20)
        Me.lblNodeName.TabIndex = 21
        Me.lblNodeName.Tag = "Node"
        '
        'txtNode
        '
        Me.txtNode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNode.Location = New System.Drawing.Point(243, 56)
        Me.txtNode.Name = "txtNode"
        Me.txtNode.TabIndex = 0
        Me.txtNode.Tag = "ادخل رقم الحساب"
        Me.txtNode.Text = ""
        '
        'lblNode
        '
        Me.lblNode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNode.Location = New System.Drawing.Point(349, 56)
        Me.lblNode.Name = "lblNode"
        Me.lblNode.Size = New System.Drawing.Size(128, 20)
        Me.lblNode.TabIndex = 20
        Me.lblNode.Text = "الحساب الرئيس"
        '
        'lblNodeID
        '
        Me.lblNodeID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.Node"))
        Me.lblNodeID.Location = New System.Drawing.Point(251, 64)
        Me.lblNodeID.Name = "lblNodeID"
        Me.lblNodeID.Size = New System.Drawing.Size(64, 8)
        Me.lblNodeID.TabIndex = 0
        '
        'lblInterestName
        '
        Me.lblInterestName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInterestName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInterestName.Location = New System.Drawing.Point(8, 32)
        Me.lblInterestName.Name = "lblInterestName"
        Me.lblInterestName.Size = New System.Drawing.Size(336, 20)
        Me.lblInterestName.TabIndex = 29
        '
        'lblInterest
        '
        Me.lblInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInterest.Location = New System.Drawing.Point(349, 32)
        Me.lblInterest.Name = "lblInterest"
        Me.lblInterest.Size = New System.Drawing.Size(128, 20)
        Me.lblInterest.TabIndex = 28
        Me.lblInterest.Text = "نوع الفائدة"
        '
        'lblCommission
        '
        Me.lblCommission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCommission.Location = New System.Drawing.Point(349, 152)
        Me.lblCommission.Name = "lblCommission"
        Me.lblCommission.Size = New System.Drawing.Size(128, 20)
        Me.lblCommission.TabIndex = 30
        Me.lblCommission.Text = "عمولة منح التسهيلات"
        '
        'txtCommission
        '
        Me.txtCommission.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCommission.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultFee"))
        Me.txtCommission.Location = New System.Drawing.Point(243, 152)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.TabIndex = 6
        Me.txtCommission.Tag = "ادخل العمولة"
        Me.txtCommission.Text = ""
        '
        'lblDate
        '
        Me.lblDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDate.Location = New System.Drawing.Point(349, 249)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(128, 20)
        Me.lblDate.TabIndex = 32
        Me.lblDate.Text = "تاريخ انتهاء التسهيلات"
        '
        'dtEndDate
        '
        Me.dtEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEndDate.CustomFormat = ""
        Me.dtEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultEndDate"))
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEndDate.Location = New System.Drawing.Point(243, 249)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.dtEndDate.TabIndex = 14
        Me.dtEndDate.Tag = ""
        '
        'daCustomersInterestNode
        '
        Me.daCustomersInterestNode.DeleteCommand = Me.SqlDeleteCommand2
        Me.daCustomersInterestNode.InsertCommand = Me.SqlInsertCommand2
        Me.daCustomersInterestNode.SelectCommand = Me.SqlSelectCommand2
        Me.daCustomersInterestNode.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterestNodes_Select", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("InterestType", "InterestType"), New System.Data.Common.DataColumnMapping("Node", "Node"), New System.Data.Common.DataColumnMapping("ProfitAccount", "ProfitAccount"), New System.Data.Common.DataColumnMapping("DefaultCrInt", "DefaultCrInt"), New System.Data.Common.DataColumnMapping("DefaultDbInt", "DefaultDbInt"), New System.Data.Common.DataColumnMapping("DefaultCrDays", "DefaultCrDays"), New System.Data.Common.DataColumnMapping("DefaultDbDays", "DefaultDbDays"), New System.Data.Common.DataColumnMapping("DefaultFee", "DefaultFee"), New System.Data.Common.DataColumnMapping("DefaultEndDate", "DefaultEndDate"), New System.Data.Common.DataColumnMapping("DefaultExcessInterest", "DefaultExcessInterest"), New System.Data.Common.DataColumnMapping("MinDbInt", "MinDbInt"), New System.Data.Common.DataColumnMapping("MaxDbInt", "MaxDbInt"), New System.Data.Common.DataColumnMapping("MinCrInt", "MinCrInt"), New System.Data.Common.DataColumnMapping("MaxCrInt", "MaxCrInt"), New System.Data.Common.DataColumnMapping("MinExCommission", "MinExCommission"), New System.Data.Common.DataColumnMapping("MaxExCommission", "MaxExCommission")})})
        Me.daCustomersInterestNode.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = "[cmnCustomersInterestNodes_Delete]"
        Me.SqlDeleteCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand2.Connection = Me.cnPririnor
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultCrDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultCrDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultCrInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultCrInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDbDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDbDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDbInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDbInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultExcessInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultExcessInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxCrInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxCrInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxDbInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxDbInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxExCommission", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxExCommission", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinCrInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinCrInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinDbInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinDbInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinExCommission", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinExCommission", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Node", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Node", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProfitAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfitAccount", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(appSettingsReader.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "[cmnCustomersInterestNodes_Insert]"
        Me.SqlInsertCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand2.Connection = Me.cnPririnor
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestType", System.Data.SqlDbType.Int, 4, "InterestType"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Node", System.Data.SqlDbType.Int, 4, "Node"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfitAccount", System.Data.SqlDbType.Int, 4, "ProfitAccount"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultCrInt", System.Data.SqlDbType.Float, 8, "DefaultCrInt"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDbInt", System.Data.SqlDbType.Float, 8, "DefaultDbInt"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultCrDays", System.Data.SqlDbType.Int, 4, "DefaultCrDays"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDbDays", System.Data.SqlDbType.Int, 4, "DefaultDbDays"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultFee", System.Data.SqlDbType.Float, 8, "DefaultFee"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultEndDate", System.Data.SqlDbType.DateTime, 8, "DefaultEndDate"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultExcessInterest", System.Data.SqlDbType.Float, 8, "DefaultExcessInterest"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinDbInt", System.Data.SqlDbType.Float, 8, "MinDbInt"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxDbInt", System.Data.SqlDbType.Float, 8, "MaxDbInt"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinCrInt", System.Data.SqlDbType.Float, 8, "MinCrInt"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxCrInt", System.Data.SqlDbType.Float, 8, "MaxCrInt"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinExCommission", System.Data.SqlDbType.Float, 8, "MinExCommission"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxExCommission", System.Data.SqlDbType.VarChar, 10, "MaxExCommission"))
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "[cmnCustomersInterestNodes_Select]"
        Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand2.Connection = Me.cnPririnor
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4))
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = "[cmnCustomersInterestNodes_Update]"
        Me.SqlUpdateCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand2.Connection = Me.cnPririnor
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestType", System.Data.SqlDbType.Int, 4, "InterestType"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Node", System.Data.SqlDbType.Int, 4, "Node"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfitAccount", System.Data.SqlDbType.Int, 4, "ProfitAccount"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultCrInt", System.Data.SqlDbType.Float, 8, "DefaultCrInt"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDbInt", System.Data.SqlDbType.Float, 8, "DefaultDbInt"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultCrDays", System.Data.SqlDbType.Int, 4, "DefaultCrDays"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultDbDays", System.Data.SqlDbType.Int, 4, "DefaultDbDays"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultFee", System.Data.SqlDbType.Float, 8, "DefaultFee"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultEndDate", System.Data.SqlDbType.DateTime, 8, "DefaultEndDate"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultExcessInterest", System.Data.SqlDbType.Float, 8, "DefaultExcessInterest"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinDbInt", System.Data.SqlDbType.Float, 8, "MinDbInt"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxDbInt", System.Data.SqlDbType.Float, 8, "MaxDbInt"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinCrInt", System.Data.SqlDbType.Float, 8, "MinCrInt"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxCrInt", System.Data.SqlDbType.Float, 8, "MaxCrInt"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MinExCommission", System.Data.SqlDbType.Float, 8, "MinExCommission"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MaxExCommission", System.Data.SqlDbType.VarChar, 10, "MaxExCommission"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultCrDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultCrDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultCrInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultCrInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDbDays", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDbDays", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultDbInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultDbInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultExcessInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultExcessInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxCrInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxCrInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxDbInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxDbInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MaxExCommission", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaxExCommission", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinCrInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinCrInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinDbInt", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinDbInt", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_MinExCommission", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MinExCommission", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Node", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Node", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProfitAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfitAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[cmnCustomersInterestNodes_Delete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Node", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Node", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProfitAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfitAccount", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[cmnCustomersInterestNodes_Insert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestType", System.Data.SqlDbType.Int, 4, "InterestType"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Node", System.Data.SqlDbType.Int, 4, "Node"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfitAccount", System.Data.SqlDbType.Int, 4, "ProfitAccount"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultFee", System.Data.SqlDbType.Float, 8, "DefaultFee"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultEndDate", System.Data.SqlDbType.DateTime, 8, "DefaultEndDate"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[cmnCustomersInterestNodes_Select]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[cmnCustomersInterestNodes_Update]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InterestType", System.Data.SqlDbType.Int, 4, "InterestType"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Node", System.Data.SqlDbType.Int, 4, "Node"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfitAccount", System.Data.SqlDbType.Int, 4, "ProfitAccount"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultFee", System.Data.SqlDbType.Float, 8, "DefaultFee"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DefaultEndDate", System.Data.SqlDbType.DateTime, 8, "DefaultEndDate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DefaultFee", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DefaultFee", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InterestType", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InterestType", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Node", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Node", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProfitAccount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProfitAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'lblAccType
        '
        Me.lblAccType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.InterestType"))
        Me.lblAccType.Location = New System.Drawing.Point(264, 112)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(24, 8)
        Me.lblAccType.TabIndex = 34
        '
        'erProv
        '
        Me.erProv.ContainerControl = Me
        '
        'txtDebitInterest
        '
        Me.txtDebitInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDebitInterest.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultDbInt"))
        Me.txtDebitInterest.Location = New System.Drawing.Point(243, 104)
        Me.txtDebitInterest.Name = "txtDebitInterest"
        Me.txtDebitInterest.TabIndex = 2
        Me.txtDebitInterest.Tag = "ادخل الفائدة المدينة"
        Me.txtDebitInterest.Text = ""
        '
        'lblDebitInterest
        '
        Me.lblDebitInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDebitInterest.Location = New System.Drawing.Point(349, 104)
        Me.lblDebitInterest.Name = "lblDebitInterest"
        Me.lblDebitInterest.Size = New System.Drawing.Size(128, 20)
        Me.lblDebitInterest.TabIndex = 36
        Me.lblDebitInterest.Text = "الفائدة المدينة"
        '
        'txtDbDays
        '
        Me.txtDbDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDbDays.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultDbDays"))
        Me.txtDbDays.Location = New System.Drawing.Point(243, 128)
        Me.txtDbDays.Name = "txtDbDays"
        Me.txtDbDays.TabIndex = 4
        Me.txtDbDays.Tag = "ادخل عدد ايام السنة"
        Me.txtDbDays.Text = ""
        '
        'lblDbDays
        '
        Me.lblDbDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDbDays.Location = New System.Drawing.Point(349, 128)
        Me.lblDbDays.Name = "lblDbDays"
        Me.lblDbDays.Size = New System.Drawing.Size(128, 20)
        Me.lblDbDays.TabIndex = 38
        Me.lblDbDays.Text = "عدد ايام السنة"
        '
        'lbl
        '
        Me.lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl.Location = New System.Drawing.Point(224, 104)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(16, 20)
        Me.lbl.TabIndex = 39
        Me.lbl.Text = "%"
        '
        'lblDbD
        '
        Me.lblDbD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDbD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDbD.Location = New System.Drawing.Point(208, 128)
        Me.lblDbD.Name = "lblDbD"
        Me.lblDbD.Size = New System.Drawing.Size(32, 20)
        Me.lblDbD.TabIndex = 51
        Me.lblDbD.Text = "يوم"
        '
        'lblPer
        '
        Me.lblPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPer.Location = New System.Drawing.Point(8, 104)
        Me.lblPer.Name = "lblPer"
        Me.lblPer.Size = New System.Drawing.Size(16, 20)
        Me.lblPer.TabIndex = 57
        Me.lblPer.Text = "%"
        '
        'txtCrDays
        '
        Me.txtCrDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCrDays.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultCrDays"))
        Me.txtCrDays.Location = New System.Drawing.Point(24, 128)
        Me.txtCrDays.Name = "txtCrDays"
        Me.txtCrDays.TabIndex = 5
        Me.txtCrDays.Tag = "ادخل عدد ايام السنة"
        Me.txtCrDays.Text = ""
        '
        'lblCrDays
        '
        Me.lblCrDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrDays.Location = New System.Drawing.Point(104, 128)
        Me.lblCrDays.Name = "lblCrDays"
        Me.lblCrDays.TabIndex = 56
        Me.lblCrDays.Text = "عدد ايام السنة"
        '
        'txtCrRate
        '
        Me.txtCrRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCrRate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultCrInt"))
        Me.txtCrRate.Location = New System.Drawing.Point(24, 104)
        Me.txtCrRate.Name = "txtCrRate"
        Me.txtCrRate.TabIndex = 3
        Me.txtCrRate.Tag = "ادخل الفائدة الدائنة"
        Me.txtCrRate.Text = ""
        '
        'lblCrRate
        '
        Me.lblCrRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrRate.Location = New System.Drawing.Point(104, 104)
        Me.lblCrRate.Name = "lblCrRate"
        Me.lblCrRate.TabIndex = 55
        Me.lblCrRate.Text = "الفائدة الدائنة"
        '
        'lblCrD
        '
        Me.lblCrD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCrD.Location = New System.Drawing.Point(-8, 128)
        Me.lblCrD.Name = "lblCrD"
        Me.lblCrD.Size = New System.Drawing.Size(32, 20)
        Me.lblCrD.TabIndex = 54
        Me.lblCrD.Text = "يوم"
        '
        'txtDefaultExcessInterest
        '
        Me.txtDefaultExcessInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultExcessInterest.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.DefaultExcessInterest"))
        Me.txtDefaultExcessInterest.Location = New System.Drawing.Point(24, 152)
        Me.txtDefaultExcessInterest.Name = "txtDefaultExcessInterest"
        Me.txtDefaultExcessInterest.TabIndex = 7
        Me.txtDefaultExcessInterest.Tag = "ادخل العمولة"
        Me.txtDefaultExcessInterest.Text = ""
        '
        'lblDefaultExcessInterest
        '
        Me.lblDefaultExcessInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDefaultExcessInterest.Location = New System.Drawing.Point(104, 152)
        Me.lblDefaultExcessInterest.Name = "lblDefaultExcessInterest"
        Me.lblDefaultExcessInterest.Size = New System.Drawing.Size(100, 20)
        Me.lblDefaultExcessInterest.TabIndex = 59
        Me.lblDefaultExcessInterest.Text = "عمولة التجاوز"
        '
        'lblExc
        '
        Me.lblExc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblExc.Location = New System.Drawing.Point(8, 152)
        Me.lblExc.Name = "lblExc"
        Me.lblExc.Size = New System.Drawing.Size(16, 20)
        Me.lblExc.TabIndex = 60
        Me.lblExc.Text = "%"
        '
        'txtMaxDbInt
        '
        Me.txtMaxDbInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxDbInt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.MaxDbInt"))
        Me.txtMaxDbInt.Location = New System.Drawing.Point(24, 176)
        Me.txtMaxDbInt.Name = "txtMaxDbInt"
        Me.txtMaxDbInt.TabIndex = 9
        Me.txtMaxDbInt.Tag = "ادخل الفائدة "
        Me.txtMaxDbInt.Text = ""
        '
        'lblMaxDbInt
        '
        Me.lblMaxDbInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxDbInt.Location = New System.Drawing.Point(104, 176)
        Me.lblMaxDbInt.Name = "lblMaxDbInt"
        Me.lblMaxDbInt.TabIndex = 65
        Me.lblMaxDbInt.Text = "الحد الاعلى"
        '
        'lblMdb
        '
        Me.lblMdb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMdb.Location = New System.Drawing.Point(224, 176)
        Me.lblMdb.Name = "lblMdb"
        Me.lblMdb.Size = New System.Drawing.Size(16, 20)
        Me.lblMdb.TabIndex = 64
        Me.lblMdb.Text = "%"
        '
        'txtMinDbInt
        '
        Me.txtMinDbInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMinDbInt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.MinDbInt"))
        Me.txtMinDbInt.Location = New System.Drawing.Point(243, 176)
        Me.txtMinDbInt.Name = "txtMinDbInt"
        Me.txtMinDbInt.TabIndex = 8
        Me.txtMinDbInt.Tag = "ادخل الفائدة"
        Me.txtMinDbInt.Text = ""
        '
        'lblMinDbInt
        '
        Me.lblMinDbInt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMinDbInt.Location = New System.Drawing.Point(349, 176)
        Me.lblMinDbInt.Name = "lblMinDbInt"
        Me.lblMinDbInt.Size = New System.Drawing.Size(128, 20)
        Me.lblMinDbInt.TabIndex = 63
        Me.lblMinDbInt.Text = "الحد الادنى للفائدة المدينة"
        '
        'lblMxdb
        '
        Me.lblMxdb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMxdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMxdb.Location = New System.Drawing.Point(8, 176)
        Me.lblMxdb.Name = "lblMxdb"
        Me.lblMxdb.Size = New System.Drawing.Size(16, 20)
        Me.lblMxdb.TabIndex = 66
        Me.lblMxdb.Text = "%"
        '
        'lblMxCr
        '
        Me.lblMxCr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMxCr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMxCr.Location = New System.Drawing.Point(7, 200)
        Me.lblMxCr.Name = "lblMxCr"
        Me.lblMxCr.Size = New System.Drawing.Size(16, 20)
        Me.lblMxCr.TabIndex = 72
        Me.lblMxCr.Text = "%"
        '
        'txtMaxCrInt
        '
        Me.txtMaxCrInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxCrInt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.MaxCrInt"))
        Me.txtMaxCrInt.Location = New System.Drawing.Point(23, 200)
        Me.txtMaxCrInt.Name = "txtMaxCrInt"
        Me.txtMaxCrInt.TabIndex = 11
        Me.txtMaxCrInt.Tag = "ادخل الفائدة الدائنة"
        Me.txtMaxCrInt.Text = ""
        '
        'lblMaxCrInt
        '
        Me.lblMaxCrInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxCrInt.Location = New System.Drawing.Point(103, 200)
        Me.lblMaxCrInt.Name = "lblMaxCrInt"
        Me.lblMaxCrInt.TabIndex = 71
        Me.lblMaxCrInt.Text = "الحد الاعلى"
        '
        'lblMCr
        '
        Me.lblMCr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMCr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMCr.Location = New System.Drawing.Point(223, 200)
        Me.lblMCr.Name = "lblMCr"
        Me.lblMCr.Size = New System.Drawing.Size(16, 20)
        Me.lblMCr.TabIndex = 70
        Me.lblMCr.Text = "%"
        '
        'txtMinCrInt
        '
        Me.txtMinCrInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMinCrInt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.MinCrInt"))
        Me.txtMinCrInt.Location = New System.Drawing.Point(242, 200)
        Me.txtMinCrInt.Name = "txtMinCrInt"
        Me.txtMinCrInt.TabIndex = 10
        Me.txtMinCrInt.Tag = "ادخل الفائدة المدينة"
        Me.txtMinCrInt.Text = ""
        '
        'lblMinCrInt
        '
        Me.lblMinCrInt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMinCrInt.Location = New System.Drawing.Point(348, 200)
        Me.lblMinCrInt.Name = "lblMinCrInt"
        Me.lblMinCrInt.Size = New System.Drawing.Size(128, 20)
        Me.lblMinCrInt.TabIndex = 69
        Me.lblMinCrInt.Text = "الحد الادنى للفائدة الدائنة"
        '
        'lblMxEx
        '
        Me.lblMxEx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMxEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMxEx.Location = New System.Drawing.Point(7, 224)
        Me.lblMxEx.Name = "lblMxEx"
        Me.lblMxEx.Size = New System.Drawing.Size(16, 20)
        Me.lblMxEx.TabIndex = 78
        Me.lblMxEx.Text = "%"
        '
        'txtMaxExCom
        '
        Me.txtMaxExCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaxExCom.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.MaxExCommission"))
        Me.txtMaxExCom.Location = New System.Drawing.Point(23, 224)
        Me.txtMaxExCom.Name = "txtMaxExCom"
        Me.txtMaxExCom.TabIndex = 13
        Me.txtMaxExCom.Tag = "ادخل الفائدة الدائنة"
        Me.txtMaxExCom.Text = ""
        '
        'lblMaxExCom
        '
        Me.lblMaxExCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxExCom.Location = New System.Drawing.Point(103, 224)
        Me.lblMaxExCom.Name = "lblMaxExCom"
        Me.lblMaxExCom.TabIndex = 77
        Me.lblMaxExCom.Text = "الحد الاعلى"
        '
        'lblMEx
        '
        Me.lblMEx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblMEx.Location = New System.Drawing.Point(223, 224)
        Me.lblMEx.Name = "lblMEx"
        Me.lblMEx.Size = New System.Drawing.Size(16, 20)
        Me.lblMEx.TabIndex = 76
        Me.lblMEx.Text = "%"
        '
        'txtMinExCom
        '
        Me.txtMinExCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMinExCom.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsCustomersInterestNode, "cmnCustomersInterestNodes_Select.MinExCommission"))
        Me.txtMinExCom.Location = New System.Drawing.Point(242, 224)
        Me.txtMinExCom.Name = "txtMinExCom"
        Me.txtMinExCom.TabIndex = 12
        Me.txtMinExCom.Tag = "ادخل الفائدة المدينة"
        Me.txtMinExCom.Text = ""
        '
        'lblMinExCom
        '
        Me.lblMinExCom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMinExCom.Location = New System.Drawing.Point(348, 224)
        Me.lblMinExCom.Name = "lblMinExCom"
        Me.lblMinExCom.Size = New System.Drawing.Size(128, 20)
        Me.lblMinExCom.TabIndex = 75
        Me.lblMinExCom.Text = "الحد الادنى لعمولة التسهيلات"
        '
        'btnAddAccounts
        '
        Me.btnAddAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddAccounts.Location = New System.Drawing.Point(23, 249)
        Me.btnAddAccounts.Name = "btnAddAccounts"
        Me.btnAddAccounts.Size = New System.Drawing.Size(193, 23)
        Me.btnAddAccounts.TabIndex = 79
        Me.btnAddAccounts.Text = "اضافة حسابات الفائدة"
        '
        'frmInterestNodes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(482, 280)
        Me.Controls.Add(Me.btnAddAccounts)
        Me.Controls.Add(Me.lblMxEx)
        Me.Controls.Add(Me.txtMaxExCom)
        Me.Controls.Add(Me.lblMaxExCom)
        Me.Controls.Add(Me.lblMEx)
        Me.Controls.Add(Me.txtMinExCom)
        Me.Controls.Add(Me.lblMinExCom)
        Me.Controls.Add(Me.lblMxCr)
        Me.Controls.Add(Me.txtMaxCrInt)
        Me.Controls.Add(Me.lblMaxCrInt)
        Me.Controls.Add(Me.lblMCr)
        Me.Controls.Add(Me.txtMinCrInt)
        Me.Controls.Add(Me.lblMinCrInt)
        Me.Controls.Add(Me.lblMxdb)
        Me.Controls.Add(Me.txtMaxDbInt)
        Me.Controls.Add(Me.lblMaxDbInt)
        Me.Controls.Add(Me.lblMdb)
        Me.Controls.Add(Me.txtMinDbInt)
        Me.Controls.Add(Me.lblMinDbInt)
        Me.Controls.Add(Me.lblExc)
        Me.Controls.Add(Me.txtDefaultExcessInterest)
        Me.Controls.Add(Me.lblDefaultExcessInterest)
        Me.Controls.Add(Me.lblPer)
        Me.Controls.Add(Me.txtCrDays)
        Me.Controls.Add(Me.lblCrDays)
        Me.Controls.Add(Me.txtCrRate)
        Me.Controls.Add(Me.lblCrRate)
        Me.Controls.Add(Me.lblCrD)
        Me.Controls.Add(Me.lblDbD)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.txtDbDays)
        Me.Controls.Add(Me.lblDbDays)
        Me.Controls.Add(Me.txtDebitInterest)
        Me.Controls.Add(Me.lblDebitInterest)
        Me.Controls.Add(Me.txtCommission)
        Me.Controls.Add(Me.lblAccType)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblCommission)
        Me.Controls.Add(Me.lblInterestName)
        Me.Controls.Add(Me.lblInterest)
        Me.Controls.Add(Me.lblNodeName)
        Me.Controls.Add(Me.txtNode)
        Me.Controls.Add(Me.lblNode)
        Me.Controls.Add(Me.lblNodeID)
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.lblAccountID)
        Me.Name = "frmInterestNodes"
        Me.Text = "frmInterestNodes"
        Me.Controls.SetChildIndex(Me.lblAccountID, 0)
        Me.Controls.SetChildIndex(Me.lblAccount, 0)
        Me.Controls.SetChildIndex(Me.txtAccount, 0)
        Me.Controls.SetChildIndex(Me.lblAccountName, 0)
        Me.Controls.SetChildIndex(Me.lblNodeID, 0)
        Me.Controls.SetChildIndex(Me.lblNode, 0)
        Me.Controls.SetChildIndex(Me.txtNode, 0)
        Me.Controls.SetChildIndex(Me.lblNodeName, 0)
        Me.Controls.SetChildIndex(Me.lblInterest, 0)
        Me.Controls.SetChildIndex(Me.lblInterestName, 0)
        Me.Controls.SetChildIndex(Me.lblCommission, 0)
        Me.Controls.SetChildIndex(Me.lblDate, 0)
        Me.Controls.SetChildIndex(Me.dtEndDate, 0)
        Me.Controls.SetChildIndex(Me.lblAccType, 0)
        Me.Controls.SetChildIndex(Me.txtCommission, 0)
        Me.Controls.SetChildIndex(Me.lblDebitInterest, 0)
        Me.Controls.SetChildIndex(Me.txtDebitInterest, 0)
        Me.Controls.SetChildIndex(Me.lblDbDays, 0)
        Me.Controls.SetChildIndex(Me.txtDbDays, 0)
        Me.Controls.SetChildIndex(Me.lbl, 0)
        Me.Controls.SetChildIndex(Me.lblDbD, 0)
        Me.Controls.SetChildIndex(Me.lblCrD, 0)
        Me.Controls.SetChildIndex(Me.lblCrRate, 0)
        Me.Controls.SetChildIndex(Me.txtCrRate, 0)
        Me.Controls.SetChildIndex(Me.lblCrDays, 0)
        Me.Controls.SetChildIndex(Me.txtCrDays, 0)
        Me.Controls.SetChildIndex(Me.lblPer, 0)
        Me.Controls.SetChildIndex(Me.lblDefaultExcessInterest, 0)
        Me.Controls.SetChildIndex(Me.txtDefaultExcessInterest, 0)
        Me.Controls.SetChildIndex(Me.lblExc, 0)
        Me.Controls.SetChildIndex(Me.lblMinDbInt, 0)
        Me.Controls.SetChildIndex(Me.txtMinDbInt, 0)
        Me.Controls.SetChildIndex(Me.lblMdb, 0)
        Me.Controls.SetChildIndex(Me.lblMaxDbInt, 0)
        Me.Controls.SetChildIndex(Me.txtMaxDbInt, 0)
        Me.Controls.SetChildIndex(Me.lblMxdb, 0)
        Me.Controls.SetChildIndex(Me.lblMinCrInt, 0)
        Me.Controls.SetChildIndex(Me.txtMinCrInt, 0)
        Me.Controls.SetChildIndex(Me.lblMCr, 0)
        Me.Controls.SetChildIndex(Me.lblMaxCrInt, 0)
        Me.Controls.SetChildIndex(Me.txtMaxCrInt, 0)
        Me.Controls.SetChildIndex(Me.lblMxCr, 0)
        Me.Controls.SetChildIndex(Me.lblMinExCom, 0)
        Me.Controls.SetChildIndex(Me.txtMinExCom, 0)
        Me.Controls.SetChildIndex(Me.lblMEx, 0)
        Me.Controls.SetChildIndex(Me.lblMaxExCom, 0)
        Me.Controls.SetChildIndex(Me.txtMaxExCom, 0)
        Me.Controls.SetChildIndex(Me.lblMxEx, 0)
        Me.Controls.SetChildIndex(Me.btnAddAccounts, 0)
        CType(Me.dsCustomersInterestNode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
