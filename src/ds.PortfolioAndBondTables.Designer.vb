Partial Public Class ds
    Inherits Global.System.Data.DataSet
    
    Partial Public Class cmnFundTransTypesRow
        Inherits Global.System.Data.DataRow
        
        Private tablecmnFundTransTypes As cmnFundTransTypesDataTable
        
        Public Property item() As Integer
            Get
                Return CType(Me(Me.tablecmnFundTransTypes.itemColumn),Integer)
            End Get
            Set
                Me(Me.tablecmnFundTransTypes.itemColumn) = value
            End Set
        End Property
        
        Public Property DescriptionAr() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnFundTransTypes.DescriptionArColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnFundTransTypes.DescriptionArColumn) = value
            End Set
        End Property
        
        Public Property DescriptionEn() As String
            Get
                Try 
                    Return CType(Me(Me.tablecmnFundTransTypes.DescriptionEnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecmnFundTransTypes.DescriptionEnColumn) = value
            End Set
        End Property
        
        Public Function IsDescriptionArNull() As Boolean
            Return Me.IsNull(Me.tablecmnFundTransTypes.DescriptionArColumn)
        End Function
        
        Public Sub SetDescriptionArNull()
            Me(Me.tablecmnFundTransTypes.DescriptionArColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDescriptionEnNull() As Boolean
            Return Me.IsNull(Me.tablecmnFundTransTypes.DescriptionEnColumn)
        End Function
        
        Public Sub SetDescriptionEnNull()
            Me(Me.tablecmnFundTransTypes.DescriptionEnColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class cmnFundTransTypesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As cmnFundTransTypesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As cmnFundTransTypesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As cmnFundTransTypesRow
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
    Public Class prtPortfoliosDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnPortfolio As Global.System.Data.DataColumn
        
        Private columnPortfolioNameAr As Global.System.Data.DataColumn
        
        Private columnPortfolioNameEn As Global.System.Data.DataColumn
        
        Private columnBeginningInvestment As Global.System.Data.DataColumn
        
        Public Event prtPortfoliosRowChanged As prtPortfoliosRowChangeEventHandler
        
        Public Event prtPortfoliosRowDeleting As prtPortfoliosRowChangeEventHandler
        
        Public Event prtPortfoliosRowChanging As prtPortfoliosRowChangeEventHandler
        
        Public Event prtPortfoliosRowDeleted As prtPortfoliosRowChangeEventHandler
        
        Friend Sub New()
            MyBase.New("prtPortfolios")
            Me.InitClass
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <>  _
                        table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <>  _
                        table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        Friend ReadOnly Property PortfolioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortfolio
            End Get
        End Property
        
        Friend ReadOnly Property PortfolioNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortfolioNameAr
            End Get
        End Property
        
        Friend ReadOnly Property PortfolioNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortfolioNameEn
            End Get
        End Property
        
        Friend ReadOnly Property BeginningInvestmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBeginningInvestment
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As prtPortfoliosRow
            Get
                Return CType(Me.Rows(index),prtPortfoliosRow)
            End Get
        End Property
        
        Public Overloads Sub AddprtPortfoliosRow(ByVal row As prtPortfoliosRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddprtPortfoliosRow(ByVal Portfolio As Integer, ByVal PortfolioNameAr As String, ByVal PortfolioNameEn As String, ByVal BeginningInvestment As Double) As prtPortfoliosRow
            Dim rowprtPortfoliosRow As prtPortfoliosRow = CType(Me.NewRow,prtPortfoliosRow)
            rowprtPortfoliosRow.ItemArray = New Object() {Nothing, Portfolio, PortfolioNameAr, PortfolioNameEn, BeginningInvestment}
            Me.Rows.Add(rowprtPortfoliosRow)
            Return rowprtPortfoliosRow
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As prtPortfoliosDataTable = CType(MyBase.Clone,prtPortfoliosDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New prtPortfoliosDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnPortfolio = MyBase.Columns("Portfolio")
            Me.columnPortfolioNameAr = MyBase.Columns("PortfolioNameAr")
            Me.columnPortfolioNameEn = MyBase.Columns("PortfolioNameEn")
            Me.columnBeginningInvestment = MyBase.Columns("BeginningInvestment")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnPortfolio = New Global.System.Data.DataColumn("Portfolio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortfolio)
            Me.columnPortfolioNameAr = New Global.System.Data.DataColumn("PortfolioNameAr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortfolioNameAr)
            Me.columnPortfolioNameEn = New Global.System.Data.DataColumn("PortfolioNameEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortfolioNameEn)
            Me.columnBeginningInvestment = New Global.System.Data.DataColumn("BeginningInvestment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBeginningInvestment)
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnPortfolio.AllowDBNull = false
            Me.columnPortfolioNameAr.AllowDBNull = false
            Me.columnPortfolioNameEn.AllowDBNull = false
            Me.columnBeginningInvestment.AllowDBNull = false
        End Sub
        
        Public Function NewprtPortfoliosRow() As prtPortfoliosRow
            Return CType(Me.NewRow,prtPortfoliosRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New prtPortfoliosRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(prtPortfoliosRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.prtPortfoliosRowChangedEvent) Is Nothing) Then
                RaiseEvent prtPortfoliosRowChanged(Me, New prtPortfoliosRowChangeEvent(CType(e.Row,prtPortfoliosRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.prtPortfoliosRowChangingEvent) Is Nothing) Then
                RaiseEvent prtPortfoliosRowChanging(Me, New prtPortfoliosRowChangeEvent(CType(e.Row,prtPortfoliosRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.prtPortfoliosRowDeletedEvent) Is Nothing) Then
                RaiseEvent prtPortfoliosRowDeleted(Me, New prtPortfoliosRowChangeEvent(CType(e.Row,prtPortfoliosRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.prtPortfoliosRowDeletingEvent) Is Nothing) Then
                RaiseEvent prtPortfoliosRowDeleting(Me, New prtPortfoliosRowChangeEvent(CType(e.Row,prtPortfoliosRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveprtPortfoliosRow(ByVal row As prtPortfoliosRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class prtPortfoliosRow
        Inherits Global.System.Data.DataRow
        
        Private tableprtPortfolios As prtPortfoliosDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprtPortfolios = CType(Me.Table,prtPortfoliosDataTable)
        End Sub
        
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolios.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableprtPortfolios.IDColumn) = value
            End Set
        End Property
        
        Public Property Portfolio() As Integer
            Get
                Return CType(Me(Me.tableprtPortfolios.PortfolioColumn),Integer)
            End Get
            Set
                Me(Me.tableprtPortfolios.PortfolioColumn) = value
            End Set
        End Property
        
        Public Property PortfolioNameAr() As String
            Get
                Return CType(Me(Me.tableprtPortfolios.PortfolioNameArColumn),String)
            End Get
            Set
                Me(Me.tableprtPortfolios.PortfolioNameArColumn) = value
            End Set
        End Property
        
        Public Property PortfolioNameEn() As String
            Get
                Return CType(Me(Me.tableprtPortfolios.PortfolioNameEnColumn),String)
            End Get
            Set
                Me(Me.tableprtPortfolios.PortfolioNameEnColumn) = value
            End Set
        End Property
        
        Public Property BeginningInvestment() As Double
            Get
                Return CType(Me(Me.tableprtPortfolios.BeginningInvestmentColumn),Double)
            End Get
            Set
                Me(Me.tableprtPortfolios.BeginningInvestmentColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class prtPortfoliosRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As prtPortfoliosRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As prtPortfoliosRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As prtPortfoliosRow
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
    Public Class prtBondsClosingPrices_SelectDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnBond As Global.System.Data.DataColumn
        
        Private column_Date As Global.System.Data.DataColumn
        
        Private columnPrice As Global.System.Data.DataColumn
        
        Public Event prtBondsClosingPrices_SelectRowChanging As prtBondsClosingPrices_SelectRowChangeEventHandler
        
        Public Event prtBondsClosingPrices_SelectRowDeleting As prtBondsClosingPrices_SelectRowChangeEventHandler
        
        Public Event prtBondsClosingPrices_SelectRowChanged As prtBondsClosingPrices_SelectRowChangeEventHandler
        
        Public Event prtBondsClosingPrices_SelectRowDeleted As prtBondsClosingPrices_SelectRowChangeEventHandler
        
        Friend Sub New()
            MyBase.New("prtBondsClosingPrices_Select")
            Me.InitClass
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <>  _
                        table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <>  _
                        table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Friend ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        Friend ReadOnly Property BondColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBond
            End Get
        End Property
        
        Friend ReadOnly Property _DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_Date
            End Get
        End Property
        
        Friend ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As prtBondsClosingPrices_SelectRow
            Get
                Return CType(Me.Rows(index),prtBondsClosingPrices_SelectRow)
            End Get
        End Property
        
        Public Overloads Sub AddprtBondsClosingPrices_SelectRow(ByVal row As prtBondsClosingPrices_SelectRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddprtBondsClosingPrices_SelectRow(ByVal Bond As Integer, ByVal _Date As Date, ByVal Price As Double) As prtBondsClosingPrices_SelectRow
            Dim rowprtBondsClosingPrices_SelectRow As prtBondsClosingPrices_SelectRow = CType(Me.NewRow,prtBondsClosingPrices_SelectRow)
            rowprtBondsClosingPrices_SelectRow.ItemArray = New Object() {Nothing, Bond, _Date, Price}
            Me.Rows.Add(rowprtBondsClosingPrices_SelectRow)
            Return rowprtBondsClosingPrices_SelectRow
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As prtBondsClosingPrices_SelectDataTable = CType(MyBase.Clone,prtBondsClosingPrices_SelectDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New prtBondsClosingPrices_SelectDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnBond = MyBase.Columns("Bond")
            Me.column_Date = MyBase.Columns("Date")
            Me.columnPrice = MyBase.Columns("Price")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnBond = New Global.System.Data.DataColumn("Bond", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBond)
            Me.column_Date = New Global.System.Data.DataColumn("Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Date)
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnBond.AllowDBNull = false
            Me.column_Date.AllowDBNull = false
            Me.columnPrice.AllowDBNull = false
        End Sub
        
        Public Function NewprtBondsClosingPrices_SelectRow() As prtBondsClosingPrices_SelectRow
            Return CType(Me.NewRow,prtBondsClosingPrices_SelectRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New prtBondsClosingPrices_SelectRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(prtBondsClosingPrices_SelectRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.prtBondsClosingPrices_SelectRowChangedEvent) Is Nothing) Then
                RaiseEvent prtBondsClosingPrices_SelectRowChanged(Me, New prtBondsClosingPrices_SelectRowChangeEvent(CType(e.Row,prtBondsClosingPrices_SelectRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.prtBondsClosingPrices_SelectRowChangingEvent) Is Nothing) Then
                RaiseEvent prtBondsClosingPrices_SelectRowChanging(Me, New prtBondsClosingPrices_SelectRowChangeEvent(CType(e.Row,prtBondsClosingPrices_SelectRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.prtBondsClosingPrices_SelectRowDeletedEvent) Is Nothing) Then
                RaiseEvent prtBondsClosingPrices_SelectRowDeleted(Me, New prtBondsClosingPrices_SelectRowChangeEvent(CType(e.Row,prtBondsClosingPrices_SelectRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.prtBondsClosingPrices_SelectRowDeletingEvent) Is Nothing) Then
                RaiseEvent prtBondsClosingPrices_SelectRowDeleting(Me, New prtBondsClosingPrices_SelectRowChangeEvent(CType(e.Row,prtBondsClosingPrices_SelectRow), e.Action))
            End If
        End Sub
        
        Public Sub RemoveprtBondsClosingPrices_SelectRow(ByVal row As prtBondsClosingPrices_SelectRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class prtBondsClosingPrices_SelectRow
        Inherits Global.System.Data.DataRow
        
        Private tableprtBondsClosingPrices_Select As prtBondsClosingPrices_SelectDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprtBondsClosingPrices_Select = CType(Me.Table,prtBondsClosingPrices_SelectDataTable)
        End Sub
        
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableprtBondsClosingPrices_Select.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableprtBondsClosingPrices_Select.IDColumn) = value
            End Set
        End Property
        
        Public Property Bond() As Integer
            Get
                Return CType(Me(Me.tableprtBondsClosingPrices_Select.BondColumn),Integer)
            End Get
            Set
                Me(Me.tableprtBondsClosingPrices_Select.BondColumn) = value
            End Set
        End Property
        
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableprtBondsClosingPrices_Select._DateColumn),Date)
            End Get
            Set
                Me(Me.tableprtBondsClosingPrices_Select._DateColumn) = value
            End Set
        End Property
        
        Public Property Price() As Double
            Get
                Return CType(Me(Me.tableprtBondsClosingPrices_Select.PriceColumn),Double)
            End Get
            Set
                Me(Me.tableprtBondsClosingPrices_Select.PriceColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class prtBondsClosingPrices_SelectRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As prtBondsClosingPrices_SelectRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As prtBondsClosingPrices_SelectRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As prtBondsClosingPrices_SelectRow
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
    Partial Public Class cmnBondsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBond As Global.System.Data.DataColumn
        
        Private columnBondNameAr As Global.System.Data.DataColumn
        
        Private columnBondNameEn As Global.System.Data.DataColumn
        
        Public Event cmnBondsRowChanging As cmnBondsRowChangeEventHandler
        
        Public Event cmnBondsRowDeleted As cmnBondsRowChangeEventHandler
        
        Public Event cmnBondsRowDeleting As cmnBondsRowChangeEventHandler
        
        Public Event cmnBondsRowChanged As cmnBondsRowChangeEventHandler
        
        Friend Sub New()
            MyBase.New("cmnBonds")
            Me.InitClass
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <>  _
                        table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <>  _
                        table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Friend ReadOnly Property BondColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBond
            End Get
        End Property
        
        Friend ReadOnly Property BondNameArColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBondNameAr
            End Get
        End Property
        
        Friend ReadOnly Property BondNameEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBondNameEn
            End Get
        End Property
        
        Default Public ReadOnly Property Item(ByVal index As Integer) As cmnBondsRow
            Get
                Return CType(Me.Rows(index),cmnBondsRow)
            End Get
        End Property
        
        Public Overloads Sub AddcmnBondsRow(ByVal row As cmnBondsRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
