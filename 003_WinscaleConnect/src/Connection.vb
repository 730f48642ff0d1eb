Imports Winscale_Items

''' <summary>
''' Holds the settings for one database connection and builds a connection string from them when
''' asked. Callers set the plain properties, then read Connectionstring, which is rebuilt from
''' DataSource, InitialCatalog and IntegratedSecurity on every read, so it always reflects their
''' current values. DatabaseType and Provider are stored here but play no part in the string.
''' </summary>
Public Class Connection

#Region "Properties"


    Private m_DatabaseType As Databasetype.DataBaseTyp
    Public Property DatabaseType() As Databasetype.DataBaseTyp
        Get
            Return m_DatabaseType
        End Get
        Set(ByVal value As Databasetype.DataBaseTyp)
            m_DatabaseType = value
        End Set
    End Property

    Private m_DataSource As String = ""
    Public Property DataSource() As String
        Get
            Return m_DataSource
        End Get
        Set(ByVal value As String)
            m_DataSource = value
        End Set
    End Property

    Private m_InitialCatalog As String = ""
    Public Property InitialCatalog() As String
        Get
            Return m_InitialCatalog
        End Get
        Set(ByVal value As String)
            m_InitialCatalog = value
        End Set
    End Property

    Private m_IntegratedSecurity As String = ""
    Public Property IntegratedSecurity() As String
        Get
            Return m_IntegratedSecurity
        End Get
        Set(ByVal value As String)
            m_IntegratedSecurity = value
        End Set
    End Property

    Private m_Connectionstring As String = ""
    Public ReadOnly Property Connectionstring() As String
        Get
            ' Integrated Security (SSPI/True): login as the user of the operating system, no password.
            Dim user As String = ""
            ' UCase makes the match case-insensitive, so "sspi", "True" or "TRUE" all count; any
            ' other value, including the empty default, leaves User ID empty.
            If UCase(IntegratedSecurity) = "SSPI" Or UCase(IntegratedSecurity) = "TRUE" Then user = Environment.UserName
            ' Example: DataSource "srv", InitialCatalog "db" and IntegratedSecurity "true" give
            ' "Server=srv;Database=db;User ID=" followed by the current OS user name; no password
            ' part is ever added.
            m_Connectionstring = String.Format("Server={0};Database={1};User ID={2}", DataSource, InitialCatalog, user)
            Return m_Connectionstring
        End Get
    End Property

    Private m_provider As String = ""
    Public Property Provider() As String
        Get
            Return m_provider
        End Get
        Set(ByVal value As String)
            m_provider = value
        End Set
    End Property

#End Region

End Class
