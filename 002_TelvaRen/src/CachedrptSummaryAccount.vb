' Feeds rptSummaryAccount objects to the Crystal Reports cache through ICachedReport. CreateReport
' constructs a new report on each call. Every caching answer is constant: the report is cacheable,
' logon info is not shared, the timeout comes from CachedReportConstants, and no custom cache key
' is produced.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptSummaryAccount
    Inherits System.ComponentModel.Component
    Implements ICachedReport


    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        ' A distinct report object is built each time and handed this component's Site, so it
        ' joins the same container.
        Dim _tempReportDocument As New rptSummaryAccount
        _tempReportDocument.Site = Site
        CreateReport = _tempReportDocument

    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is never read; Nothing is returned, so no key of this class's own is
        ' supplied.
        Dim key As String = Nothing

        GetCustomizedCacheKey = key
    End Function

    ''' <summary>
    ''' Values assigned to this and the next two properties are thrown away, so the getters alone
    ''' decide the answer.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout is taken from the constant shared with the other cached report classes.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

End Class
