Imports System.Configuration
Imports System.Diagnostics
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the SQL Server stand-in at the port of the tests' App.config with a fresh database from
' db/ and loads the settings as the start does. One database per test class, one at a time.
Public Class DatabaseFixture
    Implements IDisposable

    Public Shared ReadOnly Root As String = FindRoot()
    Private ReadOnly Server As Process
    Public ReadOnly CurrentUser As Common.clsSecurity

    Public Sub New()
        ' The port of the connection string in App.config, as the screens read it.
        Dim builder As New SqlClient.SqlConnectionStringBuilder(ConfigurationManager.AppSettings("cnPririnor.ConnectionString"))
        Dim port As String = builder.DataSource.Split(","c)(1)
        Dim dll As String = Path.Combine(Root, "stubs", "SqlServer", "bin", "Release", "net10.0", "SqlServer.dll")
        Dim psi As New ProcessStartInfo("dotnet", String.Format("""{0}"" {1} ""{2}"" ""{3}""", dll, port, Path.Combine(Root, "db", "Interest.sql"), Path.Combine(Root, "db", "Seed.sql")))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Server = Process.Start(psi)
        Try
            Dim line As String = Server.StandardOutput.ReadLine()
            If line Is Nothing OrElse Not line.StartsWith("listening") Then Throw New Exception("The SQL Server stand-in did not start: " & line)
            Common.clsCommon.LoadSystemSettings()
            CurrentUser = User(1)
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ' The seed user 1 holds every permission, user 2 none.
    Public Function User(ByVal UserId As Integer) As Common.clsSecurity
        Return New Common.clsSecurity(UserId, NewConnection())
    End Function

    Public Function NewConnection() As SqlClient.SqlConnection
        Return New SqlClient.SqlConnection(Common.clsCommon.ConnectionString())
    End Function

    ' Runs a query on a fresh connection and returns its rows.
    Public Function Query(ByVal sql As String, ParamArray values() As Object) As DataTable
        Using cn As SqlClient.SqlConnection = NewConnection()
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            Return dt
        End Using
    End Function

    Private Shared Function FindRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(dir, "Interest.sln"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return dir
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlClient.SqlConnection.ClearAllPools()
        If Not Server.HasExited Then Server.Kill()
        Server.WaitForExit()
    End Sub

End Class
