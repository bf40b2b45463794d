''' <summary>
''' Gives a report cache or viewer a new CRUtilization on each CreateReport call. The toolbox icon
''' comes from the report.bmp resource in the assembly that holds ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRUtilization
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " ICachedReport Methods "

    ' get a value indicating whether this report instance is safe to cache
    ' in other words, calling the ReportDOcument.Clone method will return 
    ' a cached report source object.
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Fixed at True; the empty setter means callers cannot switch caching off through this
            ' property.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False, and the setter ignores whatever is assigned.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always the library's default timeout, whatever a caller sets.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ' create a new report instance to be cached
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New CRUtilization
        ' Copying Site puts the new report in the same container as this component, or leaves it
        ' unsited when Site is Nothing.
        report.Site = Site
        Return report
    End Function

    ' get a customized RequestContext to be associated with the cached report
    ' the original rquest is passed in as a parameter
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, and the request itself is not examined.
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
