Partial Class frmInterestCorrection
    Inherits Common.frmGeneralForm

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents dsLookup As dsLookup
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnAccounts As System.Windows.Forms.Button
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents dsReports As dsReports
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblAccSymbol As System.Windows.Forms.Label
    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents daPeriods As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ts As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents colFromDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colToDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colCr As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colDr As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents lblAccountID As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents cmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInterestCorrection))
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.dsLookup = New dsLookup
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbAccType = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.btnAccounts = New System.Windows.Forms.Button
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.dtDate = New System.Windows.Forms.DateTimePicker
        Me.dtToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand
        Me.dsReports = New dsReports
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblAccountID = New System.Windows.Forms.Label
        Me.btnFill = New System.Windows.Forms.Button
        Me.dg = New System.Windows.Forms.DataGrid
        Me.ts = New System.Windows.Forms.DataGridTableStyle
        Me.colFromDate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colToDate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colType = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colCr = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colDr = New System.Windows.Forms.DataGridTextBoxColumn
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.lblAccSymbol = New System.Windows.Forms.Label
        Me.lblAccountName = New System.Windows.Forms.Label
        Me.lblAccount = New System.Windows.Forms.Label
        Me.daPeriods = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.cmbPeriod = New System.Windows.Forms.ComboBox
        Me.btnCalculate = New System.Windows.Forms.Button
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbAccType)
        Me.GroupBox1.Controls.Add(Me.lblType)
        Me.GroupBox1.Controls.Add(Me.btnAccounts)
        Me.GroupBox1.Controls.Add(Me.cmbChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.lblChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.dtDate)
        Me.GroupBox1.Controls.Add(Me.dtToDate)
        Me.GroupBox1.Controls.Add(Me.lblToDate)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(608, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmbAccType
        '
        Me.cmbAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccType.DataSource = Me.dsLookup
        Me.cmbAccType.DisplayMember = "cmnCustomerInterestAccountTypes.NameAr"
        Me.cmbAccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccType.Location = New System.Drawing.Point(256, 38)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(264, 21)
        Me.cmbAccType.TabIndex = 1
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblType
        '
        Me.lblType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblType.Location = New System.Drawing.Point(488, 40)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(112, 21)
        Me.lblType.TabIndex = 77
        Me.lblType.Text = "نوع الفائدة"
        '
        'btnAccounts
        '
        Me.btnAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAccounts.Location = New System.Drawing.Point(8, 67)
        Me.btnAccounts.Name = "btnAccounts"
        Me.btnAccounts.Size = New System.Drawing.Size(104, 23)
        Me.btnAccounts.TabIndex = 4
        Me.btnAccounts.Text = "احضار الحسابات"
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(256, 12)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 0
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(488, 12)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 74
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'dtDate
        '
        Me.dtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDate.CustomFormat = ""
        Me.dtDate.Enabled = False
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtDate.Location = New System.Drawing.Point(424, 67)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(96, 20)
        Me.dtDate.TabIndex = 2
        '
        'dtToDate
        '
        Me.dtToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtToDate.CustomFormat = ""
        Me.dtToDate.Enabled = False
        Me.dtToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtToDate.Location = New System.Drawing.Point(256, 67)
        Me.dtToDate.Name = "dtToDate"
        Me.dtToDate.Size = New System.Drawing.Size(96, 20)
        Me.dtToDate.TabIndex = 3
        Me.dtToDate.Tag = "To Date"
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToDate.Location = New System.Drawing.Point(328, 67)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(89, 20)
        Me.lblToDate.TabIndex = 72
        Me.lblToDate.Text = "الى تاريخ"
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDate.Location = New System.Drawing.Point(496, 67)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(104, 20)
        Me.lblDate.TabIndex = 71
        Me.lblDate.Text = "من تاريخ"
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlCommand2
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr" & _
        ", cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.Currency, cmnCurrencies." & _
        "Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAccounts ON cmnCustome" & _
        "rInterestAccountTypes.ProfitAccount = accAccounts.Account INNER JOIN cmnCurrenci" & _
        "es ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlCommand2.Connection = Me.cnPririnor
        '
        'dsReports
        '
        Me.dsReports.DataSetName = "dsReports"
        Me.dsReports.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dg)
        Me.GroupBox2.Controls.Add(Me.lblAccountID)
        Me.GroupBox2.Controls.Add(Me.btnFill)
        Me.GroupBox2.Controls.Add(Me.txtAccount)
        Me.GroupBox2.Controls.Add(Me.lblAccSymbol)
        Me.GroupBox2.Controls.Add(Me.lblAccountName)
        Me.GroupBox2.Controls.Add(Me.lblAccount)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(608, 129)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lblAccountID
        '
        Me.lblAccountID.Location = New System.Drawing.Point(392, 80)
        Me.lblAccountID.Name = "lblAccountID"
        Me.lblAccountID.Size = New System.Drawing.Size(100, 16)
        Me.lblAccountID.TabIndex = 85
        '
        'btnFill
        '
        Me.btnFill.Image = CType(resources.GetObject("btnFill.Image"), System.Drawing.Image)
        Me.btnFill.Location = New System.Drawing.Point(8, 16)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(64, 23)
        Me.btnFill.TabIndex = 84
        '
        'dg
        '
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = "cmnInterestPeriods"
        Me.dg.DataSource = Me.dsLookup
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 41)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(592, 80)
        Me.dg.TabIndex = 83
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ts})
        '
        'ts
        '
        Me.ts.DataGrid = Me.dg
        Me.ts.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colFromDate, Me.colToDate, Me.colType, Me.colCr, Me.colDr})
        Me.ts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ts.MappingName = "cmnInterestPeriods"
        Me.ts.ReadOnly = True
        '
        'colFromDate
        '
        Me.colFromDate.Format = ""
        Me.colFromDate.FormatInfo = Nothing
        Me.colFromDate.HeaderText = "من تاريخ"
        Me.colFromDate.MappingName = "FromDate"
        Me.colFromDate.NullText = ""
        Me.colFromDate.ReadOnly = True
        Me.colFromDate.Width = 75
        '
        'colToDate
        '
        Me.colToDate.Format = ""
        Me.colToDate.FormatInfo = Nothing
        Me.colToDate.HeaderText = "الى تاريخ"
        Me.colToDate.MappingName = "ToDate"
        Me.colToDate.NullText = ""
        Me.colToDate.ReadOnly = True
        Me.colToDate.Width = 75
        '
        'colType
        '
        Me.colType.Format = ""
        Me.colType.FormatInfo = Nothing
        Me.colType.HeaderText = "نوع الحركة"
        Me.colType.MappingName = "Type"
        Me.colType.NullText = ""
        Me.colType.ReadOnly = True
        Me.colType.Width = 150
        '
        'colCr
        '
        Me.colCr.Format = ""
        Me.colCr.FormatInfo = Nothing
        Me.colCr.HeaderText = "دائن"
        Me.colCr.MappingName = "Cr"
        Me.colCr.NullText = ""
        Me.colCr.ReadOnly = True
        Me.colCr.Width = 75
        '
        'colDr
        '
        Me.colDr.Format = ""
        Me.colDr.FormatInfo = Nothing
        Me.colDr.HeaderText = "مدين"
        Me.colDr.MappingName = "Dr"
        Me.colDr.NullText = ""
        Me.colDr.ReadOnly = True
        Me.colDr.Width = 75
        '
        'txtAccount
        '
        Me.txtAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccount.Location = New System.Drawing.Point(379, 16)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(120, 20)
        Me.txtAccount.TabIndex = 79
        Me.txtAccount.Tag = "ادخل رقم الحساب"
        Me.txtAccount.Text = ""
        '
        'lblAccSymbol
        '
        Me.lblAccSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccSymbol.Location = New System.Drawing.Point(330, 16)
        Me.lblAccSymbol.Name = "lblAccSymbol"
        Me.lblAccSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblAccSymbol.TabIndex = 82
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.Location = New System.Drawing.Point(78, 16)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(248, 20)
        Me.lblAccountName.TabIndex = 81
        '
        'lblAccount
        '
        Me.lblAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccount.Location = New System.Drawing.Point(499, 16)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.TabIndex = 80
        Me.lblAccount.Text = "رقم حساب العميل"
        '
        'daPeriods
        '
        Me.daPeriods.SelectCommand = Me.SqlSelectCommand1
        Me.daPeriods.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestPeriods_BackDueDate", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("VoucherDate", "VoucherDate"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("Sign", "Sign")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[cmnCustomerInterestPeriods_BackDueDate]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Account", System.Data.SqlDbType.Int, 4))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FromDate", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ToDate", System.Data.SqlDbType.DateTime, 8))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SysID", System.Data.SqlDbType.Int, 4))
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnCalculate)
        Me.GroupBox3.Controls.Add(Me.cmbPeriod)
        Me.GroupBox3.Controls.Add(Me.lblPeriod)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(608, 64)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'lblPeriod
        '
        Me.lblPeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPeriod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPeriod.Location = New System.Drawing.Point(496, 16)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(104, 20)
        Me.lblPeriod.TabIndex = 72
        Me.lblPeriod.Text = "الفترة"
        '
        'cmbPeriod
        '
        Me.cmbPeriod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPeriod.Location = New System.Drawing.Point(280, 16)
        Me.cmbPeriod.Name = "cmbPeriod"
        Me.cmbPeriod.Size = New System.Drawing.Size(264, 21)
        Me.cmbPeriod.TabIndex = 73
        Me.cmbPeriod.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'btnCalculate
        '
        Me.btnCalculate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCalculate.Location = New System.Drawing.Point(8, 16)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(104, 23)
        Me.btnCalculate.TabIndex = 74
        Me.btnCalculate.Text = "احتساب"
        '
        'frmInterestCorrection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 294)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmInterestCorrection"
        Me.Text = "frmInterestCorrection"
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
