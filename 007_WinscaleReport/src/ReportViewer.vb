''' <summary>
''' An empty class, with no members and no behavior of its own.
''' </summary>
Public Class ReportViewer

End Class
