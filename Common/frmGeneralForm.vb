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
        HandleGridClicks(Me)
        MyBase.CreateHandle()
    End Sub

    ' Mono's DataGrid keeps its current cell for good once moving it fails, as it does when a bound
    ' grid gets its first rows (the screens fill their grids' tables while bound), so a click could
    ' no longer choose a cell to edit: each click on a grid first lets go of that state.
    Private Sub HandleGridClicks(ByVal parent As Control)
        For Each ctl As Control In parent.Controls
            If TypeOf ctl Is DataGrid Then AddHandler ctl.MouseDown, AddressOf GridMouseDown
            HandleGridClicks(ctl)
        Next
    End Sub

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
