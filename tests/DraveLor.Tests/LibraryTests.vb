Imports System.IO
Imports System.Text
Imports Winscale_Items

''' <summary>The libraries' own public calls, on files and tables made for them.</summary>
Public Class ImportFunktionenTests
    ''' <summary>
    ''' Each test instance opens the test project, and Feld and the asserts read through it.
    ''' </summary>
    Private ReadOnly P As Project = TestDb.OpenProject()

    ''' <summary>
    ''' Writes the lines into the temp folder as ISO-8859-1, one byte per character, so umlauts such
    ''' as ä and ü also take a single byte in the fixed-width lines.
    ''' </summary>
    Public Shared Function Datei(ByVal name As String, ParamArray zeilen() As String) As String
        Dim pfad = Path.Combine(Path.GetTempPath(), name)
        File.WriteAllLines(pfad, zeilen, Encoding.GetEncoding("ISO-8859-1"))
        Return pfad
    End Function

    ''' <summary>Each import on a project of its own, as a separate start of the program would.</summary>
    Private Shared Function Importiere(ByVal import As Action(Of Import_Funktionen)) As List(Of String)
        ' Every import gets a new project. Quittiert returns the captions of the dialogs it
        ' acknowledged, so an empty list means no dialog appeared.
        Return Quittiert(Sub() import(New Import_Funktionen(TestDb.OpenProject())))
    End Function

    Private Function Feld(ByVal tabelle As String, ByVal filter As String, ByVal spalte As String) As Object
        ' Reads the column from the first row the filter matches, and throws if none matches.
        Return P.Database.getdata(tabelle, filter).Tables(0).Rows(0)(spalte)
    End Function

    Private Shared Function F9(ByVal wert As String) As String
        ' Right-aligns to nine characters, the width of the numeric fields in the import lines:
        ' "2.5" becomes six spaces followed by "2.5".
        Return wert.PadLeft(9)
    End Function

    ''' <summary>
    ''' Imports the four master files that the later tests refer to. Each import ends with exactly
    ''' one "Hinweis" dialog.
    ''' </summary>
    Private Shared Sub Stammdaten()
        ' The third line, which starts with 4 instead of 1, repeats number 0816, and afterwards no
        ' row exists for 816 (checked below).
        Assert.Equal({"Hinweis"}, Importiere(Sub(i) i.Import_Rebsorten(Datei("R.KA", "1    0815Riesling", "1    0816Dornfelder", "4    0816Dornfelder"))))
        Assert.Equal({"Hinweis"}, Importiere(Sub(i) i.Import_Lagen(Datei("L.KA", "1    000120007Herrgottsacker"))))
        ' After the number 00012 come the name padded to 50, then "   13", " 75" and "120.5".
        ' These come back as ZielprojektNr 13, Mindestmostgewicht 75 and HektarMaxErtrag 120.5.
        Assert.Equal({"Hinweis"}, Importiere(Sub(i) i.Import_Projekte(Datei("P.KA", "1    00012" & "Prädikatswein".PadRight(50) & "   13" & " 75" & "120.5"))))
        ' The member line is read back with KundenCode 4711 and the area 2.5, taken from the
        ' nine-wide field before the phone number.
        Assert.Equal({"Hinweis"}, Importiere(Sub(i) i.Import_Mitglieder(Datei("M.KA", "1    0047110001" & "Müller".PadRight(30) & "Weinweg 1".PadRight(30) & "67098" & "Bad Dürkheim".PadRight(30) & F9("2.5") & "06322-1"))))
    End Sub

    <Fact>
    Public Sub StammdatenImportsFillTheirTables()
        Stammdaten()
        Assert.Equal("Riesling", Feld("Sorten", "where SortenNr=815", "Sortenname"))
        Assert.Equal(0, P.Database.getdata("Sorten", "where SortenNr=816").Tables(0).Rows.Count)
        Assert.Equal({"Herrgottsacker", "12"}, {Feld("Lagen", "where LageNr=7", "Lagename"), Feld("Lagen", "where LageNr=7", "ProjektNr").ToString})
        ' Convert.ToString with the invariant culture gives "120.5" with a point, whatever the
        ' culture of the machine running the test.
        Assert.Equal({"Prädikatswein", "13", "75", "120.5"}, {"Bezeichnung", "ZielprojektNr", "Mindestmostgewicht", "HektarMaxErtrag"}.Select(Function(s) Convert.ToString(Feld("T_Projekte", "where ProjektNr=12", s), Globalization.CultureInfo.InvariantCulture)))
        Assert.Equal({"Müller", "Weinweg 1", "67098", "Bad Dürkheim", "2.5", "06322-1"}, {"Nachname", "Straße", "Postleitzahl", "Ort", "Fläche", "Telefonnummer"}.Select(Function(s) Convert.ToString(Feld("Mitglieder", "where KundenCode=4711", s), Globalization.CultureInfo.InvariantCulture)))
    End Sub

    <Fact>
    Public Sub MengenbegrenzungAndFlaechenGiveSortenProMitglied()
        Stammdaten()
        ' A limit line for member 4711 and variety 815: area 2.5, then 5000, 5600, station 3, then
        ' 6000 and 7000. The import shows no dialog.
        Assert.Empty(Importiere(Sub(i) i.Import_Mengenbegrenzung(Datei("B.KA", "1    004711000120815" & F9("2.5") & F9("5000") & F9("5600") & "     3" & F9("6000") & F9("7000")))))
        Assert.Empty(Importiere(Sub(i) i.Import_Flächen_In_Lagen(Datei("F.KA", "1    0047110001208150007"))))
        ' The area row gets its member, project, variety and location names looked up from the
        ' tables that Stammdaten filled.
        Assert.Equal({"Müller", "Prädikatswein", "Riesling", "Herrgottsacker"}, {"Mitgliedsname", "Projektname", "Sortenname", "Lage"}.Select(Function(s) Feld("T_Flächen_In_Lagen", "where MitgliedsNr=4711", s)))
        ' With a limit of 5000 and an actual amount of 5600, the calculation gives a remaining
        ' amount of 0 and an excess of 600 (5600 − 5000).
        Assert.Empty(Importiere(Sub(i) i.Berechne_Mengen()))
        Assert.Equal({"Müller", "Riesling", "Prädikatswein", "75", "2.5", "5000", "5600", "0", "600", "3", "6000", "Herrgottsacker"},
                     {"MitgliedName", "SortenName", "Projektbezeichnung", "Mindestmostgewicht", "Gesamtfläche", "HöchstmengeNL", "IstmengeNL", "RestmengeNL", "ÜbermengeNL", "Kelterstation", "MaxAnlieferung", "Lagename"}.Select(Function(s) Convert.ToString(Feld("T_Sorten_Pro_Mitglied", "where MitgliedNr=4711", s), Globalization.CultureInfo.InvariantCulture)))
    End Sub

    <Fact>
    Public Sub CheckImportDateienImportsAndDeletesByFirstLetter()
        ' ImportPfad must end with a separator; the test host's BaseDirectory does not.
        P.KonfigurationsDaten.ImportPfad = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "h7import")).FullName & "/"
        ' The file name's first letter selects the import: R_ goes to the variety import, and L_
        ' below goes to the location import.
        Dim pfad = P.KonfigurationsDaten.ImportPfad & "R_H7.KA"
        File.WriteAllText(pfad, "1    0817Silvaner" & vbCrLf)
        ' A Lagen line too short for its name fails that import, and its file stays.
        Dim lagen = P.KonfigurationsDaten.ImportPfad & "L_H7.KA"
        File.WriteAllText(lagen, "1    000120" & vbCrLf)
        ' Both files give one dialog each. The captions are sorted so that the check does not
        ' depend on which file is handled first.
        Assert.Equal({"Fehler beim Import", "Hinweis"}, Quittiert(AddressOf New Import_Funktionen(P).Check_Import_Dateien).OrderBy(Function(t) t))
        Assert.Equal("Silvaner", Feld("Sorten", "where SortenNr=817", "Sortenname"))
        ' The file that imported is deleted, and the failed one stays for another attempt.
        Assert.False(File.Exists(pfad))
        Assert.True(File.Exists(lagen))
        ' Removed here because the import left it in place.
        File.Delete(lagen)
    End Sub

    <Fact>
    Public Sub MissingImportFileIsReported()
        ' A missing file gives one error dialog and writes no row.
        Assert.Equal({"Fehler beim Import"}, Importiere(Sub(i) i.Import_Lagen(Path.Combine(Path.GetTempPath(), "fehlt.KA"))))
        Assert.Equal(0, P.Database.getdata("Lagen", "").Tables(0).Rows.Count)
    End Sub
End Class

Public Class FunktionenStatistikTests
    Private ReadOnly P As Project = TestDb.OpenProject()

    <Fact>
    Public Sub BerechneStatistikSortenCountsAndSums()
        ' Deleted first so that a repeated run starts from a single product row.
        P.Database.ExecuteNonQuery("delete from Produkt where Produktnummer=90815")
        P.Database.ExecuteNonQuery("insert into Produkt (ID_GUID, Produktnummer, Name) values ('h7-produkt', 90815, 'Trauben')")
        Dim t As New DataTable
        ' Produktnummer and Lieferart are untyped columns. Only Nettogewicht is typed Double.
        t.Columns.Add("Produktnummer") : t.Columns.Add("Lieferart") : t.Columns.Add("Nettogewicht", GetType(Double))
        ' Two incoming rows, 500 + 250 = 750, and one outgoing row of 200, so the stock is 750 −
        ' 200 = 550.
        t.Rows.Add(90815, "Wareneingang", 500) : t.Rows.Add(90815, "Wareneingang", 250) : t.Rows.Add(90815, "Warenausgang", 200)
        ' Call is needed in Visual Basic to call a method on a newly created object as a
        ' statement. No dialog is expected.
        Assert.Empty(Quittiert(Sub() Call New Funktionen_Statistik(P).Berechne_Statistik_Sorten(t)))
        Dim r = P.Database.getdata("Produkt", "where Produktnummer=90815").Tables(0).Rows(0)
        Assert.Equal({2.0, 1, 750, 200, 550}, {"Anzahl_Eingang", "Anzahl_Ausgang", "Summe_Eingang", "Summe_Ausgang", "Bestand"}.Select(Function(s) CDbl(r(s))))
    End Sub

    <Fact>
    Public Sub ImportKundendatenReadsCardsAndCustomers()
        ' A header line, then two cards for customer 4711 with assignment numbers "1234=" and
        ' "99".
        Dim pfad = ImportFunktionenTests.Datei("karten.txt", "KartenNr;KundenNr;Zuordnungsnummer;Vorname;Nachname;Straße;PLZ;Ort;Partner1;Telefon",
                         "K-1;4711;1234=;Eva;Müller;Weinweg 1;67098;Bad Dürkheim;;06322-1", "K-2;4711;99;Eva;Müller;Weinweg 1;67098;Bad Dürkheim;;06322-1")
        ' The captions are the workbook choice, answered with pfad, and the import's notice.
        Assert.Equal({"Excelmappe auswählen", "Import Kartendaten"}, Quittiert(AddressOf New Funktionen_Statistik(P).Import_Kundendaten, pfad))
        Assert.Equal("Bad Dürkheim", P.Database.getdata("T_Kunden", "where KundenNr=4711").Tables(0).Rows(0)("Stadt"))
        ' The transponder number keeps the digits and pads them with zeros to ten: "1234=" becomes
        ' "0000001234" and "99" becomes "0000000099", read in KartenNr order K-1, K-2.
        Assert.Equal({"0000001234", "0000000099"}, P.Database.getdata("T_Karten", "where Kunden=4711 order by KartenNr").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("TransponderID")))
    End Sub

    <Fact>
    Public Sub ImportKundendatenCancelledLeavesTheTables()
        P.Database.ExecuteNonQuery("delete from T_Karten where KartenNr='K-H7'")
        P.Database.ExecuteNonQuery("insert into T_Karten (ID_GUID, KartenNr) values ('h7-karte', 'K-H7')")
        ' Without a path the workbook choice is cancelled: only its caption appears, and the
        ' existing card row stays.
        Assert.Equal({"Excelmappe auswählen"}, Quittiert(AddressOf New Funktionen_Statistik(P).Import_Kundendaten))
        Assert.Equal(1, P.Database.getdata("T_Karten", "where KartenNr='K-H7'").Tables(0).Rows.Count)
    End Sub
End Class

Public Class CheckFunktionenTests
    Private ReadOnly P As Project = TestDb.OpenProject()

    <Fact>
    Public Sub TestObMengeVorhandenLooksAtTheKindOfArea()
        P.Database.ExecuteNonQuery("delete from Rebfläche where Mitglied_1_Nr=4711")
        ' Positional values: member 4711, variety 815 and kind 1.
        P.Database.ExecuteNonQuery("insert into Rebfläche values ('h7-fl', 4711, 815, 1)")
        Dim c As New Check_Funktionen(P)
        Assert.True(c.Test_Ob_Menge_Vorhanden(4711, 815, 1))
        ' Variety 999 has no area for the member, so the check fails without a dialog.
        Assert.False(c.Test_Ob_Menge_Vorhanden(4711, 999, 1))
        Dim ergebnis = True
        ' Asking with kind 3 for the same area shows the area check dialog and returns False.
        Assert.Equal({"Flächenüberprüfung"}, Quittiert(Sub() ergebnis = c.Test_Ob_Menge_Vorhanden(4711, 815, 3)))
        Assert.False(ergebnis)
    End Sub

    <Fact>
    Public Sub CheckSortentauschGivesTheSwappedVariety()
        P.Database.ExecuteNonQuery("delete from T_Sortentausch where SortenNr1=815")
        ' A swap from variety 815 to 816, named Dornfelder.
        P.Database.ExecuteNonQuery("insert into T_Sortentausch values ('h7-st', 815, 816, 'Dornfelder')")
        Dim nr = 0, name = ""
        Assert.True(New Check_Funktionen(P).Check_Sortentausch(815, nr, name))
        Assert.Equal({"816", "Dornfelder"}, {nr.ToString, name})
        ' A variety without a swap entry returns False.
        Assert.False(New Check_Funktionen(P).Check_Sortentausch(999, nr, name))
    End Sub
End Class

Public Class SecurityTests
    <Fact>
    Public Sub GetUserTypeFollowsTheGrantedActions()
        Dim p = TestDb.OpenProject()
        ' The list is replaced, so the user type depends only on the actions listed here.
        p.SecurityList = New List(Of String) From {"ac_vw_log_admin"}
        ' With only the log admin action, the type is 3.
        Assert.Equal({"3", "MELLETOR Log"}, {New Security(p).GetUserType().Typ.ToString, New Security(p).GetUserType().TypText})
        p.SecurityList.Add("ac_vw_kraft_benutzer")
        ' Adding the kraft user action changes the type to 1, even though the log admin action is
        ' still granted.
        Assert.Equal(1, New Security(p).GetUserType().Typ)
        p.SecurityList.Add("ac_vw_ag_hauptbenutzer")
        ' Adding the main user action changes the type's text.
        Assert.Equal("MELLETOR AG", New Security(p).GetUserType().TypText)
    End Sub
End Class

Public Class ConfigTests
    Private Shared Function Pfad(ByVal name As String) As String
        ' The configuration files live in the ConfigData folder beside the test binaries.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConfigData", name)
    End Function

    <Fact>
    Public Sub ConfigDataDBAndSAPReadTheirFiles()
        ' DB configuration lines are key#value, while the SAP file below uses key;value.
        File.WriteAllLines(Pfad("DBConfigData.dat"), {"Server#srv-wein", "Lokal#127.0.0.1"})
        Dim db As New ConfigDataDB
        db.LoadData()
        Assert.Equal({"srv-wein", "127.0.0.1"}, {db.DBConnectionServer, db.DBConnectionLocal})
        File.WriteAllLines(Pfad("ConfigDataSAP.dat"), {"Host;sap1", "Nr;2", "ID;PRD", "User;waage", "Pwd;geheim", "Client;100", "Sprache;DE", "Pool;5"})
        Dim sap As New ConfigDataSAP
        sap.LoadData()
        Assert.Equal({"sap1", "2", "PRD", "waage", "geheim", "100", "DE", "5"}, {sap.AppServerHost, sap.SystemNumber.ToString, sap.SystemID, sap.User, sap.Password, sap.Client.ToString, sap.Language, sap.PoolSize.ToString})
    End Sub

    <Fact>
    Public Sub ConfigWaagePCSavesAndLoads()
        ' Only two of the four flags are set, so the two that are not set must come back False.
        Dim pc As New ConfigWaagePC With {.w46_w47_erst = True, .w47_hand = True, .thisPC = 2, .waage46id = 46, .waage47id = 47}
        pc.SaveData()
        Dim back As New ConfigWaagePC
        back.LoadData()
        ' The last element combines thisPC and both scale ids into one Boolean, so a single entry
        ' checks all three.
        Assert.Equal({False, True, False, True, True}, {back.w46_w46_erst, back.w46_w47_erst, back.W46_hand, back.w47_hand, back.thisPC = 2 And back.waage46id = 46 And back.waage47id = 47})
    End Sub

    <Fact>
    Public Sub ConfigWaagenDatenListSavesAndLoadsFromAFirstStart()
        ' Deleting the file simulates a first start: the list then loads empty instead of failing.
        File.Delete(Pfad("ConfigWaageDaten.dat"))
        Dim liste As New ConfigWaagenDatenList
        Assert.Empty(liste.List)
        liste.List.Add(New ConfigWaagenDatenItems With {.Anschluss = "COM1", .Baud = "9600", .Daten = "8", .Paritaet = "N", .Stopbit = "1"})
        liste.SaveData()
        ' A new list loads the file in its constructor, without a LoadData call.
        Dim item = New ConfigWaagenDatenList().List.Single()
        Assert.Equal({"COM1", "9600", "8", "N", "1"}, {item.Anschluss, item.Baud, item.Daten, item.Paritaet, item.Stopbit})
    End Sub

    <Fact>
    Public Sub ConfigWaageMaximumSavesAndLoadsFromAFirstStart()
        ' Deleting the file simulates a first start. The new object below loads the saved values
        ' in its constructor.
        File.Delete(Pfad("ConfigWaageMaximum.dat"))
        Dim max As New ConfigWaageMaximum With {.Waage1Max = "60000", .Waage2Max = "40000"}
        max.SaveData()
        Dim back As New ConfigWaageMaximum
        Assert.Equal({"60000", "40000"}, {back.Waage1Max, back.Waage2Max})
    End Sub
End Class

Public Class DateTimeTests
    ''' <summary>
    ''' This is the library's own DateTime, which is why System.DateTime is written out in full
    ''' below.
    ''' </summary>
    Private ReadOnly D As New Winscale_Utils.DateTime

    <Fact>
    Public Sub ConvertsBetweenDateAndDBForms()
        Dim datum As New System.DateTime(2013, 7, 29, 14, 5, 9)
        ' The DB form is the digits yyyyMMddHHmmss, both as a string and as a Long.
        Assert.Equal("20130729140509", D.ConvertVBDateToDBString(datum))
        Assert.Equal(20130729140509L, D.ConvertVBDateToDBFormat(datum).DateTimeValue)
        Assert.Equal(datum, D.ConvertDBStringToVBDate("20130729140509"))
        ' The stored "no date" gives the earliest date.
        Assert.Equal(System.DateTime.MinValue, D.ConvertDBStringToVBDate("0"))
        Assert.Equal(datum, D.ConvertDBFormatToVBDate(D.ConvertDBStringToDBDate("20130729140509")))
        ' The formatted DB string separates date and time with "#". Without the time part, the
        ' result is midnight.
        Assert.Equal(datum, D.ConvertDBFormatToVBDate(D.ConvertFormatedDBStringToDBDate("2013-07-29#14:05:09")))
        Assert.Equal(datum.Date, D.ConvertDBFormatToVBDate(D.ConvertFormatedDBStringToDBDate("2013-07-29")))
    End Sub

    <Fact>
    Public Sub GetTimeDiffFromDBDatesGivesHoursMinutesSeconds()
        ' 16:40:10 − 14:05:09 = 2 h 35 min 1 s, written without zero padding as "2:35:1".
        Assert.Equal("2:35:1", D.GetTimeDiffFromDBDates(D.ConvertDBStringToDBDate("20130729164010"), D.ConvertDBStringToDBDate("20130729140509")))
    End Sub

    <Fact>
    Public Sub EDateTimeFormatsItsParts()
        Dim e As New eDateTime With {.Jahr = 2013, .Monat = 7, .Tag = 9, .Stunden = 4, .Minuten = 5, .Sekunden = 30}
        Assert.Equal({"2013-07-09#04:05:30", "2013-07-09", "04:05:30", "20130709040530"}, {e.FormatedDateString, e.FormatedDateOnlyString, e.FormatedTimeOnlyString, e.DateTimeValue.ToString})
        ' A part that is left unset, here the year, defaults to the current year.
        Assert.Equal(Date.Now.Year, New eDateTime With {.Monat = 1}.Jahr)
    End Sub
End Class

Public Class ItemsTests
    <Fact>
    Public Sub ScaleValuesParsesAReading()
        ' Status "00" and third character "0", meaning standstill, make the reading valid and
        ' standing. The right-aligned weight field gives Wert, followed by " kg".
        Dim s As New Winscale_Items.ScaleValues("000 29.07.13     0042    12340")
        Assert.Equal({"True", "True", "12340", "29.07.13", "0042", "    12340 kg"}, {s.Gueltig.ToString, s.Stillstand.ToString, s.Gewichtswert.ToString, s.Datum, s.AlibiNr, s.Wert})
        ' Third character "1" means moving: the reading is not valid, and Wert is prefixed with
        ' "~".
        s = New Winscale_Items.ScaleValues("001 29.07.13     0042    12340")
        Assert.Equal({"False", "~   12340 kg"}, {s.Gueltig.ToString, s.Wert})
        ' An "Err" answer gives no weight, only dashes.
        Assert.Equal("~ --------", New Winscale_Items.ScaleValues("Err 3").Wert)
    End Sub

    <Fact>
    Public Sub ItemColumnDescriptionCarriesTheFilterDefinition()
        Dim db = TestDb.OpenProject().Database
        ' Deleted first so that repeated runs do not add duplicate field rows.
        db.ExecuteNonQuery("delete from SYSTEM_FIELDS where TABLENAME='Tanklager'")
        db.ExecuteNonQuery("insert into SYSTEM_FIELDS (TABLENAME, NAME, HEADER, SORTORDER, SHOWINFILTER, FILTERTYPE, FILTERTABLE, FILTERCOLUMN, ID_GUID) values ('Tanklager','TankNr','Tank',1,'Y','List','Tanklager','TankNr','h7-sf1'), ('Tanklager','Tankinhalt','Inhalt',2,'N','Int','','','h7-sf2')")
        ' Only fields with SHOWINFILTER 'Y' become filter definitions, so exactly one item is
        ' expected.
        Dim item = db.ReadFilterDefinitionsFromSystemFields("Tanklager").Values.Single()
        Assert.Equal({"TankNr", "Tank", "List", "Tanklager", "TankNr", "h7-sf1"}, {item.Name, item.Header, item.FilterType, item.FilterTable, item.FilterColumn, item.ID_Guid})
        ' Column definitions include fields that are not shown in the filter.
        Assert.Equal("Inhalt", db.ReadColumDefinitionsFromSystemfield("Tanklager")("Tankinhalt").Header)
    End Sub
End Class
