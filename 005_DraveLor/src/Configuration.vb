' Shows and edits the program's settings in a form. On load, four lines from
' ConfigData\DBConfig.dat fill the database fields, and m_data loads the remaining settings into
' the text boxes. On save, the numeric boxes are test-converted first. Then DBConfig.dat is
' rewritten, the other settings are stored through m_data, and m_data is reloaded.
Imports Winscale_Utils
Imports Winscale_Connect

Public Class Configuration
    Private m_Comlist As New ConfigComList
    ''' <summary>
    ''' Holds the settings that are not database settings. Filled by LoadData on load, written by
    ''' SaveCommonData and reloaded after each save.
    ''' </summary>
    Private m_data As New ConfigData
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub Configuration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim comportlist As New ConfigComListItems
        loadDatabaseData()
        m_data.LoadData()
        m_logfilepath.Text = m_data.Logfile
        ' Numbers are shown as text here and converted back with CInt or CLng when saved.
        TxtComport.Text = CStr(m_data.ComPort)
        TxtWiegescheinNr.Text = CStr(m_data.WiegescheinNr)
        TxtIPAdresse.Text = m_data.IPAdresse
        TxtRemotePort.Text = CStr(m_data.RemotePort)
        TxtLokalPort.Text = CStr(m_data.LokalPort)
        TxtTransportNr.Text = CStr(m_data.TransportNr)

    End Sub
    Private Sub loadDatabaseData()
        Dim db As New Connection
        Dim info As New IO.FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\DBConfig.dat")
        ' OpenOrCreate creates a missing file empty, so the loop below reads no lines and the
        ' method returns at the count check.
        Dim filestream As IO.FileStream = info.Open(IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
        Dim streamReader As New IO.StreamReader(filestream)
        Dim values As New List(Of String)
        Do While streamReader.EndOfStream = False
            values.Add(streamReader.ReadLine)
        Loop
        If values.Count = 0 Then
            streamReader.Close()
            Exit Sub
        End If
        ' Lines are read by position as data source, catalog, integrated security and provider,
        ' the same order SaveDBConfig writes them.
        db.DataSource = values(0)
        db.InitialCatalog = values(1)
        db.IntegratedSecurity = values(2)
        db.Provider = values(3)
        streamReader.Close()


        m_datasource.Text = db.DataSource
        m_initialCatalog.Text = db.InitialCatalog
        m_integratedSecurity.Text = db.IntegratedSecurity
        m_provider.Text = db.Provider
    End Sub

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Close()
    End Sub

    Private Sub m_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_save.Click
        ' DBConfig.dat is written before the other settings, so the numbers are checked first
        ' and nothing is written if one of them does not convert.
        If Not NumbersConvert() Then
            MsgBox("Bitte geben Sie in den Port- und Nummernfeldern gültige Zahlen ein.", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If
        SaveDBConfig()
        SaveCommonData()
        ' Reloads so m_data matches what SaveData just stored.
        m_data.LoadData()
    End Sub
    Private Sub SaveDBConfig()
        Dim db As New Connection
        Dim info As New IO.FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\DBConfig.dat")
        ' CreateNew fails if the file exists, so the old file has to be deleted first.
        If info.Exists = True Then
            info.Delete()
        End If
        Dim filestream As IO.FileStream = info.Open(IO.FileMode.CreateNew, IO.FileAccess.Write)
        Dim streamWriter As New IO.StreamWriter(filestream)

        streamWriter.WriteLine(m_datasource.Text)
        streamWriter.WriteLine(m_initialCatalog.Text)
        streamWriter.WriteLine(m_integratedSecurity.Text)
        streamWriter.WriteLine(m_provider.Text)
        ' Closing the writer flushes the four lines and closes the underlying file stream.
        streamWriter.Close()
    End Sub
    Private Sub SaveCommonData()
        m_data.Logfile = m_logfilepath.Text
        ' These conversions repeat those in NumbersConvert, which m_save_Click runs before this
        ' method.
        m_data.ComPort = CInt(TxtComport.Text)
        m_data.WiegescheinNr = CLng(TxtWiegescheinNr.Text)
        m_data.IPAdresse = TxtIPAdresse.Text
        m_data.RemotePort = CInt(TxtRemotePort.Text)
        m_data.LokalPort = CInt(TxtLokalPort.Text)
        m_data.TransportNr = CLng(TxtTransportNr.Text)
        m_data.SaveData()
    End Sub
    ''' <summary>
    ''' Converts each numeric box the way SaveCommonData will and discards the results. For example,
    ''' "99999999999" in a port box overflows Integer and returns False, while "abc" raises
    ''' InvalidCastException and also returns False.
    ''' </summary>
    Private Function NumbersConvert() As Boolean
        Try
            Dim comPort As Integer = CInt(TxtComport.Text)
            Dim wiegescheinNr As Long = CLng(TxtWiegescheinNr.Text)
            Dim remotePort As Integer = CInt(TxtRemotePort.Text)
            Dim lokalPort As Integer = CInt(TxtLokalPort.Text)
            Dim transportNr As Long = CLng(TxtTransportNr.Text)
            Return True
        Catch ex As InvalidCastException
            Return False
        Catch ex As OverflowException
            Return False
        End Try
    End Function
End Class
