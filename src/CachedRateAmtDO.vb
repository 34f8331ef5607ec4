' Supplies RateAmtDO report documents to a Crystal Reports cache through ICachedReport. The cache
' calls CreateReport for a fresh document. The getters return fixed values: the report may be
' cached, does not share database logon info, and expires after the library's default timeout.
' Every setter ignores its value, so assigning a property leaves the caching policy unchanged.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRateAmtDO
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
        Return True
    End Get
    Set(ByVal value As Boolean)
        ' Do Nothing
    End Set
End Property

Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
        Return False
    End Get
    Set(ByVal value As Boolean)
        ' Do Nothing
    End Set
End Property

Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
        Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal value As TimeSpan)
        ' Do Nothing
    End Set
End Property

Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    Dim rpt As rateAmtDO = New RateAmtDO()
    ' The new report takes this component's Site, which is Nothing when the component is not
    ' sited.
    rpt.Site = Me.Site
    Return rpt
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    ' Every request gets Nothing, so the key never depends on the request.
    Dim key As String = Nothing

    Return key
End Function
End Class
