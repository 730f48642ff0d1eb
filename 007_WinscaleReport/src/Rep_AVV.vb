''' <summary>
''' A Crystal Reports ReportClass bound to the embedded layout Winscale_Report.Rep_AVV.rpt, short
''' name Rep_AVV.rpt. Both names are fixed and their setters discard any value, NewGenerator always
''' reads true, and the constructor only calls the base.
''' </summary>
Public Class Rep_AVV
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Rep_AVV.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Winscale_Report.Rep_AVV.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
