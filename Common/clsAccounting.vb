' The voucher engine the posting screens call inside their own transaction: numbering, headers
' (accTransactionHeader), lines (accTransactionDetails: Amount >= 0, Sign +1 credit / -1 debit),
' posting (header Status 2) with the check of suspended, frozen and closed accounts
' (accSuspendedAccounts), and the currency helpers (cmnCurrencies, cmnCurrencyRates).
Public Class clsAccounting

    Private mChartOfAccounts As clsAccounts
    Private mAccountLength As Integer
    ''' <summary>
    ''' Defaults to "/", the separator of formatted account numbers such as "12/1001"; here it is
    ''' only stored and returned.
    ''' </summary>
    Private mAccountSeperator As String = "/"
    ''' <summary>
    ''' Zero or less leaves descriptions uncut in Memo.
    ''' </summary>
    Private mMemoLength As Integer

    Public Enum SystemStates
        ClosedDay = 2
    End Enum

    ' accTransactionHeader.VoucherType (accVoucherTypes).
    Public Enum VoucherTypes
        Journal = 3
        AutoVoucher = 4
        ''' <summary>
        ''' Shares 4 with AutoVoucher, so a header stored with 4 matches either name, and
        ''' GetVoucherNumber numbers both in one sequence.
        ''' </summary>
        InterestVoucher = 4
        AutoEntry = 5
        AutoMarginInterstFees = 6
    End Enum

    ' accTransactionHeader.Status.
    Public Enum VoucherStatus
        ''' <summary>
        ''' UnderPosting and Posted share 2, the value PostAccountingTrans writes and the only
        ''' status clsAccounts.Load sums into balances, so a voucher counts in balances once posted.
        ''' </summary>
        Saved = 0
        UnPosted = 1
        UnderPosting = 2
        Posted = 2
    End Enum

    Public Enum PostingLinks
        PostingHeaderVoucher = 2
    End Enum

    Public Enum VoucherModes
        Posting = 2
    End Enum

    ' accSuspendedAccounts.SuspensionType, under the names each screen uses (see clsCommon.SuspendedAccountsTypes).
    Public Enum AccountStatus
        ''' <summary>
        ''' Same column as SuspensionTypes, SuspensionTypeEnum and Suspension below; the values are
        ''' what count, and the names given to 2 and 3 differ between these enums.
        ''' </summary>
        ClosedAccount = 1
        FreezedAccount = 2
        ReservedAccount = 3
    End Enum

    Public Enum SuspensionTypes
        ClosedAccounts = 1
        SuspendedAccounts = 2
        FrozenAccounts = 3
    End Enum

    ''' <summary>
    ''' CheckSuspendedAccount treats Temporary_Suspension (3) as the one-way type and filters it by
    ''' side; rows of any other type block a line on both sides.
    ''' </summary>
    Public Enum SuspensionTypeEnum
        Closed_Account = 1
        Freeze_Account = 2
        Temporary_Suspension = 3
    End Enum

    Public Enum Suspension
        Close = 1
        Freeze = 2
        SuspendOneWay = 3
    End Enum

    ' The side of a line a one-way suspension is checked for: the line's Sign.
    Public Enum SuspensionSign
        ''' <summary>
        ''' Only the value matters: PostAccountingTrans casts each line's stored Sign to this type
        ''' and CheckSuspendedAccount compares it with BlockedSign, so 1 here is the stored sign
        ''' that Cridet returns.
        ''' </summary>
        Debit = 1
        DrSuspension = 1
        Credit = -1
        CrSuspension = -1
        Dept = -1
    End Enum

    ''' <summary>
    ''' Same values as Cridet and Debit below and as accTransactionDetails.Sign.
    ''' </summary>
    Public Enum VoucherSigns
        None = 0
        Credit = 1
        Debit = -1
    End Enum

    ' accTransactionHeader.ReferenceType of the correction vouchers (= clsCommon.InteresrReferenceType).
    Public Enum VoucherReferences
        CustomerDebitIntCorrection = 110
        CustomerCreditIntCorrection = 111
        CustomerCreditExcessFeeCorrection = 112
    End Enum

    ' cmnCurrencyRates.RateType.
    Public Enum ConversionRateType
        ''' <summary>
        ''' Passed to cmnCurrencyRates.RateType by GetConversionRate.
        ''' </summary>
        Defined = 1
    End Enum

    ' accTransactionHeader.ReferenceType of the margin-interest rebate vouchers.
    Public Enum AccountingTransactionTypes
        MarginInterstFees = 120
    End Enum

    ''' <summary>
    ''' Every query of the class runs on this connection, so it must be set before any call and must
    ''' be the connection the caller's transaction belongs to.
    ''' </summary>
    Public Property Connection As SqlConnection

    Public Property ChartOfAccounts() As clsAccounts
        Get
            Return mChartOfAccounts
        End Get
        Set(ByVal Value As clsAccounts)
            mChartOfAccounts = Value
        End Set
    End Property

    Public Property AccountLength() As Integer
        Get
            Return mAccountLength
        End Get
        Set(ByVal Value As Integer)
            mAccountLength = Value
        End Set
    End Property

    Public Property AccountSeperator() As String
        Get
            Return mAccountSeperator
        End Get
        Set(ByVal Value As String)
            mAccountSeperator = Value
        End Set
    End Property

    ' When set, line and header descriptions are cut to this length.
    Public Property MemoLength() As Integer
        Get
            Return mMemoLength
        End Get
        Set(ByVal Value As Integer)
            mMemoLength = Value
        End Set
    End Property

    ''' <summary>
    ''' Line sign of a credit, +1, as stored in accTransactionDetails.Sign and counted positive in
    ''' clsAccounts balances.
    ''' </summary>
    Public ReadOnly Property Cridet() As Short
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Line sign of a debit, -1; in a balanced voucher the credits and debits cancel in
    ''' PostAccountingTrans.
    ''' </summary>
    Public ReadOnly Property Debit() As Short
        Get
            Return -1
        End Get
    End Property

    ' ---- running commands on Connection inside the caller's transaction ----

    Private Function Memo(ByVal Text As String) As String
        ' Appending "" turns Nothing into an empty string, so Length below cannot fail on a
        ' missing description.
        Text = Text & ""
        ' Example: MemoLength 10 cuts "Margin interest rebate" to "Margin int"; with MemoLength 0
        ' the text stays whole.
        If mMemoLength > 0 And Text.Length > mMemoLength Then Return Text.Substring(0, mMemoLength)
        Return Text
    End Function

    ' ---- vouchers ----

    ' The next number of a voucher type in a chart and year.
    Public Function GetVoucherNumber(ByVal VoucherType As Integer, ByVal ChartOfAccount As Integer, ByVal Year As Integer, ByVal VoucherDate As Date, ByVal Transaction As SqlTransaction, Optional ByVal Option6 As Integer = 0) As Integer
        ' ISNULL makes the first voucher of a type, chart and year number 1; otherwise the highest
        ' number plus one, so gaps below the highest number are not filled.
        Dim cmd As New SqlCommand("SELECT ISNULL(MAX(VoucherNumber), 0) + 1 FROM accTransactionHeader " & _
                                  "WHERE VoucherType = @VoucherType AND chartOfAccounts = @Chart AND VoucherDate >= @From AND VoucherDate < @To")
        cmd.Parameters.Add("@VoucherType", SqlDbType.Int).Value = VoucherType
        cmd.Parameters.Add("@Chart", SqlDbType.Int).Value = ChartOfAccount
        cmd.Parameters.Add("@From", SqlDbType.DateTime).Value = New Date(Year, 1, 1)
        ' Half-open year range: From is 1 January of Year and To is 1 January of the next year, so
        ' times late on 31 December still fall in Year.
        cmd.Parameters.Add("@To", SqlDbType.DateTime).Value = New Date(Year + 1, 1, 1)
        Return CInt(GetScalar(Connection, cmd, Transaction))
    End Function

    ' Writes a voucher header and returns its transId. A number already taken in the type, chart
    ' and year (or 0) is replaced by the next free one; GetTransVoucherNumber reads the number kept.
    Public Function AddTransactionHeader(ByVal VoucherDate As Date, ByVal VoucherType As Integer, ByVal VoucherNumber As Integer, ByVal DueDate As Date, ByVal SysID As Integer, ByVal DescriptionAr As String, ByVal DescriptionEn As String, ByVal Status As Integer, ByVal ChartOfAccounts As Integer, ByVal VoucherReference As Integer, ByVal ReferenceType As Integer, ByVal Transaction As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM accTransactionHeader WHERE VoucherType = @VoucherType AND chartOfAccounts = @Chart " & _
                                  "AND VoucherNumber = @Number AND VoucherDate >= @From AND VoucherDate < @To")
        cmd.Parameters.Add("@VoucherType", SqlDbType.Int).Value = VoucherType
        cmd.Parameters.Add("@Chart", SqlDbType.Int).Value = ChartOfAccounts
        cmd.Parameters.Add("@Number", SqlDbType.Int).Value = VoucherNumber
        cmd.Parameters.Add("@From", SqlDbType.DateTime).Value = New Date(VoucherDate.Year, 1, 1)
        cmd.Parameters.Add("@To", SqlDbType.DateTime).Value = New Date(VoucherDate.Year + 1, 1, 1)
        ' OrElse skips the count query for 0 or negative numbers. Example: 17 requested but
        ' already in that year gives count 1, so the next free number is used, 42 when 41 is the
        ' highest.
        If VoucherNumber <= 0 OrElse CInt(GetScalar(Connection, cmd, Transaction)) > 0 Then
            VoucherNumber = GetVoucherNumber(VoucherType, ChartOfAccounts, VoucherDate.Year, VoucherDate, Transaction)
        End If

        ' SCOPE_IDENTITY in the same batch returns this insert's identity, not one from a trigger;
        ' the INSERT yields no result set, so GetScalar returns that value as a decimal for CInt.
        cmd = New SqlCommand("INSERT INTO accTransactionHeader (VoucherDate, VoucherType, VoucherNumber, DueDate, SysID, Description, DescriptionEn, VoucherReference, Status, ReferenceType, chartOfAccounts) " & _
                             "VALUES (@VoucherDate, @VoucherType, @VoucherNumber, @DueDate, @SysID, @Description, @DescriptionEn, @VoucherReference, @Status, @ReferenceType, @Chart) " & _
                             "SELECT SCOPE_IDENTITY()")
        ' Times are dropped so the stored voucher and due dates are whole days.
        cmd.Parameters.Add("@VoucherDate", SqlDbType.DateTime).Value = VoucherDate.Date
        cmd.Parameters.Add("@VoucherType", SqlDbType.Int).Value = VoucherType
        cmd.Parameters.Add("@VoucherNumber", SqlDbType.Int).Value = VoucherNumber
        cmd.Parameters.Add("@DueDate", SqlDbType.DateTime).Value = DueDate.Date
        cmd.Parameters.Add("@SysID", SqlDbType.Int).Value = SysID
        cmd.Parameters.Add("@Description", SqlDbType.NVarChar, 500).Value = Memo(DescriptionAr)
        cmd.Parameters.Add("@DescriptionEn", SqlDbType.NVarChar, 500).Value = Memo(DescriptionEn)
        cmd.Parameters.Add("@VoucherReference", SqlDbType.Int).Value = VoucherReference
        cmd.Parameters.Add("@Status", SqlDbType.Int).Value = Status
        cmd.Parameters.Add("@ReferenceType", SqlDbType.Int).Value = ReferenceType
        cmd.Parameters.Add("@Chart", SqlDbType.Int).Value = ChartOfAccounts
        Return CInt(GetScalar(Connection, cmd, Transaction))
    End Function

    ' The number stored on a voucher header; 0 when there is no such voucher.
    Public Function GetTransVoucherNumber(ByVal TransId As Integer, ByVal Transaction As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("SELECT VoucherNumber FROM accTransactionHeader WHERE transId = @TransId")
        cmd.Parameters.Add("@TransId", SqlDbType.Int).Value = TransId
        Dim value As Object = GetScalar(Connection, cmd, Transaction)
        ' ExecuteScalar gives Nothing when no header has the id, and DBNull when its number is
        ' null.
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        Return CInt(value)
    End Function

    ' Writes a voucher line and returns its ID. The account must be a posting account of the chart;
    ' the amount is rounded to the digits of the account's currency.
    Public Function AddTransactionDetail(ByVal TransId As Integer, ByVal Amount As Double, ByVal Sign As Short, ByVal DescriptionAr As String, ByVal DescriptionEn As String, ByVal Account As Integer, ByVal CurrencyConversionRate As Double, ByVal Transaction As SqlTransaction) As Integer
        Dim cmd As New SqlCommand("SELECT accAccounts.IsNode, accAccounts.AccountNo, cmnCurrencies.NumberOfDigits FROM accAccounts " & _
                                  "LEFT JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency WHERE accAccounts.Account = @Account")
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        ' An unknown account stops with an exception before anything is written for the line;
        ' rolling back the caller's transaction is left to the caller.
        If dt.Rows.Count = 0 Then Throw New ApplicationException("Invalid Account: " & Account)
        ' In clsAccounts a node's balance is the sum of the balances beneath it, so lines must go
        ' to posting accounts.
        If CBool(dt.Rows(0)("IsNode")) Then Throw New ApplicationException("The account " & dt.Rows(0)("AccountNo") & " is a node and takes no postings")
        Dim digits As Integer = clsCommon.SystemSettings.Curr_Degits
        ' The LEFT JOIN yields DBNull digits for an account without a currency row, and then the
        ' system's Curr_Degits applies.
        If Not IsDBNull(dt.Rows(0)("NumberOfDigits")) Then digits = CInt(dt.Rows(0)("NumberOfDigits"))

        cmd = New SqlCommand("INSERT INTO accTransactionDetails (transId, Amount, Sign, DESCRIPTION, DESCRIPTIONEn, Account, CurrencyConversionRate) " & _
                             "VALUES (@TransId, @Amount, @Sign, @Description, @DescriptionEn, @Account, @Rate) SELECT SCOPE_IDENTITY()")
        cmd.Parameters.Add("@TransId", SqlDbType.Int).Value = TransId
        ' Example: with 3 digits 12.34567 becomes 12.346; Math.Round sends halves to the even
        ' digit by default, so 2.5 with 0 digits becomes 2.
        cmd.Parameters.Add("@Amount", SqlDbType.Float).Value = Math.Round(Amount, digits)
        cmd.Parameters.Add("@Sign", SqlDbType.SmallInt).Value = Sign
        cmd.Parameters.Add("@Description", SqlDbType.NVarChar, 500).Value = Memo(DescriptionAr)
        cmd.Parameters.Add("@DescriptionEn", SqlDbType.NVarChar, 500).Value = Memo(DescriptionEn)
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        ' Each line keeps its own rate; PostAccountingTrans multiplies by it to test the balance
        ' in local currency.
        cmd.Parameters.Add("@Rate", SqlDbType.Float).Value = CurrencyConversionRate
        Return CInt(GetScalar(Connection, cmd, Transaction))
    End Function

    ' The empty table PostAccountingTrans appends the blocked lines to.
    Public Function GetSuspendedAccountsSchema() As DataTable
        ' Column names and types must match what PostAccountingTrans writes into each row, or
        ' adding a blocked line fails.
        Dim dt As New DataTable("SuspendedAccounts")
        dt.Columns.Add("transId", GetType(Integer))
        dt.Columns.Add("Account", GetType(Integer))
        dt.Columns.Add("AccountNumber", GetType(String))
        dt.Columns.Add("AccountName", GetType(String))
        dt.Columns.Add("Amount", GetType(Double))
        dt.Columns.Add("Sign", GetType(Short))
        dt.Columns.Add("suspensionTypeCode", GetType(Integer))
        Return dt
    End Function

    ' The suspensions that apply to a line on Account with the given Side (the line's Sign): closed
    ' and frozen accounts on either side, one-way suspensions on the side they block. Empty = free.
    Public Function CheckSuspendedAccount(ByVal Account As Integer, ByVal VoucherType As Integer, ByVal Amount As Double, ByVal Side As SuspensionSign, ByVal Transaction As SqlTransaction) As DataTable
        ' Rows of a type other than 3 always match; a one-way row matches only when its
        ' BlockedSign is 0 (both sides) or equals Side. Example: a type-3 row with BlockedSign -1
        ' blocks a line with Sign -1 and lets a line with Sign 1 pass.
        Dim cmd As New SqlCommand("SELECT Account, SuspensionType AS suspensionTypeCode, BlockedSign FROM accSuspendedAccounts " & _
                                  "WHERE Account = @Account AND (SuspensionType <> @OneWay OR BlockedSign = 0 OR BlockedSign = @Side)")
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        cmd.Parameters.Add("@OneWay", SqlDbType.Int).Value = CInt(SuspensionTypeEnum.Temporary_Suspension)
        cmd.Parameters.Add("@Side", SqlDbType.Int).Value = CInt(Side)
        Return GetTable(Connection, cmd, Transaction)
    End Function

    ' Posts a voucher (header Status 2). False when it does not exist or its lines do not balance
    ' (sum of Amount * Sign * CurrencyConversionRate, rounded to the local currency's digits).
    ' Lines on closed, frozen or suspended accounts are appended to Suspended and the posting goes
    ' ahead: the caller decides whether to keep it.
    Public Function PostAccountingTrans(ByVal TransId As Integer, ByVal Mode As Integer, ByVal Suspended As DataTable, ByVal Transaction As SqlTransaction, Optional ByVal Option5 As Boolean = True, Optional ByVal Option6 As Object = Nothing, Optional ByVal Option7 As Boolean = False) As Boolean
        Dim cmd As New SqlCommand("SELECT transId FROM accTransactionHeader WHERE transId = @TransId")
        cmd.Parameters.Add("@TransId", SqlDbType.Int).Value = TransId
        ' A missing voucher returns before anything is written.
        If GetTable(Connection, cmd, Transaction).Rows.Count = 0 Then Return False

        ' The LEFT JOIN keeps lines whose account row is missing, with DBNull number and names.
        cmd = New SqlCommand("SELECT accTransactionDetails.Account, accTransactionDetails.Amount, accTransactionDetails.Sign, accTransactionDetails.CurrencyConversionRate, " & _
                             "accAccounts.AccountNo, accAccounts.NameAr, accAccounts.NameEn FROM accTransactionDetails " & _
                             "LEFT JOIN accAccounts ON accTransactionDetails.Account = accAccounts.Account WHERE accTransactionDetails.transId = @TransId")
        cmd.Parameters.Add("@TransId", SqlDbType.Int).Value = TransId
        Dim lines As DataTable = GetTable(Connection, cmd, Transaction)
        Dim total As Double = 0
        For Each line As DataRow In lines.Rows
            ' Example: a credit of 100 at rate 1 gives +100 and a debit of 50 at rate 2 gives
            ' -100, so the total is 0 and the voucher balances in local currency.
            total += CDbl(line("Amount")) * CInt(line("Sign")) * CDbl(line("CurrencyConversionRate"))
        Next
        ' Rounding absorbs floating-point remainders of the products: with 2 digits, a leftover of
        ' 0.004 counts as balanced. An unbalanced voucher keeps its status.
        If Math.Round(total, clsCommon.SystemSettings.Curr_Degits) <> 0 Then Return False

        For Each line As DataRow In lines.Rows
            ' Each line is checked for the side its own Sign is on, and the check runs before the
            ' Nothing test below.
            Dim blocks As DataTable = CheckSuspendedAccount(CInt(line("Account")), 0, CDbl(line("Amount")), CType(CInt(line("Sign")), SuspensionSign), Transaction)
            ' With no table to collect into, blocked lines go unreported and the posting proceeds
            ' just the same.
            If Suspended Is Nothing Then Continue For
            ' One row is added per matching suspension, so a line on an account with two
            ' suspension rows appears twice.
            For Each block As DataRow In blocks.Rows
                Dim r As DataRow = Suspended.NewRow
                r("transId") = TransId
                r("Account") = line("Account")
                r("AccountNumber") = line("AccountNo")
                ' The account name follows the user's language, as in clsAccounts.Load.
                If clsCommon.SystemSettings.CurentLanguage = Utilities.clsLanguage.Language.Arabic Then
                    r("AccountName") = line("NameAr")
                Else
                    r("AccountName") = line("NameEn")
                End If
                r("Amount") = line("Amount")
                r("Sign") = line("Sign")
                r("suspensionTypeCode") = block("suspensionTypeCode")
                Suspended.Rows.Add(r)
            Next
        Next

        ' Reached only by an existing, balanced voucher; GetScalar just runs the UPDATE, and its
        ' result is ignored.
        cmd = New SqlCommand("UPDATE accTransactionHeader SET Status = @Status WHERE transId = @TransId")
        cmd.Parameters.Add("@Status", SqlDbType.Int).Value = CInt(VoucherStatus.Posted)
        cmd.Parameters.Add("@TransId", SqlDbType.Int).Value = TransId
        GetScalar(Connection, cmd, Transaction)
        Return True
    End Function

    ' ---- currencies ----

    Private Function GetAccountRow(ByVal Account As Integer, ByVal Transaction As SqlTransaction) As DataRow
        ' Shared by GetAccountCurrency and GetCurrencySymbol: Nothing for an unknown account, and
        ' DBNull fields for an account without a currency row.
        Dim cmd As New SqlCommand("SELECT accAccounts.Currency, cmnCurrencies.Symbol FROM accAccounts " & _
                                  "LEFT JOIN cmnCurrencies ON accAccounts.Currency = cmnCurrencies.Currency WHERE accAccounts.Account = @Account")
        cmd.Parameters.Add("@Account", SqlDbType.Int).Value = Account
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ' The currency (cmnCurrencies.Currency) of an account; 0 when unknown.
    Public Function GetAccountCurrency(ByVal Account As Integer, Optional ByVal Transaction As SqlTransaction = Nothing) As Integer
        Dim r As DataRow = GetAccountRow(Account, Transaction)
        If r Is Nothing OrElse IsDBNull(r("Currency")) Then Return 0
        Return CInt(r("Currency"))
    End Function

    ' The currency number of an account, for clsCurrencies.GetCurrencyId.
    Public Function GetCurrencyAccountNumber(ByVal Account As Integer, Optional ByVal Transaction As SqlTransaction = Nothing, Optional ByRef ErrorText As String = "") As Integer
        ' The same value as GetAccountCurrency, the account's Currency column, with 0 when
        ' unknown.
        Return GetAccountCurrency(Account, Transaction)
    End Function

    Public Function GetCurrencySymbol(ByVal Account As Integer, Optional ByVal Transaction As SqlTransaction = Nothing, Optional ByVal Option3 As Boolean = False) As String
        Dim r As DataRow = GetAccountRow(Account, Transaction)
        ' An empty string when the account is unknown or its currency has no symbol.
        If r Is Nothing OrElse IsDBNull(r("Symbol")) Then Return ""
        Return CStr(r("Symbol"))
    End Function

    ' The decimals amounts of a currency are rounded to; the system's digits for an unknown currency.
    Public Function GetCurrencyDigits(ByVal Currency As Integer, Optional ByVal Transaction As SqlTransaction = Nothing) As Integer
        Dim cmd As New SqlCommand("SELECT NumberOfDigits FROM cmnCurrencies WHERE Currency = @Currency")
        cmd.Parameters.Add("@Currency", SqlDbType.Int).Value = Currency
        Dim value As Object = GetScalar(Connection, cmd, Transaction)
        ' Unknown currencies fall back to Curr_Degits, the same fallback AddTransactionDetail
        ' uses.
        If value Is Nothing OrElse IsDBNull(value) Then Return clsCommon.SystemSettings.Curr_Degits
        Return CInt(value)
    End Function

    ' The rate of a currency to the local currency on a date: the latest rate of the type on or before
    ' the date in cmnCurrencyRates, else the currency's MidConversionRate (1 for the local currency).
    Public Function GetConversionRate(ByVal Currency As Integer, ByVal RateType As ConversionRateType, ByVal RateDate As Date, Optional ByVal Transaction As SqlTransaction = Nothing) As Double
        ' Example: with rates of the type entered on the 1st and 5th of a month, a request for the
        ' 4th returns the 1st's rate, and a request for the 5th returns the 5th's rate whatever
        ' its hour.
        Dim cmd As New SqlCommand("SELECT TOP 1 Rate FROM cmnCurrencyRates WHERE Currency = @Currency AND RateType = @RateType AND RateDate < @NextDay ORDER BY RateDate DESC")
        cmd.Parameters.Add("@Currency", SqlDbType.Int).Value = Currency
        cmd.Parameters.Add("@RateType", SqlDbType.Int).Value = CInt(RateType)
        ' Midnight of the next day as an exclusive bound takes in rates stored with a time on
        ' RateDate.
        cmd.Parameters.Add("@NextDay", SqlDbType.DateTime).Value = RateDate.Date.AddDays(1)
        Dim value As Object = GetScalar(Connection, cmd, Transaction)
        If value IsNot Nothing AndAlso Not IsDBNull(value) Then Return CDbl(value)
        cmd = New SqlCommand("SELECT MidConversionRate FROM cmnCurrencies WHERE Currency = @Currency")
        cmd.Parameters.Add("@Currency", SqlDbType.Int).Value = Currency
        value = GetScalar(Connection, cmd, Transaction)
        ' An unknown currency also gets 1, so its amounts pass through unconverted.
        If value Is Nothing OrElse IsDBNull(value) Then Return 1
        Return CDbl(value)
    End Function

End Class
