''' <summary>
''' Cache-facing component for CRUtilizationHeader: CreateReport builds each instance, and the fixed
''' property values below describe how it may be cached. The icon is the report.bmp resource found
''' in the assembly of ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRUtilizationHeader
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " ICachedReport Methods "

    ' get a value indicating whether this report instance is safe to cache
    ' in other words, calling the ReportDOcument.Clone method will return 
    ' a cached report source object.
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Returns True on every call; the setter has no body, so the value cannot be changed.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False on every call; assignments are dropped.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' A TimeSpan passed to the setter is discarded, so this constant is what callers
            ' always see.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ' create a new report instance to be cached
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New CRUtilizationHeader
        ' Hands this component's Site to the report; an unsited component yields an unsited
        ' report.
        report.Site = Site
        Return report
    End Function

    ' get a customized RequestContext to be associated with the cached report
    ' the original rquest is passed in as a parameter
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request argument is unused, and the result is always Nothing.
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
