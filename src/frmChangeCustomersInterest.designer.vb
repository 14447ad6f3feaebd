<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeCustomersInterest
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
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents dsInterest As InterestLibrary.ds
    Friend WithEvents ts As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents colAccountNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colAccountName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colFinalAmount As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents prog As System.Windows.Forms.ProgressBar
    Friend WithEvents lblAccType As System.Windows.Forms.Label
    Friend WithEvents cmbAccType As System.Windows.Forms.ComboBox
    Friend WithEvents daInterestAccountTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daInterest As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChangeCustomersInterest))
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.lblType = New System.Windows.Forms.Label
        Me.daInterest = New System.Data.SqlClient.SqlDataAdapter
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox
        Me.lblChartOfAccounts = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGrid
        Me.dsInterest = New InterestLibrary.ds
        Me.ts = New System.Windows.Forms.DataGridTableStyle
        Me.colAccountNo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colAccountName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colFinalAmount = New System.Windows.Forms.DataGridTextBoxColumn
        Me.btnFill = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.prog = New System.Windows.Forms.ProgressBar
        Me.cmbAccType = New System.Windows.Forms.ComboBox
        Me.lblAccType = New System.Windows.Forms.Label
        Me.daInterestAccountTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsInterest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbType
        '
        Me.cmbType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Location = New System.Drawing.Point(415, 56)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(264, 21)
        Me.cmbType.TabIndex = 2
        '
        'lblType
        '
        Me.lblType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblType.Location = New System.Drawing.Point(636, 56)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(112, 21)
        Me.lblType.TabIndex = 55
        Me.lblType.Text = "التصنيف"
        '
        'daInterest
        '
        Me.daInterest.SelectCommand = Me.SqlSelectCommand1
        Me.daInterest.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterest_SelectInterest", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("accountNo", "accountNo"), New System.Data.Common.DataColumnMapping("Account", "Account"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("NetAmount", "NetAmount"), New System.Data.Common.DataColumnMapping("LAstDate", "LAstDate"), New System.Data.Common.DataColumnMapping("FinalAmount", "FinalAmount"), New System.Data.Common.DataColumnMapping("InterestAccount", "InterestAccount"), New System.Data.Common.DataColumnMapping("NumberOfDigits", "NumberOfDigits")})})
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
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(415, 7)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 0
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(636, 7)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(112, 21)
        Me.lblChartOfAccounts.TabIndex = 57
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'dg
        '
        Me.dg.AllowSorting = False
        Me.dg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = "cmnCustomersInterest_SelectInterest"
        Me.dg.DataSource = Me.dsInterest
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 88)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(744, 312)
        Me.dg.TabIndex = 5
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ts})
        '
        'dsInterest
        '
        Me.dsInterest.DataSetName = "ds"
        Me.dsInterest.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'ts
        '
        Me.ts.AllowSorting = False
        Me.ts.DataGrid = Me.dg
        Me.ts.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colAccountNo, Me.colAccountName, Me.colAmount, Me.colFinalAmount})
        Me.ts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ts.MappingName = "cmnCustomersInterest_SelectInterest"
        '
        'colAccountNo
        '
        Me.colAccountNo.Format = ""
        Me.colAccountNo.FormatInfo = Nothing
        Me.colAccountNo.HeaderText = "رقم الحساب"
        Me.colAccountNo.MappingName = "accountNo"
        Me.colAccountNo.NullText = ""
        Me.colAccountNo.ReadOnly = True
        Me.colAccountNo.Width = 150
        '
        'colAccountName
        '
        Me.colAccountName.Format = ""
        Me.colAccountName.FormatInfo = Nothing
        Me.colAccountName.HeaderText = "اسم الحساب"
        Me.colAccountName.MappingName = "NameAr"
        Me.colAccountName.NullText = ""
        Me.colAccountName.ReadOnly = True
        Me.colAccountName.Width = 300
        '
        'colAmount
        '
        Me.colAmount.Format = ""
        Me.colAmount.FormatInfo = Nothing
        Me.colAmount.HeaderText = "المبلغ المحتسب"
        Me.colAmount.MappingName = "NetAmount"
        Me.colAmount.NullText = ""
        Me.colAmount.ReadOnly = True
        Me.colAmount.Width = 125
        '
        'colFinalAmount
        '
        Me.colFinalAmount.Format = ""
        Me.colFinalAmount.FormatInfo = Nothing
        Me.colFinalAmount.HeaderText = "المبلغ النهائي"
        Me.colFinalAmount.MappingName = "FinalAmount"
        Me.colFinalAmount.NullText = ""
        Me.colFinalAmount.Width = 125
        '
        'btnFill
        '
        Me.btnFill.Location = New System.Drawing.Point(8, 7)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.TabIndex = 3
        Me.btnFill.Text = "تنفيذ"
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(8, 36)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 4
        '
        'prog
        '
        Me.prog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prog.Location = New System.Drawing.Point(8, 80)
        Me.prog.Name = "prog"
        Me.prog.Size = New System.Drawing.Size(744, 8)
        Me.prog.TabIndex = 61
        Me.prog.Visible = False
        '
        'cmbAccType
        '
        Me.cmbAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAccType.DataSource = Me.dsLookup
        Me.cmbAccType.DisplayMember = "cmnCustomerInterestAccountTypes.NameAr"
        Me.cmbAccType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccType.Location = New System.Drawing.Point(415, 32)
        Me.cmbAccType.Name = "cmbAccType"
        Me.cmbAccType.Size = New System.Drawing.Size(264, 21)
        Me.cmbAccType.TabIndex = 1
        Me.cmbAccType.ValueMember = "cmnCustomerInterestAccountTypes.ID"
        '
        'lblAccType
        '
        Me.lblAccType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccType.Location = New System.Drawing.Point(636, 32)
        Me.lblAccType.Name = "lblAccType"
        Me.lblAccType.Size = New System.Drawing.Size(112, 21)
        Me.lblAccType.TabIndex = 63
        Me.lblAccType.Text = "نوع الفائدة"
        '
        'daInterestAccountTypes
        '
        Me.daInterestAccountTypes.SelectCommand = Me.SqlCommand1
        Me.daInterestAccountTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestAccountTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("NameAr", "NameAr"), New System.Data.Common.DataColumnMapping("NameEn", "NameEn"), New System.Data.Common.DataColumnMapping("Currency", "Currency"), New System.Data.Common.DataColumnMapping("Symbol", "Symbol")})})
        '
        'SqlCommand1
        '
        Me.SqlCommand1.CommandText = "SELECT cmnCustomerInterestAccountTypes.ID, cmnCustomerInterestAccountTypes.NameAr" & _
            ", cmnCustomerInterestAccountTypes.NameEn, cmnCurrencies.Currency, cmnCurrencies." & _
            "Symbol FROM cmnCustomerInterestAccountTypes INNER JOIN accAccounts ON cmnCustome" & _
            "rInterestAccountTypes.ProfitAccount = accAccounts.Account INNER JOIN cmnCurrenci" & _
            "es ON accAccounts.Currency = cmnCurrencies.Currency"
        Me.SqlCommand1.Connection = Me.cnPririnor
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
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[cmnCustomersInterest_SelectInterest]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.Int, 4))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Chart", System.Data.SqlDbType.Int, 4))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AccType", System.Data.SqlDbType.Int, 4))
        '
        'frmChangeCustomersInterest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(760, 414)
        Me.Controls.Add(Me.cmbAccType)
        Me.Controls.Add(Me.lblAccType)
        Me.Controls.Add(Me.prog)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnFill)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.lblType)
        Me.Name = "frmChangeCustomersInterest"
        Me.Text = "frmChangeCustomersInterest"
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsInterest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
