' Stand-in for the Crystal Reports runtime: the report source interfaces and the Windows Forms
' viewer. The viewer shows the formula texts of its report above a grid of the report's data.
Imports System.Data
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Shared
    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly lblFormulas As New Label
        Private ReadOnly grid As New DataGridView
        Private mReportSource As Object
        Private mActiveViewIndex As Integer
        Private mDisplayGroupTree As Boolean = True

        Public Sub New()
            lblFormulas.Dock = DockStyle.Top
            lblFormulas.AutoSize = True
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            Controls.Add(grid)
            Controls.Add(lblFormulas)
        End Sub

        Public Property ActiveViewIndex() As Integer
            Get
                Return mActiveViewIndex
            End Get
            Set(ByVal value As Integer)
                mActiveViewIndex = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored, since this viewer has no group tree; the Crystal viewer shows or hides its
        ''' group tree panel by this flag.
        ''' </summary>
        Public Property DisplayGroupTree() As Boolean
            Get
                Return mDisplayGroupTree
            End Get
            Set(ByVal value As Boolean)
                mDisplayGroupTree = value
            End Set
        End Property

        ' Shows the report's formula fields and the rows of its data, one table after another.
        Public Property ReportSource() As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal value As Object)
                mReportSource = value
                Dim report As ReportDocument = TryCast(value, ReportDocument)
                ' A file path string, which the Crystal viewer would load as a report, leaves this
                ' viewer empty like any other value that is not a ReportDocument.
                If report Is Nothing Then
                    lblFormulas.Text = ""
                    grid.DataSource = Nothing
                    Return
                End If
                Dim texts As New List(Of String)
                For Each f As FormulaFieldDefinition In report.DataDefinition.FormulaFields.All
                    texts.Add(f.Name & ": " & f.Text)
                Next
                lblFormulas.Text = String.Join(Environment.NewLine, texts.ToArray())
                Dim shown As New DataTable
                For Each t As DataTable In report.Database.Tables.Data
                    shown.Merge(t, False, MissingSchemaAction.Add)
                Next
                grid.DataSource = shown
            End Set
        End Property
    End Class
End Namespace
