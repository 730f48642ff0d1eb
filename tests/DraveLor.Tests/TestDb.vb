<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the database the way the program's start does: the four lines of ConfigData\DBConfig.dat
''' into a Connection, Project.Connect, Database.Open.
''' </summary>
Public Module TestDb
    Public Function OpenProject() As Project
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConfigData", "DBConfig.dat"))
        Dim con As New Connection
        con.DatabaseType = Winscale_Items.Databasetype.DataBaseTyp.Sql
        con.DataSource = lines(0)
        con.InitialCatalog = lines(1)
        con.IntegratedSecurity = lines(2)
        con.Provider = lines(3)
        Dim p = New Project(Nothing).Connect(con)
        p.Database.Open()
        ' A quit message left by an earlier test's windows would end this test's first dialog at once.
        Application.DoEvents()
        Return p
    End Function
End Module
