Imports System.IO

''' <summary>
''' Keeps the per-scale serial settings as a list that is filled from ConfigWaageDaten.dat on
''' construction and written back by SaveData.
''' </summary>
Public Class ConfigWaagenDatenList

#Region "Properties"
    Private m_list As List(Of ConfigWaagenDatenItems)
    Public Property List() As List(Of ConfigWaagenDatenItems)
        Get
            Return m_list
        End Get
        Set(ByVal value As List(Of ConfigWaagenDatenItems))
            m_list = value
        End Set
    End Property

#End Region

    Public Sub New()
        m_list = New List(Of ConfigWaagenDatenItems)
        ' Constructing the object reads the file at once, so a new instance always reflects the
        ' file's current content.
        LoadData()
    End Sub

    ''' <summary>
    ''' Appends to List without clearing it, so calling this again on the same instance adds every
    ''' line a second time.
    ''' </summary>
    Public Sub LoadData()
        Dim tmpConnection = New Connection()
        ' The ConfigData folder must exist under the application's base directory; only the file
        ' itself is created when missing.
        Dim fobj = New FileInfo(System.AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigWaageDaten.dat")
        ' OpenOrCreate makes a missing file come into being empty, so the loop below simply runs
        ' zero times on first start.
        Dim stream As FileStream = fobj.Open(FileMode.OpenOrCreate, FileAccess.Read)
        Dim SR As New StreamReader(stream)
        Dim listitem As New ConfigWaagenDatenItems()
        Dim splitArray As String()

        While Not SR.EndOfStream
            ' Each line holds Anschluss;Baud;Daten;Paritaet;Stopbit in that order, the same order
            ' SaveData writes.
            splitArray = SR.ReadLine.Split(";")
            If splitArray.Length >= 2 Then
                listitem = New ConfigWaagenDatenItems()

                listitem.Anschluss = splitArray(0)
                listitem.Baud = splitArray(1)
                listitem.Daten = splitArray(2)
                listitem.Paritaet = splitArray(3)
                listitem.Stopbit = splitArray(4)


                List.Add(listitem)
            End If
        End While
        SR.Close()

    End Sub


    ''' <summary>
    ''' Replaces the whole file with one line per list entry, in list order; an empty list leaves an
    ''' empty file.
    ''' </summary>
    Public Sub SaveData()
        Dim tmpConnection = New Connection()
        Dim fobj = New FileInfo(System.AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigWaageDaten.dat")
        If fobj.Exists = True Then
            ' The old file is deleted first because CreateNew below fails if the file still
            ' exists.
            fobj.Delete()
        End If
        Dim stream As FileStream = fobj.Open(FileMode.CreateNew, FileAccess.Write)
        Dim SW As New StreamWriter(stream)
        Dim dataitem As New ConfigWaagenDatenItems()
        For Each dataitem In List
            ' Example: an entry COM1, 9600, 8, N, 1 is written as "COM1;9600;8;N;1", which
            ' LoadData splits back into the same five fields.
            SW.WriteLine(dataitem.Anschluss.ToString + ";" + dataitem.Baud.ToString + ";" + dataitem.Daten.ToString + ";" + dataitem.Paritaet.ToString + ";" + dataitem.Stopbit.ToString)
        Next
        SW.Close()
    End Sub
End Class


''' <summary>
''' Plain holder for a COM port name with its address and IRQ, all kept as strings.
''' </summary>
Public Class ConfigComListItems

    Private m_com As String
    Public Property com() As String
        Get
            Return m_com
        End Get
        Set(ByVal value As String)
            m_com = value
        End Set
    End Property

    Private m_adresse As String
    Public Property Adresse() As String
        Get
            Return m_adresse
        End Get
        Set(ByVal value As String)
            m_adresse = value
        End Set
    End Property

    Private m_irq As String
    Public Property IRQ() As String
        Get
            Return m_irq
        End Get
        Set(ByVal value As String)
            m_irq = value
        End Set
    End Property

End Class


''' <summary>
''' One scale connection: port plus the four serial parameters, all stored as strings exactly as
''' read from or written to the file.
''' </summary>
Public Class ConfigWaagenDatenItems

    Private m_Anschluss As String
    Public Property Anschluss() As String
        Get
            Return m_Anschluss
        End Get
        Set(ByVal value As String)
            m_Anschluss = value
        End Set
    End Property

    Private m_baud As String
    Public Property Baud() As String
        Get
            Return m_baud
        End Get
        Set(ByVal value As String)
            m_baud = value
        End Set
    End Property

    Private m_daten As String
    Public Property Daten() As String
        Get
            Return m_daten
        End Get
        Set(ByVal value As String)
            m_daten = value
        End Set
    End Property

    Private m_paritaet As String
    Public Property Paritaet() As String
        Get
            Return m_paritaet
        End Get
        Set(ByVal value As String)
            m_paritaet = value
        End Set
    End Property

    Private m_stopbit As String
    Public Property Stopbit() As String
        Get
            Return m_stopbit
        End Get
        Set(ByVal value As String)
            m_stopbit = value
        End Set
    End Property
End Class


''' <summary>
''' Stores the maximum value for each of the two scales, loaded from ConfigWaageMaximum.dat on
''' construction and written back by SaveData.
''' </summary>
Public Class ConfigWaageMaximum

#Region "Properties"
    Private m_waage1_max As String
    Public Property Waage1Max() As String
        Get
            Return m_waage1_max
        End Get
        Set(ByVal value As String)
            m_waage1_max = value
        End Set
    End Property

    Private m_waage2_max As String
    Public Property Waage2Max() As String
        Get
            Return m_waage2_max
        End Get
        Set(ByVal value As String)
            m_waage2_max = value
        End Set
    End Property

#End Region

    Public Sub New()
        LoadData()
    End Sub

    ''' <summary>
    ''' Expects exactly two lines, the first for scale 1 and the second for scale 2; only the part
    ''' after the first ';' is used, the label before it is ignored.
    ''' </summary>
    Public Sub LoadData()
        Dim tmpConnection = New Connection()
        Dim fobj = New FileInfo(System.AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigWaageMaximum.dat")

        Dim stream As FileStream = fobj.Open(FileMode.OpenOrCreate, FileAccess.Read)
        Dim SR As New StreamReader(stream)
        Dim listitem As New ConfigComListItems()
        Dim splitArray As String()

        If SR.EndOfStream Then SR.Close() : Exit Sub ' Erster Start: die Datei wurde eben leer angelegt
        Try
            splitArray = SR.ReadLine.Split(";")
            ' Example: "Waage1;3000" gives Waage1Max "3000"; a value containing another ';' is cut
            ' at that point.
            Waage1Max = splitArray(1)
            splitArray = SR.ReadLine.Split(";")
            Waage2Max = splitArray(1)
        Finally
            SR.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Writes the labelled two-line format that LoadData reads back, after deleting any old file so
    ''' CreateNew can succeed.
    ''' </summary>
    Public Sub SaveData()
        Dim tmpConnection = New Connection()
        Dim fobj = New FileInfo(System.AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\ConfigWaageMaximum.dat")
        If fobj.Exists = True Then
            fobj.Delete()
        End If
        Dim stream As FileStream = fobj.Open(FileMode.CreateNew, FileAccess.Write)
        Dim SW As New StreamWriter(stream)
        SW.WriteLine("Waage1;" + Waage1Max)
        SW.WriteLine("Waage2;" + Waage2Max)

        SW.Close()
    End Sub
End Class
