' One chart of accounts (accAccounts) loaded for a date: the tree of nodes and posting accounts with
' each account's balance, credit positive, from the lines of the posted vouchers (header Status 2)
' entered up to that date. A node's balance is the sum of the balances under it.
Public Class clsAccounts

    Private mChart As Integer
    Private mConnection As SqlConnection
    Private mAsOfDate As Date
    Private dtAccounts As DataTable
    Private dsLevels As DataSet
    Private mLevelCount As Integer

    ' Arguments 4 to 17 are the ones the screens pass (separator "/", 1, 0, 0, False, Nothing ...);
    ' the chart is always loaded whole with its balances, and Transaction (argument 9) is the
    ' caller's transaction when the connection holds one.
    Public Sub New(ByVal ChartOfAccount As Integer, ByVal Connection As SqlConnection, ByVal AsOfDate As Date, _
                   Optional ByVal Separator As String = "/", Optional ByVal Option5 As Integer = 1, _
                   Optional ByVal Option6 As Integer = 0, Optional ByVal Option7 As Integer = 0, _
                   Optional ByVal Option8 As Boolean = False, Optional ByVal Transaction As SqlTransaction = Nothing, _
                   Optional ByVal Option10 As Integer = 0, Optional ByVal Option11 As Boolean = False, _
                   Optional ByVal Option12 As Integer = 0, Optional ByVal Option13 As Integer = 0, _
                   Optional ByVal Option14 As Boolean = False, Optional ByVal Option15 As Integer = 0, _
                   Optional ByVal Option16 As Boolean = False, Optional ByVal Option17 As Boolean = False)
        mChart = ChartOfAccount
        mConnection = Connection
        mAsOfDate = AsOfDate.Date
        Load(Transaction)
    End Sub

    ' Columns 0 to 13 are the ones the account browsers rely on: 0 the name, 8 the number.
    Private Sub Load(ByVal Transaction As SqlTransaction)
        Dim cmd As New SqlCommand("SELECT Account, Chart, Parent, IsNode, AccountLevel, Currency, AccountNumber, AccountNo, NameAr, NameEn " & _
                                  "FROM accAccounts WHERE Chart = @Chart ORDER BY AccountNo")
        cmd.Parameters.Add("@Chart", SqlDbType.Int).Value = mChart
        Dim dtRead As DataTable = GetTable(mConnection, cmd, Transaction)

        cmd = New SqlCommand("SELECT accTransactionDetails.Account, SUM(accTransactionDetails.Amount * accTransactionDetails.Sign) AS Balance " & _
                             "FROM accTransactionDetails INNER JOIN accTransactionHeader ON accTransactionDetails.transId = accTransactionHeader.transId " & _
                             "WHERE accTransactionHeader.Status = 2 AND accTransactionHeader.VoucherDate < @NextDay " & _
                             "GROUP BY accTransactionDetails.Account")
        cmd.Parameters.Add("@NextDay", SqlDbType.DateTime).Value = mAsOfDate.AddDays(1)
        Dim dtBalances As DataTable = GetTable(mConnection, cmd, Transaction)

        dtAccounts = New DataTable("Accounts")
        With dtAccounts.Columns
            .Add("AccountName", GetType(String))
            .Add("Account", GetType(Integer))
            .Add("Chart", GetType(Integer))
            .Add("Parent", GetType(Integer))
            .Add("IsNode", GetType(Boolean))
            .Add("AccountLevel", GetType(Integer))
            .Add("Currency", GetType(Integer))
            .Add("AccountNumber", GetType(Integer))
            .Add("AccountNo", GetType(String))
            .Add("NameAr", GetType(String))
            .Add("NameEn", GetType(String))
            .Add("ParentNo", GetType(String))
            .Add("ParentName", GetType(String))
            .Add("Balance", GetType(Double))
        End With
        dtAccounts.PrimaryKey = New DataColumn() {dtAccounts.Columns("Account")}
        mLevelCount = 0
        For Each r As DataRow In dtRead.Rows
            Dim nr As DataRow = dtAccounts.NewRow
            For Each c As DataColumn In dtRead.Columns
                nr(c.ColumnName) = r(c.ColumnName)
            Next
            If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                nr("AccountName") = r("NameAr")
            Else
                nr("AccountName") = r("NameEn")
            End If
            nr("Balance") = 0
            dtAccounts.Rows.Add(nr)
            mLevelCount = Math.Max(mLevelCount, CInt(r("AccountLevel")))
        Next
        For Each r As DataRow In dtBalances.Rows
            Dim acc As DataRow = dtAccounts.Rows.Find(r("Account"))
            If acc IsNot Nothing And Not IsDBNull(r("Balance")) Then acc("Balance") = CDbl(r("Balance"))
        Next
        ' Roll the balances up the tree, deepest level first, and name each account's parent.
        For level As Integer = mLevelCount To 1 Step -1
            For Each acc As DataRow In dtAccounts.Select("AccountLevel = " & level)
                If IsDBNull(acc("Parent")) Then Continue For
                Dim parent As DataRow = dtAccounts.Rows.Find(acc("Parent"))
                If parent Is Nothing Then Continue For
                parent("Balance") = CDbl(parent("Balance")) + CDbl(acc("Balance"))
                acc("ParentNo") = parent("AccountNo")
                acc("ParentName") = parent("AccountName")
            Next
        Next
        dtAccounts.AcceptChanges()
    End Sub

    Private Function FindByNumber(ByVal AccountNumber As String) As DataRow
        Dim number As String = (AccountNumber & "").Trim().Replace("'", "''")
        Dim rows() As DataRow = dtAccounts.Select("AccountNo = '" & number & "'")
        If rows.Length = 0 Then Return Nothing
        Return rows(0)
    End Function

    Private Function FindById(ByVal AccountId As Integer) As DataRow
        Return dtAccounts.Rows.Find(AccountId)
    End Function

    ' The account id of a formatted number ("12/1001"); 0 when the chart has no such account.
    Public Function GetAccountId(ByVal AccountNumber As String, Optional ByVal Option2 As Boolean = False) As Integer
        Dim r As DataRow = FindByNumber(AccountNumber)
        If r Is Nothing Then Return 0
        Return CInt(r("Account"))
    End Function

    Public Function GetAccountName(ByVal AccountId As Integer) As String
        Dim r As DataRow = FindById(AccountId)
        If r Is Nothing Then Return ""
        Return CStr(r("AccountName"))
    End Function

    Public Function GetAccountNumber(ByVal AccountId As Integer) As String
        Dim r As DataRow = FindById(AccountId)
        If r Is Nothing Then Return ""
        Return CStr(r("AccountNo"))
    End Function

    ' Whether a number is a node; an unknown number throws (the screens say "Invalid Account").
    Public Function IsNode(ByVal AccountNumber As String) As Boolean
        Dim r As DataRow = FindByNumber(AccountNumber)
        If r Is Nothing Then Throw New ApplicationException("Invalid Account: " & AccountNumber)
        Return CBool(r("IsNode"))
    End Function

    ' The id of the node of a number; 0 when the number is not a node of the chart.
    Public Function GetNodeId(ByVal NodeNumber As String) As Integer
        Dim r As DataRow = FindByNumber(NodeNumber)
        If r Is Nothing OrElse Not CBool(r("IsNode")) Then Return 0
        Return CInt(r("Account"))
    End Function

    Public Function GetNodeAccountName(ByVal NodeId As Integer) As String
        Return GetAccountName(NodeId)
    End Function

    Public Function GetNodeAccountNumber(ByVal NodeId As Integer) As String
        Return GetAccountNumber(NodeId)
    End Function

    ' The level (1 = top) of an account or node; 0 when unknown.
    Public Function GetNodeLevel(ByVal AccountId As Integer, Optional ByVal Transaction As SqlTransaction = Nothing) As Integer
        Dim r As DataRow = FindById(AccountId)
        If r Is Nothing Then Return 0
        Return CInt(r("AccountLevel"))
    End Function

    ' The number of levels; the deepest level holds the posting accounts.
    Public Function GetLevelCount(Optional ByVal Transaction As SqlTransaction = Nothing) As Integer
        Return mLevelCount
    End Function

    ' One table per level, "level1" .. "levelN", plus an empty "level0" above the top nodes.
    Public Function GetDataset() As DataSet
        If dsLevels Is Nothing Then
            dsLevels = New DataSet
            For level As Integer = 0 To mLevelCount
                Dim dt As DataTable = dtAccounts.Clone()
                dt.TableName = "level" & level
                dt.PrimaryKey = Nothing
                For Each r As DataRow In dtAccounts.Select("AccountLevel = " & level, "AccountNo")
                    dt.ImportRow(r)
                Next
                dsLevels.Tables.Add(dt)
            Next
        End If
        Return dsLevels
    End Function

    ' The accounts of a level with their balances (credit positive) as of the chart's date.
    Public Function GetLevelAcconts(ByVal Level As Integer) As DataTable
        Dim dt As New DataTable("level" & Level)
        dt.Columns.Add("Account", GetType(Integer))
        dt.Columns.Add("Balance", GetType(Double))
        For Each r As DataRow In dtAccounts.Select("AccountLevel = " & Level, "AccountNo")
            dt.Rows.Add(r("Account"), r("Balance"))
        Next
        Return dt
    End Function

End Class
