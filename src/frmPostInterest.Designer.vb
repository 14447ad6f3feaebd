Partial Class frmPostInterest
    Inherits Common.frmGeneralForm

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lstInterestTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnVoucher As System.Windows.Forms.Button
    Friend WithEvents progs As System.Windows.Forms.ProgressBar
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents prog As System.Windows.Forms.ProgressBar
    Friend WithEvents daInterestTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents btnChangeInterest As System.Windows.Forms.Button
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnChangeInterest = New System.Windows.Forms.Button()
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox()
        Me.dsLookup = New InterestLibrary.dsLookup()
        Me.lblChartOfAccounts = New System.Windows.Forms.Label()
        Me.progs = New System.Windows.Forms.ProgressBar()
        Me.prog = New System.Windows.Forms.ProgressBar()
        Me.btnVoucher = New System.Windows.Forms.Button()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.lstInterestTypes = New System.Windows.Forms.CheckedListBox()
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection()
        Me.daInterestTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnChangeInterest)
        Me.GroupBox1.Controls.Add(Me.cmbChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.lblChartOfAccounts)
        Me.GroupBox1.Controls.Add(Me.progs)
        Me.GroupBox1.Controls.Add(Me.prog)
        Me.GroupBox1.Controls.Add(Me.btnVoucher)
        Me.GroupBox1.Controls.Add(Me.dtpToDate)
        Me.GroupBox1.Controls.Add(Me.lblToDate)
        Me.GroupBox1.Controls.Add(Me.lstInterestTypes)
        Me.GroupBox1.Location = New System.Drawing.Point(8, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 282)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        '
        'btnChangeInterest
        '
        Me.btnChangeInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeInterest.Location = New System.Drawing.Point(318, 232)
        Me.btnChangeInterest.Name = "btnChangeInterest"
        Me.btnChangeInterest.Size = New System.Drawing.Size(120, 23)
        Me.btnChangeInterest.TabIndex = 56
        Me.btnChangeInterest.Text = "تعديل مبلغ الفائدة"
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(96, 16)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 54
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
        Me.lblChartOfAccounts.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(326, 16)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 55
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'progs
        '
        Me.progs.Location = New System.Drawing.Point(6, 268)
        Me.progs.Name = "progs"
        Me.progs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.progs.Size = New System.Drawing.Size(432, 8)
        Me.progs.TabIndex = 21
        Me.progs.Visible = False
        '
        'prog
        '
        Me.prog.Location = New System.Drawing.Point(6, 260)
        Me.prog.Name = "prog"
        Me.prog.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.prog.Size = New System.Drawing.Size(432, 8)
        Me.prog.TabIndex = 20
        Me.prog.Visible = False
        '
        'btnVoucher
        '
        Me.btnVoucher.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVoucher.Location = New System.Drawing.Point(8, 232)
        Me.btnVoucher.Name = "btnVoucher"
        Me.btnVoucher.Size = New System.Drawing.Size(120, 23)
        Me.btnVoucher.TabIndex = 19
        Me.btnVoucher.Text = "ترحيل القيد"
        '
        'dtpToDate
        '
        Me.dtpToDate.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(246, 201)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpToDate.TabIndex = 15
        Me.dtpToDate.Tag = "As Of "
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.lblToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToDate.Location = New System.Drawing.Point(358, 201)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(80, 20)
        Me.lblToDate.TabIndex = 16
        Me.lblToDate.Text = "كما بتاريخ"
        '
        'lstInterestTypes
        '
        Me.lstInterestTypes.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.lstInterestTypes.Location = New System.Drawing.Point(6, 40)
        Me.lstInterestTypes.Name = "lstInterestTypes"
        Me.lstInterestTypes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lstInterestTypes.Size = New System.Drawing.Size(432, 154)
        Me.lstInterestTypes.TabIndex = 14
        Me.lstInterestTypes.Tag = "Account Type"
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(appSettings.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'daInterestTypes
        '
        Me.daInterestTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daInterestTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("ProfitAccount", "ProfitAccount"), New System.Data.Common.DataColumnMapping("TempAccount", "TempAccount"), New System.Data.Common.DataColumnMapping("ExpensesAccount", "ExpensesAccount"), New System.Data.Common.DataColumnMapping("TempEAccount", "TempEAccount"), New System.Data.Common.DataColumnMapping("ExcessAccount", "ExcessAccount"), New System.Data.Common.DataColumnMapping("TempExcessAccount", "TempExcessAccount"), New System.Data.Common.DataColumnMapping("NumberOfDigits", "NumberOfDigits")})})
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
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr" & _
            ", cmnCustomerInterestAccountTypes.NameEn, cmnCustomerInterestAccountTypes.Profit" & _
            "Account, cmnCustomerInterestAccountTypes.TempAccount, cmnCustomerInterestAccount" & _
            "Types.ExpensesAccount, cmnCustomerInterestAccountTypes.TempEAccount, cmnCustomer" & _
            "InterestAccountTypes.ExcessAccount, cmnCustomerInterestAccountTypes.TempExcessAc" & _
            "count, cmnCurrencies.NumberOfDigits FROM cmnCustomerInterestAccountTypes INNER J" & _
            "OIN accAccounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.A" & _
            "ccount INNER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        '
        'frmPostInterest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(462, 288)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPostInterest"
        Me.Tag = "Post Interest"
        Me.Text = "frmPostInterest"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
