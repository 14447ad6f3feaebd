Option Strict Off
Option Explicit On

Partial Public Class dsReports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class cmnInternationalInvoicesPrintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDealReference As Global.System.Data.DataColumn
        
        Private columnPOBox As Global.System.Data.DataColumn
        
        Private columnPostalCode As Global.System.Data.DataColumn
        
        Private columnPostalArea As Global.System.Data.DataColumn
        
        Private columnAccountNumber As Global.System.Data.DataColumn
        
        Private columnCustomerNameAr As Global.System.Data.DataColumn
        
        Private columnCustomerNameEn As Global.System.Data.DataColumn
        
        Private columnTradeDate As Global.System.Data.DataColumn
        
        Private column_Date As Global.System.Data.DataColumn
        
        Private columnShares As Global.System.Data.DataColumn
        
        Private columnAdditionalPrincipalAmount As Global.System.Data.DataColumn
        
        Private columnSecurityNameAr As Global.System.Data.DataColumn
        
        Private columnSecurityNameEn As Global.System.Data.DataColumn
        
        Private columnPrice As Global.System.Data.DataColumn
        
        Private columnCommission As Global.System.Data.DataColumn
        
        Private columnCountryNameAr As Global.System.Data.DataColumn
        
        Private columnCountryNameEn As Global.System.Data.DataColumn
        
        Private columnCityNameAr As Global.System.Data.DataColumn
        
        Private columnCityNameEn As Global.System.Data.DataColumn
        
        Private columnInvoiceNo As Global.System.Data.DataColumn
        
        Private columnNode As Global.System.Data.DataColumn
        
        Private columnAccountNo As Global.System.Data.DataColumn
        
        Private columnIsCompanyPortfolio As Global.System.Data.DataColumn
        
        Private columnCustomerAccount As Global.System.Data.DataColumn
        
        Friend ReadOnly Property AdditionalPrincipalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdditionalPrincipalAmount
            End Get
        End Property
        
        Friend ReadOnly Property SecurityNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityNameAr
            End Get
        End Property
        
        Friend ReadOnly Property SecurityNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityNameEn
            End Get
        End Property
        
        Friend ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property
        
        Friend ReadOnly Property CommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission
            End Get
        End Property
        
        Friend ReadOnly Property CountryNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountryNameAr
            End Get
        End Property
        
        Friend ReadOnly Property CountryNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountryNameEn
            End Get
        End Property
        
        Friend ReadOnly Property CityNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCityNameAr
            End Get
        End Property
        
        Friend ReadOnly Property CityNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCityNameEn
            End Get
        End Property
        
        Friend ReadOnly Property InvoiceNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceNo
            End Get
        End Property
        
        Friend ReadOnly Property NodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode
            End Get
        End Property
        
        Friend ReadOnly Property AccountNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNo
            End Get
        End Property
        
        Friend ReadOnly Property IsCompanyPortfolioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsCompanyPortfolio
            End Get
        End Property
        
        Friend ReadOnly Property CustomerAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerAccount
            End Get
        End Property
        
        Default Public ReadOnly Property Item(ByVal index As Integer) As cmnInternationalInvoicesPrintRow
            Get
                Return CType(Me.Rows(index),cmnInternationalInvoicesPrintRow)
            End Get
        End Property
        
        Public Overloads Sub AddcmnInternationalInvoicesPrintRow(ByVal row As cmnInternationalInvoicesPrintRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddcmnInternationalInvoicesPrintRow( _
                    ByVal DealReference As Integer,  _
                    ByVal POBox As String,  _
                    ByVal PostalCode As String,  _
                    ByVal PostalArea As Integer,  _
                    ByVal AccountNumber As Integer,  _
                    ByVal CustomerNameAr As String,  _
                    ByVal CustomerNameEn As String,  _
                    ByVal TradeDate As Date,  _
                    ByVal _Date As Date,  _
                    ByVal Shares As Integer,  _
                    ByVal AdditionalPrincipalAmount As Double,  _
                    ByVal SecurityNameAr As String,  _
                    ByVal SecurityNameEn As String,  _
                    ByVal Price As Double,  _
                    ByVal Commission As Double,  _
                    ByVal CountryNameAr As String,  _
                    ByVal CountryNameEn As String,  _
                    ByVal CityNameAr As String,  _
                    ByVal CityNameEn As String,  _
                    ByVal InvoiceNo As Integer,  _
                    ByVal Node As Integer,  _
                    ByVal AccountNo As String,  _
                    ByVal IsCompanyPortfolio As Boolean,  _
                    ByVal CustomerAccount As Integer) As cmnInternationalInvoicesPrintRow
            Dim rowcmnInternationalInvoicesPrintRow As cmnInternationalInvoicesPrintRow = CType(Me.NewRow,cmnInternationalInvoicesPrintRow)
            Dim columnValuesArray() As Object = New Object() {DealReference, POBox, PostalCode, PostalArea, AccountNumber, CustomerNameAr, CustomerNameEn, TradeDate, _Date, Shares, AdditionalPrincipalAmount, SecurityNameAr, SecurityNameEn, Price, Commission, CountryNameAr, CountryNameEn, CityNameAr, CityNameEn, InvoiceNo, Node, AccountNo, IsCompanyPortfolio, CustomerAccount}
            rowcmnInternationalInvoicesPrintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcmnInternationalInvoicesPrintRow)
            Return rowcmnInternationalInvoicesPrintRow
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As cmnInternationalInvoicesPrintDataTable = CType(MyBase.Clone,cmnInternationalInvoicesPrintDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New cmnInternationalInvoicesPrintDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnDealReference = MyBase.Columns("DealReference")
            Me.columnPOBox = MyBase.Columns("POBox")
            Me.columnPostalCode = MyBase.Columns("PostalCode")
            Me.columnPostalArea = MyBase.Columns("PostalArea")
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnCustomerNameAr = MyBase.Columns("CustomerNameAr")
            Me.columnCustomerNameEn = MyBase.Columns("CustomerNameEn")
            Me.columnTradeDate = MyBase.Columns("TradeDate")
            Me.column_Date = MyBase.Columns("Date")
            Me.columnShares = MyBase.Columns("Shares")
            Me.columnAdditionalPrincipalAmount = MyBase.Columns("AdditionalPrincipalAmount")
            Me.columnSecurityNameAr = MyBase.Columns("SecurityNameAr")
            Me.columnSecurityNameEn = MyBase.Columns("SecurityNameEn")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnCommission = MyBase.Columns("Commission")
            Me.columnCountryNameAr = MyBase.Columns("CountryNameAr")
            Me.columnCountryNameEn = MyBase.Columns("CountryNameEn")
            Me.columnCityNameAr = MyBase.Columns("CityNameAr")
            Me.columnCityNameEn = MyBase.Columns("CityNameEn")
            Me.columnInvoiceNo = MyBase.Columns("InvoiceNo")
            Me.columnNode = MyBase.Columns("Node")
            Me.columnAccountNo = MyBase.Columns("AccountNo")
            Me.columnIsCompanyPortfolio = MyBase.Columns("IsCompanyPortfolio")
            Me.columnCustomerAccount = MyBase.Columns("CustomerAccount")
        End Sub
        
        Private Sub InitClass()
            Me.columnDealReference = New Global.System.Data.DataColumn("DealReference", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDealReference)
            Me.columnPOBox = New Global.System.Data.DataColumn("POBox", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOBox)
            Me.columnPostalCode = New Global.System.Data.DataColumn("PostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostalCode)
            Me.columnPostalArea = New Global.System.Data.DataColumn("PostalArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostalArea)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnCustomerNameAr = New Global.System.Data.DataColumn("CustomerNameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerNameAr)
            Me.columnCustomerNameEn = New Global.System.Data.DataColumn("CustomerNameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerNameEn)
            Me.columnTradeDate = New Global.System.Data.DataColumn("TradeDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTradeDate)
            Me.column_Date = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Date)
            Me.columnShares = New Global.System.Data.DataColumn("Shares", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShares)
            Me.columnAdditionalPrincipalAmount = New Global.System.Data.DataColumn("AdditionalPrincipalAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdditionalPrincipalAmount)
            Me.columnSecurityNameAr = New Global.System.Data.DataColumn("SecurityNameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityNameAr)
            Me.columnSecurityNameEn = New Global.System.Data.DataColumn("SecurityNameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityNameEn)
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnCommission = New Global.System.Data.DataColumn("Commission", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommission)
            Me.columnCountryNameAr = New Global.System.Data.DataColumn("CountryNameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountryNameAr)
            Me.columnCountryNameEn = New Global.System.Data.DataColumn("CountryNameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountryNameEn)
            Me.columnCityNameAr = New Global.System.Data.DataColumn("CityNameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityNameAr)
            Me.columnCityNameEn = New Global.System.Data.DataColumn("CityNameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityNameEn)
            Me.columnInvoiceNo = New Global.System.Data.DataColumn("InvoiceNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceNo)
            Me.columnNode = New Global.System.Data.DataColumn("Node", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode)
            Me.columnAccountNo = New Global.System.Data.DataColumn("AccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNo)
            Me.columnIsCompanyPortfolio = New Global.System.Data.DataColumn("IsCompanyPortfolio", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsCompanyPortfolio)
            Me.columnCustomerAccount = New Global.System.Data.DataColumn("CustomerAccount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerAccount)
            Me.columnDealReference.AllowDBNull = false
            Me.columnAccountNumber.AllowDBNull = false
            Me.columnCustomerNameAr.AllowDBNull = false
            Me.columnCustomerNameEn.AllowDBNull = false
            Me.columnTradeDate.AllowDBNull = false
            Me.column_Date.AllowDBNull = false
            Me.columnShares.AllowDBNull = false
            Me.columnAdditionalPrincipalAmount.AllowDBNull = false
            Me.columnSecurityNameAr.AllowDBNull = false
            Me.columnSecurityNameEn.AllowDBNull = false
            Me.columnPrice.AllowDBNull = false
            Me.columnCommission.AllowDBNull = false
            Me.columnInvoiceNo.AllowDBNull = false
            Me.columnNode.AllowDBNull = false
            Me.columnIsCompanyPortfolio.AllowDBNull = false
            Me.columnCustomerAccount.AllowDBNull = false
        End Sub
        
        Public Function NewcmnInternationalInvoicesPrintRow() As cmnInternationalInvoicesPrintRow
            Return CType(Me.NewRow,cmnInternationalInvoicesPrintRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New cmnInternationalInvoicesPrintRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(cmnInternationalInvoicesPrintRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent cmnInternationalInvoicesPrintRowChanged(Me, New cmnInternationalInvoicesPrintRowChangeEvent(CType(e.Row,cmnInternationalInvoicesPrintRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent cmnInternationalInvoicesPrintRowChanging(Me, New cmnInternationalInvoicesPrintRowChangeEvent(CType(e.Row,cmnInternationalInvoicesPrintRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent cmnInternationalInvoicesPrintRowDeleted(Me, New cmnInternationalInvoicesPrintRowChangeEvent(CType(e.Row,cmnInternationalInvoicesPrintRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent cmnInternationalInvoicesPrintRowDeleting(Me, New cmnInternationalInvoicesPrintRowChangeEvent(CType(e.Row,cmnInternationalInvoicesPrintRow), e.Action))
        End Sub
        
        Public Sub RemovecmnInternationalInvoicesPrintRow(ByVal row As cmnInternationalInvoicesPrintRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class cmnInternationalInvoicesPrintRow
        Inherits Global.System.Data.DataRow
        
        Private tablecmnInternationalInvoicesPrint As cmnInternationalInvoicesPrintDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecmnInternationalInvoicesPrint = CType(Me.Table,cmnInternationalInvoicesPrintDataTable)
        End Sub
        
        Public Property DealReference() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.DealReferenceColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.DealReferenceColumn) = value
            End Set
        End Property
        
        Public Property POBox() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.POBoxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.POBoxColumn) = value
            End Set
        End Property
        
        Public Property PostalCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.PostalCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.PostalCodeColumn) = value
            End Set
        End Property
        
        Public Property PostalArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.PostalAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.PostalAreaColumn) = value
            End Set
        End Property
        
        Public Property AccountNumber() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.AccountNumberColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.AccountNumberColumn) = value
            End Set
        End Property
        
        Public Property CustomerNameAr() As String
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CustomerNameArColumn),String)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CustomerNameArColumn) = value
            End Set
        End Property
        
        Public Property CustomerNameEn() As String
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CustomerNameEnColumn),String)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CustomerNameEnColumn) = value
            End Set
        End Property
        
        Public Property TradeDate() As Date
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.TradeDateColumn),Date)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.TradeDateColumn) = value
            End Set
        End Property
        
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint._DateColumn),Date)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint._DateColumn) = value
            End Set
        End Property
        
        Public Property Shares() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.SharesColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.SharesColumn) = value
            End Set
        End Property
        
        Public Property AdditionalPrincipalAmount() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.AdditionalPrincipalAmountColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.AdditionalPrincipalAmountColumn) = value
            End Set
        End Property
        
        Public Property SecurityNameAr() As String
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.SecurityNameArColumn),String)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.SecurityNameArColumn) = value
            End Set
        End Property
        
        Public Property SecurityNameEn() As String
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.SecurityNameEnColumn),String)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.SecurityNameEnColumn) = value
            End Set
        End Property
        
        Public Property Price() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.PriceColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.PriceColumn) = value
            End Set
        End Property
        
        Public Property Commission() As Double
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CommissionColumn),Double)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CommissionColumn) = value
            End Set
        End Property
        
        Public Property CountryNameAr() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CountryNameArColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CountryNameArColumn) = value
            End Set
        End Property
        
        Public Property CountryNameEn() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CountryNameEnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CountryNameEnColumn) = value
            End Set
        End Property
        
        Public Property CityNameAr() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CityNameArColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CityNameArColumn) = value
            End Set
        End Property
        
        Public Property CityNameEn() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CityNameEnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CityNameEnColumn) = value
            End Set
        End Property
        
        Public Property InvoiceNo() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.InvoiceNoColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.InvoiceNoColumn) = value
            End Set
        End Property
        
        Public Property Node() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.NodeColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.NodeColumn) = value
            End Set
        End Property
        
        Public Property AccountNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnInternationalInvoicesPrint.AccountNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.AccountNoColumn) = value
            End Set
        End Property
        
        Public Property IsCompanyPortfolio() As Boolean
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.IsCompanyPortfolioColumn),Boolean)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.IsCompanyPortfolioColumn) = value
            End Set
        End Property
        
        Public Property CustomerAccount() As Integer
            Get
                Return CType(Me(Me.tablecmnInternationalInvoicesPrint.CustomerAccountColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnInternationalInvoicesPrint.CustomerAccountColumn) = value
            End Set
        End Property
        
        Public Function IsPOBoxNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.POBoxColumn)
        End Function
        
        Public Sub SetPOBoxNull()
            Me(Me.tablecmnInternationalInvoicesPrint.POBoxColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPostalCodeNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.PostalCodeColumn)
        End Function
        
        Public Sub SetPostalCodeNull()
            Me(Me.tablecmnInternationalInvoicesPrint.PostalCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPostalAreaNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.PostalAreaColumn)
        End Function
        
        Public Sub SetPostalAreaNull()
            Me(Me.tablecmnInternationalInvoicesPrint.PostalAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCountryNameArNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.CountryNameArColumn)
        End Function
        
        Public Sub SetCountryNameArNull()
            Me(Me.tablecmnInternationalInvoicesPrint.CountryNameArColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCountryNameEnNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.CountryNameEnColumn)
        End Function
        
        Public Sub SetCountryNameEnNull()
            Me(Me.tablecmnInternationalInvoicesPrint.CountryNameEnColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCityNameArNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.CityNameArColumn)
        End Function
        
        Public Sub SetCityNameArNull()
            Me(Me.tablecmnInternationalInvoicesPrint.CityNameArColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCityNameEnNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.CityNameEnColumn)
        End Function
        
        Public Sub SetCityNameEnNull()
            Me(Me.tablecmnInternationalInvoicesPrint.CityNameEnColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAccountNoNull() As Boolean
            Return Me.IsNull(Me.tablecmnInternationalInvoicesPrint.AccountNoColumn)
        End Function
        
        Public Sub SetAccountNoNull()
            Me(Me.tablecmnInternationalInvoicesPrint.AccountNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class cmnInternationalInvoicesPrintRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As cmnInternationalInvoicesPrintRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As cmnInternationalInvoicesPrintRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As cmnInternationalInvoicesPrintRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class cmnCustomerInterestAccountForCorrectionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event cmnCustomerInterestAccountForCorrectionRowChanging As cmnCustomerInterestAccountForCorrectionRowChangeEventHandler
        
        Public Event cmnCustomerInterestAccountForCorrectionRowDeleted As cmnCustomerInterestAccountForCorrectionRowChangeEventHandler
        
        Public Event cmnCustomerInterestAccountForCorrectionRowDeleting As cmnCustomerInterestAccountForCorrectionRowChangeEventHandler
        
        Private columnAccount As Global.System.Data.DataColumn
        
        Private columnACCNo As Global.System.Data.DataColumn
        
        Private columnVoucherDate As Global.System.Data.DataColumn
        
        Private columnVoucherNumber As Global.System.Data.DataColumn
        
        Private columnDueDate As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnSign As Global.System.Data.DataColumn
        
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnDESCRIPTIONEn As Global.System.Data.DataColumn
        
        Private columnNameAr As Global.System.Data.DataColumn
        
        Private columnNameEn As Global.System.Data.DataColumn
        
        Private columnvoucherDescriptionsAr As Global.System.Data.DataColumn
        
        Private columnvoucherDescriptionsEn As Global.System.Data.DataColumn
        
        Private columnCurrency As Global.System.Data.DataColumn
        
        Private columnSymbol As Global.System.Data.DataColumn
        
        Private columnNumberOfDigits As Global.System.Data.DataColumn
        
    End Class
    
End Class
