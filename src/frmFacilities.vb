' Edits the interest facilities of one customer on a data-entry form whose saving and record
' binding come from the inherited base form. The caller sets CustomerNumber and CustomerName. Each
' Move override then runs a stored procedure filtered by that number, and Reposition hands the
' returned ID to the base Find. Before an insert, BeforeSave rejects bad date ranges and calls
' CanAddNewFacilities, which blocks a new facility while an older one is still open or overlaps.
' The form hides instead of closing, so one instance and its fields can be reused for another
' customer.
Option Strict Off
Option Explicit On
Imports Common.clsCommon
Imports Common.frmDataEntry
Imports System.ComponentModel

Public Class frmFacilities
    Inherits Common.frmDataEntry

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Dim Customer_Number As Integer
    Dim Customer_Name As String
    ''' <summary>
    ''' Set only at the end of Load, so a customer number assigned before the connection is
    ''' configured does not trigger a query.
    ''' </summary>
    Dim isLoaded As Boolean
    Dim cm As SqlClient.SqlCommand
    Dim clsCom As New Common.clsCommon
    ''' <summary>
    ''' ID of the record shown, as returned by the last navigation procedure, or -1 when that
    ''' procedure returned no row.
    ''' </summary>
    Dim currentPosition As Integer
    Dim CurrPosition As Integer

#Region "Properties"
    Public WriteOnly Property CustomerNumber() As Object
        Set(ByVal Value As Object)
            ' Option Strict is off, so the Object value is converted to Integer implicitly and a
            ' non-numeric value throws here.
            Customer_Number = Value
            lblcustomerId.Text = Customer_Number

            ' After load, assigning a new customer jumps straight to that customer's first
            ' facility.
            If isLoaded Then MoveFirst()

        End Set
    End Property
    Public WriteOnly Property CustomerName() As Object
        Set(ByVal Value As Object)
            Customer_Name = Value
            lblCustomerName.Text = Customer_Name

        End Set
    End Property


#End Region

#Region "Form Events"

    Private Sub frmFacilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If SystemSettings.HasRelatedDataBases Then
                ' The extra accounting connection replaces the designer string only when related
                ' databases are enabled and that setting is non-empty; the password is appended in
                ' either case.
                If SystemSettings.ExtraAccountingDataConnection <> "" Then cnPririnor.ConnectionString = SystemSettings.ExtraAccountingDataConnection
            End If
            cnPririnor.ConnectionString &= ";password=" & SystemSettings.DataSourcePassword

            DataAdapter = daFacilities
            DataSet = dsFacilities
            Connection = cnPririnor
            ' The name of the select procedure also serves as the table name, and the position
            ' lookup in PositionChanged depends on it.
            TableName = "cmnCustomersInterestFacilities_Select"

            DataSourceTableName = "brkMarketCustomers"
            IdFieldName = "ID"

            AfterSaveTransaction = True
            isLoaded = True
            MoveFirst()
        Catch err As Exception
            ' A setup failure is only reported, so the form still opens, possibly without working
            ' data access.
            MessageBox.Show(err.Message)
        End Try

    End Sub

    Protected Overrides Sub MoveFirst()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestFacilities_MoveFirst", cnPririnor)
        ' Value 4 is CommandType.StoredProcedure.
        cm.CommandType = 4
        cm.Parameters.Add("@IDD", Customer_Number)
        Reposition(cm)
    End Sub
    Protected Overrides Sub MovePrevious()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestFacilities_MovePrevious", cnPririnor)
        cm.CommandType = 4
        cm.Parameters.Add("@ID", currentPosition)
        cm.Parameters.Add("@IDD", Customer_Number)
        Reposition(cm)
        ' Going back from the first record returns no row, so the -1 result falls back to
        ' reloading the first record. Find(-1) has already run before that happens.
        If currentPosition = -1 Then MoveFirst()
    End Sub
    Protected Overrides Sub MoveNext()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestFacilities_MoveNext", cnPririnor)
        cm.CommandType = 4
        cm.Parameters.Add("@ID", currentPosition)
        cm.Parameters.Add("@IDD", Customer_Number)
        Reposition(cm)
        ' Going past the last record likewise falls back to MoveLast, so navigation stops at the
        ' end.
        If currentPosition = -1 Then MoveLast()
    End Sub
    Protected Overrides Sub MoveLast()
        cm = New SqlClient.SqlCommand("cmnCustomersInterestFacilities_MoveLast", cnPririnor)
        cm.CommandType = 4
        cm.Parameters.Add("@IDD", Customer_Number)
        Reposition(cm)
    End Sub
    ''' <summary>
    ''' Opens the connection for each move, reads only the first column of the first row as the
    ''' target ID, and closes the connection in Finally even when the query fails.
    ''' </summary>
    Private Sub Reposition(ByVal cmd As SqlClient.SqlCommand)
        Try

            cnPririnor.Open()

            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read Then
                currentPosition = dr.GetValue(0)
            Else
                currentPosition = -1
            End If
            dr.Close()
            ' Find runs after the reader is closed, so the base form can use the same connection
            ' while the record is selected.
            Find(currentPosition)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnPririnor.Close()
        End Try
    End Sub

    Private Sub frmFacilities_NewRecord() Handles MyBase.NewRecord
        dtBeginDate.Text = SystemSettings.CurrentDate
        dtEndDate.Text = SystemSettings.CurrentDate
        lblcustomerId.Text = Customer_Number
        ' Setting this label raises lblClosed_TextChanged, which unchecks chkClosed and re-enables
        ' the date pickers for the new record.
        lblClosed.Text = "False"
    End Sub

    ''' <summary>
    ''' A closed facility's dates are locked. The label and checkbox update each other, and the loop
    ''' stops because assigning an unchanged value raises no further change event.
    ''' </summary>
    Private Sub chkClosed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClosed.CheckedChanged
        If chkClosed.Checked Then
            dtBeginDate.Enabled = False
            dtEndDate.Enabled = False
            lblClosed.Text = "True"
        Else
            dtBeginDate.Enabled = True
            dtEndDate.Enabled = True
            lblClosed.Text = "False"
        End If
    End Sub

    Private Sub lblClosed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClosed.TextChanged
        If lblClosed.Text = "True" Then
            chkClosed.Checked = True
        Else
            chkClosed.Checked = False
        End If

    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFacilities.KeyPress, txtExcessFees.KeyPress, txtCreditLimit.KeyPress
        ' The key is suppressed unless CheckNumbersKey accepts it, given the key and the box's
        ' current text.
        If clsCom.CheckNumbersKey(e.KeyChar, True, CType(sender, TextBox).Text) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
