''' <summary>
''' Component that hands a report cache or viewer new CRTotalUsers instances through CreateReport,
''' while the properties below tell the cache how to treat them. The attribute takes the toolbox
''' icon from the report.bmp resource in the assembly that defines ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRTotalUsers
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " ICachedReport Methods "

    ' get a value indicating whether this report instance is safe to cache
    ' in other words, calling the ReportDOcument.Clone method will return 
    ' a cached report source object.
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, and the setter discards its value, so assigning False changes nothing.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always False, so instances are not marked as sharing database logon info.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The setter below is empty, so the library default always applies.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ' create a new report instance to be cached
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New CRTotalUsers
        ' The new report gets this component's Site and so the same container; when the component
        ' is not sited, both are Nothing.
        report.Site = Site
        Return report
    End Function

    ' get a customized RequestContext to be associated with the cached report
    ' the original rquest is passed in as a parameter
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is never read, and Nothing is always returned.
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
