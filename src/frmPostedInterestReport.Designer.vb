<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostedInterestReport
    Inherits Common.frmGeneralForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chkToPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblAccSymbol As System.Windows.Forms.Label
    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents chkCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents chkCalculated As System.Windows.Forms.CheckBox
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents chkEditedInterest As System.Windows.Forms.CheckBox
    Friend WithEvents chkTotal As System.Windows.Forms.CheckBox
    Friend WithEvents dsReports As InterestLibrary.dsReports
    Friend WithEvents prog As System.Windows.Forms.ProgressBar
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents chkSupressIfZero As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim appConfig As New System.Configuration.AppSettingsReader()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPostedInterestReport))
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection()
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dsLookup = New InterestLibrary.dsLookup()
        Me.cmbAccType = New System.Windows.Forms.ComboBox()
        Me.lblAccType = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.chkToPrinter = New System.Windows.Forms.CheckBox()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtToDate = New System.Windows.Forms.DateTimePicker()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.txtAccount = New System.Windows.Forms.TextBox()
        Me.lblAccSymbol = New System.Windows.Forms.Label()
        Me.lblAccountName = New System.Windows.Forms.Label()
        Me.chkCustomer = New System.Windows.Forms.CheckBox()
        Me.chkCalculated = New System.Windows.Forms.CheckBox()
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox()
        Me.lblChartOfAccounts = New System.Windows.Forms.Label()
        Me.chkEditedInterest = New System.Windows.Forms.CheckBox()
        Me.chkTotal = New System.Windows.Forms.CheckBox()
        Me.dsReports = New InterestLibrary.dsReports()
        Me.prog = New System.Windows.Forms.ProgressBar()
        Me.chkSupressIfZero = New System.Windows.Forms.CheckBox()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(6, 120)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(880, 288)
        Me.CrystalReportViewer1.TabIndex = 68
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(appConfig.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlSelectCommand1
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameA" & _
            "r, cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.NumberOfDigits AS Curr" & _
            "ency, cmnCurrencies.Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAc" & _
            "counts ON cmnCustomerInterestAccountTypes.ProfitAccount = accAccounts.Account IN" & _
            "NER JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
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
        Me.cmbAccType.Location = New System.Drawing.Point(523, 33)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(272, 21)
        Me.cmbAccType.TabIndex = 1
        Me.cmbAccType.Tag = "Interest Type"
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccType.Location = New System.Drawing.Point(774, 33)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(112, 21)
        Me.lblAccType.TabIndex = 70
        Me.lblAccType.Text = "نوع الفائدة"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(13, 32)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(72, 24)
        Me.btnOk.TabIndex = 10
        Me.btnOk.Text = "تنفيذ"
        '
        'chkToPrinter
        '
        Me.chkToPrinter.Image = CType(resources.GetObject("chkToPrinter.Image"), System.Drawing.Image)
        Me.chkToPrinter.Location = New System.Drawing.Point(13, 8)
        Me.chkToPrinter.Name = "chkToPrinter"
        Me.chkToPrinter.Size = New System.Drawing.Size(32, 21)
        Me.chkToPrinter.TabIndex = 71
        '
        'dtDate
        '
        Me.dtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtDate.CustomFormat = "yyyy/MM/dd"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Location = New System.Drawing.Point(699, 57)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(96, 20)
        Me.dtDate.TabIndex = 2
        Me.dtDate.Tag = "From Date"
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDate.Location = New System.Drawing.Point(790, 57)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(96, 20)
        Me.lblDate.TabIndex = 76
        Me.lblDate.Text = "من تاريخ"
        '
        'dtToDate
        '
        Me.dtToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtToDate.CustomFormat = "yyyy/MM/dd"
        Me.dtToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtToDate.Location = New System.Drawing.Point(523, 57)
        Me.dtToDate.Name = "dtToDate"
        Me.dtToDate.Size = New System.Drawing.Size(96, 20)
        Me.dtToDate.TabIndex = 3
        Me.dtToDate.Tag = "To Date"
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblToDate.Location = New System.Drawing.Point(595, 57)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(96, 20)
        Me.lblToDate.TabIndex = 75
        Me.lblToDate.Text = "الى تاريخ"
        '
        'txtAccount
        '
        Me.txtAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccount.Enabled = False
        Me.txtAccount.Location = New System.Drawing.Point(675, 81)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(120, 20)
        Me.txtAccount.TabIndex = 5
        Me.txtAccount.Tag = "Account"
        Me.txtAccount.Text = ""
        '
        'lblAccSymbol
        '
        Me.lblAccSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccSymbol.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccSymbol.Location = New System.Drawing.Point(622, 81)
        Me.lblAccSymbol.Name = "lblAccSymbol"
        Me.lblAccSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblAccSymbol.TabIndex = 86
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountName.Location = New System.Drawing.Point(299, 81)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(320, 20)
        Me.lblAccountName.TabIndex = 85
        '
        'chkCustomer
        '
        Me.chkCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCustomer.Location = New System.Drawing.Point(782, 81)
        Me.chkCustomer.Name = "chkCustomer"
        Me.chkCustomer.TabIndex = 4
        Me.chkCustomer.Tag = "For Account"
        Me.chkCustomer.Text = "حساب عميل رقم"
        '
        'chkCalculated
        '
        Me.chkCalculated.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCalculated.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCalculated.Location = New System.Drawing.Point(304, 8)
        Me.chkCalculated.Name = "chkCalculated"
        Me.chkCalculated.Size = New System.Drawing.Size(208, 24)
        Me.chkCalculated.TabIndex = 6
        Me.chkCalculated.Tag = "Calculated Only"
        Me.chkCalculated.Text = "الفائدة المحتسبة الغير مرحلة"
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
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(523, 8)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(272, 21)
        Me.cmbChartOfAccounts.TabIndex = 0
        Me.cmbChartOfAccounts.Tag = "Chart Of Accounts"
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(774, 8)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 90
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'chkEditedInterest
        '
        Me.chkEditedInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkEditedInterest.Enabled = False
        Me.chkEditedInterest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEditedInterest.Location = New System.Drawing.Point(304, 56)
        Me.chkEditedInterest.Name = "chkEditedInterest"
        Me.chkEditedInterest.Size = New System.Drawing.Size(208, 24)
        Me.chkEditedInterest.TabIndex = 8
        Me.chkEditedInterest.Tag = "Edited Interest"
        Me.chkEditedInterest.Text = "الفوائد التي تم تعديل قيمتها قبل الترحيل"
        '
        'chkTotal
        '
        Me.chkTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTotal.Location = New System.Drawing.Point(304, 32)
        Me.chkTotal.Name = "chkTotal"
        Me.chkTotal.Size = New System.Drawing.Size(208, 24)
        Me.chkTotal.TabIndex = 7
        Me.chkTotal.Tag = "Total Report"
        Me.chkTotal.Text = "تقرير تجميعي"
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
        Me.prog.Location = New System.Drawing.Point(6, 104)
        Me.prog.Name = "prog"
        Me.prog.Size = New System.Drawing.Size(880, 8)
        Me.prog.TabIndex = 93
        Me.prog.Visible = False
        '
        'chkSupressIfZero
        '
        Me.chkSupressIfZero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSupressIfZero.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSupressIfZero.Location = New System.Drawing.Point(88, 8)
        Me.chkSupressIfZero.Name = "chkSupressIfZero"
        Me.chkSupressIfZero.Size = New System.Drawing.Size(208, 24)
        Me.chkSupressIfZero.TabIndex = 9
        Me.chkSupressIfZero.Tag = "Suppress Interest If Is Zero"
        Me.chkSupressIfZero.Text = "عدم اظهار الفائدة التي تساوي صفر"
        '
        'frmPostedInterestReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(892, 412)
        Me.Controls.Add(Me.chkSupressIfZero)
        Me.Controls.Add(Me.prog)
        Me.Controls.Add(Me.chkTotal)
        Me.Controls.Add(Me.chkEditedInterest)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Controls.Add(Me.chkCalculated)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.chkCustomer)
        Me.Controls.Add(Me.lblAccSymbol)
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtToDate)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkToPrinter)
        Me.Controls.Add(Me.cmbAccType)
        Me.Controls.Add(Me.lblAccType)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Name = "frmPostedInterestReport"
        Me.Tag = "Interest Calculation Report"
        Me.Text = "frmPostedInterestReport"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
