Partial Class frmEndingFacilitisReport
    Inherits Common.frmGeneralForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents dsReports As InterestLibrary.dsReports
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daReports As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chkToPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents prog As System.Windows.Forms.ProgressBar
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appSettingsReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEndingFacilitisReport))
        Me.dsReports = New InterestLibrary.dsReports()
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection()
        Me.dsLookup = New InterestLibrary.dsLookup()
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daReports = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.chkToPrinter = New System.Windows.Forms.CheckBox()
        Me.cmbAccType = New System.Windows.Forms.ComboBox()
        Me.lblAccType = New System.Windows.Forms.Label()
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox()
        Me.lblChartOfAccounts = New System.Windows.Forms.Label()
        Me.txtDays = New System.Windows.Forms.TextBox()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.prog = New System.Windows.Forms.ProgressBar()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsReports
        '
        Me.dsReports.DataSetName = "dsReports"
        Me.dsReports.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameA" & _
        "r, cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.NumberOfDigits AS Curre" & _
        "ncy, cmnCurrencies.Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAcc" & _
        "ounts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account INN" & _
        "ER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(appSettingsReader.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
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
        'daReports
        '
        Me.daReports.SelectCommand = Me.SqlSelectCommand2
        Me.daReports.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterest_Facilities", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Account", "Account"), New System.Data.Common.DataColumnMapping("CreditInterest", "CreditInterest"), New System.Data.Common.DataColumnMapping("CrInterestYearDays", "CrInterestYearDays"), New System.Data.Common.DataColumnMapping("DebitInterest", "DebitInterest"), New System.Data.Common.DataColumnMapping("DrInterestYearDays", "DrInterestYearDays"), New System.Data.Common.DataColumnMapping("HasFacilities", "HasFacilities"), New System.Data.Common.DataColumnMapping("CreditLimit", "CreditLimit"), New System.Data.Common.DataColumnMapping("ExcessInterest", "ExcessInterest"), New System.Data.Common.DataColumnMapping("AccountName", "AccountName"), New System.Data.Common.DataColumnMapping("FacilitiesBeginingDate", "FacilitiesBeginingDate"), New System.Data.Common.DataColumnMapping("FacilitiesEndDate", "FacilitiesEndDate")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT Account, CreditInterest, CrInterestYearDays, DebitInterest, DrInterestYea" & _
        "rDays, HasFacilities, CreditLimit, ExcessInterest, '' AS AccountName, Facilities" & _
        "BeginingDate, FacilitiesEndDate FROM cmnCustomersInterest WHERE (FacilitiesEndDa" & _
        "te <= @Date) AND (InterestAccountType = @Type) AND (HasFacilities = 1)"
        Me.SqlSelectCommand2.Connection = Me.cnPririnor
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Date", System.Data.SqlDbType.DateTime, 4, "FacilitiesEndDate"))
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4, "InterestAccountType"))
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(6, 21)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(72, 24)
        Me.btnOk.TabIndex = 106
        Me.btnOk.Text = "تنفيذ"
        '
        'chkToPrinter
        '
        Me.chkToPrinter.Image = CType(resources.GetObject("chkToPrinter.Image"), System.Drawing.Image)
        Me.chkToPrinter.Location = New System.Drawing.Point(6, -3)
        Me.chkToPrinter.Name = "chkToPrinter"
        Me.chkToPrinter.Size = New System.Drawing.Size(32, 21)
        Me.chkToPrinter.TabIndex = 107
        '
        'cmbAccType
        '
        Me.cmbAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccType.DataSource = Me.dsLookup
        Me.cmbAccType.DisplayMember = "cmnCustomerInterestAccountTypes.NameAr"
        Me.cmbAccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccType.Location = New System.Drawing.Point(526, 29)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(272, 21)
        Me.cmbAccType.TabIndex = 104
        Me.cmbAccType.Tag = "Interest Type"
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccType.Location = New System.Drawing.Point(774, 29)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(112, 21)
        Me.lblAccType.TabIndex = 105
        Me.lblAccType.Text = "نوع الفائدة"
        '
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(526, 5)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(272, 21)
        Me.cmbChartOfAccounts.TabIndex = 102
        Me.cmbChartOfAccounts.Tag = "Chart Of Accounts"
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(774, 5)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 103
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'txtDays
        '
        Me.txtDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDays.Location = New System.Drawing.Point(726, 54)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(72, 20)
        Me.txtDays.TabIndex = 108
        Me.txtDays.Tag = "Days"
        Me.txtDays.Text = ""
        '
        'lblDays
        '
        Me.lblDays.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDays.Location = New System.Drawing.Point(774, 54)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(112, 21)
        Me.lblDays.TabIndex = 109
        Me.lblDays.Text = "عدد الايام"
        '
        'prog
        '
        Me.prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prog.Location = New System.Drawing.Point(6, 76)
        Me.prog.Name = "prog"
        Me.prog.Size = New System.Drawing.Size(880, 8)
        Me.prog.TabIndex = 110
        Me.prog.Visible = False
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(6, 84)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(880, 328)
        Me.CrystalReportViewer1.TabIndex = 111
        '
        'frmEndingFacilitisReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(892, 412)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.prog)
        Me.Controls.Add(Me.txtDays)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkToPrinter)
        Me.Controls.Add(Me.cmbAccType)
        Me.Controls.Add(Me.lblAccType)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Name = "frmEndingFacilitisReport"
        Me.Tag = "Facilitis Ending Report"
        Me.Text = "frmEndingFacilitisReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
