Imports System.Windows.Forms
Imports OPCSiemensDAAutomation

''' <summary>Closes each message box (or file dialog) the code shows and returns their captions.</summary>
Public Module Meldungen
    ''' <summary>
    ''' Starts a 20 ms Forms timer, runs aufruf, and returns the caption of each form the timer
    ''' handled. aufruf runs on this thread, so a Tick can only fire while a message box or dialog
    ''' that aufruf opens is pumping messages. Each Tick handles only the forms that were not open
    ''' before the call. An empty result means aufruf opened no form. The timer is disposed even if
    ''' aufruf throws.
    ''' </summary>
    Public Function Quittiert(ByVal aufruf As Action, Optional ByVal datei As String = Nothing) As List(Of String)
        Dim titel As New List(Of String)
        Dim t As New Timer With {.Interval = 20}
        ' Snapshot of the forms already open; the Tick handler leaves these alone.
        Dim offen = Application.OpenForms.Cast(Of Form).ToList()
        ' Takes up a quit message that an earlier dialog's loop may have left; it would end the next
        ' message box at once.
        Application.DoEvents()
        AddHandler t.Tick, Sub()
                               ' ToList copies the set first, because closing a form removes it
                               ' from Application.OpenForms while the loop is still running.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Except(offen).ToList()
                                   titel.Add(f.Text)
                                   ' A form holding an editable (DropDown) combo box takes datei
                                   ' as its file name. First throws if that form has no button
                                   ' whose text contains "Open".
                                   Dim feld = Alle(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                   If datei IsNot Nothing AndAlso feld IsNot Nothing Then
                                       feld.Text = datei
                                       Alle(f).OfType(Of Button).First(Function(b) b.Text.Contains("Open")).PerformClick()
                                   Else
                                       ' Closing the form ends its modal loop, so aufruf goes on
                                       ' past the dialog.
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            aufruf()
        Finally
            t.Dispose()
        End Try
        Return titel
    End Function

    ''' <summary>Every control inside c, at any depth.</summary>
    Public Function Alle(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first and lazy: each child comes before its own descendants. For example, a form
        ' with a panel holding a button yields the panel, then the button.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

    ''' <summary>Reads (and, given a value, first writes) an OPC item as the PLC side sees it.</summary>
    Public Function Sps(ByVal id As String, Optional ByVal wert As Object = Nothing) As Object
        ' Each call opens its own OPC client connection, separate from the program's, so a write
        ' made here reaches the program as a change from another client. A value of 0 is still
        ' written, because a boxed 0 is not Nothing. Without wert the item is only read.
        Dim s As New OPCServer
        s.Connect("OPCServer.WinCC")
        ' The second AddItem argument is the client handle.
        Dim item = s.OPCGroups.Add("SPS").OPCItems.AddItem(id, 0)
        If wert IsNot Nothing Then item.Write(wert)
        ' The read comes after the write, so the returned value is what the server holds after the
        ' write.
        item.Read(1)
        s.Disconnect()
        Return item.Value
    End Function
End Module

''' <summary>A project with its OPC connection open; a second OPCServer plays the PLC.</summary>
Public MustInherit Class OpcTestBasis
    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own project and its own
    ''' OPC connection.
    ''' </summary>
    Protected ReadOnly P As Project = TestDb.OpenProject()
    Protected ReadOnly Opc As OPC_connect = P.OPC.OPCConnection

    Public Sub New()
        ' Opening the connection must show exactly one dialog, captioned "OPC Server".
        Assert.Equal({"OPC Server"}, Quittiert(AddressOf Opc.OpenOPCConnection))
        ' Tanklager is reset to three tanks. The tests below expect P1, T12 and P7 to map to PLC
        ' tank indexes 1, 9 and 6, and their contents 250, 500 and 100 to arrive there.
        P.Database.ExecuteNonQuery("delete from Tanklager")
        P.Database.ExecuteNonQuery("insert into Tanklager values ('t1','P1',1000,250,0,0),('t2','T12',2000,500,0,0),('t3','P7',800,100,0,0)")
    End Sub
End Class

Public Class PlantLinkTests
    Inherits OpcTestBasis

    <Fact>
    Public Sub ZielTankCallsMapTankNames()
        ' Targets 1 and 2 take the number in the tank name (T12 → 12, P7 → 7). The PTRA and PTRB
        ' routes take the tank's PLC index instead (T12 → 9, P7 → 6). None of these calls shows a
        ' dialog.
        Assert.Empty(Quittiert(Sub()
                                   Opc.ZielTank1_An_SPS("T12") : Opc.ZielTank2_An_SPS("P7")
                                   Opc.ZielTank_PTRA_An_SPS("T12") : Opc.ZielTank_PTRB_An_SPS("P7")
                               End Sub))
        Assert.Equal({12L, 7L, 9L, 6L}, {Opc.G_Ziel_Tank1, Opc.G_Ziel_Tank2, Opc.G_Ziel_PTRA, Opc.G_Ziel_PTRB})
        ' Sending a route again with another tank replaces its value.
        Assert.Empty(Quittiert(Sub() Opc.ZielTank_PTRA_An_SPS("P7")))
        Assert.Equal(6L, Opc.G_Ziel_PTRA)
        ' A tank that is not in Tanklager is answered and resets target 1 and route B.
        Assert.Equal({"Hinweis", "Hinweis"}, Quittiert(Sub()
                                                           Opc.ZielTank1_An_SPS("T99") : Opc.ZielTank_PTRB_An_SPS("T99")
                                                       End Sub))
        ' Both targets hold 0 after the unknown tank is sent.
        Assert.Equal({0L, 0L}, {Opc.G_Ziel_Tank1, Opc.G_Ziel_PTRB})
    End Sub

    <Fact>
    Public Sub TankStatusIsSentToTheTanksCommandItem()
        ' The status goes to the TankBef_ item with the tank's PLC index: P7 → TankBef_6 = 5, T12
        ' → TankBef_9 = 3.
        Assert.Empty(Quittiert(Sub()
                                   Opc.TankStatus_An_SPS("P7", 5) : Opc.TankStatus_An_SPS("T12", 3)
                               End Sub))
        Assert.Equal({5, 3}, {Sps("TankBef_6"), Sps("TankBef_9")})
        ' After the PLC side is zeroed, resending all commands restores 3. So the last status per
        ' tank is kept by the program and not read back from the PLC.
        Sps("TankBef_9", 0)
        Opc.Sende_Alle_Tankbefehle()
        Assert.Equal(3, Sps("TankBef_9"))
    End Sub

    <Fact>
    Public Sub SendeAlleTankdatenWritesTheContents()
        Opc.Sende_Alle_Tankdaten()
        ' Mapped by PLC index: P1 → Tank1, T12 → Tank9, P7 → Tank6.
        Assert.Equal({250.0, 500.0, 100.0}, {Sps("Tank1.ContentSize"), Sps("Tank9.ContentSize"), Sps("Tank6.ContentSize")})
    End Sub

    <Fact>
    Public Sub OechslewerteAreWrittenAndRead()
        Opc.Schreibe_Oechslewert_Waage1(85)
        Opc.Schreibe_Oechslewert_Waage2(77)
        Assert.Equal({85, 77}, {Sps("IW_A1_Oe"), Sps("IW_A2_Oe")})
        ' Values written on the PLC side come back through the read methods.
        Sps("IW_A1_Oe", 90) : Sps("IW_A2_Oe", 91)
        Assert.Equal({90, 91}, {Opc.Lese_Oechslewert_Waage1(), Opc.Lese_Oechslewert_Waage2()})
    End Sub

    <Fact>
    Public Sub TankfreigabeFollowsBit256OfTheTankReport()
        ' 256 is bit 8, set in P1's report and clear in T12's. After the reports are read,
        ' Tankfreigabe_Erlaubt and FreigabeErhitzung_Erlaubt both return False for P1, while T12
        ' is released.
        Sps("TankRM_1.RMTanks", 256) : Sps("TankRM_9.RMTanks", 0)
        Opc.Lese_Tankbefehle()
        Assert.False(Opc.Tankfreigabe_Erlaubt("P1"))
        Assert.True(Opc.Tankfreigabe_Erlaubt("T12"))
        Assert.False(Opc.FreigabeErhitzung_Erlaubt("P1"))
    End Sub

    <Fact>
    Public Sub TanklagerSperrungStoresTheBitsOfEveryTank()
        ' In ID order, P1 carries no bit, T12 bit 9 (512) and P7 bit 8 (256). Bit 9 sets only
        ' Tank_Gesperrt for T12; bit 8 sets both columns for P7.
        Sps("TankRM_1.RMTanks", 0) : Sps("TankRM_9.RMTanks", 512) : Sps("TankRM_6.RMTanks", 256)
        Assert.Empty(Quittiert(AddressOf Opc.Tanklager_Sperrung))
        ' P7 was already locked by the DataChange of its 256 (Update_Tankdaten_WinCC).
        Assert.Equal({0, 1, 1}, Sperren("Tank_Gesperrt"))
        Assert.Equal({0, 0, 1}, Sperren("AuswahlErhitzung"))
        ' After T12's report is cleared and P1 gets bit 8, all three tanks are locked. T12's lock
        ' is therefore not removed when its report falls back to 0.
        Sps("TankRM_9.RMTanks", 0) : Sps("TankRM_1.RMTanks", 256)
        Assert.Empty(Quittiert(AddressOf Opc.Tanklager_Sperrung_Aus_Tanklager))
        Assert.Equal({1, 1, 1}, Sperren("Tank_Gesperrt"))
    End Sub

    <Fact>
    Public Sub PlcTankReportArrivesThroughDataChange()
        ' Only the PLC side writes here and the program makes no call, yet P7 ends up refused and
        ' locked.
        Assert.Empty(Quittiert(Sub() Sps("TankRM_6.RMTanks", 256)))
        Assert.False(Opc.Tankfreigabe_Erlaubt("P7"))
        Assert.Equal({0, 0, 1}, Sperren("Tank_Gesperrt"))
    End Sub

    ''' <summary>
    ''' The column's values for the three tanks in ID_GUID order, so the positions are t1 (P1), t2
    ''' (T12), t3 (P7). CInt throws on a DBNull.
    ''' </summary>
    Private Function Sperren(ByVal spalte As String) As Integer()
        Return P.Database.getdata("Tanklager", "where TankNr in ('P1','T12','P7') order by ID_GUID").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(spalte))).ToArray()
    End Function

    <Fact>
    Public Sub SetCallsStoreWeightAndStep()
        ' The weight is stored as a whole number: 1234.4 becomes 1234.
        Opc.Set_Gewicht_Waage1(1234.4, 1)
        Opc.Set_Gewicht_Waage2(987, 1)
        Assert.Equal({1234, 987}, {P.Register.Akt_Gewicht_Waage1, P.Register.Akt_Gewicht_Waage2})
        ' Each scale's status is set on its own: registered weight gives 2, Oechsle 3, the Hand
        ' call 0. Swapping which scale gets which call swaps the results.
        Opc.Set_Gewicht_Registriert_Waage1(2) : Opc.Set_Oechsle_Waage2(3)
        Assert.Equal({2, 3}, {P.Register.G_Status_Waage1, P.Register.G_Status_Waage2})
        Opc.Set_Oechsle_Waage1(3) : Opc.Set_Gewicht_Registriert_Waage2(2)
        Assert.Equal({3, 2}, {P.Register.G_Status_Waage1, P.Register.G_Status_Waage2})
        Opc.Set_Oechslemessung_Hand_Waage1(0) : Opc.Set_Oechslemessung_Hand_Waage2(0)
        Assert.Equal({0, 0}, {P.Register.G_Status_Waage1, P.Register.G_Status_Waage2})
    End Sub
End Class

''' <summary>OPC_Handler's timer runs the scale handshake against the PLC side.</summary>
Public Class OpcHandlerTests
    Inherits OpcTestBasis

    ''' <summary>
    ''' Polls every 20 ms for up to 5 s without pumping messages, then asserts once more. A
    ''' condition that turns true right at the deadline still passes.
    ''' </summary>
    Private Shared Sub Warte(ByVal bis As Func(Of Boolean))
        Dim ende = Date.Now.AddSeconds(5)
        While Not bis() AndAlso Date.Now < ende
            Threading.Thread.Sleep(20)
        End While
        Assert.True(bis())
    End Sub

    <Fact>
    Public Sub HandshakeScale1WeightOechsleAndTargetTank()
        ' The status word is cleared first, so bits left by an earlier test do not drive this
        ' handshake.
        Sps("A1_Statuswort", 0)
        ' A 20 ms interval gives the handler many cycles within Warte's 5 s.
        P.OPC.TimerIntervall = 20
        P.OPC.Starttimer()
        Try
            ' Handshake as played here: weight with step 1 → command 32768 plus the weight. PLC
            ' status 16 → command 8192. Status 32768 → step 6. Status 1 → step 0 and
            ' G_Oechsle_Erfassen_Anlage1 = 1.
            Opc.Set_Gewicht_Waage1(1500, 1)
            Warte(Function() Sps("A1_Befehlswort") = 32768 AndAlso Sps("A1_ScaleWeight") = 1500)
            Sps("A1_Statuswort", 16)
            Warte(Function() Sps("A1_Befehlswort") = 8192)
            Sps("A1_Statuswort", 32768)
            Warte(Function() P.Register.G_Status_Waage1 = 6)
            Sps("A1_Statuswort", 1)
            Warte(Function() P.Register.G_Status_Waage1 = 0 AndAlso P.Register.G_Oechsle_Erfassen_Anlage1 = 1)
            Opc.ZielTank1_An_SPS("T12") : Opc.Mit_Entrappen() : Opc.Mit_Enzym()
            Opc.Set_Oechsle_Waage1(2)
            ' With target T12, Mit_Entrappen and Mit_Enzym, Oechsle step 2 sends command 2048,
            ' target 12 and parameter word 1280 (1024 + 256). Status 8192 then clears the step,
            ' the target and the command.
            Warte(Function() Sps("A1_Befehlswort") = 2048 AndAlso Sps("A1_Ziel_Lanbelor") = 12 AndAlso Sps("A1_Parameterwort") = 1280)
            Sps("A1_Statuswort", 8192)
            Warte(Function() P.Register.G_Status_Waage1 = 0 AndAlso Sps("A1_Ziel_Lanbelor") = 0 AndAlso Sps("A1_Befehlswort") = 0)
        Finally
            ' The timer is stopped even on failure, so it does not keep writing into later tests.
            P.OPC.Stoptimer()
        End Try
    End Sub

    <Fact>
    Public Sub HandshakeScale2WithPreJuicing()
        Sps("A2_Statuswort", 0)
        ' With Vorentsaftung at 30 %, scale 2's first command also carries parameter word 4096 and
        ' extractLiquidQty 30.
        P.KonfigurationsDaten.Vorentsaftung = True
        P.KonfigurationsDaten.Vorentsaftung_Prozent = 30
        P.OPC.TimerIntervall = 20
        P.OPC.Starttimer()
        Try
            Opc.Set_Gewicht_Waage2(800, 1)
            Warte(Function() Sps("A2_Befehlswort") = 32768 AndAlso Sps("A2_Parameterwort") = 4096 AndAlso Sps("A2_Parameter_extractLiquidQty") = 30)
            ' For scale 2, status 16 leads to step 7. Status 16384 then gives command 4096, and
            ' status 0 gives command 8192.
            Sps("A2_Statuswort", 16)
            Warte(Function() P.Register.G_Status_Waage2 = 7)
            Sps("A2_Statuswort", 16384)
            Warte(Function() Sps("A2_Befehlswort") = 4096)
            Sps("A2_Statuswort", 0)
            Warte(Function() Sps("A2_Befehlswort") = 8192)
        Finally
            P.OPC.Stoptimer()
        End Try
    End Sub
End Class
