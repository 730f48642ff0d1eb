''' <summary>
''' Log of the data screens (template, Statistic_template, Logdaten_Template hold one in m_log).
''' It is created with the log file named in the configuration (ConfigData.Logfile).
''' </summary>
Public Class DBlog
    Private m_logfile As String

    Public Sub New(ByVal logfile As String)
        m_logfile = logfile
    End Sub
End Class
