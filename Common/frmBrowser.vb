' The lookup browser the account boxes open with Ctrl+F: pick one row of one of the pages
' (clsBrowserItems). The text box filters the rows of the shown page as the user types.
Public Class frmBrowser
    Inherits Form

    ''' <summary>
    ''' One entry per combo item in the same order, since Browse adds a placeholder for each Nothing
    ''' page; the combo's SelectedIndex is therefore the index ShowPage reads here.
    ''' </summary>
    Private mBrowserItems As clsBrowserItems()
    ''' <summary>
    ''' The view over the shown page's table that the grid binds to and the filter narrows; it stays
    ''' Nothing for a page without a table, and ApplyFilter then does nothing.
    ''' </summary>
    Private dvRows As DataView

    Friend WithEvents cmbPages As ComboBox
    Friend WithEvents txtFilter As TextBox
    Friend WithEvents grdRows As DataGridView
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents pnlTop As Panel
    Friend WithEvents pnlButtons As Panel

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.pnlTop = New Panel
        Me.cmbPages = New ComboBox
        Me.txtFilter = New TextBox
        Me.grdRows = New DataGridView
        Me.pnlButtons = New Panel
        Me.btnOK = New Button
        Me.btnCancel = New Button
        CType(Me.grdRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Dock = DockStyle.Top
        Me.pnlTop.Height = 30
        Me.pnlTop.Controls.Add(Me.txtFilter)
        Me.pnlTop.Controls.Add(Me.cmbPages)
        Me.pnlTop.Name = "pnlTop"
        '
        'cmbPages
        '
        Me.cmbPages.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbPages.Location = New Point(4, 4)
        Me.cmbPages.Size = New Size(160, 21)
        Me.cmbPages.Name = "cmbPages"
        Me.cmbPages.TabIndex = 1
        '
        'txtFilter
        '
        Me.txtFilter.Location = New Point(170, 4)
        Me.txtFilter.Size = New Size(250, 20)
        Me.txtFilter.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.TabIndex = 0
        '
        'grdRows
        '
        Me.grdRows.Dock = DockStyle.Fill
        Me.grdRows.ReadOnly = True
        Me.grdRows.AllowUserToAddRows = False
        Me.grdRows.AllowUserToDeleteRows = False
        Me.grdRows.AutoGenerateColumns = False
        Me.grdRows.MultiSelect = False
        Me.grdRows.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.grdRows.RowHeadersVisible = False
        Me.grdRows.Name = "grdRows"
        Me.grdRows.TabIndex = 2
        '
        'pnlButtons
        '
        Me.pnlButtons.Dock = DockStyle.Bottom
        Me.pnlButtons.Height = 36
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnOK
        '
        Me.btnOK.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.btnOK.Location = New Point(262, 6)
        Me.btnOK.Size = New Size(75, 24)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.btnCancel.DialogResult = DialogResult.Cancel
        Me.btnCancel.Location = New Point(343, 6)
        Me.btnCancel.Size = New Size(75, 24)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        '
        'frmBrowser
        '
        Me.ClientSize = New Size(424, 400)
        Me.Controls.Add(Me.grdRows)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.pnlTop)
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmBrowser"
        CType(Me.grdRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    ' The pages to pick from; each shows one table.
    Public Property BrowserItems() As clsBrowserItems()
        Get
            Return mBrowserItems
        End Get
        Set(ByVal Value As clsBrowserItems())
            mBrowserItems = Value
        End Set
    End Property

    ' Shows the browser modally and returns the chosen row (a row of the page's own table), or
    ' Nothing when the user cancels or there is nothing to choose.
    Public Function Browse() As DataRow
        ' With no pages the dialog is never shown, and the caller gets Nothing just as on Cancel.
        If mBrowserItems Is Nothing OrElse mBrowserItems.Length = 0 Then Return Nothing
        If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
            Me.Text = "بحث"
            btnOK.Text = "موافق"
            btnCancel.Text = "الغاء"
        Else
            Me.Text = "Browse"
            btnOK.Text = "OK"
            btnCancel.Text = "Cancel"
        End If
        cmbPages.Items.Clear()
        For Each item As clsBrowserItems In mBrowserItems
            ' A missing page or caption still takes a blank slot, so combo indexes and array
            ' indexes stay equal.
            If item Is Nothing OrElse item.ComboItem Is Nothing Then
                cmbPages.Items.Add("")
            Else
                cmbPages.Items.Add(item.ComboItem)
            End If
        Next
        ' The selector is only worth showing when there is more than one page.
        cmbPages.Visible = mBrowserItems.Length > 1
        If cmbPages.Visible Then
            txtFilter.Left = cmbPages.Right + 6
        Else
            txtFilter.Left = cmbPages.Left
        End If
        ' The box fills the rest of the panel, e.g. width 424, combo right edge 164: left 170,
        ' width 424 - 170 - 4 = 250.
        txtFilter.Width = pnlTop.ClientSize.Width - txtFilter.Left - 4
        ' Selecting the first page shows it.
        cmbPages.SelectedIndex = 0

        ' Only Choose sets OK; Cancel, Escape and closing the window all end here with Nothing.
        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing
        Return SelectedRow()
    End Function

    ' The grid's current row as the row of the page table behind it.
    Private Function SelectedRow() As DataRow
        If grdRows.CurrentRow Is Nothing Then Return Nothing
        ' The grid is bound to a DataView, so each item is a DataRowView whose Row is the page
        ' table's own row.
        Dim rowView As DataRowView = TryCast(grdRows.CurrentRow.DataBoundItem, DataRowView)
        If rowView Is Nothing Then Return Nothing
        Return rowView.Row
    End Function

    ' Builds the grid's columns for page i from its table and widths (0 hides a column).
    Private Sub ShowPage(ByVal i As Integer)
        Dim item As clsBrowserItems = mBrowserItems(i)
        ' Unbinding and clearing the view first means a page without a table leaves an empty grid
        ' with no filter.
        grdRows.DataSource = Nothing
        grdRows.Columns.Clear()
        dvRows = Nothing
        If item Is Nothing OrElse item.BrowserDataTable Is Nothing Then Exit Sub
        Dim dt As DataTable = item.BrowserDataTable
        Dim totalWidth As Integer
        For c As Integer = 0 To dt.Columns.Count - 1
            Dim col As New DataGridViewTextBoxColumn
            col.DataPropertyName = dt.Columns(c).ColumnName
            col.HeaderText = dt.Columns(c).ColumnName
            col.Name = "col" & c
            col.SortMode = DataGridViewColumnSortMode.Automatic
            ' Columns beyond the widths array keep the grid's default width; hidden columns count
            ' neither in the width nor in the filter.
            If item.BrowserColumnsWidth IsNot Nothing AndAlso c < item.BrowserColumnsWidth.Length Then
                If item.BrowserColumnsWidth(c) <= 0 Then
                    col.Visible = False
                Else
                    col.Width = item.BrowserColumnsWidth(c)
                End If
            End If
            If col.Visible Then totalWidth += col.Width
            grdRows.Columns.Add(col)
        Next
        dvRows = New DataView(dt)
        dvRows.AllowNew = False
        dvRows.AllowEdit = False
        dvRows.AllowDelete = False
        ' Applying the box's current text before binding lets a page switch keep what the user
        ' already typed.
        ApplyFilter()
        grdRows.DataSource = dvRows
        ' The form width follows the visible columns plus 24, clamped to 424..900: 500 gives 524,
        ' 100 gives 424 and 1000 gives 900.
        Me.ClientSize = New Size(Math.Min(Math.Max(totalWidth + 24, 424), 900), Me.ClientSize.Height)
    End Sub

    ' Keeps the rows where any shown column contains the typed text.
    Private Sub ApplyFilter()
        If dvRows Is Nothing Then Exit Sub
        Dim text As String = txtFilter.Text.Trim()
        ' Empty or blank text removes the filter and shows every row.
        If text = "" Then
            dvRows.RowFilter = ""
            Exit Sub
        End If
        ' Inside a LIKE pattern the wildcard characters and brackets are taken literally only
        ' when they are bracketed; quotes are doubled.
        Dim pattern As New System.Text.StringBuilder
        For Each ch As Char In text
            Select Case ch
                ' DataView LIKE treats * and % as wildcards, so typing "50%" becomes the pattern
                ' "50[%]".
                Case "["c, "]"c, "*"c, "%"c
                    pattern.Append("[").Append(ch).Append("]")
                Case "'"c
                    ' The pattern sits inside single quotes, so "a'b" becomes "a''b".
                    pattern.Append("''")
                Case Else
                    pattern.Append(ch)
            End Select
        Next
        Dim parts As New List(Of String)
        For Each col As DataGridViewColumn In grdRows.Columns
            If col.Visible Then
                ' Column names go inside brackets in the expression, so a backslash or a closing
                ' bracket in a name must be escaped.
                Dim name As String = col.DataPropertyName.Replace("\", "\\").Replace("]", "\]")
                ' Converting to String lets numeric and date columns match the typed text, e.g.
                ' "Convert([Name], 'System.String') LIKE '%ab%'", with each visible column joined
                ' by OR.
                parts.Add("Convert([" & name & "], 'System.String') LIKE '%" & pattern.ToString() & "%'")
            End If
        Next
        ' With every column hidden there is nothing to match against, so all rows stay.
        If parts.Count = 0 Then
            dvRows.RowFilter = ""
        Else
            dvRows.RowFilter = String.Join(" OR ", parts.ToArray())
        End If
    End Sub

    Private Sub cmbPages_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPages.SelectedIndexChanged
        Try
            If cmbPages.SelectedIndex >= 0 Then ShowPage(cmbPages.SelectedIndex)
        Catch ex As Exception
            ' Errors are shown here rather than thrown out of the event handler.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilter.TextChanged
        Try
            ApplyFilter()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Up and Down in the filter box move through the rows without leaving the box.
    Private Sub txtFilter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtFilter.KeyDown
        ' With no current row the keys reach the text box unchanged.
        If grdRows.Rows.Count = 0 OrElse grdRows.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = grdRows.CurrentRow.Index
        If e.KeyCode = Keys.Down AndAlso index < grdRows.Rows.Count - 1 Then
            index += 1
        ElseIf e.KeyCode = Keys.Up AndAlso index > 0 Then
            index -= 1
        Else
            Exit Sub
        End If
        e.Handled = True
        ' The current cell must be visible, so the row is entered at its first visible column.
        grdRows.CurrentCell = grdRows.Rows(index).Cells(FirstVisibleColumn())
    End Sub

    Private Function FirstVisibleColumn() As Integer
        For Each col As DataGridViewColumn In grdRows.Columns
            If col.Visible Then Return col.Index
        Next
        ' When no column is visible, index 0 is used.
        Return 0
    End Function

    ' Enter in the grid chooses the current row instead of moving to the next one.
    Private Sub grdRows_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grdRows.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Without SuppressKeyPress the grid would still move to the next row before the choice
            ' is read.
            e.SuppressKeyPress = True
            Choose()
        End If
    End Sub

    Private Sub grdRows_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdRows.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicks on a header don't choose anything.
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Choose()
    End Sub

    ' Closes with OK when a row is current; with no row there is nothing to choose.
    Private Sub Choose()
        If SelectedRow() Is Nothing Then Exit Sub
        ' Setting DialogResult closes the modal form, and Browse then returns SelectedRow.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmBrowser_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' The filter box takes focus so the user can start typing right away.
        txtFilter.Focus()
    End Sub

End Class
