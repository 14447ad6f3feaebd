' Running commands on a screen's connection inside the caller's transaction, for the Common classes.
' A closed connection is opened for the command and closed again.
Friend Module Database

    ''' <summary>
    ''' Fill opens a closed connection itself and closes it again, so no open or close is done here;
    ''' only the command's connection and transaction are replaced, and its parameters are kept.
    ''' </summary>
    Friend Function GetTable(ByVal Connection As SqlConnection, ByVal cmd As SqlCommand, ByVal Transaction As SqlTransaction) As DataTable
        Dim dt As New DataTable
        cmd.Connection = Connection
        ' SqlClient refuses a command on a connection with a pending local transaction unless that
        ' transaction is set here, so Transaction may be Nothing only when the connection holds
        ' none.
        cmd.Transaction = Transaction
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        Return dt
    End Function

    Friend Function GetScalar(ByVal Connection As SqlConnection, ByVal cmd As SqlCommand, ByVal Transaction As SqlTransaction) As Object
        cmd.Connection = Connection
        cmd.Transaction = Transaction
        ' Only a connection this call opened is closed afterwards, so a caller's open connection
        ' holding the transaction stays open.
        Dim WasClosed As Boolean = Connection.State = ConnectionState.Closed
        If WasClosed Then Connection.Open()
        Try
            Return cmd.ExecuteScalar()
        Finally
            If WasClosed Then Connection.Close()
        End Try
    End Function

    Friend Sub Execute(ByVal Connection As SqlConnection, ByVal cmd As SqlCommand, ByVal Transaction As SqlTransaction)
        cmd.Connection = Connection
        cmd.Transaction = Transaction
        Dim WasClosed As Boolean = Connection.State = ConnectionState.Closed
        If WasClosed Then Connection.Open()
        Try
            cmd.ExecuteNonQuery()
        Finally
            If WasClosed Then Connection.Close()
        End Try
    End Sub

End Module
