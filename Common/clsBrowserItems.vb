' One page of the lookup browser (frmBrowser): the rows to pick from, the width of each column and
' the caption of the page in the browser's page selector.
Public Class clsBrowserItems

    Private dtBrowser As DataTable
    Private arrColumnsWidth As Integer()
    Private strComboItem As String = ""

    ' The rows listed on this page; the browser returns one of these very rows.
    Public Property BrowserDataTable() As DataTable
        Get
            Return dtBrowser
        End Get
        Set(ByVal Value As DataTable)
            dtBrowser = Value
        End Set
    End Property

    ' Pixel width of each column by position; 0 hides the column. Columns past the end of the
    ' array keep the grid's default width.
    Public Property BrowserColumnsWidth() As Integer()
        Get
            Return arrColumnsWidth
        End Get
        Set(ByVal Value As Integer())
            arrColumnsWidth = Value
        End Set
    End Property

    ' Caption of the page in the browser's selector.
    Public Property ComboItem() As String
        Get
            Return strComboItem
        End Get
        Set(ByVal Value As String)
            strComboItem = Value
        End Set
    End Property

End Class
