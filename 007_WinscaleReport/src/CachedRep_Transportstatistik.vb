' Exposes the Transportstatistik report to Crystal Reports through the ICachedReport interface, so
' the report engine can cache it. The engine reads three fixed settings: the report is cacheable,
' database logon info is not shared, and the library's default timeout applies. Each setter
' discards the assigned value. CreateReport builds the report object, and GetCustomizedCacheKey
' supplies no custom key.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedRep_Transportstatistik
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Any value assigned through this property is thrown away, so reading it after a set still
    ''' gives True.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
    Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim rpt As New Rep_Transportstatistik()
        ' The new report gets this component's Site, so it sits in the same container context as
        ' its wrapper.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) _
        As String _
    Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

        ' The key stays Nothing for every request, whatever the RequestContext holds.
        Dim key As String = Nothing

        Return key
    End Function
End Class
