' The modal preview: a table shown read-only (voucher lines before posting, the suspended, frozen
' and closed accounts after posting, or any list), or a Crystal report in the report viewer.
Public Class frmPrintToDefine
    Inherits Form

    ' The layout of the preview. The voucher types show voucher lines (and their totals when
    ' CheckMultiCurrenyVoucher is on); the others show the table as it is; PrintCrystalReport
    ' shows UserReport.
    Public Enum ReportTypes
        ''' <summary>
        ''' Show is the value enmReportType starts with, so a caller that sets no type gets the
        ''' plain read-only grid.
        ''' </summary>
        Show = 0
        Vouchers = 1
        VoucherPost = 2
        Edit = 3
        VoucherReceiptFinal = 4
        SuspendedAccounts = 5
        ''' <summary>
        ''' SuspendedAccouns carries the same value 5 as SuspendedAccounts, so the two names compare
        ''' equal and pick the same layout. Neither is a voucher type, so either one shows the table
        ''' with no totals.
        ''' </summary>
        SuspendedAccouns = 5
        PrintCrystalReport = 6
    End Enum

    ''' <summary>
    ''' These fields are read only once, in Load, so a property set after the form has loaded never
    ''' reaches the screen.
    ''' </summary>
    Private strReportCaption As String = ""
    Private strReportHeader As String = ""
    Private dtReport As DataTable
    Private enmReportType As ReportTypes = ReportTypes.Show
    Private blnCheckMultiCurrenyVoucher As Boolean
    ''' <summary>
    ''' Used only when enmReportType is PrintCrystalReport, where it becomes the viewer's
    ''' ReportSource.
    ''' </summary>
    Private rptUserReport As CrystalDecisions.CrystalReports.Engine.ReportClass

    Friend WithEvents lblHeader As Label
    Friend WithEvents grdReport As DataGridView
    Friend WithEvents lblTotals As Label
    Friend WithEvents pnlButtons As Panel
    Friend WithEvents btnClose As Button
    Friend WithEvents crvReport As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblHeader = New Label
        Me.grdReport = New DataGridView
        Me.lblTotals = New Label
        Me.pnlButtons = New Panel
        Me.btnClose = New Button
        CType(Me.grdReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Dock = DockStyle.Top
        Me.lblHeader.Height = 28
        Me.lblHeader.TextAlign = ContentAlignment.MiddleCenter
        Me.lblHeader.Font = New Font(Me.Font.FontFamily, 10, FontStyle.Bold)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Visible = False
        '
        'grdReport
        '
        Me.grdReport.Dock = DockStyle.Fill
        Me.grdReport.ReadOnly = True
        Me.grdReport.AllowUserToAddRows = False
        Me.grdReport.AllowUserToDeleteRows = False
        Me.grdReport.Name = "grdReport"
        Me.grdReport.TabIndex = 0
        '
        'lblTotals
        '
        Me.lblTotals.Dock = DockStyle.Bottom
        Me.lblTotals.AutoSize = False
        Me.lblTotals.Height = 40
        Me.lblTotals.TextAlign = ContentAlignment.MiddleLeft
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Visible = False
        '
        'pnlButtons
        '
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.Height = 36
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnClose
        '
        Me.btnClose.Dock = DockStyle.Right
        Me.btnClose.DialogResult = DialogResult.OK
        Me.btnClose.Size = New Size(80, 24)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        '
        'frmPrintToDefine
        '
        Me.ClientSize = New Size(700, 450)
        Me.Controls.Add(Me.grdReport)
        Me.Controls.Add(Me.lblTotals)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.lblHeader)
        Me.AcceptButton = Me.btnClose
        Me.CancelButton = Me.btnClose
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ShowInTaskbar = False
        Me.Name = "frmPrintToDefine"
        CType(Me.grdReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

#Region " Properties "
    ' Window title.
    Public Property ReportCaption() As String
        Get
            Return strReportCaption
        End Get
        Set(ByVal Value As String)
            strReportCaption = Value
        End Set
    End Property

    ' Header line above the table (hidden when empty).
    Public Property ReportHeader() As String
        Get
            Return strReportHeader
        End Get
        Set(ByVal Value As String)
            strReportHeader = Value
        End Set
    End Property

    ' The rows to show, read-only.
    Public Property ReportTable() As DataTable
        Get
            Return dtReport
        End Get
        Set(ByVal Value As DataTable)
            dtReport = Value
        End Set
    End Property

    ''' <summary>
    ''' Picks the layout at Load. PrintCrystalReport swaps the grid for the report viewer. The four
    ''' types IsVoucherReport accepts may add totals. Every other type binds the table unchanged.
    ''' </summary>
    Public Property ReportType() As ReportTypes
        Get
            Return enmReportType
        End Get
        Set(ByVal Value As ReportTypes)
            enmReportType = Value
        End Set
    End Property

    ' For voucher lines: show the debit and credit totals (in local currency) under the lines.
    Public Property CheckMultiCurrenyVoucher() As Boolean
        Get
            Return blnCheckMultiCurrenyVoucher
        End Get
        Set(ByVal Value As Boolean)
            blnCheckMultiCurrenyVoucher = Value
        End Set
    End Property

    ' The report shown with ReportType PrintCrystalReport.
    Public Property UserReport() As CrystalDecisions.CrystalReports.Engine.ReportClass
        Get
            Return rptUserReport
        End Get
        Set(ByVal Value As CrystalDecisions.CrystalReports.Engine.ReportClass)
            rptUserReport = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Any exception in here is caught and shown as a message, and the form still opens with
    ''' whatever had been set up by then.
    ''' </summary>
    Private Sub frmPrintToDefine_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = strReportCaption
            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                btnClose.Text = "اغلاق"
            Else
                btnClose.Text = "Close"
            End If
            lblHeader.Text = strReportHeader
            ' Both Nothing and an empty header hide the label, so it takes no room above the grid.
            lblHeader.Visible = strReportHeader IsNot Nothing AndAlso strReportHeader <> ""

            If enmReportType = ReportTypes.PrintCrystalReport Then
                ' The report replaces the grid.
                grdReport.Visible = False
                ' The viewer is created only on this path, so crvReport stays Nothing for every
                ' grid layout.
                Me.crvReport = New CrystalDecisions.Windows.Forms.CrystalReportViewer
                Me.crvReport.Dock = DockStyle.Fill
                Me.crvReport.Name = "crvReport"
                Me.Controls.Add(Me.crvReport)
                ' BringToFront puts the Fill-docked viewer in front, so it takes the space left by
                ' the header and the button panel.
                Me.crvReport.BringToFront()
                Me.crvReport.ReportSource = rptUserReport
                Me.ClientSize = New Size(900, 600)
            Else
                grdReport.DataSource = dtReport
                ' Totals need both a voucher type and CheckMultiCurrenyVoucher. Without either
                ' one, lblTotals keeps the Visible = False from InitializeComponent.
                If IsVoucherReport() AndAlso blnCheckMultiCurrenyVoucher Then ShowVoucherTotals()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function IsVoucherReport() As Boolean
        Select Case enmReportType
            Case ReportTypes.Vouchers, ReportTypes.VoucherPost, ReportTypes.Edit, ReportTypes.VoucherReceiptFinal
                Return True
        End Select
        Return False
    End Function

    ' Totals of the debit (Sign -1) and credit (Sign +1) lines, each amount converted with its
    ' CurrencyConversionRate where the table has that column, and the vouchers (by transId) whose
    ' two sides differ, so the user sees whether the vouchers balance before posting them.
    Private Sub ShowVoucherTotals()
        ' A Nothing table, or one without Amount or Sign, has nothing to total, so the label stays
        ' hidden rather than showing zeros.
        If dtReport Is Nothing OrElse Not dtReport.Columns.Contains("Amount") OrElse Not dtReport.Columns.Contains("Sign") Then Exit Sub
        Dim hasRate As Boolean = dtReport.Columns.Contains("CurrencyConversionRate")
        Dim hasTransId As Boolean = dtReport.Columns.Contains("transId")
        Dim dblDebit, dblCredit As Double
        Dim balances As New Dictionary(Of String, Double)
        Dim order As New List(Of String)
        For Each row As DataRow In dtReport.Rows
            ' Deleted rows stay in Rows until AcceptChanges, and reading their current values
            ' would throw.
            If row.RowState = DataRowState.Deleted Then Continue For
            ' A row with a null amount or sign counts in neither total and in no voucher balance.
            If IsDBNull(row("Amount")) OrElse IsDBNull(row("Sign")) Then Continue For
            Dim dblAmount As Double = CDbl(row("Amount"))
            ' A null rate leaves the amount as it is, as if the rate were 1. For example, amount
            ' 50 at rate 3.5 counts as 175.
            If hasRate AndAlso Not IsDBNull(row("CurrencyConversionRate")) Then dblAmount *= CDbl(row("CurrencyConversionRate"))
            ' Math.Sign keeps only the direction. A Sign of -2 counts as a debit just like -1. A
            ' Sign of 0 adds to neither total, but it still adds 0 to its voucher.
            Dim intSign As Integer = Math.Sign(CDbl(row("Sign")))
            If intSign < 0 Then
                dblDebit += dblAmount
            ElseIf intSign > 0 Then
                dblCredit += dblAmount
            End If
            If hasTransId Then
                Dim key As String = Convert.ToString(row("transId"))
                ' order keeps each transId in the order it is first seen, so unbalanced vouchers
                ' are listed in table order.
                If Not balances.ContainsKey(key) Then
                    balances(key) = 0
                    order.Add(key)
                End If
                ' Debits subtract and credits add. Voucher 7 with a debit of 100 and credits of 60
                ' and 40 ends at -100 + 60 + 40 = 0, so it balances.
                balances(key) += intSign * dblAmount
            End If
        Next
        Dim unbalanced As New List(Of String)
        For Each key As String In order
            ' 0.0005 is half of the third shown decimal, so a residue such as 0.0001 left by
            ' converted rates does not mark a voucher unbalanced.
            If Math.Abs(balances(key)) >= 0.0005 Then unbalanced.Add(key)
        Next
        ' The difference is positive when credits exceed debits. Debits of 150.5 against credits
        ' of 150 give -0.500.
        Dim dblDifference As Double = dblCredit - dblDebit
        ' Both the grand totals and every single voucher must balance. Two vouchers that err in
        ' opposite directions still turn the label red, even though the totals match.
        Dim blnBalanced As Boolean = Math.Abs(dblDifference) < 0.0005 AndAlso unbalanced.Count = 0
        Dim arabic As Boolean = clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic
        Dim text As String
        If arabic Then
            text = "مجموع المدين: " & dblDebit.ToString("#,##0.000") & "    مجموع الدائن: " & dblCredit.ToString("#,##0.000") & "    الفرق: " & dblDifference.ToString("#,##0.000")
            If unbalanced.Count > 0 Then text &= vbCrLf & "قيود غير متوازنة: " & String.Join(", ", unbalanced.ToArray())
        Else
            text = "Total debit: " & dblDebit.ToString("#,##0.000") & "    Total credit: " & dblCredit.ToString("#,##0.000") & "    Difference: " & dblDifference.ToString("#,##0.000")
            If unbalanced.Count > 0 Then text &= vbCrLf & "Unbalanced vouchers: " & String.Join(", ", unbalanced.ToArray())
        End If
        lblTotals.Text = text
        If blnBalanced Then
            lblTotals.ForeColor = SystemColors.ControlText
        Else
            lblTotals.ForeColor = Color.Red
        End If
        lblTotals.Visible = True
    End Sub

    ''' <summary>
    ''' btnClose already returns OK and serves as both AcceptButton and CancelButton, so Enter and
    ''' Esc also close the dialog with OK.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
