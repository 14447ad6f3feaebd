Partial Class PostInterestCorrection
    Inherits Common.frmGeneralForm

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblAccSymbol As System.Windows.Forms.Label
    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents daPost As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents btnFill As System.Windows.Forms.Button
    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents ts As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents colFromDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colToDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colAmount As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colFinalAmount As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents btnPost As System.Windows.Forms.Button
    Friend WithEvents daChartsOfAccounts As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmbChartOfAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents lblChartOfAccounts As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PostInterestCorrection))
        Me.txtAccount = New System.Windows.Forms.TextBox()
        Me.lblAccSymbol = New System.Windows.Forms.Label()
        Me.lblAccountName = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGrid()
        Me.dsLookup = New InterestLibrary.dsLookup()
        Me.ts = New System.Windows.Forms.DataGridTableStyle()
        Me.colFromDate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colToDate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colAmount = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.colFinalAmount = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection()
        Me.daPost = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.btnPost = New System.Windows.Forms.Button()
        Me.daChartsOfAccounts = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmbChartOfAccounts = New System.Windows.Forms.ComboBox()
        Me.lblChartOfAccounts = New System.Windows.Forms.Label()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAccount
        '
        Me.txtAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccount.Location = New System.Drawing.Point(376, 33)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(120, 20)
        Me.txtAccount.TabIndex = 83
        Me.txtAccount.Tag = "ادخل رقم الحساب"
        Me.txtAccount.Text = ""
        '
        'lblAccSymbol
        '
        Me.lblAccSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAccSymbol.Location = New System.Drawing.Point(323, 33)
        Me.lblAccSymbol.Name = "lblAccSymbol"
        Me.lblAccSymbol.Size = New System.Drawing.Size(48, 20)
        Me.lblAccSymbol.TabIndex = 86
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAccountName.Location = New System.Drawing.Point(75, 33)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(248, 20)
        Me.lblAccountName.TabIndex = 85
        '
        'lblAccount
        '
        Me.lblAccount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccount.Location = New System.Drawing.Point(496, 33)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.TabIndex = 84
        Me.lblAccount.Text = "رقم حساب العميل"
        '
        'dg
        '
        Me.dg.CaptionVisible = False
        Me.dg.DataMember = "cmnCustomerInterestCorrectionPosting"
        Me.dg.DataSource = Me.dsLookup
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(3, 58)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(592, 101)
        Me.dg.TabIndex = 87
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ts})
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'ts
        '
        Me.ts.DataGrid = Me.dg
        Me.ts.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colFromDate, Me.colToDate, Me.colType, Me.colAmount, Me.colFinalAmount})
        Me.ts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ts.MappingName = "cmnCustomerInterestCorrectionPosting"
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
        Me.colToDate.MappingName = "ValueDate"
        Me.colToDate.NullText = ""
        Me.colToDate.ReadOnly = True
        Me.colToDate.Width = 75
        '
        'colType
        '
        Me.colType.Format = ""
        Me.colType.FormatInfo = Nothing
        Me.colType.HeaderText = "نوع الفائدة"
        Me.colType.MappingName = "TypeName"
        Me.colType.NullText = ""
        Me.colType.ReadOnly = True
        Me.colType.Width = 150
        '
        'colAmount
        '
        Me.colAmount.Format = ""
        Me.colAmount.FormatInfo = Nothing
        Me.colAmount.HeaderText = "القيمة"
        Me.colAmount.MappingName = "Amount"
        Me.colAmount.NullText = ""
        Me.colAmount.ReadOnly = True
        Me.colAmount.Width = 125
        '
        'colFinalAmount
        '
        Me.colFinalAmount.Format = ""
        Me.colFinalAmount.FormatInfo = Nothing
        Me.colFinalAmount.HeaderText = "المبلغ النهائي"
        Me.colFinalAmount.MappingName = "finalAmount"
        Me.colFinalAmount.NullText = ""
        Me.colFinalAmount.Width = 125
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(AppReader.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'daPost
        '
        Me.daPost.SelectCommand = Me.SqlSelectCommand1
        Me.daPost.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomerInterestCorrectionPosting", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("FromDate", "FromDate"), New System.Data.Common.DataColumnMapping("ValueDate", "ValueDate"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("Amount", "Amount"), New System.Data.Common.DataColumnMapping("finalAmount", "finalAmount"), New System.Data.Common.DataColumnMapping("TypeName", "TypeName")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT cmnCustomerInterestCorrection.FromDate, cmnCustomerInterestCorrection.Valu" & _
        "eDate, cmnCustomerInterestCorrection.Type, cmnCustomerInterestCorrection.Amount," & _
        " cmnCustomerInterestCorrection.Amount AS finalAmount, '' AS TypeName, cmnCustome" & _
        "rInterestCorrection.ID, cmnCustomersInterest.SubAccount FROM cmnCustomerInteres" & _
        "tCorrection INNER JOIN cmnCustomersInterest ON cmnCustomerInterestCorrection.Acc" & _
        "ount = cmnCustomersInterest.Account WHERE (cmnCustomerInterestCorrection.Status " & _
        "= 0) AND (cmnCustomerInterestCorrection.Account = @Account)"
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Account", System.Data.SqlDbType.Int, 4, "Account"))
        '
        'btnFill
        '
        Me.btnFill.Image = CType(resources.GetObject("btnFill.Image"), System.Drawing.Image)
        Me.btnFill.Location = New System.Drawing.Point(3, 33)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(64, 23)
        Me.btnFill.TabIndex = 88
        '
        'btnPost
        '
        Me.btnPost.Enabled = False
        Me.btnPost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPost.Location = New System.Drawing.Point(248, 168)
        Me.btnPost.Name = "btnPost"
        Me.btnPost.Size = New System.Drawing.Size(104, 23)
        Me.btnPost.TabIndex = 89
        Me.btnPost.Text = "ترحيل"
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
        'cmbChartOfAccounts
        '
        Me.cmbChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbChartOfAccounts.DataSource = Me.dsLookup
        Me.cmbChartOfAccounts.DisplayMember = "GetChartsOfAccounts.NameAr"
        Me.cmbChartOfAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChartOfAccounts.Location = New System.Drawing.Point(232, 8)
        Me.cmbChartOfAccounts.Name = "cmbChartOfAccounts"
        Me.cmbChartOfAccounts.Size = New System.Drawing.Size(264, 21)
        Me.cmbChartOfAccounts.TabIndex = 90
        Me.cmbChartOfAccounts.ValueMember = "GetChartsOfAccounts.Node"
        '
        'lblChartOfAccounts
        '
        Me.lblChartOfAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblChartOfAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblChartOfAccounts.Location = New System.Drawing.Point(496, 8)
        Me.lblChartOfAccounts.Name = "lblChartOfAccounts"
        Me.lblChartOfAccounts.Size = New System.Drawing.Size(100, 21)
        Me.lblChartOfAccounts.TabIndex = 91
        Me.lblChartOfAccounts.Text = "شجرة الحساب"
        '
        'PostInterestCorrection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 206)
        Me.Controls.Add(Me.cmbChartOfAccounts)
        Me.Controls.Add(Me.lblChartOfAccounts)
        Me.Controls.Add(Me.btnPost)
        Me.Controls.Add(Me.btnFill)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.txtAccount)
        Me.Controls.Add(Me.lblAccSymbol)
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.lblAccount)
        Me.Name = "PostInterestCorrection"
        Me.Text = "PostInterestCorrection"
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
