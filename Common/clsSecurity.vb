' The user the program runs as: permissions (cmnUserPermissions) and the audit log
' (cmnActionLog, cmnDataLog), written inside the caller's transaction when one is given.
Public Class clsSecurity

    Private mUserId As Integer
    Public Enum OpenClosedDayUserPermissions
        OpenClosedDay = 524288
    End Enum

    Public Enum PermissionTypes
        FullAccess = 1
        UpdatePermission = 2
    End Enum

    Public Enum SystemProcedures
        PostingOnReservedAccounts = 1
    End Enum

    Public Enum Procedures
        AbilityToPostSuspendedAccounts = 1
        EnableBackDateEntries = 524288
    End Enum

    Public Enum PrivilageType
        Post_Transaction = 1
        Normal_User = 2
    End Enum

    Public Sub New(ByVal UserId As Integer, ByVal Connection As SqlConnection)
        mUserId = UserId
        Me.Connection = Connection
    End Sub

    Public Property Connection As SqlConnection

    Public ReadOnly Property UserId() As Integer
        Get
            Return mUserId
        End Get
    End Property

    ' Whether the user holds the permission of a procedure; Message receives the refusal.
    Public Function PassProcedure(ByVal ProcedureId As Integer, ByVal PermissionType As Integer, ByRef Message As String, Optional ByVal SysID As Integer = 0, Optional ByVal Transaction As SqlTransaction = Nothing) As Boolean
        Dim cmd As New SqlCommand("SELECT UserId FROM cmnUserPermissions WHERE UserId = @UserId AND ProcedureId = @ProcedureId AND PermissionType = @PermissionType")
        cmd.Parameters.Add("@UserId", SqlDbType.Int).Value = mUserId
        cmd.Parameters.Add("@ProcedureId", SqlDbType.Int).Value = ProcedureId
        cmd.Parameters.Add("@PermissionType", SqlDbType.Int).Value = PermissionType
        If GetTable(Connection, cmd, Transaction).Rows.Count > 0 Then Return True
        Message = "You have no permission for this operation"
        Return False
    End Function

    ' The same check for a permission level.
    Public Function PassLevel(ByVal Level As Integer, ByVal PermissionType As Integer, ByRef Message As String, ByVal SysID As Integer, ByVal Transaction As SqlTransaction) As Boolean
        Return PassProcedure(Level, PermissionType, Message, SysID, Transaction)
    End Function

    ' Logs that the user did the action of a screen: its Tag, else its name.
    Public Sub AddLogFile(ByVal Screen As Form, ByVal User As clsSecurity, ByVal Transaction As SqlTransaction)
        Dim cmd As New SqlCommand("INSERT INTO cmnActionLog (UserId, LogDate, Action) VALUES (@UserId, @LogDate, @Action)")
        cmd.Parameters.Add("@UserId", SqlDbType.Int).Value = User.UserId
        cmd.Parameters.Add("@LogDate", SqlDbType.DateTime).Value = Now
        cmd.Parameters.Add("@Action", SqlDbType.NVarChar, 128).Value = IIf(Screen.Tag Is Nothing OrElse CStr(Screen.Tag) = "", Screen.Name, Screen.Tag)
        Execute(Connection, cmd, Transaction)
    End Sub

    ' Logs a copy of a row of a table with the operation done on it (0 insert, 1 update); False when it fails.
    Public Function AddEntryLogFile(ByVal UserId As Integer, ByVal TableName As String, ByVal Row As DataRow, ByVal IdColumn As String, ByVal Operation As Integer, ByVal Transaction As SqlTransaction) As Boolean
        Try
            Dim values As New List(Of String)
            For Each col As DataColumn In Row.Table.Columns
                values.Add(col.ColumnName & "=" & Convert.ToString(Row(col)))
            Next
            Dim cmd As New SqlCommand("INSERT INTO cmnDataLog (UserId, LogDate, TableName, RecordId, Operation, RowData) VALUES (@UserId, @LogDate, @TableName, @RecordId, @Operation, @RowData)")
            cmd.Parameters.Add("@UserId", SqlDbType.Int).Value = UserId
            cmd.Parameters.Add("@LogDate", SqlDbType.DateTime).Value = Now
            cmd.Parameters.Add("@TableName", SqlDbType.NVarChar, 64).Value = TableName
            cmd.Parameters.Add("@RecordId", SqlDbType.Int).Value = Row(IdColumn)
            cmd.Parameters.Add("@Operation", SqlDbType.Int).Value = Operation
            cmd.Parameters.Add("@RowData", SqlDbType.NVarChar, -1).Value = String.Join("; ", values.ToArray())
            Execute(Connection, cmd, Transaction)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Logs a copy of the database row of a table whose IdColumn is RecordId.
    Public Function AddDataLogFile(ByVal UserId As Integer, ByVal TableName As String, ByVal RecordId As Integer, ByVal IdColumn As String, ByVal Operation As Integer, ByVal Transaction As SqlTransaction) As Boolean
        Try
            Dim cmd As New SqlCommand("SELECT * FROM " & TableName & " WHERE " & IdColumn & " = @ID")
            cmd.Parameters.Add("@ID", SqlDbType.Int).Value = RecordId
            Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
            Return dt.Rows.Count > 0 AndAlso AddEntryLogFile(UserId, TableName, dt.Rows(0), IdColumn, Operation, Transaction)
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
