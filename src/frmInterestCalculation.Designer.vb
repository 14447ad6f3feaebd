Partial Public Class frmInterestCalculation
    Inherits Common.frmGeneralForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents daInterestTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents btnVoucher As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRecalculate As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lstInterestTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents progs As System.Windows.Forms.ProgressBar
    Friend WithEvents prog As System.Windows.Forms.ProgressBar
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim AppSettings As New System.Configuration.AppSettingsReader
        Me.daInterestTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.btnVoucher = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.chkRecalculate = New System.Windows.Forms.CheckBox
        Me.chkIgnore = New System.Windows.Forms.CheckBox
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lstInterestTypes = New System.Windows.Forms.CheckedListBox
        Me.progs = New System.Windows.Forms.ProgressBar
        Me.prog = New System.Windows.Forms.ProgressBar
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.GroupBox1.SuspendLayout()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'daInterestTypes
        '
        Me.daInterestTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daInterestTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("ProfitAccount", "ProfitAccount"), New System.Data.Common.DataColumnMapping("TempAccount", "TempAccount"), New System.Data.Common.DataColumnMapping("ExpensesAccount", "ExpensesAccount"), New System.Data.Common.DataColumnMapping("TempEAccount", "TempEAccount"), New System.Data.Common.DataColumnMapping("ExcessAccount", "ExcessAccount"), New System.Data.Common.DataColumnMapping("TempExcessAccount", "TempExcessAccount"), New System.Data.Common.DataColumnMapping("NumberOfDigits", "NumberOfDigits")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameA" & _
        "r, cmnCustomerInterestAccountTypes.NameEn, cmnCustomerInterestAccountTypes.Profit" & _
        "Account, cmnCustomerInterestAccountTypes.TempAccount, cmnCustomerInterestAccountT" & _
        "ypes.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount, cmnCustomerI" & _
        "nterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAcc" & _
        "ount, cmnCurrencies.NumberOfDigits FROM cmnCustomerInterestAccountTypes INNER JO" & _
        "IN accAccounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Ac" & _
        "count INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(AppSettings.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'btnVoucher
        '
        Me.btnVoucher.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVoucher.Location = New System.Drawing.Point(172, 309)
        Me.btnVoucher.Name = "btnVoucher"
        Me.btnVoucher.Size = New System.Drawing.Size(120, 23)
        Me.btnVoucher.TabIndex = 14
        Me.btnVoucher.Text = "ترحيل القيد"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.lblChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.chkRecalculate)
        Me.GroupBox1.Controls.Add(Me.chkIgnore)
        Me.GroupBox1.Controls.Add(Me.btnCalculate)
        Me.GroupBox1.Controls.Add(Me.dtpToDate)
        Me.GroupBox1.Controls.Add(Me.lblToDate)
        Me.GroupBox1.Controls.Add(Me.lstInterestTypes)
        Me.GroupBox1.Location = New System.Drawing.Point(8, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 307)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(88, 16)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 56
        Me.cmbChartOfAccounts.Tag = "Chart Of Accounts"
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
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(286, 16)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(152, 21)
        Me.lblChartOfAccounts.TabIndex = 57
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'chkRecalculate
        '
        Me.chkRecalculate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRecalculate.Location = New System.Drawing.Point(246, 256)
        Me.chkRecalculate.Name = "chkRecalculate"
        Me.chkRecalculate.Size = New System.Drawing.Size(192, 24)
        Me.chkRecalculate.TabIndex = 19
        Me.chkRecalculate.Tag = "Recalculate Interest"
        Me.chkRecalculate.Text = "اعادة احتساب الفوائد المحتسبة"
        '
        'chkIgnore
        '
        Me.chkIgnore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIgnore.Location = New System.Drawing.Point(182, 232)
        Me.chkIgnore.Name = "chkIgnore"
        Me.chkIgnore.Size = New System.Drawing.Size(256, 24)
        Me.chkIgnore.TabIndex = 18
        Me.chkIgnore.Tag = "Ignore Calculated Interest"
        Me.chkIgnore.Text = "اهمال الاحتساب لأنواع الحسابات المحتسبة فوائدها"
        '
        'btnCalculate
        '
        Me.btnCalculate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCalculate.Location = New System.Drawing.Point(6, 272)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(120, 23)
        Me.btnCalculate.TabIndex = 17
        Me.btnCalculate.Text = "احتساب الفائدة"
        '
        'dtpToDate
        '
        Me.dtpToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(246, 208)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpToDate.TabIndex = 15
        Me.dtpToDate.Tag = "As Of "
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToDate.Location = New System.Drawing.Point(358, 208)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(80, 20)
        Me.lblToDate.TabIndex = 16
        Me.lblToDate.Text = "كما بتاريخ"
        '
        'lstInterestTypes
        '
        Me.lstInterestTypes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstInterestTypes.Location = New System.Drawing.Point(6, 48)
        Me.lstInterestTypes.Name = "lstInterestTypes"
        Me.lstInterestTypes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstInterestTypes.Size = New System.Drawing.Size(432, 154)
        Me.lstInterestTypes.TabIndex = 14
        Me.lstInterestTypes.Tag = "Account Type"
        '
        'progs
        '
        Me.progs.Location = New System.Drawing.Point(8, 346)
        Me.progs.Name = "progs"
        Me.progs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.progs.Size = New System.Drawing.Size(448, 8)
        Me.progs.TabIndex = 11
        Me.progs.Visible = False
        '
        'prog
        '
        Me.prog.Location = New System.Drawing.Point(8, 337)
        Me.prog.Name = "prog"
        Me.prog.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.prog.Size = New System.Drawing.Size(448, 8)
        Me.prog.TabIndex = 9
        Me.prog.Visible = False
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
        'frmInterestCalculation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 360)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnVoucher)
        Me.Controls.Add(Me.progs)
        Me.Controls.Add(Me.prog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmInterestCalculation"
        Me.Tag = "Interest Calculation"
        Me.Text = "frmInterestCalculation"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