#End Region

    Private Sub frmFacilities_RecordUpdatedWithTransaction(ByVal id As Integer, ByVal mode As Common.frmDataEntry.UpdateMode, ByRef Transaction As System.Data.SqlClient.SqlTransaction, ByRef Cancel As Boolean) Handles MyBase.RecordUpdatedWithTransaction
        Select Case mode
            Case UpdateMode.AddNew
        End Select

        ' New stays disabled after a save until navigation or a NoRecordFound event enables it
        ' again.
        btnNew.Enabled = False
        Transaction.Commit()
    End Sub

    Private Sub frmFacilities_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Cancelling the close and hiding keeps the instance alive, so the caller can show it
            ' again with a different customer.
            e.Cancel = True
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when adding is allowed and otherwise the message to show. If an error
    ''' occurs, the error is displayed and Nothing is returned, so BeforeSave lets the add continue.
    ''' </summary>
    Private Function CanAddNewFacilities(ByVal Account As Integer) As String

        Try
            Dim Command As New SqlClient.SqlCommand
            Dim Reader As SqlClient.SqlDataReader
            Dim Message As String
            With Command
                .Connection = cnPririnor
                .CommandType = CommandType.Text

                .CommandText = "SELECT ID FROM cmnCustomersInterestFacilities " _
                        & "WHERE (Closed = 0) AND (CustomerInterestID = @Customer)"
                .Parameters.Add("@Customer", Account)

                cnPririnor.Open()
                Reader = .ExecuteReader
                ' Any open facility for the account blocks the add, and the date check is then
                ' skipped.
                If Reader.Read Then

                    If SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Ar Then
                        Message = "التسهيلات القديمة لم تغلق"
                    Else : Message = "التسهيلات القديمة لم تغلق"
                    End If

                End If
                ' The first reader must be closed before the same command runs again on this open
                ' connection.
                Reader.Close()

                If Message Is Nothing Then

                    ' The latest end date of the account's facilities is compared.
                    .CommandText = "SELECT MAX(FacilitiesEndDate) AS EndDate,CustomerInterestID FROM cmnCustomersInterestFacilities " _
                            & "Where (CustomerInterestID = @Customer) " _
                            & "GROUP BY CustomerInterestID"

                    Reader = .ExecuteReader


                    If Reader.Read Then
                        If Reader("CustomerInterestID") = Account Then

                            ' The comparison includes equality. If the latest facility ends on the
                            ' same day the new one begins, the add is rejected. An account with no
                            ' facilities returns no row and passes.
                            If Reader("EndDate") >= dtBeginDate.Value.Date Then

                                If SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Ar Then
                                    Message = "الفترة مستخدمة مسبقاً"
                                Else : Message = "This interval had been used before"
                                End If

                            End If

                        End If
                    End If

                End If
                Reader.Close()

                Return Message
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cnPririnor.Close()
        End Try

    End Function

    Private Sub frmFacilities_BeforeSave(ByRef Cancel As Boolean, ByVal Status As Common.frmDataEntry.RecordState, ByRef mode As Common.frmDataEntry.UpdateMode) Handles MyBase.BeforeSave
        Try

            ' Only inserts and other non-update saves are validated; edits to an existing facility
            ' skip both checks.
            If mode <> frmDataEntry.UpdateMode.Update Then
                Dim Message As String

                ' The end date must fall strictly after the begin date, so a one-day range with
                ' equal dates is refused.
                If dtEndDate.Value.Date <= dtBeginDate.Value.Date Then

                    If SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Ar Then
                        MessageBox.Show("التواريخ خاطئة")
                    Else : MessageBox.Show("Invalid date interval")
                    End If

                    Cancel = True
                    Exit Sub
                End If

                ' The open-facility and overlap check applies only to AddNew.
                If mode = frmDataEntry.UpdateMode.AddNew Then Message = CanAddNewFacilities(Customer_Number)
                If Message IsNot Nothing Then
                    MessageBox.Show(Message)
                    Cancel = True
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#Region "Data Entry Buttons"
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        AddNew()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMe.Click
        SaveData()
    End Sub
#End Region

    ''' <summary>
    ''' The parameter shadows the class field of the same name, so the field keeps the ID from the
    ''' last Reposition.
    ''' </summary>
    Private Sub frmFacilities_PositionChanged(ByVal currentPosition As Integer) Handles MyBase.PositionChanged
        ' The base passes the record's ID; Add is allowed unless the shown record's position is
        ' past the first.
        If BindingContext(dsFacilities, TableName).Position > 0 Then
            btnNew.Enabled = False
        Else : btnNew.Enabled = True
        End If

    End Sub

    Private Sub frmFacilities_NoRecordFound() Handles MyBase.NoRecordFound
        ' A customer with no facilities can still start a first one.
        btnNew.Enabled = True
    End Sub


End Class
