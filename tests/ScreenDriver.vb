Imports System.Reflection

' Drives the real screens as a user would: opens a screen as the start does, and while a click
' runs, answers the modal windows it opens (message boxes, the voucher preview, dialogs of the
' screens), recording the message boxes' texts.
Public Class ScreenDriver

    ' The texts of the message boxes answered so far.
    Public ReadOnly Messages As New List(Of String)
    ' The buttons to press on the next message boxes, in order ("Yes", "No", "OK"); when none is
    ' left, Yes or OK.
    Public ReadOnly Answers As New Queue(Of String)
    ' Called with each other modal window (a screen's dialog or a preview); it works the window and
    ' closes it. When Nothing, the window is closed.
    Public OnDialog As Action(Of Form)

    Private ReadOnly Handled As New List(Of Form)

    ' Creates nothing: shows a screen the test made, with its CurrentUser, as the start's menu does.
    Public Shared Function Open(Of T As Form)(ByVal screen As T, ByVal user As Common.clsSecurity) As T
        CObj(screen).CurrentUser = user
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    ' Runs a user action (a click) and answers every modal window it opens until it returns.
    Public Sub Run(ByVal action As Action, ParamArray answers() As String)
        For Each a As String In answers
            Me.Answers.Enqueue(a)
        Next
        Dim timer As New Timer
        timer.Interval = 50
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    Public Function LastMessage() As String
        If Messages.Count = 0 Then Return ""
        Return Messages(Messages.Count - 1)
    End Function

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Dim forms As New List(Of Form)
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal AndAlso Not Handled.Contains(f) Then forms.Add(f)
        Next
        For Each f As Form In forms
            Handled.Add(f)
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                PressButton(f)
            ElseIf OnDialog IsNot Nothing Then
                OnDialog(f)
            Else
                f.Close()
            End If
        Next
    End Sub

    ' Presses the message box's button named by the next answer, else Yes, else OK.
    Private Sub PressButton(ByVal box As Form)
        Dim wanted As String = If(Answers.Count > 0, Answers.Dequeue(), "")
        Dim buttons() As Button = CType(box.GetType().GetField("buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box), Button())
        For Each name As String In New String() {wanted, "Yes", "OK"}
            For Each b As Button In buttons
                If b IsNot Nothing AndAlso b.Text.Replace("&", "") = name Then
                    b.PerformClick()
                    Return
                End If
            Next
        Next
    End Sub

    ' Finds a control of a screen by name, however deep.
    Public Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Dim found() As Control = parent.Controls.Find(name, True)
        Return CType(found(0), T)
    End Function

    ' Types into a box and leaves it, as a user tabbing on does.
    Public Shared Sub Enter(ByVal box As Control, ByVal value As String)
        box.Focus()
        box.Text = value
        Dim leave As MethodInfo = GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic)
        leave.Invoke(box, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

End Class
