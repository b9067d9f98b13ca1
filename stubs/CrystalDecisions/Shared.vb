' Stand-in for CrystalDecisions.Shared of the Crystal Reports runtime, which no registry serves
' and which needs Windows: only the types that Art1235 uses.
Namespace CrystalDecisions.Shared

    Public Enum Alignment
        LeftAlign = 1
        HorizontalCenterAlign = 2
        RightAlign = 3
    End Enum

    Public Enum ReportObjectKind
        FieldObject = 1
        BoxObject = 4
    End Enum

    ''' <summary>Named by the toolbox bitmap of the cached report; holds nothing.</summary>
    Public Class ExportOptions
    End Class

End Namespace

' Stand-in for CrystalDecisions.ReportSource: the report cache contract that a typed report's
' cached factory implements.
Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

    Public Class RequestContext
    End Class

End Namespace
