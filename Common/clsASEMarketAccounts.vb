' The market account mapping (cmnMarketAccounts, read through the GetMarketAccount procedure): the nodes
' the customers' accounts of each type hang under, and the market's own accounts.
Public Class clsASEMarketAccounts

    ' cmnMarketAccounts.accountType of the customers' account nodes. Margin equals the margin portfolio
    ' type (prtPortfolioTypes, SystemSettings.MarginAccount_Type), which GetLocalAccountNode maps too.
    Public Enum CustomerAccounts
        Margin = 1
        InvestorAccount = 2
    End Enum

    ' cmnMarketAccounts.accountType of the market's own accounts (apart from the codes above).
    Public Enum ASEMarketAccounts
        ASE_MarginFeesIncome = 4
    End Enum

    Public Property Connection As SqlConnection

    ' The customer's account of a type: the account under the type's mapped node whose AccountNumber is
    ' the customer's number (brkCustomers.AccountNumber); 0 when the customer has none. The further
    ' arguments (options of mappings that create the customer's account, which the interest screens
    ' refuse) are accepted and not used.
    Public Function GetCustomerAccount(ByVal Customer As Integer, ByVal AccountType As CustomerAccounts, ByVal Transaction As SqlTransaction, ByVal ParamArray Options() As Object) As Integer
        Dim Node As Integer = GetMappedAccount(AccountType, Transaction)
        Dim cmd As New SqlCommand("SELECT accAccounts.Account FROM accAccounts INNER JOIN brkCustomers ON accAccounts.AccountNumber = brkCustomers.AccountNumber " & _
            "WHERE (brkCustomers.ID = @Customer) AND (accAccounts.Parent = @Node) AND (accAccounts.IsNode = 0)")
        cmd.Parameters.Add("@Customer", SqlDbType.Int).Value = Customer
        cmd.Parameters.Add("@Node", SqlDbType.Int).Value = Node
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 Then Return 0
        Return CInt(dt.Rows(0)("Account"))
    End Function

    ' The market's account of a type on SystemSettings.ASE_Market.
    Public Function GetASEMarketAccount(ByVal AccountType As ASEMarketAccounts, ByVal Transaction As SqlTransaction) As Integer
        Dim Account As Integer = GetMappedAccount(AccountType, Transaction)
        If Account = 0 Then Throw New Exception("Please Perform Account Mapping First")
        Return Account
    End Function

    ' The account GetMarketAccount maps for a type on SystemSettings.ASE_Market; 0 when none is mapped.
    Private Function GetMappedAccount(ByVal AccountType As Integer, ByVal Transaction As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("GetMarketAccount")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@market", SqlDbType.Int).Value = clsCommon.SystemSettings.ASE_Market
        cmd.Parameters.Add("@accountType", SqlDbType.Int).Value = AccountType
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("Account")) Then Return 0
        Return CInt(dt.Rows(0)("Account"))
    End Function

End Class
