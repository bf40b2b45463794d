''' <summary>
''' Lets a report cache or viewer obtain new CRWeeklyHoursPlayed instances by calling CreateReport.
''' Its toolbox icon is the report.bmp resource in the assembly that defines ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRWeeklyHoursPlayed
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " ICachedReport Methods "

    ' get a value indicating whether this report instance is safe to cache
    ' in other words, calling the ReportDOcument.Clone method will return 
    ' a cached report source object.
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Hard-wired to True; an assignment is accepted but has no effect.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Hard-wired to False; the setter does nothing.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Reading always gives the library default; writing does nothing.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ' create a new report instance to be cached
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New CRWeeklyHoursPlayed
        ' The report inherits this component's Site and its container, or stays unsited when Site
        ' is Nothing.
        report.Site = Site
        Return report
    End Function

    ' get a customized RequestContext to be associated with the cached report
    ' the original rquest is passed in as a parameter
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Ignores the request and always yields Nothing.
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
