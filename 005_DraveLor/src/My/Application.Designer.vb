Option Strict On
Option Explicit On


Namespace My

    'HINWEIS: Diese Datei wird automatisch generiert. Ändern Sie sie nicht direkt. Verwenden Sie zum Ändern
    ' den Projekt-Designer.
    ' (Klicken Sie zum Aufrufen des Projekt-Designers im Projektmappen-Explorer auf "Eigenschaften".)
    ' Die Anmeldung vor dem Hauptfenster steht in MyApplication_Startup.
    Partial Friend Class MyApplication

        Private m_project As Global.Winscale_Connect.Project

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ' Start: ConfigData\DBConfig.dat (Datenquelle, Katalog, Integrated Security, Provider) ->
        ' Project.Connect -> Database.Open -> KonfigurationsDaten -> Login (Abbrechen beendet).
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim db As New Global.Winscale_Connect.Connection
            Dim values() As String = Global.System.IO.File.ReadAllLines(Global.System.AppDomain.CurrentDomain.BaseDirectory & "\ConfigData\DBConfig.dat")
            db.DataSource = values(0)
            db.InitialCatalog = values(1)
            db.IntegratedSecurity = values(2)
            db.Provider = values(3)
            db.DatabaseType = Global.Winscale_Items.Databasetype.DataBaseTyp.Sql
            m_project = New Global.Winscale_Connect.Project(db).Connect(db)
            If m_project Is Nothing Then
                e.Cancel = True
                Return
            End If
            m_project.Database.Open()
            m_project.KonfigurationsDaten.LoadData()
            Dim login As New Global.DraveLor.Login(m_project)
            If login.ShowDialog() <> Global.System.Windows.Forms.DialogResult.OK Then e.Cancel = True
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New Global.DraveLor.Hauptfenster(m_project)
        End Sub
    End Class
End Namespace
