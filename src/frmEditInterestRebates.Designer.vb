Partial Class frmEditInterestRebates
    Inherits Common.frmGeneralForm

    Friend WithEvents dg As System.Windows.Forms.DataGrid
    Friend WithEvents dsEditRebates As ds
    Friend WithEvents ts As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents colAccType As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colCustName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colDealV As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colNonDeal As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colDebitBal As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colTurnOver As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colInterest As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colNotDealTurnOver As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colInterestRate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colRate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colFinalAmount As System.Windows.Forms.DataGridTextBoxColumn
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    'Do not modify the following code using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dg = New System.Windows.Forms.DataGrid
        Me.dsEditRebates = New InterestLibrary.ds
        Me.ts = New System.Windows.Forms.DataGridTableStyle
        Me.colAccType = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colCustName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colDealV = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colNonDeal = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colDebitBal = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colTurnOver = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colNotDealTurnOver = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colInterestRate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colInterest = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colRate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colFinalAmount = New System.Windows.Forms.DataGridTextBoxColumn
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsEditRebates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dg.DataMember = "dtInterestEditREbates"
        Me.dg.DataSource = Me.dsEditRebates
        Me.dg.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dg.Location = New System.Drawing.Point(8, 8)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(1224, 392)
        Me.dg.TabIndex = 0
        Me.dg.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ts})
        '
        'dsEditRebates
        '
        Me.dsEditRebates.DataSetName = "ds"
        Me.dsEditRebates.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'ts
        '
        Me.ts.DataGrid = Me.dg
        Me.ts.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colAccType, Me.colCustName, Me.colDealV, Me.colNonDeal, Me.colDebitBal, Me.colTurnOver, Me.colNotDealTurnOver, Me.colInterestRate, Me.colInterest, Me.colRate, Me.colAmount, Me.colFinalAmount})
        Me.ts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ts.MappingName = "dtInterestEditREbates"
        '
        'colAccType
        '
        Me.colAccType.Format = ""
        Me.colAccType.FormatInfo = Nothing
        Me.colAccType.HeaderText = "رقم العميل"
        Me.colAccType.MappingName = "AccountNumber"
        Me.colAccType.NullText = ""
        Me.colAccType.ReadOnly = True
        Me.colAccType.Width = 75
        '
        'colCustName
        '
        Me.colCustName.Format = ""
        Me.colCustName.FormatInfo = Nothing
        Me.colCustName.HeaderText = "اسم العميل"
        Me.colCustName.MappingName = "AccountName"
        Me.colCustName.NullText = ""
        Me.colCustName.ReadOnly = True
        Me.colCustName.Width = 250
        '
        'colDealV
        '
        Me.colDealV.Format = ""
        Me.colDealV.FormatInfo = Nothing
        Me.colDealV.HeaderText = "حجم التداول - صفقات"
        Me.colDealV.MappingName = "DealVolume"
        Me.colDealV.NullText = ""
        Me.colDealV.ReadOnly = True
        Me.colDealV.Width = 75
        '
        'colNonDeal
        '
        Me.colNonDeal.Format = ""
        Me.colNonDeal.FormatInfo = Nothing
        Me.colNonDeal.HeaderText = "حجم التداول - عادي"
        Me.colNonDeal.MappingName = "NotDealVolume"
        Me.colNonDeal.NullText = ""
        Me.colNonDeal.ReadOnly = True
        Me.colNonDeal.Width = 75
        '
        'colDebitBal
        '
        Me.colDebitBal.Format = ""
        Me.colDebitBal.FormatInfo = Nothing
        Me.colDebitBal.HeaderText = "اعلى رصيد مدين"
        Me.colDebitBal.MappingName = "MaxDebitBalance"
        Me.colDebitBal.NullText = ""
        Me.colDebitBal.ReadOnly = True
        Me.colDebitBal.Width = 75
        '
        'colTurnOver
        '
        Me.colTurnOver.Format = ""
        Me.colTurnOver.FormatInfo = Nothing
        Me.colTurnOver.HeaderText = "معدل الدوران - صفقات"
        Me.colTurnOver.MappingName = "DealTurnOver"
        Me.colTurnOver.NullText = ""
        Me.colTurnOver.ReadOnly = True
        Me.colTurnOver.Width = 75
        '
        'colNotDealTurnOver
        '
        Me.colNotDealTurnOver.Format = ""
        Me.colNotDealTurnOver.FormatInfo = Nothing
        Me.colNotDealTurnOver.HeaderText = "معدل الدوران - عادي"
        Me.colNotDealTurnOver.MappingName = "NotDealTurnOver"
        Me.colNotDealTurnOver.ReadOnly = True
        Me.colNotDealTurnOver.Width = 75
        '
        'colInterestRate
        '
        Me.colInterestRate.Format = ""
        Me.colInterestRate.FormatInfo = Nothing
        Me.colInterestRate.HeaderText = "نسبة الفائدة"
        Me.colInterestRate.MappingName = "OriginalRate"
        Me.colInterestRate.NullText = ""
        Me.colInterestRate.ReadOnly = True
        Me.colInterestRate.Width = 75
        '
        'colInterest
        '
        Me.colInterest.Format = ""
        Me.colInterest.FormatInfo = Nothing
        Me.colInterest.HeaderText = "الفائدة المقيدة"
        Me.colInterest.MappingName = "PostedAmount"
        Me.colInterest.NullText = ""
        Me.colInterest.ReadOnly = True
        Me.colInterest.Width = 75
        '
        'colRate
        '
        Me.colRate.Format = ""
        Me.colRate.FormatInfo = Nothing
        Me.colRate.HeaderText = "النسبة الجديدة"
        Me.colRate.MappingName = "Rate"
        Me.colRate.NullText = ""
        Me.colRate.ReadOnly = True
        Me.colRate.Width = 75
        '
        'colAmount
        '
        Me.colAmount.Format = ""
        Me.colAmount.FormatInfo = Nothing
        Me.colAmount.HeaderText = "مبلغ الخصم"
        Me.colAmount.MappingName = "Amount"
        Me.colAmount.NullText = ""
        Me.colAmount.ReadOnly = True
        Me.colAmount.Width = 75
        '
        'colFinalAmount
        '
        Me.colFinalAmount.Format = ""
        Me.colFinalAmount.FormatInfo = Nothing
        Me.colFinalAmount.HeaderText = "المبلغ النهائي"
        Me.colFinalAmount.MappingName = "FinalAmount"
        Me.colFinalAmount.NullText = ""
        Me.colFinalAmount.Width = 75
        '
        'frmEditInterestRebates
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1240, 410)
        Me.Controls.Add(Me.dg)
        Me.Name = "frmEditInterestRebates"
        Me.Text = ""
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsEditRebates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
