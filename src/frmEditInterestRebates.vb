''' <summary>
''' Copies rebate rows set through RebateTable into the form's dataset, shows the form modally, then
''' copies the edited rows back into that same table and returns it.
''' </summary>
Public Class frmEditInterestRebates

    Private dt As New DataTable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public WriteOnly Property RebateTable() As DataTable
        Set(ByVal Value As DataTable)
            dt = Value
        End Set

    End Property

    Public Function EditTable() As DataTable

        For Each rw As DataRow In dt.Rows
            dsEditRebates.dtInterestEditREbates.ImportRow(rw)
        Next

        Me.ShowDialog()

        dt.Clear()

        For Each rw As DataRow In dsEditRebates.dtInterestEditREbates.Rows
            dt.ImportRow(rw)
        Next

        For Each rw As DataRow In dt.Rows
            ' A single negative FinalAmount shows the message and empties the whole returned
            ' table.
            If rw("FinalAmount") < 0 Then
                MessageBox.Show("يوجد مبالغ سالبة")
                dt.Clear()
                Exit For
            End If
        Next

        Return dt

    End Function

End Class
