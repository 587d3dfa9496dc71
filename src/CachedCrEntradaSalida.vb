Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

'''<summary>
'''Cached report object.
'''</summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrEntradaSalida
    Inherits System.ComponentModel.Component
    Implements ICachedReport
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt = New CrEntradaSalida
        ' Gives the new report this component's Site, so it lives in the same container.
        rpt.Site = Me.Site
        CreateReport = rpt

    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default cache key is produced from the ReportSource string for typed reports.
        ' Strongly typed reports may override this function in order to calculate
        ' a ReportSource specific cache key.

        ' It is important to make sure that the key is different for any two reports
        ' whose pages may not be interchangeably used.

        GetCustomizedCacheKey = Nothing
    End Function

    'Specify the amount of time to cache the Report.  After this amount of time a new report will be created.
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The setter ignores its value, so the timeout is always the shared default and cannot
            ' be changed per instance.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, because the setter ignores its value.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returning False keeps database logon details from being shared between viewers, so
            ' each one must set its own. The setter ignores its value, so this always stays False.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

End Class
