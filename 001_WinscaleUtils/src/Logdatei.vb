Imports System.IO

''' <summary>
''' Schreibt Meldungen mit Zeitstempel zeilenweise in die Logdatei neben dem Programm.
''' </summary>
Public Class Logdatei

    Private Shared ReadOnly m_lock As New Object
    Private m_Dateiname As String = AppDomain.CurrentDomain.BaseDirectory & "\Logdatei.txt"

    Public Sub DatenInLogDatei(ByVal text As String)
        ' Der Timer des OPC-Handlers ruft dies aus Threads des Threadpools auf.
        SyncLock m_lock
            Using sw As New StreamWriter(m_Dateiname, True)
                sw.WriteLine(System.DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") & " " & text)
            End Using
        End SyncLock
    End Sub

End Class
