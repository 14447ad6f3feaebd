' Connects rptCustomersInterestReport to Crystal Reports caching through ICachedReport. The
' caching caller reads the fixed cache settings and calls CreateReport for each report object it
' needs. Every property ignores assignment, so these settings stay as coded: cacheable, no shared
' logon info, and the default timeout.
Option Strict On
Option Explicit On

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedrptCustomersInterestReport
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout falls back to the library's shared default constant rather than a
            ' report-specific value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Overloads Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As rptCustomersInterestReport
        rpt = New rptCustomersInterestReport
        ' Each call makes a new report object and passes on this component's Site, which is
        ' Nothing when the component is unsited.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Overloads Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Nothing means no customized key is supplied; the request argument is unused.
        key = Nothing
        
        Return key
    End Function
End Class
