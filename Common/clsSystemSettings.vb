' The settings every screen reads through clsCommon.SystemSettings. The connection settings come
' from the start's App.config, the business settings from the cmnSystemSettings row (a column
' fills the field of the same name) and CurrentDate from the day-status table cmnSystemDays.
Public Class clsSystemSettings
    Public HasRelatedDataBases As Boolean
    Public ExtraAccountingDataConnection As String = ""
    Public DataSourcePassword As String = ""
    Public CurrentDate As Date
    Public CurentLanguage As Utilities.clsLanguage.Language
    Public DefaultChartOfAccount As Integer
    Public AccountSeperator As String = "/"
    Public AccountLength As Integer
    Public Curr_Degits As Integer
    Public ASE_Market As Integer
    Public MarginInterestType As clsMargin.MarginInterestMode
    Public MarginInterestByVolume As Boolean
    Public DontChangeAllMarginInterest As Boolean
    Public HasFuturesSystem As Boolean
    Public FuturesSystemType As clsCommon.FuturesSystemTypes
    Public DontPostInterestFirstCalculation As Boolean
    Public CanOpenClosedDay As Boolean
    Public BackDatedEntriesOnlyForInternationalTrs As Boolean
    Public HasNoteVoucherType As Boolean
    Public CheckEndOfPeriod_DB_Balance_Posting As Boolean
    Public CheckEndOfPeriod_CR_Balance_Posting As Boolean
    Public Interest_CheckVoucherBalance As Boolean
    Public UseHistoricalInterestRate As Boolean
    Public MarginAccount_Type As Integer
    Public DefaultMarketID As Integer
    Public MemoLength As Integer
    Public Firm As String = ""
    Public FirmEn As String = ""
End Class
