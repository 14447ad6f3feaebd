' The currencies of cmnCurrencies.
Public Class clsCurrencies

    Public Property Connection As SqlConnection

    ' The currency id of a currency number (clsAccounting.GetCurrencyAccountNumber); 0 when
    ' cmnCurrencies has no such currency.
    Public Function GetCurrencyId(ByVal CurrencyNumber As Integer, Optional ByVal Transaction As SqlTransaction = Nothing, Optional ByVal Option3 As Boolean = False, Optional ByVal Option4 As String = "") As Integer
        Dim cmd As New SqlCommand("SELECT Currency FROM cmnCurrencies WHERE Currency = @Currency")
        cmd.Parameters.Add("@Currency", SqlDbType.Int).Value = CurrencyNumber
        Dim dt As DataTable = GetTable(Connection, cmd, Transaction)
        If dt.Rows.Count = 0 Then Return 0
        Return CInt(dt.Rows(0)(0))
    End Function

End Class
