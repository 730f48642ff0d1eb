Imports DraveLor

''' <summary>The master-data screens of the Stammdaten menu, driven through their own buttons and dialogs.</summary>
Public Class MasterDataTests
    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so every test gets its own Project
    ''' and its own SecurityList.
    ''' </summary>
    Private ReadOnly P As Project = TestDb.OpenProject()
    ''' <summary>
    ''' This generator is shared by all tests. It supplies six-digit keys (100000 to 999999) so that
    ''' test rows are unlikely to collide with existing data.
    ''' </summary>
    Private Shared ReadOnly Zufall As New Random()

    Public Sub New()
        ' By default a test has all three row rights. RechteUndFehlerpfade replaces this list to
        ' check what the screens hide or disable without them.
        P.SecurityList = New List(Of String) From {"ac_addnewrows", "ac_deleterows", "ac_modifyrows"}
    End Sub

    ''' <summary>The screen as Hauptfenster shows it: LinkedTable set, then shown in a window (Load runs).</summary>
    Friend Shared Function Zeige(ByVal s As MisaRo.template, ByVal tabelle As String) As MisaRo.template
        ' LinkedTable must be set before the form is shown, because showing it runs the screen's
        ' Load, which uses the table.
        s.LinkedTable = tabelle
        Dim f As New Form With {.Width = 1200, .Height = 900}
        s.Dock = DockStyle.Fill
        f.Controls.Add(s)
        f.Show()
        ' DoEvents lets Load and any pending layout messages finish before the test touches the
        ' screen.
        Application.DoEvents()
        Return s
    End Function

    ''' <summary>
    ''' The control must sit on a form, as Zeige arranges. The host form is closed and disposed, and
    ''' DoEvents flushes the resulting messages before the next screen opens.
    ''' </summary>
    Friend Shared Sub Schliesse(ByVal s As Control)
        Dim f = s.FindForm()
        f.Close() : f.Dispose()
        Application.DoEvents()
    End Sub


    ''' <summary>Runs aufruf; each form that opens meanwhile is handed to tun (which fills and clicks) and then
    ''' closed if still open. Returns the titles of the forms seen.</summary>
    Private Shared Function Dialoge(ByVal aufruf As Action, ByVal tun As Action(Of Form)) As List(Of String)
        ' Titles are collected in the order the forms appear. If aufruf opens nothing, the list
        ' comes back empty.
        Dim titel As New List(Of String)
        ' This WinForms timer ticks on the UI thread. It keeps ticking while aufruf blocks inside
        ' a modal dialog's message loop, which is how forms opened during aufruf get found.
        Dim t As New Timer With {.Interval = 30}
        ' This snapshot holds the forms already open, such as the screen's host form, so they are
        ' never handed to tun or closed.
        Dim offen = Application.OpenForms.Cast(Of Form).ToList()
        AddHandler t.Tick, Sub()
                               ' The new forms are copied to a list first, because closing a form
                               ' changes Application.OpenForms while it is being enumerated.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Except(offen).ToList()
                                   ' Once 21 titles are recorded, any further new form is closed
                                   ' without being recorded or passed to tun. The returned list
                                   ' therefore holds at most 21 entries.
                                   If titel.Count > 20 Then f.Close() : Continue For
                                   ' The form goes into offen before tun runs. A tick that fires
                                   ' while tun's clicks wait in a modal loop therefore does not
                                   ' pick up the same form again.
                                   titel.Add(f.Text) : offen.Add(f)
                                   tun(f)
                                   ' If tun left the form open, it is closed here. For a modal
                                   ' dialog this ends its ShowDialog call, so aufruf can continue.
                                   If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                               Next
                           End Sub
        ' The timer must run before aufruf, since aufruf may not return until its dialogs close.
        ' The Finally block stops it so it cannot tick into later code, even if aufruf throws.
        t.Start()
        Try
            aufruf()
        Finally
            t.Dispose()
        End Try
        Return titel
    End Function

    ''' <summary>Fills the named boxes of a dialog and clicks its Save button.</summary>
    Private Shared Function Eingabe(ByVal werte As String()) As Action(Of Form)
        Return Sub(f)
                   ' Controls are looked up by name, ignoring case. ToDictionary throws if two
                   ' controls share a name that differs only in case.
                   Dim c = Alle(f).ToDictionary(Function(k) k.Name, StringComparer.OrdinalIgnoreCase)
                   ' Forms without a Save button, such as confirmations or list views, are left
                   ' alone. This lets Eingabe be passed every form that Dialoge sees.
                   If Not c.ContainsKey("m_btnSave") Then Return
                   ' werte holds name/value pairs. For example, {"m_preis", "12,5"} sets the box
                   ' m_preis to 12,5 at i = 0. An odd-length array fails at the last index.
                   For i = 0 To werte.Length - 1 Step 2
                       c(werte(i)).Text = werte(i + 1)
                   Next
                   ' Save is clicked only after every box is filled.
                   CType(c("m_btnSave"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Picks the row whose column spalte starts with wert in a Detail_* picker and returns it with OK.</summary>
    Private Shared Function Waehle(ByVal spalte As String, ByVal wert As String) As Action(Of Form)
        Return Sub(f)
                   ' The column is chosen before the quick-select text is typed. The first grid
                   ' row is then taken as the match and returned through m_btn_close.
                   CType(Alle(f).First(Function(k) k.Name = "m_ColumnSelection"), ComboBox).SelectedItem = spalte
                   Alle(f).First(Function(k) k.Name = "m_QuickSelect").Text = wert
                   Alle(f).OfType(Of DataGridView).First().Rows(0).Selected = True
                   Knopf(f, "m_btn_close").PerformClick()
               End Sub
    End Function

    Private Shared Sub Ja(ByVal f As Form)
        ' The first button whose caption contains "Yes" or "Ja" is clicked, so this works for
        ' confirmation boxes in either language. First throws if no such button exists.
        Alle(f).OfType(Of Button).First(Function(b) b.Text.Contains("Yes") OrElse b.Text.Contains("Ja")).PerformClick()
    End Sub

    Private Shared Function Knopf(ByVal s As Control, ByVal name As String) As Button
        ' First throws if the name is missing, so a renamed or absent button fails the test at
        ' once.
        Return Alle(s).OfType(Of Button).First(Function(b) b.Name = name)
    End Function

    Private Function Anzahl(ByVal tabelle As String, ByVal spalte As String, ByVal wert As String) As Integer
        ' The value is compared as a quoted string literal. The count comes back as a string and
        ' is converted with CInt.
        Return CInt(P.Database.ExecuteScalarString("select count(*) from [" & tabelle & "] where [" & spalte & "] = '" & wert & "'"))
    End Function

    ' Screen, table, key column, then the boxes of its New_* dialog (the key box first, its value set by the test).
    Public Shared ReadOnly Property Bildschirme As IEnumerable(Of Object())
        Get
            ' Each entry holds the DraveLor class name of the screen, its table (which can differ,
            ' e.g. Spediteur uses Spediteure), the key column, and name/value pairs for the New
            ' dialog. Index 1 is left empty for the test's key.
            Return {
                New Object() {"Kunden", "Kunden", "KundenCode", New String() {"m_KundenCode", "", "m_nachname", "MDTest", "m_preisstufe", "1", "m_rabatt", "0", "m_skonto_prozent", "0", "m_skonto_tage", "0", "m_netto_tage", "0", "m_freieTageContainer", "0", "m_Tagemahnstufe1", "0", "m_Tagemahnstufe2", "0", "m_Tagemahnstufe3", "0"}},
                New Object() {"Produkt", "Produkt", "Produktnummer", New String() {"m_produktnummer", "", "m_name", "MDTest", "m_summe_ausgang", "0", "m_summe_eingang", "0", "m_bestand", "0", "m_pg0", "1", "m_pg1", "1", "m_pg2", "1", "m_pg3", "1", "m_pg4", "1", "m_pg5", "1", "m_pg6", "1", "m_pg7", "1", "m_pg8", "1", "m_pg9", "1"}},
                New Object() {"Spediteur", "Spediteure", "KundenCode", New String() {"m_KundenCode", "", "m_nachname", "MDTest"}},
                New Object() {"Fahrzeuge", "Fahrzeuge", "Kennzeichen", New String() {"m_kennzeichen", "", "m_Taragewicht", "9000", "m_kundeNr", "1", "m_ProduktNr", "1", "m_SpediteurNr", "1", "m_datum", "01.02.2024"}},
                New Object() {"Abladestelle", "Baustellen", "Nummer", New String() {"m_nummer", "", "m_name", "MDTest", "m_Kundennr", "1", "m_ID1", "0"}},
                New Object() {"Auftraege", "T_Aufträge", "VertragsNr", New String() {"m_VertragsNr", "", "m_KundenNr", "1", "m_SortenNr", "1", "m_Sollmenge", "10", "m_Istmenge", "0", "m_Restmenge", "10", "m_nummer", "1"}},
                New Object() {"Kunde_abladestelle", "T_Kunde_Baustelle", "Nummer", New String() {"m_Nummer", "", "m_kundenNr", "1", "m_BaustelleNr", "1"}},
                New Object() {"VEN", "T_VEN_Nummer", "VEN_Nummer", New String() {"m_entsorgungsnachweisnummer", "", "m_ProduktNr", "1", "m_entsorgernr", "1"}},
                New Object() {"AVV", "T_EAK_Nummer", "EAK_Nummer", New String() {"m_nummer", "", "m_bezeichnung", "MDTest"}},
                New Object() {"Stationen", "T_Stationen", "Nummer", New String() {"mf_Nummer", "", "mf_Bezeichnung", "MDTest"}},
                New Object() {"Equipement_Types", "T_Equipment_Type", "Nummer", New String() {"mf_Nummer", "", "mf_Bezeichnung", "MDTest"}},
                New Object() {"Act_Equipement", "T_Act_Equipment", "Nummer", New String() {"mf_Nummer", "", "mf_bezeichnung", "MDTest"}},
                New Object() {"DQS_Benutzer", "T_Benutzer", "Login_ID", New String() {"mf_Login_ID", "", "mf_Nachname", "MDTest", "mf_Berechtigungsstufe", "1"}}}
        End Get
    End Property

    ''' <summary>Add through the New_* dialog: the row is saved and shown; print of the filtered list hands
    ''' that one row to the report viewer; Copy adds a second row, Delete removes the selected one.</summary>
    <Theory, MemberData(NameOf(Bildschirme))>
    Public Sub AddPrintCopyDelete(ByVal name As String, ByVal tabelle As String, ByVal spalte As String, ByVal felder As String())
        ' This random six-digit value becomes the key of every row the test creates. Cleanup
        ' deletes by it.
        Dim wert = CStr(Zufall.Next(100000, 999999))
        ' The array is cloned so that writing the key into index 1 never alters the array supplied
        ' as theory data.
        felder = CType(felder.Clone(), String()) : felder(1) = wert
        ' The screen type is resolved by name from the assembly that holds Kunden. It is
        ' constructed with the Project as its only argument.
        Dim s = Zeige(CType(Activator.CreateInstance(GetType(Kunden).Assembly.GetType("DraveLor." & name), P), MisaRo.template), tabelle)
        Try
            Dialoge(Sub() Knopf(s, "m_btnAddnewRow").PerformClick(), Eingabe(felder))
            ' Saving the dialog must have written exactly one row with the key.
            Assert.Equal(1, Anzahl(tabelle, spalte, wert))
            ' The quick filter narrows the screen's view to the new row, which the next assertion
            ' checks.
            s.QuickBarFilter = spalte & " = '" & wert & "'"
            Assert.Equal(1, s.m_DataView.Count)

            Dim gedruckt As DataTable = Nothing
            ' The print selection dialog is confirmed with OK. The report viewer that follows
            ' exposes its data through a grid, whose DataTable is captured in gedruckt.
            Dim titel = Dialoge(Sub() Knopf(s, "m_btnCallPrintOptions").PerformClick(),
                                Sub(f)
                                    Dim g = Alle(f).OfType(Of DataGridView).FirstOrDefault()
                                    If TypeOf f Is PrintSelection Then CType(Alle(f).First(Function(k) k.Name = "OK_Button"), Button).PerformClick()
                                    If g IsNot Nothing AndAlso TypeOf g.DataSource Is DataTable Then gedruckt = g.DataSource
                                End Sub)
            ' Exactly two forms, in this order, must appear: the selection dialog and the report
            ' viewer.
            Assert.Equal({"Auswahl Drucken", "ReportView"}, titel)
            Assert.Equal(wert, gedruckt.Rows.Cast(Of DataRow).Single()(spalte).ToString())
            ' Printing must leave the screen's filter as it was.
            Assert.Equal(spalte & " = '" & wert & "'", s.m_DataView.RowFilter)

            s.m_DataGrid.Rows(0).Selected = True
            ' The Copy button stays hidden (template designer); its handler's copy is called directly.
            s.CopyRow() : s.refreshGrid()
            ' The copy keeps the key value, so two rows with the same key must now exist.
            Assert.Equal(2, Anzahl(tabelle, spalte, wert))
            ' The filter is set again and the first row selected, so Delete acts on one of the two
            ' copies.
            s.QuickBarFilter = spalte & " = '" & wert & "'"
            s.m_DataGrid.Rows(0).Selected = True
            ' Delete must raise only the confirmation dialog. Ja answers it with Yes.
            Assert.Equal({"Löschbestätigung"}, Dialoge(Sub() Knopf(s, "m_btnRowDelete").PerformClick(), AddressOf Ja))
            Assert.Equal(1, Anzahl(tabelle, spalte, wert))
        Finally
            ' Cleanup removes every row with the key, whatever the asserts did, and then closes
            ' the screen.
            P.Database.ExecuteNonQuery("delete from [" & tabelle & "] where [" & spalte & "] = '" & wert & "'")
            Schliesse(s)
        End Try
    End Sub

    ''' <summary>Rights and the checked error paths: Add/Delete and editing only with their rights; Delete with no row selected
    ''' and a cancelled print selection do nothing.</summary>
    <Fact>
    Public Sub RechteUndFehlerpfade()
        ' Only the delete right is granted, so Add must be hidden while Delete stays visible.
        P.SecurityList = New List(Of String) From {"ac_deleterows"}
        Dim s = Zeige(New Stationen(P), "T_Stationen")
        Assert.False(Knopf(s, "m_btnAddnewRow").Visible)
        Assert.True(Knopf(s, "m_btnRowDelete").Visible)
        s.m_DataGrid.ClearSelection()
        ' The handler is called directly with nothing selected. No dialog at all may open, not
        ' even the delete confirmation.
        Assert.Empty(Dialoge(Sub() s.m_btnRowDelete_Click(Nothing, Nothing), AddressOf Ja))
        ' Closing the print selection without OK must yield only its own title, with no report
        ' viewer after it.
        Assert.Equal({"Auswahl Drucken"}, Dialoge(Sub() Knopf(s, "m_btnCallPrintOptions").PerformClick(), Sub(f) f.Close()))
        ' Printing the selected row and leaving a detail box, with no row selected, do nothing.
        Assert.Equal({"Auswahl Drucken"}, Dialoge(Sub() Knopf(s, "m_btnCallPrintOptions").PerformClick(),
                                                  Sub(f)
                                                      ' Choosing single-row printing with no row selected
                                                      ' must also stop after the selection dialog.
                                                      CType(Alle(f).First(Function(k) k.Name = "m_printSingleRow"), RadioButton).Checked = True
                                                      Knopf(f, "OK_Button").PerformClick()
                                                  End Sub))
        ' The protected OnValidated is invoked through reflection to raise Validated without a
        ' focus change. The test passes if this does not throw with no row selected.
        GetType(Control).GetMethod("OnValidated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Alle(s).First(Function(k) k.Name = "mf_Nummer"), {EventArgs.Empty})
        Schliesse(s)
        ' So does typing in the contract number of Auftraege.
        Dim o = Zeige(New Auftraege(P), "T_Aufträge")
        o.m_DataGrid.ClearSelection()
        ' Typing a contract number with no row selected must not throw.
        Alle(o).First(Function(k) k.Name = "m_VertragsNr").Text = "V-1"
        Schliesse(o)
        ' Without ac_modifyrows the input fields of Abladestelle stay disabled.
        Dim a = Zeige(New Abladestelle(P), "Baustellen")
        ' The SecurityList set above still lacks ac_modifyrows.
        Assert.False(Alle(a).First(Function(k) k.Name = "m_InputField").Enabled)
        Schliesse(a)
    End Sub

    ''' <summary>The customer picker of Fahrzeuge and of Abladestelle returns number and name into the selected
    ''' row, in place of the customer it held.</summary>
    <Fact>
    Public Sub KundeAuswahl()
        Dim nr = CStr(Zufall.Next(100000, 999999))
        ' The customer gets the random code. The vehicle and site point to customer 1 named 'Alt',
        ' so the test can see them replaced. All three rows share ID_GUID 'md-k' for cleanup.
        P.Database.ExecuteNonQuery("insert into Kunden (ID_GUID, KundenCode, Nachname, Firmenname) values ('md-k', " & nr & ", 'MDTest', 'F')")
        P.Database.ExecuteNonQuery("insert into Fahrzeuge (ID_GUID, Kennzeichen, KundenNr, Kunden) values ('md-k', 'MD-" & nr & "', '1', 'Alt')")
        P.Database.ExecuteNonQuery("insert into Baustellen (ID_GUID, Nummer, KundenNr, Kundenname) values ('md-k', " & nr & ", '1', 'Alt')")
        Try
            ' Each entry holds the screen, its table, a filter for the test row, the picker
            ' button, and the column that receives the customer's name.
            For Each t In {New Object() {New Fahrzeuge(P), "Fahrzeuge", "Kennzeichen = 'MD-" & nr & "'", "m_kundeDetail", "Kunden"},
                           New Object() {New Abladestelle(P), "Baustellen", "Nummer = " & nr, "m_detail_kunden", "Kundenname"}}
                Dim s = Zeige(t(0), t(1))
                s.QuickBarFilter = t(2)
                s.m_DataGrid.Rows(0).Selected = True
                ' The picker is filtered on KundenCode and returns the new customer to the
                ' selected row.
                Dialoge(Sub() Knopf(s, t(3)).PerformClick(), Waehle("KundenCode", nr))
                Schliesse(s)
                ' Both the number and the name must now come from the picked customer, e.g.
                ' "123456|MDTest".
                Assert.Equal(nr & "|MDTest", P.Database.ExecuteScalarString("select concat(KundenNr, '|', " & t(4) & ") from " & t(1) & " where ID_GUID = 'md-k'"))
            Next
        Finally
            For Each tabelle In {"Kunden", "Fahrzeuge", "Baustellen"}
                ' The three tables are cleaned by the shared ID_GUID, even after a failed assert.
                P.Database.ExecuteNonQuery("delete from " & tabelle & " where ID_GUID = 'md-k'")
            Next
        End Try
    End Sub

    ''' <summary>Leaving an edited detail box saves it (Validated → CellEndEdit): a customer's name, a product's
    ''' delivery type (a combo), an equipment barcode.</summary>
    <Fact>
    Public Sub DetailfeldWirdGespeichert()
        Dim nr = CStr(Zufall.Next(100000, 999999))
        P.Database.ExecuteNonQuery("insert into Kunden (ID_GUID, KundenCode, Nachname) values ('md-d', " & nr & ", 'Alt')")
        P.Database.ExecuteNonQuery("insert into Produkt (ID_GUID, Produktnummer, Lieferart) values ('md-d', " & nr & ", 'Warenausgang')")
        P.Database.ExecuteNonQuery("insert into T_Act_Equipment (ID_GUID, Nummer, Barcode) values ('md-d', " & nr & ", 'Alt')")
        ' Each entry holds the screen, its table, the key column, the detail box, the database
        ' column, and the new value to type.
        For Each t In {New Object() {New Kunden(P), "Kunden", "KundenCode", "m_nachname", "Nachname", "Neu"},
                       New Object() {New Produkt(P), "Produkt", "Produktnummer", "m_lieferart", "Lieferart", "Wareneingang"},
                       New Object() {New Act_Equipement(P), "T_Act_Equipment", "Nummer", "mf_barcode", "Barcode", "B" & nr}}
            Dim s = Zeige(t(0), t(1))
            Try
                s.QuickBarFilter = t(2) & " = " & nr
                s.m_DataGrid.Rows(0).Selected = True
                Dim box = Alle(s).First(Function(k) k.Name = t(3))
                box.Text = t(5)
                ' Validating and then Validated are raised in the order a focus change would raise
                ' them. Both are protected, hence the reflection and the matching argument types.
                For Each m In {"OnValidating", "OnValidated"}
                    GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {If(m = "OnValidated", EventArgs.Empty, New ComponentModel.CancelEventArgs())})
                Next
                ' The new value must have reached the database row, not just the grid.
                Assert.Equal(t(5), P.Database.ExecuteScalarString("select [" & t(4) & "] from [" & t(1) & "] where ID_GUID = 'md-d'"))
            Finally
                ' The test row of this table is deleted and the screen closed before the next
                ' entry runs.
                P.Database.ExecuteNonQuery("delete from [" & t(1) & "] where ID_GUID = 'md-d'")
                Schliesse(s)
            End Try
        Next
    End Sub

    ''' <summary>A customer made with New_Kunden, every box filled, opens in both views. Kunden → price list:
    ''' New_Kundeninformation adds a price, Edit_Kundeninformation changes the selected row; Kunden → sites
    ''' lists the customer's sites.</summary>
    <Fact>
    Public Sub KundenPreislisteUndBaustellen()
        Dim nr = CStr(Zufall.Next(100000, 999999))
        ' The site's KundenNr equals the customer code created next, so the site list of that
        ' customer must show it.
        P.Database.ExecuteNonQuery("insert into Baustellen (ID_GUID, Nummer, Name, KundenNr, Straße) values ('md-p', " & nr & ", 'MDBau', '" & nr & "', 'Weg 1')")
        Dim k = Zeige(New Kunden(P), "Kunden")
        Try
            ' Every box of the New dialog is filled. Decimals use a comma, as typed in the German
            ' format.
            Dialoge(Sub() Knopf(k, "m_btnAddnewRow").PerformClick(),
                    Eingabe({"m_KundenCode", nr, "m_anrede", "Herr", "m_vorname", "Max", "m_nachname", "MDTest", "m_firmenbezeichnung", "MD GmbH",
                             "m_strasse", "Weg 1", "m_plz", "12345", "m_ort", "Hausen", "m_telefon", "1", "m_telefax", "2", "m_rechnungsanschrift", "Weg 1",
                             "m_preisstufe", "1", "m_rabatt", "5", "m_skonto_prozent", "2,5", "m_skonto_tage", "10", "m_netto_tage", "30", "m_MWST", "19",
                             "m_freieTageContainer", "3", "m_Tagemahnstufe1", "10", "m_Tagemahnstufe2", "20", "m_Tagemahnstufe3", "30", "m_KnotoNrLexware", "4711"}))
            k.QuickBarFilter = "KundenCode = " & nr
            k.m_DataGrid.Rows(0).Selected = True
            Dim zeilen As New List(Of String)
            Dialoge(Sub() Knopf(k, "m_kundeninformation").PerformClick(),
                    Sub(f)
                        ' Only the price list view is driven. Any other form is closed by Dialoge.
                        If TypeOf f IsNot Ansicht_Kundeninformation Then Return
                        Dialoge(Sub() Knopf(f, "m_row_new").PerformClick(), Eingabe({"m_preis", "12,5"}))
                        Alle(f).OfType(Of DataGridView).First().Rows(0).Selected = True
                        ' The single price row is selected and edited, so Preis1 is set on it
                        ' rather than on a new row.
                        Dialoge(Sub() Knopf(f, "m_edit_row").PerformClick(), Eingabe({"m_preis1", "7"}))
                        ' The grid must still hold one row after the add and the edit. The count
                        ' is stored as a string.
                        zeilen.Add(Alle(f).OfType(Of DataGridView).First().Rows.Count)
                    End Sub)
            Assert.Equal({"1"}, zeilen)
            ' The price typed as 12,5 must be stored as 12.5, with 7 as Preis1 on the same row.
            Assert.Equal("12.5|7", P.Database.ExecuteScalarString("select concat(Preis, '|', Preis1) from T_Preisliste where KundenNr = '" & nr & "'"))
            ' The first two cells of the site list's first row are joined with "|". zeilen(1)
            ' holds the result.
            Dialoge(Sub() Knopf(k, "m_KundeContainer").PerformClick(),
                    Sub(f) zeilen.Add(String.Join("|", Alle(f).OfType(Of DataGridView).First().Rows(0).Cells.Cast(Of DataGridViewCell).Take(2).Select(Function(c) c.Value))))
            Assert.Equal("MDBau|Weg 1", zeilen(1))
        Finally
            ' Prices, then the site, then the customer are removed by the keys this test used.
            P.Database.ExecuteNonQuery("delete from T_Preisliste where KundenNr = '" & nr & "'")
            P.Database.ExecuteNonQuery("delete from Baustellen where ID_GUID = 'md-p'")
            P.Database.ExecuteNonQuery("delete from Kunden where KundenCode = " & nr)
            Schliesse(k)
        End Try
    End Sub

    ''' <summary>Produkt → New_Produkte: the sums typed and the AVV number and name its picker fills show on the
    ''' Produkte screen.</summary>
    <Fact>
    Public Sub NeuesProduktSummenUndAvv()
        Dim nr = CStr(Zufall.Next(100000, 999999))
        P.Database.ExecuteNonQuery("insert into T_EAK_Nummer (ID_GUID, EAK_Nummer, EAK_Bezeichnung) values ('md-a', 'A" & nr & "', 'MDAvv')")
        Dim s = Zeige(New Produkt(P), "Produkt")
        Try
            Dialoge(Sub() Knopf(s, "m_btnAddnewRow").PerformClick(),
                    Sub(f)
                        ' Only the New_Produkte dialog is driven. Other forms are closed by
                        ' Dialoge.
                        If TypeOf f IsNot New_Produkte Then Return
                        ' The AVV picker runs before Eingabe saves, so the number and name it
                        ' fills are part of the saved row.
                        Dialoge(Sub() Knopf(f, "m_avv_detail").PerformClick(), Waehle("EAK_Nummer", "A" & nr))
                        ' Eingabe returns an action, which is applied to this form at once.
                        Eingabe({"m_produktnummer", nr, "m_summe_eingang", "250", "m_summe_ausgang", "80,5"})(f)
                    End Sub)
            s.QuickBarFilter = "Produktnummer = " & nr
            s.m_DataGrid.Rows(0).Selected = True
            ' The detail boxes of the selected row must show the typed sums unchanged, e.g. 80,5,
            ' plus the picked AVV number and name.
            Assert.Equal("250|80,5|A" & nr & "|MDAvv", String.Join("|", {"m_summe_eingang", "m_summe_ausgang", "m_EAK_Nummer", "m_avv_bezeichnung"}.Select(Function(n) Alle(s).First(Function(k) k.Name = n).Text)))
        Finally
            P.Database.ExecuteNonQuery("delete from Produkt where Produktnummer = " & nr)
            P.Database.ExecuteNonQuery("delete from T_EAK_Nummer where ID_GUID = 'md-a'")
            Schliesse(s)
        End Try
    End Sub

    ''' <summary>Fahrzeuge → tare history: New_Fahrzeuginformation adds a weighing; Edit_Fahrzeuginformation
    ''' changes the selected row, not the plate's first.</summary>
    <Fact>
    Public Sub FahrzeugLeergewichte()
        Dim nr = "MD-" & Zufall.Next(100000, 999999)
        P.Database.ExecuteNonQuery("insert into Fahrzeuge (ID_GUID, Kennzeichen) values ('md-t', '" & nr & "')")
        ' This existing weighing of 1000 with ID 1 must not change when another row is edited.
        P.Database.ExecuteNonQuery("insert into T_Wiegen_Leergewichte (ID_GUID, ID, Kennzeichen, Datum, Gewicht, AlibiNr, AlibiDatum) values ('md-t', 1, '" & nr & "', '01.02.2024', 1000, '1', '01.02.2024')")
        Dim s = Zeige(New Fahrzeuge(P), "Fahrzeuge")
        Try
            s.QuickBarFilter = "Kennzeichen = '" & nr & "'"
            s.m_DataGrid.Rows(0).Selected = True
            Dialoge(Sub() Knopf(s, "m_fahrzeuginfo").PerformClick(),
                    Sub(f)
                        If TypeOf f IsNot Ansicht_Fahrzeuginformtionen Then Return
                        ' The new weighing is entered as 9000.
                        Dialoge(Sub() Knopf(f, "m_row_new").PerformClick(), Eingabe({"m_gewicht", "9000"}))
                        ' The row whose ID_GUID is not 'md-t' is selected, i.e. the one just
                        ' added.
                        Alle(f).OfType(Of DataGridView).First().Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ID_GUID").Value <> "md-t").Selected = True
                        Dialoge(Sub() Knopf(f, "m_edit_row").PerformClick(), Eingabe({"m_gewicht", "9100"}))
                    End Sub)
            ' The sorted weights must be exactly 1000 and 9100. The first weighing is untouched,
            ' and the added one moved from 9000 to 9100.
            Assert.Equal("1000|9100", P.Database.ExecuteScalarString("select group_concat(Gewicht order by Gewicht separator '|') from T_Wiegen_Leergewichte where Kennzeichen = '" & nr & "'"))
        Finally
            P.Database.ExecuteNonQuery("delete from T_Wiegen_Leergewichte where Kennzeichen = '" & nr & "'")
            P.Database.ExecuteNonQuery("delete from Fahrzeuge where ID_GUID = 'md-t'")
            Schliesse(s)
        End Try
    End Sub

    ''' <summary>Act_Equipement → Detail_Equipement opens a station item as a station and saves the edit.</summary>
    <Fact>
    Public Sub EquipmentDetail()
        Dim nr = CStr(Zufall.Next(100000, 999999))
        ' The item has station St1 and Type 1, which the detail dialog is expected to show as a
        ' station.
        P.Database.ExecuteNonQuery("insert into T_Act_Equipment (ID_GUID, Nummer, Bezeichnung, Barcode, Login_ID, Station, Type, Status) values ('md-e', " & nr & ", 'MDTest', '', '', 'St1', 1, '')")
        Dim s = Zeige(New Act_Equipement(P), "T_Act_Equipment")
        Try
            s.QuickBarFilter = "Nummer = " & nr
            s.m_DataGrid.Rows(0).Selected = True
            Dim art As Boolean
            Dialoge(Sub() Knopf(s, "BtnDetail").PerformClick(),
                    Sub(f)
                        ' The type check box is read before saving. It must be checked for this
                        ' Type 1 item.
                        art = CType(Alle(f).First(Function(c) c.Name = "mb_type"), CheckBox).Checked
                        Eingabe({"mf_Barcode", "B" & nr})(f)
                    End Sub)
            Assert.True(art)
            ' The barcode must be saved while station and type keep their values.
            Assert.Equal("B" & nr & "|St1|1", P.Database.ExecuteScalarString("select concat(Barcode, '|', Station, '|', Type) from T_Act_Equipment where ID_GUID = 'md-e'"))
        Finally
            P.Database.ExecuteNonQuery("delete from T_Act_Equipment where ID_GUID = 'md-e'")
            Schliesse(s)
        End Try
    End Sub
End Class
