' The base form of the interest screens.
Public Class frmGeneralForm
    Inherits Form

    Public Sub New()
        MyBase.New()
    End Sub

    ' The screens bind their lookup combos to a data set with "table.column" members, which Mono's
    ' ComboBox does not follow; before the window is created and the screen's Load fills them, each
    ' such combo is bound to its table through a BindingSource, and shows its first row once rows
    ' arrive, as it does on Windows. The screen's handlers are taken off these combos (through
    ' their WithEvents fields) meanwhile, so that they don't see the data set's own list.
    Protected Overrides Sub CreateHandle()
        Dim combos As New List(Of ComboBox)
        FindLookupCombos(Me, combos)
        For Each cmb As ComboBox In combos
            SetField(cmb.Name, Nothing)
        Next
        For Each cmb As ComboBox In combos
            Dim member() As String = cmb.DisplayMember.Split("."c)
            Dim valueMember As String = cmb.ValueMember
            Dim source As New BindingSource(cmb.DataSource, member(0))
            cmb.DataSource = source
            cmb.DisplayMember = member(1)
            If valueMember.Contains(".") Then cmb.ValueMember = valueMember.Split("."c)(1)
            Dim combo As ComboBox = cmb
            AddHandler source.ListChanged, Sub()
                                               If combo.SelectedIndex = -1 AndAlso combo.Items.Count > 0 Then combo.SelectedIndex = 0
                                           End Sub
        Next
        For Each cmb As ComboBox In combos
            SetField(cmb.Name, cmb)
        Next
        FindGrids(Me)
        MyBase.CreateHandle()
    End Sub

    ' Three faults of Mono's DataGrid, met by the grids of the screens:
    ' - a grid starts editing its current cell when it gets the focus; a read-only grid with no rows whose
    '   list allows new rows has no cell to edit there, and the failure ends the program. A read-only grid
    '   takes no new rows, so its list is told so as the grid gets the focus;
    ' - the view a grid shows does not report the first row its table ever gets, so a grid filled with one
    '   row stays empty; the grid's list is refreshed when its table gets a first row;
    ' - the grid keeps its current cell for good once moving it fails, as it does when a bound grid gets
    '   its first rows, so a click could no longer choose a cell to edit: each click lets go of that state.
    Private Sub FindGrids(ByVal parent As Control)
        For Each ctl As Control In parent.Controls
            Dim grid As DataGrid = TryCast(ctl, DataGrid)
            If grid IsNot Nothing Then AddHandler grid.MouseDown, AddressOf GridMouseDown
            If grid IsNot Nothing AndAlso grid.ReadOnly Then AddHandler grid.Enter, Sub()
                                                                                 If GridView(grid) IsNot Nothing Then GridView(grid).AllowNew = False
                                                                             End Sub
            If grid IsNot Nothing AndAlso GridView(grid) IsNot Nothing Then
                AddHandler GridView(grid).Table.RowChanged, Sub(sender As Object, e As DataRowChangeEventArgs)
                                                               If e.Action = DataRowAction.Add AndAlso e.Row.Table.Rows.Count = 1 AndAlso GridView(grid) IsNot Nothing Then CType(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager).Refresh()
                                                           End Sub
            End If
            FindGrids(ctl)
        Next
    End Sub

    ' The view a grid shows; Nothing when it shows no table.
    Private Function GridView(ByVal grid As DataGrid) As DataView
        If grid.DataSource Is Nothing Then Return Nothing
        Return TryCast(CType(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager).List, DataView)
    End Function

    Private Sub GridMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim moving As Reflection.FieldInfo = GetType(DataGrid).GetField("setting_current_cell", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If moving IsNot Nothing Then moving.SetValue(sender, False)
    End Sub

    Private Sub FindLookupCombos(ByVal parent As Control, ByVal combos As List(Of ComboBox))
        For Each ctl As Control In parent.Controls
            Dim cmb As ComboBox = TryCast(ctl, ComboBox)
            If cmb IsNot Nothing AndAlso TypeOf cmb.DataSource Is DataSet AndAlso cmb.DisplayMember.Contains(".") Then combos.Add(cmb)
            FindLookupCombos(ctl, combos)
        Next
    End Sub

    Private Sub SetField(ByVal name As String, ByVal value As Control)
        Dim field As Reflection.PropertyInfo = Me.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
        If field IsNot Nothing Then field.SetValue(Me, value, Nothing)
    End Sub

End Class
