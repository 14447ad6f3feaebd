' The base of the record screens: one record at a time from a stored-procedure SqlDataAdapter,
' shown through the bindings of the screen's controls, with a toolbar to add, save, delete and move.
' The screen's Load sets TableName, DataAdapter, DataSet, Connection, the Move procedures,
' DataSourceTableName and IdFieldName and then calls MoveFirst itself.
Public Class frmDataEntry
    Inherits frmGeneralForm

    ' The save mode passed through BeforeSave (where a handler may change it) to RecordUpdated and
    ' RecordUpdatedWithTransaction. The base passes AddNew when saving a new record, Origional when
    ' saving a record read from the database and Delete when deleting, so handlers that skip their
    ' field checks when the mode is Update still check whatever the user saves; Update/Updated and
    ' Insert are what handlers set. The database operation itself follows the row, never the mode.
    Public Enum UpdateMode
        Origional = 0
        AddNew = 1
        Update = 2
        Updated = 2
        Delete = 3
        Deleted = 3
        Insert = 4
    End Enum

    ' The state of the record being saved (BeforeSave's Status).
    Public Enum RecordState
        Origional = 0
        AddNew = 1
        Updated = 2
        Deleted = 3
    End Enum

    Public Event BeforeSave(ByRef Cancel As Boolean, ByVal Status As RecordState, ByRef mode As UpdateMode)
    Public Event PositionChanged(ByVal currentPosition As Integer)
    Public Event NewRecord()
    Public Event NoRecordFound()
    Public Event RecordUpdated(ByVal id As Integer, ByVal mode As UpdateMode)
    Public Event RecordUpdatedWithTransaction(ByVal id As Integer, ByVal mode As UpdateMode, ByRef Transaction As SqlTransaction, ByRef Cancel As Boolean)

    Private strTableName As String
    Private daData As SqlDataAdapter
    Private dsData As DataSet
    Private cnData As SqlConnection
    Private strDataSourceTableName As String
    Private strIdFieldName As String = "ID"
    Private strMoveFirstProcedure As String
    Private strMovePreviousProcedure As String
    Private strMoveNextProcedure As String
    Private strMoveLastProcedure As String
    Private blnAfterSaveTransaction As Boolean
    Private clsCurrentUser As clsSecurity
    Private blnHasToolbar As Boolean = True
    ' How far the screen's own controls have been moved down to make room for the toolbar.
    Private intToolbarOffset As Integer
    Private blnLoaded As Boolean
    ' ID of the last record shown, so that Previous and Next still know where they are after the
    ' shown record was deleted.
    Private intShownId As Integer = -1

    Private pnlToolbar As Panel
    Private WithEvents btnNew As Button
    Private WithEvents btnSave As Button
    Private WithEvents btnDelete As Button
    Private WithEvents btnFirst As Button
    Private WithEvents btnPrevious As Button
    Private WithEvents btnNext As Button
    Private WithEvents btnLast As Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.pnlToolbar = New Panel
        Me.btnNew = ToolbarButton("btnNew", 3, 60)
        Me.btnSave = ToolbarButton("btnSave", 65, 60)
        Me.btnDelete = ToolbarButton("btnDelete", 127, 60)
        Me.btnFirst = ToolbarButton("btnFirst", 197, 32)
        Me.btnPrevious = ToolbarButton("btnPrevious", 231, 32)
        Me.btnNext = ToolbarButton("btnNext", 265, 32)
        Me.btnLast = ToolbarButton("btnLast", 299, 32)
        Me.pnlToolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlToolbar
        '
        Me.pnlToolbar.Dock = DockStyle.Top
        Me.pnlToolbar.Height = 30
        Me.pnlToolbar.Name = "pnlToolbar"
        Me.pnlToolbar.TabStop = False
        Me.pnlToolbar.Controls.AddRange(New Control() {Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnFirst, Me.btnPrevious, Me.btnNext, Me.btnLast})
        '
        'frmDataEntry
        '
        Me.Controls.Add(Me.pnlToolbar)
        Me.Name = "frmDataEntry"
        Me.pnlToolbar.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Function ToolbarButton(ByVal name As String, ByVal left As Integer, ByVal width As Integer) As Button
        Dim btn As New Button
        btn.Name = name
        btn.Location = New Point(left, 3)
        btn.Size = New Size(width, 24)
        btn.TabStop = False
        Return btn
    End Function

