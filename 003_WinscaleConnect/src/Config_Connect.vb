' Three classes load settings from text files in a ConfigData folder under the application's base
' directory. Each file is read line by line in a fixed order, and only the text after the first
' separator on each line is kept. The database file uses '#' as the separator, and the other two
' files use ';'. Values are matched to fields by their position in the file, not by key name, so
' the order of lines is what ties them together. LoadData must run before the public fields are
' read. ConfigWaagePC can also write its file back, in the order that LoadData expects.
Imports System.IO

Public Class ConfigDataDB

    'Server Connect
    Public DBConnectionServer As String
    Public DBConnectionLocal As String

    Public Sub LoadData()

        Dim fs As FileStream
        Dim connect As New Connection
        Dim fipConfig As New FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\DBConfigData.dat")

        ' If the file is missing, OpenOrCreate creates it empty. ReadLine then returns Nothing,
        ' and the Split that follows throws before any field is set.
        fs = fipConfig.Open(FileMode.OpenOrCreate, FileAccess.Read)

        Dim sr As New StreamReader(fs)

        Dim cfglist As New ConfigComListItems

        Dim linedata As String
        Dim data() As String

        linedata = sr.ReadLine
        ' Splitting "Server#value" gives data(1) = "value". If the value itself contains '#', only
        ' the part before that '#' is kept. A line with no '#' has no data(1), so the index
        ' throws.
        data = linedata.Split(Chr(35))

        DBConnectionServer = data(1)

        linedata = sr.ReadLine
        data = linedata.Split(Chr(35))

        ' The second line must hold the local connection. A file with only one line fails here.
        DBConnectionLocal = data(1)

        sr.Close()

    End Sub

End Class

Public Class ConfigDataSAP

    'Server Connect
    Public AppServerHost As String
    Public SystemNumber As Integer
    Public SystemID As String
    Public User As String
    Public Password As String
    Public Client As Integer
    Public Language As String
    Public PoolSize As Integer

    Public Sub LoadData()

        Dim fs As FileStream
        Dim connect As New Connection
        Dim fipConfig As New FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigDataSAP.dat")

        fs = fipConfig.Open(FileMode.OpenOrCreate, FileAccess.Read)

        Dim sr As New StreamReader(fs)

        Dim cfglist As New ConfigComListItems

        Dim linedata As String
        Dim data() As String

        ' Finally closes the reader even when a line is missing or a conversion fails. The
        ' exception still reaches the caller, and fields assigned before the failure keep their
        ' new values.
        Try
        linedata = sr.ReadLine
        data = linedata.Split(";")

        AppServerHost = data(1)

        linedata = sr.ReadLine
        data = linedata.Split(";")

        ' CInt converts text such as "00" to 0. Text that is not numeric throws
        ' InvalidCastException.
        SystemNumber = CInt(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        SystemID = data(1)

        linedata = sr.ReadLine
        data = linedata.Split(";")

        User = data(1)

        linedata = sr.ReadLine
        data = linedata.Split(";")

        Password = data(1)

        linedata = sr.ReadLine
        data = linedata.Split(";")

        Client = CInt(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        Language = data(1)

        linedata = sr.ReadLine
        data = linedata.Split(";")

        ' PoolSize must be on the eighth line. Any lines after it are not read.
        PoolSize = CInt(data(1))

        Finally
            sr.Close()
        End Try

    End Sub

End Class

Public Class ConfigWaagePC

    ''' <summary>
    ''' The ten flags are filled from the first ten lines of the file in declaration order, followed
    ''' by thisPC and the two scale ids.
    ''' </summary>
    Public w46_w46_erst As Boolean
    Public w46_w47_erst As Boolean
    Public w46_w46_zweit As Boolean
    Public w46_w47_zweit As Boolean
    Public W46_hand As Boolean
    Public w47_w46_erst As Boolean
    Public w47_w47_erst As Boolean
    Public w47_w46_zweit As Boolean
    Public w47_w47_zweit As Boolean
    Public w47_hand As Boolean
    Public thisPC As Integer 'Aktueller PC 
    Public waage46id As Integer 'Waage 46: Hier Inout Dest. 1 und Inout Dest. 2 => Bei nur einen Inout = gleiche !
    Public waage47id As Integer 'Waage 47: Hier Inout Dest. 1 und Inout Dest. 2 => Bei nur einen Inout = gleiche !
    '2 PC`s => Wie viele Inouts => in "m_ComPortDataList" Item(1) oder Item(2)


    Public Sub LoadData()

        Dim fs As FileStream
        Dim connect As New Connection
        Dim fipConfig As New FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigWaagenPC.dat")

        fs = fipConfig.Open(FileMode.OpenOrCreate, FileAccess.Read)

        Dim sr As New StreamReader(fs)

        Dim cfglist As New ConfigComListItems

        Dim linedata As String
        Dim data() As String

        Try
        linedata = sr.ReadLine
        data = linedata.Split(";")

        ' CBool accepts "True"/"False", as SaveData writes them, and also numeric text, where "0"
        ' gives False and any other number gives True.
        w46_w46_erst = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w46_w47_erst = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w46_w46_zweit = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w46_w47_zweit = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        W46_hand = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w47_w46_erst = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w47_w47_erst = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w47_w46_zweit = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w47_w47_zweit = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        w47_hand = CBool(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        thisPC = CInt(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        ' CInt turns the value into the id kept for scale 46.
        waage46id = CInt(data(1))

        linedata = sr.ReadLine
        data = linedata.Split(";")

        waage47id = CInt(data(1))


        Finally
            sr.Close()
        End Try

    End Sub

    Public Sub SaveData()


        Dim fs As FileStream
        Dim connect As New Connection
        Dim fipConfig As New FileInfo(AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigWaagenPC.dat")

        ' The existing file is deleted first, because FileMode.CreateNew throws when the file
        ' already exists.
        If fipConfig.Exists Then
            fipConfig.Delete()
        End If

        fs = fipConfig.Open(FileMode.CreateNew, FileAccess.Write)

        Dim sw As New StreamWriter(fs)

        ' Concatenating a Boolean gives "True" or "False", which LoadData turns back into the same
        ' value with CBool.
        sw.WriteLine("w46_w46_erst;" & w46_w46_erst)
        sw.WriteLine("w46_w47_erst;" & w46_w47_erst)
        sw.WriteLine("w46_w46_zweit;" & w46_w46_zweit)
        sw.WriteLine("w46_w47_zweit;" & w46_w47_zweit)
        sw.WriteLine("W46_hand;" & W46_hand)

        sw.WriteLine("w47_w46_erst;" & w47_w46_erst)
        sw.WriteLine("w47_w47_erst;" & w47_w47_erst)
        sw.WriteLine("w47_w46_zweit;" & w47_w46_zweit)
        sw.WriteLine("w47_w47_zweit;" & w47_w47_zweit)
        sw.WriteLine("w47_hand;" & w47_hand)

        sw.WriteLine("thisPC;" & thisPC)

        ' The key written here differs from the field name. LoadData ignores keys, so only the
        ' position of this line matters.
        sw.WriteLine("waage46;" & waage46id)
        sw.WriteLine("waage47;" & waage47id)


        ' Closing the writer flushes the buffered lines to the file.
        sw.Close()

    End Sub

    ''' <summary>
    ''' Returns "1" when the untyped argument compares equal to True, and "0" otherwise.
    ''' </summary>
    Private Function BooltoString(ByVal iboolvalue) As String

        If iboolvalue = True Then

            Return "1"

        Else

            Return "0"

        End If

    End Function


End Class
