Imports DraveLor

Public Class StartTests
    ''' <summary>
    ''' A fresh project for each test, opened as the program's start opens it.
    ''' </summary>
    Private ReadOnly m_project As Project = TestDb.OpenProject()

    <Fact>
    Public Sub LoginRefusesAWrongPasswordThenGrantsTheGroupsRights()
        m_project.KonfigurationsDaten.LoadData()
        Dim login As New Login(m_project)
        login.Show()
        Assert.Contains("Admin", login.m_login.Items.Cast(Of String))
        login.m_login.Text = "Admin"
        login.m_password.Text = "falsch"
        ' A wrong password shows one "Error Login" box and leaves the form open.
        Assert.Equal({"Error Login"}, Quittiert(AddressOf login.OK_Button.PerformClick))
        Assert.True(login.Visible)
        login.m_password.Text = "admin"
        ' The right password closes the form with OK and sets the group and its rights.
        login.OK_Button.PerformClick()
        Assert.Equal(DialogResult.OK, login.DialogResult)
        Assert.Equal("Admin", m_project.GroupName)
        Assert.Contains("ac_deleterows", m_project.SecurityList)
    End Sub

    <Fact>
    Public Sub MainWindowShowsTheScaleWeightZeroesItAndSendsItToThePlc()
        ' DRAVELOR_WAAGE points the scale reading at a temp file holding 12340.
        Dim datei = IO.Path.GetTempFileName()
        IO.File.WriteAllText(datei, "12340")
        Environment.SetEnvironmentVariable("DRAVELOR_WAAGE", datei)
        Dim fenster As New Hauptfenster(m_project)
        Try
            ' Show may open dialogs; Quittiert closes them, and any number of them is accepted.
            Quittiert(AddressOf fenster.Show)
            ' The weight travels from the file into the register, then to the PLC item
            ' A1_ScaleWeight, then to the scale display. Zeroing brings the register to 0 while
            ' the file still holds 12340.
            Assert.True(Warte(Function() m_project.Register.Akt_Gewicht_Waage1 = 12340))
            Assert.True(Warte(Function() CDbl(Sps("A1_ScaleWeight")) = 12340))
            Dim waage = Alle(fenster).OfType(Of Waage_mini).Single()
            Assert.True(Warte(Function() waage.m_waagenwert1.Text.Contains("12340")))
            waage.m_btnNullstellen1.PerformClick()
            Assert.True(Warte(Function() m_project.Register.Akt_Gewicht_Waage1 = 0))
        Finally
            fenster.Close()
            fenster.Dispose()
            ' Cleared so later tests do not read this file.
            Environment.SetEnvironmentVariable("DRAVELOR_WAAGE", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Pumps messages every 50 ms for up to 10 s, so the window's handlers can run on this thread.
    ''' Returns the last check and leaves the assert to the caller.
    ''' </summary>
    Private Shared Function Warte(ByVal bedingung As Func(Of Boolean)) As Boolean
        Dim bis = Now.AddSeconds(10)
        Do Until bedingung() OrElse Now > bis
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return bedingung()
    End Function
End Class
