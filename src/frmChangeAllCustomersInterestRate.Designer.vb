<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeAllCustomersInterestRate
    Inherits Common.frmGeneralForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents chkDr As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtDBRate As System.Windows.Forms.TextBox
    Friend WithEvents lblDbD As System.Windows.Forms.Label
    Friend WithEvents txtDbDays As System.Windows.Forms.TextBox
    Friend WithEvents lblDbDays As System.Windows.Forms.Label
    Friend WithEvents chkCrInterest As System.Windows.Forms.CheckBox
    Friend WithEvents lblPer As System.Windows.Forms.Label
    Friend WithEvents txtCrDays As System.Windows.Forms.TextBox
    Friend WithEvents lblCrDays As System.Windows.Forms.Label
    Friend WithEvents txtCrRate As System.Windows.Forms.TextBox
    Friend WithEvents lblCrRate As System.Windows.Forms.Label
    Friend WithEvents lblCrD As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFacilities As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtBeginDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtExcessFees As System.Windows.Forms.TextBox
    Friend WithEvents lblExcessFees As System.Windows.Forms.Label
    Friend WithEvents txtFacilities As System.Windows.Forms.TextBox
    Friend WithEvents lblFacilitiesFees As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblFacilitiesBeginDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim AppSettingsReader1 As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection()
        Me.dsLookup = New InterestLibrary.dsLookup()
        Me.cmbAccType = New System.Windows.Forms.ComboBox()
        Me.lblAccType = New System.Windows.Forms.Label()
        Me.chkDr = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtDBRate = New System.Windows.Forms.TextBox()
        Me.lblDbD = New System.Windows.Forms.Label()
        Me.txtDbDays = New System.Windows.Forms.TextBox()
        Me.lblDbDays = New System.Windows.Forms.Label()
        Me.chkCrInterest = New System.Windows.Forms.CheckBox()
        Me.lblPer = New System.Windows.Forms.Label()
        Me.txtCrDays = New System.Windows.Forms.TextBox()
        Me.lblCrDays = New System.Windows.Forms.Label()
        Me.txtCrRate = New System.Windows.Forms.TextBox()
        Me.lblCrRate = New System.Windows.Forms.Label()
        Me.lblCrD = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkFacilities = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtBeginDate = New System.Windows.Forms.DateTimePicker()
        Me.txtExcessFees = New System.Windows.Forms.TextBox()
        Me.lblExcessFees = New System.Windows.Forms.Label()
        Me.txtFacilities = New System.Windows.Forms.TextBox()
        Me.lblFacilitiesFees = New System.Windows.Forms.Label()
        Me.txtCreditLimit = New System.Windows.Forms.TextBox()
        Me.lblCreditLimit = New System.Windows.Forms.Label()
        Me.lblFacilitiesBeginDate = New System.Windows.Forms.Label()
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.errProv = New System.Windows.Forms.ErrorProvider()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlCommand1
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameA" & _
        "r, cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.Currency, cmnCurrencies" & _
        ".Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAccounts ON cmnCustom" & _
        "erInterestAccountTypes.ProfitAccount = accAccounts.Account INNER JOIN cmnCurrenc" & _
        "ies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlCommand1.Connection = Me.cnPririnor
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(AppSettingsReader1.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'cmbAccType
        '
        Me.cmbAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccType.DataSource = Me.dsLookup
        Me.cmbAccType.DisplayMember = "cmnCustomerInterestAccountTypes.NameAr"
        Me.cmbAccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccType.Location = New System.Drawing.Point(168, 8)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(264, 21)
        Me.cmbAccType.TabIndex = 64
        Me.cmbAccType.Tag = "Interest Type"
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccType.Location = New System.Drawing.Point(392, 8)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(112, 21)
        Me.lblAccType.TabIndex = 65
        Me.lblAccType.Text = "نوع الفائدة"
        '
        'chkDr
        '
        Me.chkDr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDr.Location = New System.Drawing.Point(400, 32)
        Me.chkDr.Name = "chkDr"
        Me.chkDr.TabIndex = 66
        Me.chkDr.Tag = "Change Debit Interest"
        Me.chkDr.Text = "فائدة مدينة"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(416, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 21)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "نسبة الفائدة"
        '
        'lbl
        '
        Me.lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl.Location = New System.Drawing.Point(312, 59)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(16, 20)
        Me.lbl.TabIndex = 69
        Me.lbl.Text = "%"
        '
        'txtDBRate
        '
        Me.txtDBRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDBRate.Enabled = False
        Me.txtDBRate.Location = New System.Drawing.Point(332, 59)
        Me.txtDBRate.Name = "txtDBRate"
        Me.txtDBRate.TabIndex = 68
        Me.txtDBRate.Tag = "Debit Interest"
        Me.txtDBRate.Text = ""
        '
        'lblDbD
        '
        Me.lblDbD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDbD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDbD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDbD.Location = New System.Drawing.Point(296, 86)
        Me.lblDbD.Name = "lblDbD"
        Me.lblDbD.Size = New System.Drawing.Size(32, 23)
        Me.lblDbD.TabIndex = 72
        Me.lblDbD.Text = "يوم"
        '
        'txtDbDays
        '
        Me.txtDbDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDbDays.Enabled = False
        Me.txtDbDays.Location = New System.Drawing.Point(332, 86)
        Me.txtDbDays.Name = "txtDbDays"
        Me.txtDbDays.TabIndex = 70
        Me.txtDbDays.Tag = "Debit No Of Days"
        Me.txtDbDays.Text = ""
        '
        'lblDbDays
        '
        Me.lblDbDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDbDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDbDays.Location = New System.Drawing.Point(404, 86)
        Me.lblDbDays.Name = "lblDbDays"
        Me.lblDbDays.TabIndex = 71
        Me.lblDbDays.Text = "عدد ايام السنة"
        '
        'chkCrInterest
        '
        Me.chkCrInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCrInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCrInterest.Location = New System.Drawing.Point(128, 32)
        Me.chkCrInterest.Name = "chkCrInterest"
        Me.chkCrInterest.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkCrInterest.Size = New System.Drawing.Size(88, 20)
        Me.chkCrInterest.TabIndex = 73
        Me.chkCrInterest.Tag = "Change Credit Interest"
        Me.chkCrInterest.Text = "فائدة الدائنة"
        '
        'lblPer
        '
        Me.lblPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPer.Location = New System.Drawing.Point(16, 59)
        Me.lblPer.Name = "lblPer"
        Me.lblPer.Size = New System.Drawing.Size(16, 20)
        Me.lblPer.TabIndex = 79
        Me.lblPer.Text = "%"
        '
        'txtCrDays
        '
        Me.txtCrDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCrDays.Enabled = False
        Me.txtCrDays.Location = New System.Drawing.Point(35, 86)
        Me.txtCrDays.Name = "txtCrDays"
        Me.txtCrDays.TabIndex = 75
        Me.txtCrDays.Tag = "Credit No Of Days"
        Me.txtCrDays.Text = ""
        '
        'lblCrDays
        '
        Me.lblCrDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCrDays.Location = New System.Drawing.Point(112, 86)
        Me.lblCrDays.Name = "lblCrDays"
        Me.lblCrDays.TabIndex = 78
        Me.lblCrDays.Text = "عدد ايام السنة"
        '
        'txtCrRate
        '
        Me.txtCrRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCrRate.Enabled = False
        Me.txtCrRate.Location = New System.Drawing.Point(35, 59)
        Me.txtCrRate.Name = "txtCrRate"
        Me.txtCrRate.TabIndex = 74
        Me.txtCrRate.Tag = "Credit Interest"
        Me.txtCrRate.Text = ""
        '
        'lblCrRate
        '
        Me.lblCrRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCrRate.Location = New System.Drawing.Point(112, 59)
        Me.lblCrRate.Name = "lblCrRate"
        Me.lblCrRate.TabIndex = 77
        Me.lblCrRate.Text = "الفائدة الدائنة"
        '
        'lblCrD
        '
        Me.lblCrD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCrD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCrD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCrD.Location = New System.Drawing.Point(0, 86)
        Me.lblCrD.Name = "lblCrD"
        Me.lblCrD.Size = New System.Drawing.Size(32, 20)
        Me.lblCrD.TabIndex = 76
        Me.lblCrD.Text = "يوم"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkFacilities)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dtBeginDate)
        Me.GroupBox2.Controls.Add(Me.txtExcessFees)
        Me.GroupBox2.Controls.Add(Me.lblExcessFees)
        Me.GroupBox2.Controls.Add(Me.txtFacilities)
        Me.GroupBox2.Controls.Add(Me.lblFacilitiesFees)
        Me.GroupBox2.Controls.Add(Me.txtCreditLimit)
        Me.GroupBox2.Controls.Add(Me.lblCreditLimit)
        Me.GroupBox2.Controls.Add(Me.lblFacilitiesBeginDate)
        Me.GroupBox2.Controls.Add(Me.dtEndDate)
        Me.GroupBox2.Controls.Add(Me.lblToDate)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(496, 128)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'chkFacilities
        '
        Me.chkFacilities.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFacilities.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFacilities.Location = New System.Drawing.Point(388, 16)
        Me.chkFacilities.Name = "chkFacilities"
        Me.chkFacilities.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkFacilities.Size = New System.Drawing.Size(100, 20)
        Me.chkFacilities.TabIndex = 0
        Me.chkFacilities.Tag = ""
        Me.chkFacilities.Text = "تسهيلات"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(34, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 20)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "%"
        '
        'dtBeginDate
        '
        Me.dtBeginDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtBeginDate.CustomFormat = "yyyy/MM/dd"
        Me.dtBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtBeginDate.Location = New System.Drawing.Point(292, 42)
        Me.dtBeginDate.Name = "dtBeginDate"
        Me.dtBeginDate.Size = New System.Drawing.Size(100, 20)
        Me.dtBeginDate.TabIndex = 1
        Me.dtBeginDate.Tag = ""
        '
        'txtExcessFees
        '
        Me.txtExcessFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExcessFees.Location = New System.Drawing.Point(55, 67)
        Me.txtExcessFees.Name = "txtExcessFees"
        Me.txtExcessFees.TabIndex = 4
        Me.txtExcessFees.Tag = ""
        Me.txtExcessFees.Text = ""
        '
        'lblExcessFees
        '
        Me.lblExcessFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblExcessFees.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExcessFees.Location = New System.Drawing.Point(161, 67)
        Me.lblExcessFees.Name = "lblExcessFees"
        Me.lblExcessFees.TabIndex = 33
        Me.lblExcessFees.Text = "عمولة التجاوز"
        '
        'txtFacilities
        '
        Me.txtFacilities.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFacilities.Location = New System.Drawing.Point(292, 67)
        Me.txtFacilities.Name = "txtFacilities"
        Me.txtFacilities.TabIndex = 3
        Me.txtFacilities.Tag = ""
        Me.txtFacilities.Text = ""
        '
        'lblFacilitiesFees
        '
        Me.lblFacilitiesFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFacilitiesFees.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFacilitiesFees.Location = New System.Drawing.Point(388, 67)
        Me.lblFacilitiesFees.Name = "lblFacilitiesFees"
        Me.lblFacilitiesFees.Size = New System.Drawing.Size(100, 20)
        Me.lblFacilitiesFees.TabIndex = 30
        Me.lblFacilitiesFees.Text = "عمولة منح التسهيلات"
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCreditLimit.Location = New System.Drawing.Point(292, 93)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.TabIndex = 5
        Me.txtCreditLimit.Tag = ""
        Me.txtCreditLimit.Text = ""
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreditLimit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreditLimit.Location = New System.Drawing.Point(388, 93)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.TabIndex = 28
        Me.lblCreditLimit.Text = "حد السحب"
        '
        'lblFacilitiesBeginDate
        '
        Me.lblFacilitiesBeginDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFacilitiesBeginDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFacilitiesBeginDate.Location = New System.Drawing.Point(388, 42)
        Me.lblFacilitiesBeginDate.Name = "lblFacilitiesBeginDate"
        Me.lblFacilitiesBeginDate.Size = New System.Drawing.Size(100, 20)
        Me.lblFacilitiesBeginDate.TabIndex = 27
        Me.lblFacilitiesBeginDate.Text = "تاريخ منح التسهيلات"
        '
        'dtEndDate
        '
        Me.dtEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEndDate.CustomFormat = "yyyy/MM/dd"
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEndDate.Location = New System.Drawing.Point(55, 42)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.dtEndDate.TabIndex = 2
        Me.dtEndDate.Tag = ""
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToDate.Location = New System.Drawing.Point(149, 42)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(112, 20)
        Me.lblToDate.TabIndex = 26
        Me.lblToDate.Text = "تاريخ انتهاء التسهيلات"
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(196, 112)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 23)
        Me.btnUpdate.TabIndex = 81
        Me.btnUpdate.Text = "تعديل ملفات الفائدة"
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'frmChangeAllCustomersInterestRate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(512, 142)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblPer)
        Me.Controls.Add(Me.txtCrDays)
        Me.Controls.Add(Me.lblCrDays)
        Me.Controls.Add(Me.txtCrRate)
        Me.Controls.Add(Me.lblCrRate)
        Me.Controls.Add(Me.lblCrD)
        Me.Controls.Add(Me.chkCrInterest)
        Me.Controls.Add(Me.lblDbD)
        Me.Controls.Add(Me.txtDbDays)
        Me.Controls.Add(Me.lblDbDays)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.txtDBRate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkDr)
        Me.Controls.Add(Me.cmbAccType)
        Me.Controls.Add(Me.lblAccType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmChangeAllCustomersInterestRate"
        Me.Tag = "Change All Customers Interest Rate"
        Me.Text = "frmChangeAllCustomersInterestRate"
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
