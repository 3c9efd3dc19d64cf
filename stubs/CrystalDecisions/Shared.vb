' Stands in for Crystal Reports' CrystalDecisions.Shared and CrystalDecisions.ReportSource
' (no Crystal runtime here): only the types and members the project uses.
Namespace Global.CrystalDecisions.Shared

    Public Interface IParameterField
    End Interface

    Public Class RequestContext
    End Class

    ''' <summary>
    ''' Empty here, unlike Crystal Reports, whose ExportOptions holds export format and destination
    ''' settings.
    ''' </summary>
    Public Class ExportOptions
    End Class

    Public Enum Alignment
        LeftAlign = 1
        HorizontalCenterAlign = 2
        RightAlign = 3
    End Enum

    Public Enum LineStyle
        SingleLine = 1
    End Enum

End Namespace

Namespace Global.CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace
