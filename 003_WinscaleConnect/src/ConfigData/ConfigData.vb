Imports System.IO

''' <summary>
''' Programmeinstellungen, Datei ConfigData\ConfigData.dat mit Zeilen "label;value".
''' Fehlt die Datei, bleiben die Vorgaben stehen.
''' </summary>
Public Class ConfigData

    Public Logfile As String = AppDomain.CurrentDomain.BaseDirectory & "\DBlog.txt"
    Public ComPort As Integer = 1 'Comport Scanner
    Public WiegescheinNr As Long = 0
    Public IPAdresse As String = "127.0.0.1"
    Public RemotePort As Integer = 0
    Public LokalPort As Integer = 0
    Public TransportNr As Long = 0
    Public AnlageInt As Integer = 1
    Public Vorentsaftung As Boolean = False
    Public Vorentsaftung_Prozent As Double = 0
    Public ImportPfad As String = AppDomain.CurrentDomain.BaseDirectory
    Public KA As String = ".KA" 'Endung der Importdateien (3 Zeichen)

    Private m_Akt_Barcode As String = ""
    Public ReadOnly Property Akt_Barcode() As String
        Get
            Return m_Akt_Barcode
        End Get
    End Property

    ''' <summary>
    ''' Assigns fields in file order, so each earlier field is already changed when a later line
    ''' fails. A line with no semicolon throws on data(1), and a file with fewer than twelve lines
    ''' makes ReadLine return Nothing, so Split throws.
    ''' </summary>
    Public Sub LoadData()

        Dim fs As FileStream
        Dim fipConfig As New FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigData.dat")

        If Not fipConfig.Exists Then
            Exit Sub
        End If

        fs = fipConfig.Open(FileMode.Open, FileAccess.Read)

        Dim sr As New StreamReader(fs)

        Dim data() As String

        ' Values are read by position; the label before the semicolon is not matched.
        data = sr.ReadLine.Split(";")
        Logfile = CStr(data(1))
        data = sr.ReadLine.Split(";")
        ' CInt accepts numeric text like "3" and throws on text that is not a number.
        ComPort = CInt(data(1))
        data = sr.ReadLine.Split(";")
        WiegescheinNr = CLng(data(1))
        data = sr.ReadLine.Split(";")
        IPAdresse = CStr(data(1))
        data = sr.ReadLine.Split(";")
        RemotePort = CInt(data(1))
        data = sr.ReadLine.Split(";")
        LokalPort = CInt(data(1))
        data = sr.ReadLine.Split(";")
        TransportNr = CLng(data(1))
        data = sr.ReadLine.Split(";")
        AnlageInt = CInt(data(1))
        data = sr.ReadLine.Split(";")
        ' CBool reads the "True" or "False" text that SaveData writes.
        Vorentsaftung = CBool(data(1))
        data = sr.ReadLine.Split(";")
        ' CDbl parses with the current culture, as SaveData formats with it. Under a German
        ' culture 12.5 is written as "12,5" and read back as 12.5.
        Vorentsaftung_Prozent = CDbl(data(1))
        data = sr.ReadLine.Split(";")
        ImportPfad = CStr(data(1))
        data = sr.ReadLine.Split(";")
        KA = CStr(data(1))

        ' Closing the reader also closes the FileStream it wraps.
        sr.Close()

    End Sub

    ''' <summary>
    ''' The ConfigData folder must already exist, or Open throws.
    ''' </summary>
    Public Sub SaveData()

        Dim fs As FileStream
        Dim fipConfig As New FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigData.dat")

        If fipConfig.Exists Then
            fipConfig.Delete()
        End If

        ' CreateNew throws if the file exists, which is why any old file is deleted first.
        fs = fipConfig.Open(FileMode.CreateNew, FileAccess.Write)

        Dim sw As New StreamWriter(fs)

        ' Lines must stay in the order LoadData reads them.
        sw.WriteLine("Logfile;" & Logfile)
        sw.WriteLine("ComPort;" & ComPort)
        sw.WriteLine("WiegescheinNr;" & WiegescheinNr)
        sw.WriteLine("IPAdresse;" & IPAdresse)
        sw.WriteLine("RemotePort;" & RemotePort)
        sw.WriteLine("LokalPort;" & LokalPort)
        sw.WriteLine("TransportNr;" & TransportNr)
        sw.WriteLine("AnlageInt;" & AnlageInt)
        sw.WriteLine("Vorentsaftung;" & Vorentsaftung)
        sw.WriteLine("Vorentsaftung_Prozent;" & Vorentsaftung_Prozent)
        sw.WriteLine("ImportPfad;" & ImportPfad)
        sw.WriteLine("KA;" & KA)

        ' Close flushes the buffered lines to disk. Without it the file can be left empty or cut
        ' short.
        sw.Close()

    End Sub

End Class
