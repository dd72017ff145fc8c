' Supplies RptPartyIncentiveSummary to Crystal Reports as a cached report. The report source reads
' the three settings below, calls CreateReport to get a new document, and stores that document
' under the key from GetCustomizedCacheKey. Each setter ignores its value, so these settings
' cannot be changed at run time.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRptPartyIncentiveSummary
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Always True, so documents built by CreateReport may be kept in the cache and reused.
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
            'do nothing 
        End Set
    End Property


    ''' <summary>
    ''' The timeout comes from a shared constant, so changing that constant changes it for every
    ''' cached report class that returns it.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property


    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As RptPartyIncentiveSummary = New RptPartyIncentiveSummary()
        ' Copying Site places the new document in the same container as this component.
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function


    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        ' Returning null or empty string will invoke the default
        ' key generation
        Return key
    End Function

End Class
