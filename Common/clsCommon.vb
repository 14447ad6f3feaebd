Imports System.Configuration

' Shared settings and helpers of the screens.
Public Class clsCommon

    Public Shared SystemSettings As New clsSystemSettings

    Public Enum FuturesSystemTypes
        FuturesHoldingFund = 0
        FuturesPortfolio = 1
    End Enum

    ' accTransactionHeader.ReferenceType of the interest vouchers.
    Public Enum InteresrReferenceType
        InterestTransaction = 102
        Final = 103
        DebitInterestDeferral = 104
        CreditInterestDeferral = 105
        ExcessFeeDeferral = 106
        DebitInterestDeferralReversing = 107
        CreditInterestDeferralReversing = 108
        ExcessFeeDeferralReversing = 109
        DebitInterestCorrection = 110
        CreditInterestCorrection = 111
        ExcessFeeCorrection = 112
    End Enum

    ' accTransactionHeader.SysID of the interest vouchers.
    Public Enum VoucherHeaderField
        Interest = 101
    End Enum

    ' The side of a customer's voucher line: Debit is the credit column (+1), Cridet the debit column (-1).
    Public Enum Sign
        Cancel = 0
        Debit = 1
        Cridet = -1
    End Enum

    Public Enum CurrentStatus
        ClosedDay = 2
    End Enum

    ' accSuspendedAccounts.SuspensionType codes.
    Public Enum SuspendedAccountsTypes
        Closed = 1
        Freezed = 2
        Suspended = 3
    End Enum

    Public Property Connection As SqlConnection

    ' The connection string of the start's App.config, swapped and given the password as the screens do.
    Public Shared Function ConnectionString() As String
        Dim cs As String = ConfigurationManager.AppSettings("cnPririnor.ConnectionString")
        If SystemSettings.HasRelatedDataBases And SystemSettings.ExtraAccountingDataConnection <> "" Then
            cs = SystemSettings.ExtraAccountingDataConnection
        End If
        Return cs & ";password=" & SystemSettings.DataSourcePassword
    End Function

    ' Loads the settings once at start: App.config, the settings row and the business date.
    Public Shared Sub LoadSystemSettings()
        Dim s As New clsSystemSettings
        Dim config As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        s.DataSourcePassword = config("DataSourcePassword") & ""
        s.HasRelatedDataBases = config("HasRelatedDataBases") = "true"
        s.ExtraAccountingDataConnection = config("ExtraAccountingDataConnection") & ""
        SystemSettings = s
        Using cn As New SqlConnection(ConnectionString())
            cn.Open()
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("SELECT * FROM cmnSystemSettings", cn)
            da.Fill(dt)
            For Each col As DataColumn In dt.Columns
                Dim f As Reflection.FieldInfo = GetType(clsSystemSettings).GetField(col.ColumnName)
                If f IsNot Nothing And Not IsDBNull(dt.Rows(0)(col)) Then
                    If f.FieldType.IsEnum Then
                        f.SetValue(s, [Enum].ToObject(f.FieldType, dt.Rows(0)(col)))
                    Else
                        f.SetValue(s, Convert.ChangeType(dt.Rows(0)(col), f.FieldType))
                    End If
                End If
            Next
            Dim cmd As New SqlCommand("SELECT MAX(SystemDate) FROM cmnSystemDays", cn)
            s.CurrentDate = CDate(cmd.ExecuteScalar()).Date
        End Using
    End Sub

    ' The status of a business day: 1 open, 2 closed (read only); 0 when the day is not in cmnSystemDays.
    Public Function GetSystemCurrentStatus(ByVal ForDate As Date, Optional ByVal Transaction As SqlTransaction = Nothing) As Integer
        Dim cmd As New SqlCommand("SELECT Status FROM cmnSystemDays WHERE SystemDate = @Date")
        cmd.Parameters.Add("@Date", SqlDbType.DateTime).Value = ForDate.Date
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 Then Return 0
        Return CInt(dt.Rows(0)(0))
    End Function

    ' An empty table with the columns of a database table; identity columns come back AutoIncrement.
    Public Function GetTableSchema(ByVal TableName As String, Optional ByVal Transaction As SqlTransaction = Nothing) As DataTable
        Dim dt As New DataTable(TableName)
        Dim cmd As New SqlCommand("SELECT * FROM " & TableName, Connection, Transaction)
        Dim da As New SqlDataAdapter(cmd)
        da.FillSchema(dt, SchemaType.Source)
        Return dt
    End Function

    ' The node account that the market account mapping gives for an account type of a market.
    Public Function GetLocalAccountNode(ByVal AccountType As Integer, ByVal MarketID As Integer, ByVal Transaction As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("GetMarketAccount")
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@market", SqlDbType.Int).Value = MarketID
        cmd.Parameters.Add("@accountType", SqlDbType.Int).Value = AccountType
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 Then Return 0
        Return CInt(dt.Rows(0)("Account"))
    End Function

    ' Whether a parent node is the node of a futures portfolio type.
    Public Function IsFutursPortfolioType(ByVal ParentNode As Integer, ByVal Transaction As SqlTransaction, ByVal CheckNode As Boolean) As Boolean
        Dim cmd As New SqlCommand("SELECT PorfolioType FROM prtPortfolioTypes WHERE Node = @Node AND IsFutures = 1")
        cmd.Parameters.Add("@Node", SqlDbType.Int).Value = ParentNode
        Return GetTable(Connection, cmd, Transaction).Rows.Count > 0
    End Function

    ' Key filter of the number boxes: True lets the key through. Digits and control keys always
    ' pass; with AllowDecimal one decimal point may be typed.
    Public Function CheckNumbersKey(ByVal KeyChar As Char, ByVal AllowDecimal As Boolean, Optional ByVal CurrentText As String = "") As Boolean
        If Char.IsDigit(KeyChar) Or Char.IsControl(KeyChar) Then Return True
        Return AllowDecimal And KeyChar = "."c And InStr(CurrentText, ".") = 0
    End Function

    ' Key filter of the account boxes: digits, control keys and the account separator.
    Public Function CheckAccountKey(ByVal KeyChar As Char, ByVal CurrentText As String) As Boolean
        If Char.IsDigit(KeyChar) Or Char.IsControl(KeyChar) Then Return True
        Return KeyChar.ToString() = SystemSettings.AccountSeperator
    End Function

End Class
