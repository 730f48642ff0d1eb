''' <summary>
''' Shows a report in the ReportViewer form. Each ShowDialog takes a new form, because Close
''' disposes the last one.
''' </summary>
Public Class ReportManager
    Private m_viewer As ReportViewer

    Public Property Source As Object

    Public Function ShowDialog() As DialogResult
        m_viewer = New ReportViewer()
        m_viewer.CrystalReportViewer1.ReportSource = Source
        Return m_viewer.ShowDialog()
    End Function

    Public Sub Close()
        If m_viewer IsNot Nothing Then m_viewer.Close()
    End Sub
End Class