#Region " Properties "
    ' Name of the DataTable in DataSet that holds the record (the adapter's table mapping).
    Public Property TableName() As String
        Get
            Return strTableName
        End Get
        Set(ByVal Value As String)
            strTableName = Value
        End Set
    End Property

    ' Select (@ID), Insert, Update and Delete commands of the record.
    Public Property DataAdapter() As SqlDataAdapter
        Get
            Return daData
        End Get
        Set(ByVal Value As SqlDataAdapter)
            daData = Value
        End Set
    End Property

    ' The data set the screen's controls are bound to.
    Public Property DataSet() As DataSet
        Get
            Return dsData
        End Get
        Set(ByVal Value As DataSet)
            dsData = Value
        End Set
    End Property

    Public Property Connection() As SqlConnection
        Get
            Return cnData
        End Get
        Set(ByVal Value As SqlConnection)
            cnData = Value
        End Set
    End Property

    ' The database table of the record.
    Public Property DataSourceTableName() As String
        Get
            Return strDataSourceTableName
        End Get
        Set(ByVal Value As String)
            strDataSourceTableName = Value
        End Set
    End Property

    ' The key column of the record.
    Public Property IdFieldName() As String
        Get
            Return strIdFieldName
        End Get
        Set(ByVal Value As String)
            strIdFieldName = Value
        End Set
    End Property

    Public Property MoveFirstProcedure() As String
        Get
            Return strMoveFirstProcedure
        End Get
        Set(ByVal Value As String)
            strMoveFirstProcedure = Value
        End Set
    End Property

    Public Property MovePreviousProcedure() As String
        Get
            Return strMovePreviousProcedure
        End Get
        Set(ByVal Value As String)
            strMovePreviousProcedure = Value
        End Set
    End Property

    Public Property MoveNextProcedure() As String
        Get
            Return strMoveNextProcedure
        End Get
        Set(ByVal Value As String)
            strMoveNextProcedure = Value
        End Set
    End Property

    Public Property MoveLastProcedure() As String
        Get
            Return strMoveLastProcedure
        End Get
        Set(ByVal Value As String)
            strMoveLastProcedure = Value
        End Set
    End Property

    ' True: RecordUpdatedWithTransaction gets the still open transaction and its handler commits.
    Public Property AfterSaveTransaction() As Boolean
        Get
            Return blnAfterSaveTransaction
        End Get
        Set(ByVal Value As Boolean)
            blnAfterSaveTransaction = Value
        End Set
    End Property

    Public Property CurrentUser() As clsSecurity
        Get
            Return clsCurrentUser
        End Get
        Set(ByVal Value As clsSecurity)
            clsCurrentUser = Value
        End Set
    End Property

    ' False hides the toolbar (a screen shown as a child of another with its own buttons).
    Public Property HasToolbar() As Boolean
        Get
            Return blnHasToolbar
        End Get
        Set(ByVal Value As Boolean)
            blnHasToolbar = Value
            If blnLoaded Then ArrangeToolbar()
        End Set
    End Property
#End Region

