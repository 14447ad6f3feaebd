<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterestReport
    Inherits Common.frmGeneralForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents chkCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents lblAccSymbol As System.Windows.Forms.Label
    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chkToPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents daReports As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents dsReports As InterestLibrary.dsReports
    Friend WithEvents prog As System.Windows.Forms.ProgressBar
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInterestReport))
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.cmbAccType = New System.Windows.Forms.ComboBox
        Me.lblAccType = New System.Windows.Forms.Label
        Me.txtAccount = New System.Windows.Forms.TextBox
        Me.chkCustomer = New System.Windows.Forms.CheckBox
        Me.lblAccSymbol = New System.Windows.Forms.Label
        Me.lblAccountName = New System.Windows.Forms.Label
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.btnOk = New System.Windows.Forms.Button
        Me.chkToPrinter = New System.Windows.Forms.CheckBox
        Me.daReports = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.dsReports = New InterestLibrary.dsReports
        Me.prog = New System.Windows.Forms.ProgressBar
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'daChartsOfAccounts
        '
        Me.daChartsOfAccounts.SelectCommand = Me.SqlCommand2
        Me.daChartsOfAccounts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "GetChartsOfAccounts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Node", "Node"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn")})})
        '
        'SqlCommand2
        '
        Me.SqlCommand2.CommandText = "[GetChartsOfAccounts]"
        Me.SqlCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlCommand2.Connection = Me.cnPririnor
        Me.SqlCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(appReader.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr" & _
            ", cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.NumberOfDigits AS Curren" & _
            "cy, cmnCurrencies.Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAcco" & _
            "unts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account INNE" & _
            "R JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(528, 8)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(272, 21)
        Me.cmbChartOfAccounts.TabIndex = 91
        Me.cmbChartOfAccounts.Tag = "Chart Of Accounts"
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(776, 8)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 92
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'cmbAccType
        '
        Me.cmbAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccType.DataSource = Me.dsLookup
        Me.cmbAccType.DisplayMember = "cmnCustomerInterestAccountTypes.NameAr"
        Me.cmbAccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccType.Location = New System.Drawing.Point(528, 32)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(272, 21)
        Me.cmbAccType.TabIndex = 93
        Me.cmbAccType.Tag = "Interest Type"
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccType.Location = New System.Drawing.Point(776, 32)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(112, 21)
        Me.lblAccType.TabIndex = 94
        Me.lblAccType.Text = "نوع الفائدة"
        '
        'txtAccount
        '
        Me.txtAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccount.Enabled = False
        Me.txtAccount.Location = New System.Drawing.Point(680, 56)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(120, 20)
        Me.txtAccount.TabIndex = 96
        Me.txtAccount.Tag = "Customer"
        Me.txtAccount.Text = ""
        '
        'chkCustomer
        '
        Me.chkCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCustomer.Location = New System.Drawing.Point(784, 56)
        Me.chkCustomer.Name = "chkCustomer"
        Me.chkCustomer.TabIndex = 95
        Me.chkCustomer.Tag = "For Customer"
        Me.chkCustomer.Text = "حساب عميل رقم"
        '
        'lblAccSymbol
        '
        Me.lblAccSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccSymbol.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccSymbol.Location = New System.Drawing.Point(627, 56)
        Me.lblAccSymbol.Name = "lblAccSymbol"
        Me.lblAccSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblAccSymbol.TabIndex = 98
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountName.Location = New System.Drawing.Point(304, 56)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(320, 20)
        Me.lblAccountName.TabIndex = 97
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(6, 88)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(880, 320)
        Me.CrystalReportViewer1.TabIndex = 99
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(8, 24)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(72, 24)
        Me.btnOk.TabIndex = 100
        Me.btnOk.Text = "تنفيذ"
        '
        'chkToPrinter
        '
        Me.chkToPrinter.Image = CType(resources.GetObject("chkToPrinter.Image"), System.Drawing.Image)
        Me.chkToPrinter.Location = New System.Drawing.Point(8, 0)
        Me.chkToPrinter.Name = "chkToPrinter"
        Me.chkToPrinter.Size = New System.Drawing.Size(32, 21)
        Me.chkToPrinter.TabIndex = 101
        '
        'daReports
        '
        Me.daReports.SelectCommand = Me.SqlSelectCommand2
        Me.daReports.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterest", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Account", "Account"), New System.Data.Common.DataColumnMapping("CreditInterest", "CreditInterest"), New System.Data.Common.DataColumnMapping("CrInterestYearDays", "CrInterestYearDays"), New System.Data.Common.DataColumnMapping("DebitInterest", "DebitInterest"), New System.Data.Common.DataColumnMapping("DrInterestYearDays", "DrInterestYearDays"), New System.Data.Common.DataColumnMapping("HasFacilities", "HasFacilities"), New System.Data.Common.DataColumnMapping("CreditLimit", "CreditLimit"), New System.Data.Common.DataColumnMapping("ExcessInterest", "ExcessInterest"), New System.Data.Common.DataColumnMapping("AccountName", "AccountName"), New System.Data.Common.DataColumnMapping("interestDate", "interestDate")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT Account, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYear" & _
            "Days, HasFacilities, CreditLimit, ExcessInterest, '' AS AccountName, '1/1/1900' " & _
            "AS interestDate FROM cmnCustomersInterest"
        Me.SqlSelectCommand2.Connection = Me.cnPririnor
        '
        'dsReports
        '
        Me.dsReports.DataSetName = "dsReports"
        Me.dsReports.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'prog
        '
        Me.prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prog.Location = New System.Drawing.Point(6, 80)
        Me.prog.Name = "prog"
        Me.prog.Size = New System.Drawing.Size(880, 8)
        Me.prog.TabIndex = 102
        Me.prog.Visible = False
        '
        'frmInterestReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(892, 412)
        Me.Controls.Add(Me.prog)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkToPrinter)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.chkCustomer)
        Me.Controls.Add(Me.lblAccSymbol)
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.cmbAccType)
        Me.Controls.Add(Me.lblAccType)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Name = "frmInterestReport"
        Me.Tag = "Interest Report"
        Me.Text = "frmInterestReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
