Partial Public Class frmRebatesCalculation
    Inherits Common.frmGeneralForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents dsLookup As InterestLibrary.dsLookup
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents daPortfolioTypes As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblLastDate As System.Windows.Forms.Label
    Friend WithEvents lblDt As System.Windows.Forms.Label
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents combPortfolioType As System.Windows.Forms.ComboBox
    Friend WithEvents dtUpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPortfolioType As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim AppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.dsLookup = New InterestLibrary.dsLookup
        Me.combPortfolioType = New System.Windows.Forms.ComboBox
        Me.lblPortfolioType = New System.Windows.Forms.Label
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.daPortfolioTypes = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.btnOk = New System.Windows.Forms.Button
        Me.lblDt = New System.Windows.Forms.Label
        Me.lblLastDate = New System.Windows.Forms.Label
        Me.dtUpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblDate = New System.Windows.Forms.Label
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsLookup
        '
        Me.dsLookup.DataSetName = "dsLookup"
        Me.dsLookup.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'combPortfolioType
        '
        Me.combPortfolioType.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.combPortfolioType.DataSource = Me.dsLookup
        Me.combPortfolioType.DisplayMember = "prtPortfolioTypes.DescriptionAr"
        Me.combPortfolioType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combPortfolioType.Location = New System.Drawing.Point(32, 8)
        Me.combPortfolioType.Name = "combPortfolioType"
        Me.combPortfolioType.Size = New System.Drawing.Size(256, 21)
        Me.combPortfolioType.TabIndex = 63
        Me.combPortfolioType.Tag = "Account Type"
        Me.combPortfolioType.ValueMember = "prtPortfolioTypes.PorfolioType"
        '
        'lblPortfolioType
        '
        Me.lblPortfolioType.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblPortfolioType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPortfolioType.Location = New System.Drawing.Point(280, 8)
        Me.lblPortfolioType.Name = "lblPortfolioType"
        Me.lblPortfolioType.TabIndex = 64
        Me.lblPortfolioType.Text = "نوع الحساب"
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(AppSettings.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'daPortfolioTypes
        '
        Me.daPortfolioTypes.SelectCommand = Me.SqlSelectCommand2
        Me.daPortfolioTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "prtPortfolioTypes", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PorfolioType", "PorfolioType"), New System.Data.Common.DataColumnMapping("DescriptionAr", "DescriptionAr"), New System.Data.Common.DataColumnMapping("DescriptionEn", "DescriptionEn")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT PorfolioType, DescriptionAr, DescriptionEn FROM prtPortfolioTypes"
        Me.SqlSelectCommand2.Connection = Me.cnPririnor
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(155, 80)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 65
        Me.btnOk.Text = "ترحيل"
        '
        'lblDt
        '
        Me.lblDt.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblDt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDt.Location = New System.Drawing.Point(188, 56)
        Me.lblDt.Name = "lblDt"
        Me.lblDt.Size = New System.Drawing.Size(100, 20)
        Me.lblDt.TabIndex = 69
        Me.lblDt.Tag = "Last Interest Date"
        '
        'lblLastDate
        '
        Me.lblLastDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblLastDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastDate.Location = New System.Drawing.Point(244, 56)
        Me.lblLastDate.Name = "lblLastDate"
        Me.lblLastDate.Size = New System.Drawing.Size(136, 20)
        Me.lblLastDate.TabIndex = 68
        Me.lblLastDate.Text = "تاريخ اخر احتساب"
        '
        'dtUpToDate
        '
        Me.dtUpToDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.dtUpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtUpToDate.Location = New System.Drawing.Point(188, 31)
        Me.dtUpToDate.Name = "dtUpToDate"
        Me.dtUpToDate.Size = New System.Drawing.Size(100, 20)
        Me.dtUpToDate.TabIndex = 66
        Me.dtUpToDate.Tag = "As Of Date"
        '
        'lblDate
        '
        Me.lblDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDate.Location = New System.Drawing.Point(280, 31)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.TabIndex = 67
        Me.lblDate.Text = "التاريخ"
        '
        'frmRebatesCalculation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 106)
        Me.Controls.Add(Me.lblDt)
        Me.Controls.Add(Me.lblLastDate)
        Me.Controls.Add(Me.dtUpToDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.combPortfolioType)
        Me.Controls.Add(Me.lblPortfolioType)
        Me.Name = "frmRebatesCalculation"
        Me.Text = "frmRebatesCalculation"
        CType(Me.dsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