#Region " Toolbar "
    ' Before the screen's Load (which configures the base and reads the first record): captions,
    ' room for the toolbar and bindings that work.
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim arabic As Boolean = clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic
        btnNew.Text = IIf(arabic, "جديد", "New")
        btnSave.Text = IIf(arabic, "حفظ", "Save")
        btnDelete.Text = IIf(arabic, "حذف", "Delete")
        btnFirst.Text = "|<"
        btnPrevious.Text = "<"
        btnNext.Text = ">"
        btnLast.Text = ">|"
        blnLoaded = True
        ArrangeToolbar()
        ActivateBindings(Me)
        MyBase.OnLoad(e)
    End Sub

    ' Under Mono a binding only works once its control has a window handle, and hidden controls
    ' (the screens' labels that hold the record's IDs and flags) never get one on their own, so
    ' every bound control gets its handle here, before the screen's Load reads a record. Mono's
    ' DateTimePicker also takes as Text only a date written in its own format, so the pickers'
    ' Text bindings are given the date written that way.
    Private Sub ActivateBindings(ByVal parent As Control)
        For Each ctl As Control In parent.Controls
            If ctl.DataBindings.Count > 0 Then
                If Not ctl.IsHandleCreated Then
                    Dim h As IntPtr = ctl.Handle
                End If
                If TypeOf ctl Is DateTimePicker Then
                    For Each b As Binding In ctl.DataBindings
                        If String.Compare(b.PropertyName, "Text", True) = 0 Then AddHandler b.Format, AddressOf FormatPickerDate
                    Next
                End If
            End If
            ActivateBindings(ctl)
        Next
    End Sub

    Private Sub FormatPickerDate(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If Not TypeOf e.Value Is DateTime OrElse e.DesiredType IsNot GetType(String) Then Exit Sub
        Dim dtp As DateTimePicker = CType(CType(sender, Binding).Control, DateTimePicker)
        Dim format As String
        Select Case dtp.Format
            Case DateTimePickerFormat.Custom
                format = dtp.CustomFormat
            Case DateTimePickerFormat.Long
                format = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern
            Case DateTimePickerFormat.Time
                format = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
            Case Else
                format = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        End Select
        e.Value = CDate(e.Value).ToString(format)
    End Sub

    ' The screens' designers place their controls from the top of the form, so the controls are
    ' moved down by the toolbar's height and the form grows by as much (and back when it's hidden).
    Private Sub ArrangeToolbar()
        pnlToolbar.Visible = blnHasToolbar
        Dim intOffset As Integer = 0
        If blnHasToolbar Then intOffset = pnlToolbar.Height
        Dim intDelta As Integer = intOffset - intToolbarOffset
        If intDelta = 0 Then Exit Sub
        Me.SuspendLayout()
        For Each ctl As Control In Me.Controls
            If ctl IsNot pnlToolbar AndAlso ctl.Dock = DockStyle.None Then ctl.Top += intDelta
        Next
        Me.ClientSize = New Size(Me.ClientSize.Width, Me.ClientSize.Height + intDelta)
        Me.ResumeLayout()
        intToolbarOffset = intOffset
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        AddNew()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        SaveData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Delete()
    End Sub

    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirst.Click
        Try
            MoveFirst()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        Try
            MovePrevious()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        Try
            MoveNext()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLast.Click
        Try
            MoveLast()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region " Navigation "
    Protected Overridable Sub MoveFirst()
        Navigate(strMoveFirstProcedure, False)
    End Sub

    Protected Overridable Sub MovePrevious()
        Navigate(strMovePreviousProcedure, True)
    End Sub

    Protected Overridable Sub MoveNext()
        Navigate(strMoveNextProcedure, True)
    End Sub

    Protected Overridable Sub MoveLast()
        Navigate(strMoveLastProcedure, False)
    End Sub

    ' Runs a Move procedure (with @ID = the shown record for Previous and Next) and shows the record
    ' whose ID is the first column of its first row. With no row: First and Last mean the table is
    ' empty, so nothing is shown; Previous and Next keep the shown record. Both raise NoRecordFound.
    Private Sub Navigate(ByVal procedure As String, ByVal passCurrentId As Boolean)
        Try
            Dim cmd As New SqlCommand(procedure)
            cmd.CommandType = CommandType.StoredProcedure
            If passCurrentId Then cmd.Parameters.AddWithValue("@ID", CurrentId())
            Dim result As Object = GetScalar(cnData, cmd, Nothing)
            If result Is Nothing OrElse IsDBNull(result) Then
                If Not passCurrentId Then ShowNoRecord() Else RaiseEvent NoRecordFound()
            Else
                Find(CInt(result))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' ID of the shown record (or of the last one shown, when it has just been deleted); -1 for a
    ' new record not saved yet.
    Private Function CurrentId() As Integer
        Dim row As DataRow = CurrentRow()
        If row Is Nothing Then Return intShownId
        If row.RowState = DataRowState.Added Then Return -1
        Dim value As Object = row(strIdFieldName, DataRowVersion.Current)
        If IsDBNull(value) Then Return -1
        Return CInt(value)
    End Function

    Private Function CurrentTable() As DataTable
        Return dsData.Tables(strTableName)
    End Function

    ' The shown record: the table's only row.
    Private Function CurrentRow() As DataRow
        If dsData Is Nothing OrElse strTableName Is Nothing OrElse Not dsData.Tables.Contains(strTableName) Then Return Nothing
        For Each row As DataRow In CurrentTable().Rows
            If row.RowState <> DataRowState.Deleted Then Return row
        Next
        Return Nothing
    End Function

    Private Sub ShowNoRecord()
        BindingContext(dsData, strTableName).CancelCurrentEdit()
        CurrentTable().Clear()
        intShownId = -1
        RaiseEvent NoRecordFound()
    End Sub

    ' Reads the record with this ID into the table, as its only row (Rows(0)), and raises
    ' PositionChanged with the ID, or NoRecordFound when there is no such record.
    Public Sub Find(ByVal ID As Integer)
        Try
            Dim table As DataTable = CurrentTable()
            BindingContext(dsData, strTableName).CancelCurrentEdit()
            daData.SelectCommand.Parameters("@ID").Value = ID
            table.Clear()
            daData.Fill(table)
            Dim row As DataRow = CurrentRow()
            If row Is Nothing Then
                RaiseEvent NoRecordFound()
            Else
                BindingContext(dsData, strTableName).Position = 0
                ShowRecord()
                intShownId = CInt(row(strIdFieldName))
                RaiseEvent PositionChanged(intShownId)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region " Editing "
    ' Puts the record's values into the bound controls, one binding at a time, so that one that
    ' fails doesn't leave the rest showing the previous record.
    Private Sub ShowRecord()
        Dim bm As BindingManagerBase = BindingContext(dsData, strTableName)
        If bm.Count = 0 Then Exit Sub
        For Each b As Binding In bm.Bindings
            Try
                b.ReadValue()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ' Starts a new record: the table holds just the new row, then NewRecord lets the screen reset
    ' its unbound controls.
    Public Sub AddNew()
        Try
            Dim table As DataTable = CurrentTable()
            BindingContext(dsData, strTableName).CancelCurrentEdit()
            table.Clear()
            Dim row As DataRow = table.NewRow()
            SetNewRowDefaults(row)
            table.Rows.Add(row)
            BindingContext(dsData, strTableName).Position = 0
            ShowRecord()
            RaiseEvent NewRecord()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Columns without a default of their own: flags start False, numbers typed into text boxes
    ' start at 0 (the screens convert those boxes with CDbl/CInt), columns that must have a value
    ' get their type's empty value, and the rest (the IDs behind the account labels, which the
    ' screens test for "") stay DBNull.
    Private Sub SetNewRowDefaults(ByVal row As DataRow)
        Dim bm As BindingManagerBase = BindingContext(dsData, strTableName)
        For Each col As DataColumn In row.Table.Columns
            If col.AutoIncrement OrElse Not IsDBNull(row(col)) Then Continue For
            Dim t As Type = col.DataType
            Dim numeric As Boolean = t Is GetType(Byte) OrElse t Is GetType(Short) OrElse t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Single) OrElse t Is GetType(Double) OrElse t Is GetType(Decimal)
            If t Is GetType(Boolean) Then
                row(col) = False
            ElseIf numeric AndAlso (Not col.AllowDBNull OrElse IsTypedIntoTextBox(bm, col.ColumnName)) Then
                row(col) = Convert.ChangeType(0, t)
            ElseIf Not col.AllowDBNull Then
                If t Is GetType(String) Then
                    row(col) = ""
                ElseIf t Is GetType(DateTime) Then
                    row(col) = Date.Today
                End If
            End If
        Next
    End Sub

    Private Function IsTypedIntoTextBox(ByVal bm As BindingManagerBase, ByVal columnName As String) As Boolean
        For Each b As Binding In bm.Bindings
            If String.Compare(b.BindingMemberInfo.BindingField, columnName, True) = 0 AndAlso TypeOf b.Control Is TextBoxBase Then Return True
        Next
        Return False
    End Function

    ' Copies what the bound controls show into the record and ends its edit. A value the column
    ' can't take (an empty label bound to a number) leaves the column as it was.
    Private Sub EndEdit()
        Dim bm As BindingManagerBase = BindingContext(dsData, strTableName)
        If bm.Count = 0 Then Exit Sub
        For Each b As Binding In bm.Bindings
            Try
                b.WriteValue()
            Catch ex As Exception
            End Try
        Next
        bm.EndCurrentEdit()
        Dim row As DataRow = CurrentRow()
        If row IsNot Nothing AndAlso row.HasVersion(DataRowVersion.Proposed) Then row.EndEdit()
    End Sub

    ' True when the shown record has edits not saved yet.
    Public Function HasChanges() As Boolean
        Try
            EndEdit()
            Dim row As DataRow = CurrentRow()
            If row Is Nothing Then Return False
            If row.RowState = DataRowState.Added Then Return True
            If row.RowState <> DataRowState.Modified Then Return False
            For Each col As DataColumn In row.Table.Columns
                If Not Object.Equals(row(col, DataRowVersion.Original), row(col, DataRowVersion.Current)) Then Return True
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function

    ' Saves the shown record: BeforeSave may cancel or change the mode, then the adapter writes
    ' the row inside a transaction, and the saved record is read back and shown.
    Public Sub SaveData()
        Try
            If CurrentRow() Is Nothing Then Exit Sub
            EndEdit()
            Dim row As DataRow = CurrentRow()
            Dim Status As RecordState
            Dim mode As UpdateMode
            Select Case row.RowState
                Case DataRowState.Added
                    Status = RecordState.AddNew
                    mode = UpdateMode.AddNew
                Case DataRowState.Modified
                    Status = RecordState.Updated
                    mode = UpdateMode.Origional
                Case Else
                    Status = RecordState.Origional
                    mode = UpdateMode.Origional
            End Select
            Dim Cancel As Boolean = False
            RaiseEvent BeforeSave(Cancel, Status, mode)
            If Cancel Then Exit Sub
            Dim id As Integer
            If WriteRecord(mode, id) Then Find(id)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Deletes the shown record after a Yes, then shows the next record (or the last one).
    Public Sub Delete()
        Try
            Dim row As DataRow = CurrentRow()
            If row Is Nothing Then Exit Sub
            If row.RowState = DataRowState.Added Then
                ' A new record not saved yet is just dropped.
                MoveFirst()
                Exit Sub
            End If
            Dim arabic As Boolean = clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic
            Dim msg As String = IIf(arabic, "هل تريد حذف السجل؟", "Delete this record?")
            If MessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            BindingContext(dsData, strTableName).CancelCurrentEdit()
            Dim Cancel As Boolean = False
            Dim mode As UpdateMode = UpdateMode.Delete
            RaiseEvent BeforeSave(Cancel, RecordState.Deleted, mode)
            If Cancel Then Exit Sub
            row = CurrentRow()
            row.Delete()
            Dim id As Integer
            If Not WriteRecord(mode, id) Then
                If row.RowState = DataRowState.Deleted Then row.RejectChanges()
                Exit Sub
            End If
            MoveNext()
            If CurrentRow() Is Nothing Then MoveLast()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' Writes the record's changes through the adapter inside a transaction on Connection. With
    ' AfterSaveTransaction the handler of RecordUpdatedWithTransaction gets the open transaction
    ' and commits it; otherwise it is committed here and RecordUpdated follows. The adapter works
    ' on a copy of the table: a new row gets its ID from the row the insert procedure selects back
    ' (into the copy), and when anything fails the transaction is rolled back and the shown record
    ' keeps its edits and state, so the user can correct them and save again.
    Private Function WriteRecord(ByVal mode As UpdateMode, ByRef id As Integer) As Boolean
        Dim table As DataTable = CurrentTable()
        Dim copy As DataTable = table.Copy()
        Dim row As DataRow = copy.Rows(0)
        Dim blnOpened As Boolean
        Dim tr As SqlTransaction = Nothing
        Try
            If cnData.State = ConnectionState.Closed Then
                cnData.Open()
                blnOpened = True
            End If
            tr = cnData.BeginTransaction()
            For Each cmd As SqlCommand In New SqlCommand() {daData.InsertCommand, daData.UpdateCommand, daData.DeleteCommand}
                If cmd IsNot Nothing Then
                    cmd.Connection = cnData
                    cmd.Transaction = tr
                End If
            Next
            If row.RowState = DataRowState.Deleted Then
                id = CInt(row(strIdFieldName, DataRowVersion.Original))
                daData.Update(copy)
            Else
                daData.Update(copy)
                id = CInt(row(strIdFieldName))
            End If

            If blnAfterSaveTransaction Then
                Dim Cancel As Boolean = False
                RaiseEvent RecordUpdatedWithTransaction(id, mode, tr, Cancel)
                ' A handler that cancelled, or neither committed nor rolled back, failed.
                If Cancel OrElse tr.Connection IsNot Nothing Then
                    If tr.Connection IsNot Nothing Then tr.Rollback()
                    Return False
                End If
                table.AcceptChanges()
            Else
                tr.Commit()
                table.AcceptChanges()
                RaiseEvent RecordUpdated(id, mode)
            End If
            Return True
        Catch ex As Exception
            Try
                If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
            Catch
            End Try
            MessageBox.Show(ex.Message)
            Return False
        Finally
            For Each cmd As SqlCommand In New SqlCommand() {daData.InsertCommand, daData.UpdateCommand, daData.DeleteCommand}
                If cmd IsNot Nothing Then cmd.Transaction = Nothing
            Next
            If blnOpened Then cnData.Close()
        End Try
    End Function
#End Region

End Class
