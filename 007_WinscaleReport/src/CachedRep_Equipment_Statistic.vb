' Supplies a Crystal Reports cached-report source that builds a new Rep_Equipment_Statistic
' document whenever CreateReport is called. Its caching settings are fixed in the getters, and
' every setter discards the value it is given.
Imports System.ComponentModel

<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRep_Equipment_Statistic
	Inherits Component
	Implements CrystalDecisions.ReportSource.ICachedReport 

	Public Sub New()
	End Sub

	Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
	    Get
		    ' Always reports the document as cacheable, whatever was assigned before.
		    Return true
	    End Get
	    Set 
		' Do nothing
	    End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
	    Get
		    ' Always false, so database logon details are not shared.
		    Return false
	    End Get
	    Set 
		' Do nothing
	    End Set
	End Property

	Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
	    Get
		' Uses the library's default cache timeout, because the setter never stores a value.
		Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
	    End Get
	    Set 
		' Do nothing
	    End Set
	End Property

	Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
	    Dim rpt As Rep_Equipment_Statistic = New Rep_Equipment_Statistic
	    ' Hands this component's Site to the new report so both belong to the same container.
	    rpt.Site = Me.Site
	    Return rpt
	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
	    ' Returns Nothing for every request, so the key never varies with the request context.
	    Dim key As String = Nothing
	    Return key
	End Function
End Class
