''' <summary>
''' Hauptklasse für den Datenservice
''' </summary>
''' <remarks>Hauptklasse für den Datenservice</remarks>
Public Class Project
    Private m_connection As Connection
    ''' <summary>
    ''' Only Connect assigns this, and only on the Project it returns. The Database property has no
    ''' setter.
    ''' </summary>
    Private m_Database As IDatabase 'Klasse, von der alle Datenbankzugriffe abgewickelt werden.
    Private m_Connectionstate As Integer
    ''' <summary>
    ''' This starts empty for each new Project, so no keyword is present until the list is filled or
    ''' replaced.
    ''' </summary>
    Private m_SecurityList As New List(Of String)
    ''' <summary>
    ''' This is created together with each Project and passed that Project, so a Project returned by
    ''' Connect gets its own handler.
    ''' </summary>
    Private m_opc As New OPC_Handler(Me) 'OPC
    Private m_configData As New ConfigData
    Public m_SetWaegungsForm As Integer = 0
    Private m_register As New Register
    Private m_reportManager As New Winscale_Report.ReportManager()
    Private m_loginFullname As String
    Private m_groupName As String
    Private m_SecMask As String
    Private m_loginName As String
    Private m_saveGuid As String = ""
    Private m_relogProzess As Integer = 0

    Public Property LoginName() As String
        Get
            Return m_loginName
        End Get
        Set(ByVal value As String)
            m_loginName = value
        End Set
    End Property
    ''' <summary>
    ''' ID_GUID der Wägung, die aus Hofliste oder Statistik zur Bearbeitung übergeben wird
    ''' </summary>
    Public Property SaveGuid() As String
        Get
            Return m_saveGuid
        End Get
        Set(ByVal value As String)
            m_saveGuid = value
        End Set
    End Property
    ''' <summary>
    ''' Anmeldevorgang: 0 = keiner, 1 = erneute Anmeldung läuft, 2 = angemeldet
    ''' </summary>
    Public Property RelogProzess() As Integer
        Get
            Return m_relogProzess
        End Get
        Set(ByVal value As Integer)
            m_relogProzess = value
        End Set
    End Property
    ''' <summary>
    ''' Registerklasse, um Objekte nach ihrem Namen zu versehen
    ''' </summary>
    ''' <value>Registerklasse, um Objekte nach ihrem Namen zu versehen</value>
    ''' <returns>Registerklasse, um Objekte nach ihrem Namen zu versehen</returns>
    ''' <remarks></remarks>
    Public Property Register() As Register
        Get
            Return m_register
        End Get
        Set(ByVal value As Register)
            m_register = value
        End Set
    End Property
    ''' <summary>
    ''' Name des Benutzers, der momentan angemeldet ist
    ''' </summary>
    ''' <value>Name des Benutzers, der momentan angemeldet ist</value>
    ''' <returns>Name des Benutzers, der momentan angemeldet ist</returns>
    ''' <remarks></remarks>
    Public Property LoginFullname() As String
        Get
            Return m_loginFullname
        End Get
        Set(ByVal value As String)
            m_loginFullname = value
        End Set
    End Property
    ''' <summary>
    ''' Zugeordnete Gruppe des Benutzers
    ''' </summary>
    ''' <value>Zugeordnete Gruppe des Benutzers</value>
    ''' <returns>Zugeordnete Gruppe des Benutzers</returns>
    ''' <remarks></remarks>
    Public Property GroupName() As String
        Get
            Return m_groupName
        End Get
        Set(ByVal value As String)
            m_groupName = value
        End Set
    End Property
    ''' <summary>
    ''' Sicherheitsmaske, welche Bildschirme der Benutzer sehen darf.
    ''' </summary>
    ''' <value>Sicherheitsmaske, welche Bildschirme der Benutzer sehen darf.</value>
    ''' <returns>Sicherheitsmaske, welche Bildschirme der Benutzer sehen darf.</returns>
    ''' <remarks>Namenskonvention siehe DataSecurity</remarks>
    Public Property SecMask() As String
        Get
            Return m_SecMask
        End Get
        Set(ByVal value As String)
            m_SecMask = value
        End Set
    End Property
    ''' <summary>
    '''Liste, die für jeden Benutzer aufbaut. In der Liste befinden sich alle Schlüsselwörter, welche dieser benutzend darf
    ''' </summary>
    ''' <value>Liste, die für jeden Benutzer aufbaut. In der Liste befinden sich alle Schlüsselwörter, welche dieser benutzend darf</value>
    ''' <returns>Liste, die für jeden Benutzer aufbaut. In der Liste befinden sich alle Schlüsselwörter, welche dieser benutzend darf</returns>
    ''' <remarks>Jedes can!Xxxxxx  nimmt Bezug auf gewisse Aktivitäten im Programm. Nur wenn die Schlüsselwörter in der Liste vorhanden sind, kann der Benutzer die Funktion installieren</remarks>
    Public Property SecurityList() As List(Of String)
        Get
            ' This returns the live list, so changes made through it alter this Project's keywords
            ' directly.
            Return m_SecurityList
        End Get
        Set(ByVal value As List(Of String))
            m_SecurityList = value
        End Set
    End Property
    ''' <summary>
    ''' Schnittstelle, mit welchem alle Datenbankzugriffe vorgenommen
    ''' </summary>
    ''' <value>Schnittstelle, mit welchem alle Datenbankzugriffe vorgenommen</value>
    ''' <returns>Schnittstelle, mit welchem alle Datenbankzugriffe vorgenommen</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Database() As IDatabase
        Get
            ' This is Nothing on any Project that did not come from Connect.
            Return m_Database
        End Get
    End Property
    ''' <summary>
    ''' Zugriff auf die geöffnet Datenbank
    ''' </summary>
    ''' <value>Zugriff auf die geöffnet Datenbank</value>
    ''' <returns>Zugriff auf die geöffnet Datenbank</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DatabaseConnection() As Connection
        Get
            Return m_connection
        End Get
    End Property
    ''' <summary>
    ''' Verbindungsstatus der Projektdatenbank
    ''' </summary>
    ''' <value>Verbindungsstatus der Projektdatenbank; 0=Keine Verbindung; 1=Verbunden zur Datenbank</value>
    ''' <returns>Verbindungsstatus der Projektdatenbank ; 0=Keine Verbindung; 1=Verbunden zum Server</returns>
    ''' <remarks></remarks>
    Public Property ConnectionState() As Integer
        Get
            Return m_Connectionstate
        End Get
        Set(ByVal value As Integer)
            m_Connectionstate = value
        End Set
    End Property
    ''' <summary>
    ''' OPC-Handler
    ''' </summary>
    ''' <value>OPC-Handler
    ''' </value>
    ''' <returns>Instanze des OPC-Controllers </returns>
    ''' <remarks></remarks>
    Public Property OPC() As OPC_Handler
        Get
            Return m_opc
        End Get
        Set(ByVal value As OPC_Handler)
            m_opc = value
        End Set
    End Property
    'Alle vorgewähltieerten Sachen von MDI
    Public ReadOnly Property KonfigurationsDaten() As ConfigData
        Get
            Return m_configData
        End Get
    End Property
    ''' <summary>
    ''' Reportanzeige
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ReportViewer() As Winscale_Report.ReportManager
        Get
            Return m_reportManager
        End Get
        Set(ByVal value As Winscale_Report.ReportManager)
            m_reportManager = value
        End Set
    End Property
    ''' <summary>
    '''  Wird bei der Erstellung des Projectes mitgegeben, steht jederzeit zur Verfügung, um zu sehen, welche Daten aktuell in Bearbeitung ist
    ''' </summary>
    ''' <param name="iconnection">Klasse mit dem aktuellen Verbindungstext. 
    ''' Typ gibt zusätzlich an, ob es SQL oder Ansi ist.
    ''' (Diese Klasse steht projektübergreifend zur Verfügung, deshalb wird der Text nicht bei jedem Objekt mitgegeben)</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal iconnection As Connection)
        ' Only the connection is stored here. Database stays Nothing on a Project built this way
        ' until Connect assigns it on the instance it creates.
        m_connection = iconnection
    End Sub
    ''' <summary>
    ''' Creates and returns a separate Project for the given connection, while this instance keeps
    ''' its own state and Database. Callers must continue with the returned object. Any exception
    ''' shows a message and yields Nothing, so the result needs a Nothing check.
    ''' </summary>
    Public Function Connect(ByVal iConnection As Connection) As Project
        Try
            ' This resets the state of the current instance, not of the Project being returned.
            ' Nothing in this method sets it to 1.
            m_Connectionstate = 0
            Dim res = New Project(iConnection)
            If iConnection.DatabaseType = Winscale_Items.Databasetype.DataBaseTyp.Sql Then
                ' The database object is handed the new Project, not this instance.
                Dim SqlDB = New DatabaseSql(res)
                res.m_Database = SqlDB
            Else

            End If
            Return res
        Catch ex As Exception
            MsgBox("Probleme die Projektdatenbank zu erreichen", , "Fehler")
            Return Nothing
        End Try
    End Function

End Class
