Imports System.IO
Imports System.Reflection
Imports DraveLor

''' <summary>
''' Weighing through Waegung's own handlers, joined to the scale as the main window joins them:
''' the weight comes from the scale stand-in's weight file through Waagenkopplung. Pickers, the
''' yard list, the reason box and message boxes are served by a timer like a user would.
''' </summary>
Public Class WeighingTests
    Implements IDisposable
    ''' <summary>
    ''' A fresh project for each test.
    ''' </summary>
    Private ReadOnly P As Project = TestDb.OpenProject()
    ''' <summary>
    ''' A random number gives each test its own master rows, plate, scale file and spool folder, so
    ''' rows from other runs are not picked.
    ''' </summary>
    Private ReadOnly Nr As Integer = New Random().Next(100000, 999999)
    ''' <summary>
    ''' The scale's weight file and the print spool folder, handed to the program through
    ''' environment variables.
    ''' </summary>
    Private ReadOnly Waage As String = Path.Combine(Path.GetTempPath(), "waage" & Nr & ".txt")
    Private ReadOnly Spool As String = Path.Combine(Path.GetTempPath(), "spool" & Nr)
    Private ReadOnly Titel As New List(Of String)
    Private ReadOnly W As Waegung
    Private ReadOnly Kopplung As Waagenkopplung
    Private ReadOnly Konfig As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConfigData", "ConfigData.dat")
    ''' <summary>
    ''' Records whether ConfigData.dat existed before, so Dispose deletes it only when this test
    ''' created it.
    ''' </summary>
    Private ReadOnly KonfigDa As Boolean = File.Exists(Konfig)
    ''' <summary>
    ''' Answers for the dialog timer: Wahl is the value to pick or type ("-" means no pick), Stufe
    ''' the price level to choose, and Ja whether to press Yes instead of OK.
    ''' </summary>
    Private Wahl As String = ""
    Private Stufe As String = "-"
    Private Ja As Boolean = False

    Public Sub New()
        ' Set before the objects are built, because they read these variables.
        Environment.SetEnvironmentVariable("DRAVELOR_WAAGE", Waage)
        Environment.SetEnvironmentVariable("DRAVELOR_SPOOL", Spool)
        Assembly.Load("OnlineApplikation")
        P.KonfigurationsDaten.LoadData()
        P.LoginFullname = "Tester"
        Dim s = String.Format("'{0}'", Nr)
        ' Master data for one delivery: a customer at price level 1 with 10 % rebate, a product
        ' with PG0 20 and PG1 12.5 per kg, a site, a haulier, vehicle KA-Nr, and an order joining
        ' the customer and the product.
        P.Database.ExecuteNonQuery("insert into Kunden (ID_GUID, KundenCode, Nachname, Firmenname, Straße, Postleitzahl, Stadt, Preisstufe, Rabatt, Skonto_Prozent) values ('k" & Nr & "', " & Nr & ", 'Huber', 'Huber Bau', 'Weg 1', '12345', 'Hausen', 1, 10, 0)")
        P.Database.ExecuteNonQuery("insert into Fahrzeuge (ID_GUID, Kennzeichen, Kurzkennung, SpediteurNr, Spediteur) values ('f" & Nr & "', 'KA-" & Nr & "', 'K" & Nr & "', " & s & ", 'Fix')")
        P.Database.ExecuteNonQuery("insert into Spediteure (ID_GUID, KundenCode, Nachname, Firmenname, Stadt) values ('s" & Nr & "', " & Nr & ", 'Fix', 'Fix Trans', 'Dorf')")
        P.Database.ExecuteNonQuery("insert into Produkt (ID_GUID, Produktnummer, Name, PG0, PG1, Preisbezug, EAK_Nummer) values ('p" & Nr & "', " & Nr & ", 'Kies', 20, 12.5, 'kg', '170504')")
        P.Database.ExecuteNonQuery("insert into Baustellen (ID_GUID, Nummer, Name, Straße, Postleitzahl, Stadt) values ('b" & Nr & "', " & Nr & ", 'Halde', 'Ring 2', '54321', 'Bergen')")
        P.Database.ExecuteNonQuery("insert into T_Aufträge (ID_GUID, VertragsNr, KundenNr, KundenName, SortenNr, SortenName) values ('a" & Nr & "', " & Nr & ", " & s & ", 'Huber', " & s & ", 'Kies')")
        ' Wired as the main window wires them: the scale display, the coupling and the menu
        ' manager refer to each other, and Waegung gets the coupling.
        Dim mcm As New MenuControlManager(New SplitContainer)
        Dim mini As New Waage_mini(P, Nothing)
        Kopplung = New Waagenkopplung(mini, P, mcm)
        mini.Waagenkopplung = Kopplung
        mcm.Waagenkopplung = Kopplung
        W = New Waegung(P, Kopplung)
        mcm.WaegungControl = W
        ' Creates the handles without showing Waegung; Starttimer then polls the weight file.
        W.CreateControl()
        Kopplung.Starttimer()
    End Sub

    ''' <summary>A delivery number writes ConfigData.dat, which other tests' loads would then read.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the polling before the environment variables are removed.
        Kopplung.Stoptimer()
        If Not KonfigDa Then File.Delete(Konfig)
        Environment.SetEnvironmentVariable("DRAVELOR_WAAGE", Nothing)
        Environment.SetEnvironmentVariable("DRAVELOR_SPOOL", Nothing)
    End Sub

    ''' <summary>
    ''' Looks for a property first, then a field, public or not. A name that is neither throws a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Function Feld(Of T)(o As Object, name As String) As T
        Dim pi = o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Return CType(If(pi IsNot Nothing, pi.GetValue(o), o.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(o)), T)
    End Function

    ''' <summary>
    ''' Calls a handler by name with a null sender, so it runs even if its button is hidden or
    ''' disabled.
    ''' </summary>
    Private Shared Sub Klick(o As Object, handler As String)
        o.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, {Nothing, EventArgs.Empty})
    End Sub


    ''' <summary>Runs a handler; every dialog it opens is served: a list picks the row holding Wahl,
    ''' the reason box gets Wahl, a Yes/No question is answered by Ja, the site price level Stufe is
    ''' taken, anything else is closed. Forms open before (the main window) are left alone.</summary>
    Private Sub Bedienen(o As Object, handler As String)
        ' A 50 ms timer like Quittiert's, but its answer depends on the form. It skips o itself
        ' and every form open before the call.
        Dim t As New Timer With {.Interval = 50}
        Dim offen = Application.OpenForms.Cast(Of Form).ToList()
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f Is o OrElse offen.Contains(f) Then Continue For
                                   Dim grid = Alle(f).OfType(Of DataGridView).FirstOrDefault()
                                   ' A grid form, when Wahl is not "-", waits until some row holds
                                   ' Wahl in any cell. That row is then selected and confirmed
                                   ' through a public OnClose if the form has one, else through
                                   ' btn_bestaetigen_Click. An unmatched form is tried again on
                                   ' the next tick. With Wahl "-" a grid form falls through to the
                                   ' generic answer below.
                                   If grid IsNot Nothing AndAlso Wahl <> "-" Then
                                       Dim zeile = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) Convert.ToString(c.Value) = Wahl))
                                       If zeile Is Nothing Then Continue For
                                       Titel.Add(f.Text) : grid.ClearSelection() : zeile.Selected = True
                                       If f.GetType().GetMethod("OnClose") IsNot Nothing Then CallByName(f, "OnClose", CallType.Method) Else Klick(f, "btn_bestaetigen_Click")
                                       Continue For
                                   End If
                                   Titel.Add(f.Text)
                                   ' A combo box listing Stufe marks the site price dialog; the
                                   ' level is taken with m_uebernehmen_Click.
                                   Dim stufen = Alle(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.Items.Contains(Stufe))
                                   If stufen IsNot Nothing Then stufen.SelectedItem = Stufe : Klick(f, "m_uebernehmen_Click") : Continue For
                                   ' With Ja a Yes or Ja button is pressed, otherwise OK. The
                                   ' first text box gets Wahl, and a form without such a button is
                                   ' closed.
                                   Dim knopf = Alle(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Contains(If(Ja, "Yes", "OK")) OrElse b.Text.Contains(If(Ja, "Ja", "OK")))
                                   Dim box = Alle(f).OfType(Of TextBox).FirstOrDefault()
                                   If box IsNot Nothing Then box.Text = Wahl
                                   If knopf IsNot Nothing Then knopf.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Klick(o, handler)
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Picks the row holding wert in a picker opened from the standard control.
    ''' </summary>
    Private Sub Picken(wert As String, handler As String)
        Wahl = wert
        Bedienen(W.WaegungStandartControl, handler)
    End Sub

    ''' <summary>Puts a weight on the scale and waits until Waagenkopplung shows it in Waegung.</summary>
    Private Sub Wiegen(kg As Integer, handler As String)
        ' Waits up to 15 s until the display shows exactly kg, then runs the weighing handler. If
        ' the display already shows kg, as after an earlier weighing of the same weight, the wait
        ' ends at once.
        File.WriteAllText(Waage, kg.ToString())
        Dim ende = Now.AddSeconds(15)
        While Feld(Of TextBox)(W.WaegungWaageControl, "m_waagenwert1").Text <> kg.ToString() AndAlso Now < ende
            Application.DoEvents() : Threading.Thread.Sleep(20)
        End While
        Bedienen(W, handler)
    End Sub

    Private Function Zeile(guid As String) As DataRow
        ' Rows(0) throws if the weighing was not stored.
        Return P.Database.getdata("Wägungen", "where ID_GUID = '" & guid & "'").Tables(0).Rows(0)
    End Function

    Private Function Kassenstand() As Double
        Return CDbl(P.Database.getdata("T_Kassenstand", "").Tables(0).Rows(0)("Kassenstand"))
    End Function

    ''' <summary>
    ''' Picks the vehicle by plate, the order by number (bringing its customer and product), and the
    ''' site by number.
    ''' </summary>
    Private Sub ErstePicks()
        Picken("KA-" & Nr, "m_FahrzeugDetail_Click")
        Picken(Nr.ToString(), "m_detailAuftrag_Click")
        Picken(Nr.ToString(), "m_baustelleDetail_Click")
    End Sub

    ''' <summary>Picks, weighs erst and zweit and gives back the stored weighing.</summary>
    Private Function Gewogen(erst As Integer, zweit As Integer) As DataRow
        ' The first weighing creates the record and sets m_guid; the second completes that same
        ' record.
        ErstePicks()
        Wiegen(erst, "Btn_Erstwiegung_Click")
        Wiegen(zweit, "Btn_Zweitwiegung_Click")
        Return Zeile(Feld(Of String)(W, "m_guid"))
    End Function

    <Fact>
    Public Sub FirstAndSecondWeighingStoreOneRecordWithPriceAndNote()
        Dim kasse = Kassenstand()
        Dim lognummer = P.Database.GetHighestID("T_Kassenprotokoll", "Nummer")
        Dim nummer = P.KonfigurationsDaten.WiegescheinNr
        ErstePicks()
        Wiegen(12400, "Btn_Erstwiegung_Click")
        Dim guid = Feld(Of String)(W, "m_guid")
        ' The delivery number is still 0 after the first weighing; it is given at the second.
        Assert.Equal(0L, CLng(Zeile(guid)("Lieferscheinnummer")))
        ' VAT of 19 % is entered before the second weighing, so it counts in the end price.
        Feld(Of TextBox)(W.WaegungStandartControl, "m_mwst_prozent").Text = "19"
        Wiegen(3150, "Btn_Zweitwiegung_Click")
        Dim r = Zeile(guid)
        Assert.Equal(1, P.Database.getdata("Wägungen", "where Fahrzeug = 'KA-" & Nr & "'").Tables(0).Rows.Count)
        ' Net 12400 − 3150 = 9250. Level 1 takes PG1: 9250 × 12.5 = 115625. The rebate is 10 %,
        ' 11562.5. End price (115625 − 11562.5) × 1.19 = 123834.375.
        Assert.Equal({12400.0, 3150.0, 9250.0, 12.5, 115625.0, 11562.5}, {r("Erstgewicht"), r("Zweitgewicht"), r("Nettogewicht"), r("Preis"), r("Gewichtspreis"), r("rabatt")})
        Assert.Equal(123834.375, CDbl(r("Endpreis")), 3)
        Assert.Equal({CObj(Nr.ToString()), "Huber", "Hausen", "Ring 2", "Halde", "Fix", 2}, {r("Kunde"), r("kunNachname"), r("kunStadt"), r("bauStraße"), r("bauName"), r("spNachname"), r("EinAusgang")})
        ' The number is WiegescheinNr + 1 and appears in the only spool file.
        Assert.Equal(nummer + 1, CLng(r("Lieferscheinnummer")))
        Assert.Contains((nummer + 1).ToString(), File.ReadAllText(Directory.GetFiles(Spool).Single()))
        ' A Wiegeschein is no cash sale: the cash balance and its log stay as they were.
        Assert.Equal(kasse, Kassenstand(), 2)
        Assert.Equal(lognummer, P.Database.GetHighestID("T_Kassenprotokoll", "Nummer"))
    End Sub

    <Fact>
    Public Sub CashSaleWeighsAtPG0AndRaisesTheCashBalanceWithALogEntry()
        Dim kasse = Kassenstand()
        W.WaegungStandartControl.m_Lieferrechnung.Text = "Barverkauf"
        Dim r = Gewogen(9000, 4000)
        ' Barverkauf uses PG0: 5000 × 20 = 100000, with LieferRechnung 2.
        Assert.Equal({20.0, 100000.0, 2}, {r("Preis"), r("Gewichtspreis"), r("LieferRechnung")})
        ' The cash balance rises by the end price, and the newest log row records the balance
        ' before, the balance after and the amount.
        Assert.Equal(kasse + CDbl(r("Endpreis")), Kassenstand(), 2)
        Dim log = P.Database.getdata("T_Kassenprotokoll", "where Nummer = " & P.Database.GetHighestID("T_Kassenprotokoll", "Nummer")).Tables(0).Rows(0)
        Assert.Equal({kasse, kasse + CDbl(r("Endpreis")), r("Endpreis")}, {log("KassenstandVorher"), log("KassenstandNachher"), log("Betrag")})
    End Sub

    <Fact>
    Public Sub CustomerAtPriceLevelZeroWeighsAtPG0()
        P.Database.ExecuteNonQuery("update Kunden set Preisstufe = 0 where KundenCode = " & Nr)
        Dim r = Gewogen(9000, 4000)
        ' Level 0 uses PG0 too: 5000 × 20 = 100000.
        Assert.Equal({20.0, 100000.0}, {r("Preis"), r("Gewichtspreis")})
    End Sub

    <Fact>
    Public Sub ProductStoredWithoutUnitAndUpperLevelsWeighsInKg()
        ' As the Excel import stores a product sheet of number, name, PG0 and PG1.
        P.Database.ExecuteNonQuery("delete from Produkt where ID_GUID = 'p" & Nr & "'")
        P.Database.ExecuteNonQuery("insert into Produkt (ID_GUID, Produktnummer, Name, PG0, PG1) values ('p" & Nr & "', " & Nr & ", 'Importsand', 8.5, 9.5)")
        ' Without Preisbezug the price is still per kg and PG1 applies: 10000 × 9.5 = 95000, and
        ' "kg" is stored.
        Dim r = Gewogen(15000, 5000)
        Assert.Equal({9.5, 95000.0, "kg"}, {r("Preis"), r("Gewichtspreis"), r("Preisbezug")})
    End Sub

    <Fact>
    Public Sub WeighingAfterNewWeighingIsStoredWithTodaysDate()
        Klick(W, "m_neueWaegung_Click")
        ErstePicks()
        Wiegen(11000, "Btn_Erstwiegung_Click")
        Assert.Equal(Today, CDate(Zeile(Feld(Of String)(W, "m_guid"))("Datum")).Date)
    End Sub

    <Fact>
    Public Sub YardListPickCompletesTheSameRecordAndDeleteRemovesOne()
        ErstePicks()
        ' After a first weighing of 15000 and Neue Wiegung, the second-weighing button is hidden.
        ' Picking the guid in the yard list reloads that record and its vehicle, and a second
        ' weighing of 5000 completes it with net 10000.
        Wiegen(15000, "Btn_Erstwiegung_Click")
        Dim guid = Feld(Of String)(W, "m_guid")
        Klick(W, "m_neueWaegung_Click")
        Assert.False(Feld(Of Button)(W, "Btn_Zweitwiegung").Visible)
        Wahl = guid
        Bedienen(W, "BtnHofliste_Click")
        Assert.Equal(guid, Feld(Of String)(W, "m_guid"))
        Assert.Equal("KA-" & Nr, W.WaegungStandartControl.m_fahrzeugNr.Text)
        Wiegen(5000, "Btn_Zweitwiegung_Click")
        Assert.Equal(10000.0, Zeile(guid)("Nettogewicht"))
        Assert.Equal(1, P.Database.getdata("Wägungen", "where Fahrzeug = 'KA-" & Nr & "'").Tables(0).Rows.Count)
        ' Closing the yard list without a pick loads nothing.
        Klick(W, "m_neueWaegung_Click")
        Assert.True(Feld(Of Button)(W, "Btn_Uebernehmen").Visible)
        ' With Wahl "-" the yard list closes without a pick, and m_guid stays empty.
        Wahl = "-" : Bedienen(W, "BtnHofliste_Click")
        Assert.Equal("", Feld(Of String)(W, "m_guid"))

        ' An open record (Zweitgewicht 0) is selected in a Hofliste shown on its own, and Ja
        ' answers the delete question with Yes.
        P.Database.ExecuteNonQuery("insert into Wägungen (ID_GUID, Fahrzeug, Erstgewicht, Zweitgewicht) values ('h" & Nr & "', 'X', 9000, 0)")
        Dim liste As New Hofliste(P) With {.aliasTableName = "Hofliste", .SqlString = "SELECT * from Wägungen where zweitgewicht = 0", .LinkedTable = "Wägungen"}
        liste.Show()
        Feld(Of DataGridView)(liste, "m_DataGrid").ClearSelection()
        Feld(Of DataGridView)(liste, "m_DataGrid").Rows.Cast(Of DataGridViewRow).First(Function(z) z.Cells("ID_GUID").Value.ToString() = "h" & Nr).Selected = True
        Ja = True : Bedienen(liste, "m_deleteRowEntry_Click")
        liste.Close()
        Assert.Equal(0, P.Database.getdata("Wägungen", "where ID_GUID = 'h" & Nr & "'").Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub YardListsCloseButtonGivesTheWindowBack()
        Dim fenster As New Form
        fenster.Controls.Add(W)
        fenster.Show()
        ' The timer clicks the close button of each visible Hofliste. Afterwards the host window
        ' must be enabled again.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each liste In Application.OpenForms.OfType(Of Hofliste).Where(Function(f) f.Visible).ToList()
                                   Feld(Of Button)(liste, "m_btnClose").PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Klick(W, "BtnHofliste_Click")
        Finally
            t.Dispose()
        End Try
        Assert.True(fenster.Enabled)
        fenster.Close()
    End Sub

    <Fact>
    Public Sub CancellationMarksTheLoadedRecordAndLogsTheReason()
        ErstePicks()
        Wiegen(8000, "Btn_Erstwiegung_Click")
        Dim guid = Feld(Of String)(W, "m_guid")
        ' As the statistics hand a row over: a fresh Waegung in rework mode loads it by SaveGuid.
        Dim nb As New Waegung(P, Kopplung)
        nb.CreateControl()
        P.SaveGuid = guid
        nb.LoadData() : nb.NachbearbeitungActive()
        Wahl = "Falsches Fahrzeug " & Nr
        Bedienen(nb, "btn_storno_Click")
        ' The record is marked rather than removed or copied, and the log row holds the reason
        ' with the login's full name.
        Assert.Equal(1, CInt(Zeile(guid)("Storniert")))
        Assert.Equal(1, P.Database.getdata("Wägungen", "where Fahrzeug = 'KA-" & Nr & "'").Tables(0).Rows.Count)
        Dim log = P.Database.getdata("T_Stornoprotokoll", "where StornoGrund = '" & Wahl & "'").Tables(0).Rows(0)
        Assert.Equal("Tester", log("Wieger"))
    End Sub

    <Fact>
    Public Sub WeighingWithoutVehicleOrCustomerIsRefused()
        ' Without a vehicle and an order, the first weighing shows "Information" and stores
        ' nothing.
        Wiegen(7000, "Btn_Erstwiegung_Click")
        Assert.Contains("Information", Titel)
        Assert.Equal("", Feld(Of String)(W, "m_guid"))
        Picken("KA-" & Nr, "m_FahrzeugDetail_Click")
        ' With a vehicle the same weight is accepted. Wiegen does not wait here, because the
        ' display already shows 7000.
        Wiegen(7000, "Btn_Erstwiegung_Click")
        ' With an order but no customer the second weighing is refused.
        W.WaegungStandartControl.m_AuftragNr.Text = Nr.ToString()
        Titel.Clear()
        Wiegen(2000, "Btn_Zweitwiegung_Click")
        Assert.Equal({"Information"}, Titel)
        Assert.Equal(0.0, Zeile(Feld(Of String)(W, "m_guid"))("Zweitgewicht"))
    End Sub

    <Fact>
    Public Sub SitePriceLevelChosenInTheDialogBecomesTheWeighingsPrice()
        ' A price list row for this customer, product and site with five levels. Stufe "11,8" is
        ' the level as the dialog lists it, so 5000 × 11.8 = 59000.
        P.Database.ExecuteNonQuery("insert into T_Preisliste (ID_GUID, Nummer, KundenNr, SortenNr, BaustellenNr, Preis, Preis1, Preis2, Preis3, Preis4, Preis5, Rabatt, Skonto) values ('pl" & Nr & "', " & Nr & ", '" & Nr & "', '" & Nr & "', '" & Nr & "', 15, 14, 11.8, 10, 9, 8, 0, 0)")
        Stufe = "11,8"
        Dim r = Gewogen(9000, 4000)
        Assert.Contains("Auswahl Preise Baustelle", Titel)
        Assert.Equal({11.8, 59000.0}, {r("Preis"), r("Gewichtspreis")})
    End Sub

    <Fact>
    Public Sub ReworkFromTheMenuSavesBackToTheSameRecordReprintsAndCancels()
        ' A client, a material with total 100 and a container, which the rework pickers choose
        ' from.
        P.Database.ExecuteNonQuery("insert into T_Kunden (ID_GUID, KundenNr, Kundenname, Firmenbezeichnung, Strasse, PLZ, Ort) values ('tk" & Nr & "', " & Nr & ", 'Mandant', 'M GmbH', 'Allee 3', '11111', 'Stadt')")
        P.Database.ExecuteNonQuery("insert into T_Material (ID_GUID, MaterialNr, Materialbezeichnung, AVV_Nr, Gesamtmenge) values ('tm" & Nr & "', " & Nr & ", 'Schutt', '170107', 100)")
        P.Database.ExecuteNonQuery("insert into T_Behaelter (ID_GUID, BehaelterNr, Bezeichnung, Taragewicht, Gesamtmenge) values ('tb" & Nr & "', " & Nr & ", 'Mulde', 800, 0)")
        Dim menge = Function() CDbl(P.Database.getdata("T_Material", "where MaterialNr = " & Nr).Tables(0).Rows(0)("Gesamtmenge"))
        ErstePicks()
        Wiegen(12000, "Btn_Erstwiegung_Click")
        Dim guid = Feld(Of String)(W, "m_guid")
        ' Net 12000 − 4000 = 8000.
        Wiegen(4000, "Btn_Zweitwiegung_Click")
        P.SaveGuid = guid
        Dim fenster As New Hauptfenster(P)
        Quittiert(AddressOf fenster.Show)
        Try
            ' The rework menu opens Waegung_Nachbearbeitung on the record named by SaveGuid.
            fenster.m_mnuNachbearbeitung.PerformClick()
            Dim nb = Alle(fenster).OfType(Of Waegung_Nachbearbeitung).Single()
            Assert.Equal(Zeile(guid)("Lieferscheinnummer").ToString(), nb.WaegungDetailsControl.m_wiegescheinnummer.Text)
            Assert.Equal("8000", nb.WaegungStandartControl.TxtNettogewicht.Text)
            Wahl = Nr.ToString()
            ' Each detail picker takes the row holding Nr.
            For Each h In {"btn_detail_kunden_Click", "btn_detail_Material_Click", "btn_detail_behaelter_Click"}
                Bedienen(nb.WaegungStandartControl, h)
            Next
            nb.WaegungStandartControl.TxtBemerkung.Text = "umgebucht"
            ' Saving writes back to the same record, and the material total rises by the net
            ' weight: 100 + 8000 = 8100.
            Bedienen(nb, "btn_uebernehmen_Click")
            Dim r = Zeile(guid)
            Assert.Equal(1, P.Database.getdata("Wägungen", "where Fahrzeug = 'KA-" & Nr & "'").Tables(0).Rows.Count)
            Assert.Equal({CObj(Nr.ToString()), "M GmbH", Nr, Nr, "umgebucht", "Tester", 0}, {r("KundenNr"), r("Firmenbezeichnung"), r("MaterialNr"), r("BehaelterNr"), r("Bemerkung1"), r("Wieger"), r("Storniert")})
            Assert.Equal(8100.0, menge())
            ' Printing with Wahl "-" closes any dialog, and the report's private row table holds
            ' this record.
            Wahl = "-" : Bedienen(nb, "m_print_Click")
            Dim bericht As DataTable = GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetField("m_table", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(P.ReportViewer.Source)
            Assert.Contains(guid, bericht.Rows.Cast(Of DataRow).Select(Function(z) CStr(z("ID_GUID"))))
            ' Cancelling with Yes marks the record and takes the 8000 back off the material,
            ' returning it to 100.
            Ja = True : Bedienen(nb, "BtnStorno_Click")
            Assert.Equal(1, CInt(Zeile(guid)("Storniert")))
            Assert.Equal(100.0, menge())
        Finally
            fenster.Close()
        End Try
    End Sub
End Class
