Imports System.Reflection
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports DraveLor

''' <summary>
''' The statistics screens, created and shown as the main window does, over weighings stored in
''' Wägungen the way Waegung's save writes them (text fields empty, Datum a date, Zeit HH:mm:ss).
''' </summary>
Public Class StatisticsTests
    Implements IDisposable

    Private ReadOnly P As Project = TestDb.OpenProject()
    ''' <summary>
    ''' The host window is sized so the split screen has room.
    ''' </summary>
    Private ReadOnly Fenster As New Form With {.Width = 1200, .Height = 800}
    ''' <summary>
    ''' Screens go into this split's Panel2, as the rework test checks.
    ''' </summary>
    Private ReadOnly Split As New SplitContainer With {.Dock = DockStyle.Fill}
    Private ReadOnly Mcm As MenuControlManager
    ''' <summary>
    ''' The days of the first three rows; the date pickers are set to these.
    ''' </summary>
    Private Shared ReadOnly Tag5 As Date = #3/5/2031#, Tag6 As Date = #3/6/2031#

    ''' <summary>
    ''' Four rows are inserted. stat-1 and stat-2 fall on Tag5 (K1 1200, and K2 800 with no company
    ''' name), stat-3 on Tag6 (K1 500), stat-4 in April (K1 300). Sums used below: Tag5 2000, Tag5
    ''' to Tag6 2500, K1 on both days 1700, all rows 2800, K1 in all 2000.
    ''' </summary>
    Public Sub New()
        Fenster.Controls.Add(Split)
        Mcm = New MenuControlManager(Split)
        ' Cleared so a guid left by another test does not pass for the rework hand-over.
        P.SaveGuid = ""
        P.Database.ExecuteNonQuery("delete from Wägungen where ID_GUID like 'stat-%'")
        Wiegung(1, "2031-03-05", "K1", "Bau AG", "Meier", "Kies", "HD-A 1", 1, 1200)
        Wiegung(2, "2031-03-05", "K2", "", "Huber", "Sand", "MA-B 2", 2, 800)
        Wiegung(3, "2031-03-06", "K1", "Bau AG", "Meier", "Kies", "HD-A 1", 1, 500)
        Wiegung(4, "2031-04-10", "K1", "Bau AG", "Meier", "Kies", "HD-A 1", 2, 300)
        Fenster.Show()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, which removes the stat- rows again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Fenster.Dispose()
        P.Database.ExecuteNonQuery("delete from Wägungen where ID_GUID like 'stat-%'")
    End Sub

    ''' <summary>
    ''' Erstgewicht is netto + 14000 and Zweitgewicht 14000, so Nettogewicht equals netto.
    ''' Lieferscheinnummer is 9100000 + n (stat-1 → 9100001). Numeric values go into the SQL
    ''' unquoted.
    ''' </summary>
    Private Sub Wiegung(n As Integer, datum As String, kunde As String, firma As String, name As String, produkt As String, fahrzeug As String, einAus As Integer, netto As Integer)
        P.Database.ExecuteNonQuery(String.Format("insert into Wägungen (ID_GUID, Lieferscheinnummer, LieferRechnung, EinAusgang, Datum, Zeit, Kurzkennung, Fahrzeug, Auftrag, Kunde, kunNachname, kunFirmenname, kunStraße, kunPostleitzahl, kunStadt, Produktnummer, Produktname, Spediteur, spVorname, spNachname, spStraße, spPostleitzahl, spStadt, bauNummer, bauName, bauStraße, bauPostleitzahl, bauStadt, Abladeort, Bezeichnung1, Bezeichnung2, EAK_Nummer, VEN_Nummer, Wiegegebühr, Preis, rabatt_dm, rabatt, skonto_dm, skonto_prozent, Gewichtspreis, PreisGewichtMinusRabatt, mehrwertsteuer_prozent, mehrwertsteuer_DM, Endpreis, Erstgewicht, Zweitgewicht, Nettogewicht, Preisbezug, Storniert) " &
            "values ('stat-{0}', {1}, 1, {2}, '{3}', '10:15:00', '', '{4}', '', '{5}', '{6}', '{7}', '', '', '', 'P1', '{8}', 'S1', '', 'Spedition', '', '', '', 'B1', 'Halde', '', '', '', '', 'Deponie', '', '', '', 0, 10, 0, 0, 0, 0, 0, 0, 19, 0, 0, {9}, {10}, {11}, 'kg', 0)",
            n, 9100000 + n, einAus, datum, fahrzeug, kunde, name, firma, produkt, netto + 14000, 14000, netto))
    End Sub

    ''' <summary>Creates the screen as Hauptfenster does and shows it in the right panel.</summary>
    Private Function Zeige(screen As Object, tabelle As String, aliasName As String) As Object
        ' screen is typed Object, so these members are bound late by name, and a missing one fails
        ' only at run time. Table and alias are set before the screen is added and shown.
        screen.LinkedTable = tabelle
        screen.aliasTableName = aliasName
        Mcm.HideDetails()
        Mcm.AddControlToMainFrameRigth(screen)
        screen.Enabled = True
        screen.Dock = DockStyle.Fill
        screen.Show()
        ' Lets the messages pending from showing the screen run before the test reads the grid.
        Application.DoEvents()
        Return screen
    End Function

    ''' <summary>
    ''' The tests read the sums right after this, so the screen must apply the range on the value
    ''' change itself.
    ''' </summary>
    Private Shared Sub Zeitraum(screen As Object, von As Date, bis As Date)
        screen.m_datum_von.Value = von
        screen.m_datum_bis.Value = bis
    End Sub

    ''' <summary>Count and net-weight sum the screen shows.</summary>
    Private Shared Sub Summen(screen As Object, anzahl As Integer, netto As Double)
        ' Indexing the Find result throws if the box is missing. The sum is compared in the
        ' culture's grouping, e.g. 2500 with "###,##0" gives "2,500" or "2.500".
        Dim summe As Control = CType(screen, Control).Controls.Find("m_sum_nettogewicht", True)(0)
        Assert.Equal({CStr(anzahl), Format(netto, "###,##0")}, {CStr(screen.m_RowCount.Text), summe.Text})
    End Sub

    ''' <summary>Runs the action; answers the print dialog with the given choice, fills a file dialog, closes the rest.</summary>
    Private Function Dialoge(aufruf As Action, Optional wahl As String = Nothing, Optional datei As String = Nothing) As List(Of String)
        ' Works like Quittiert, but every form except Fenster is handled, with no snapshot. A form
        ' with OK_Button gets the radio button named wahl checked and OK clicked. Otherwise, a
        ' form with an editable combo box gets datei and its Open or Save button clicked. Anything
        ' else is closed. A wahl whose radio button is missing throws inside the Tick.
        Dim titel As New List(Of String)
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f Is Fenster Then Continue For
                                   titel.Add(f.Text)
                                   Dim feld = f.Controls.Find("OK_Button", True)
                                   Dim box = Alle(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                   If wahl IsNot Nothing AndAlso feld.Length > 0 Then
                                       CType(f.Controls.Find(wahl, True)(0), RadioButton).Checked = True
                                       CType(feld(0), Button).PerformClick()
                                   ElseIf datei IsNot Nothing AndAlso box IsNot Nothing Then
                                       box.Text = datei
                                       Alle(f).OfType(Of Button).First(Function(b) b.Text.Contains("Open") OrElse b.Text.Contains("Save")).PerformClick()
                                   Else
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


    ''' <summary>What the report handed to the viewer holds: its rows' IDs and its parameters.</summary>
    Private Function Bericht() As (Typ As String, Ids As String(), Parameter As Dictionary(Of String, Object))
        ' The report keeps its rows and parameters in private fields, read here by reflection on
        ' ReportDocument. Only stat- IDs are kept, sorted, so other rows do not disturb the
        ' comparisons. A duplicate parameter name would make ToDictionary throw.
        Dim r As ReportDocument = P.ReportViewer.Source
        Dim feld = Function(n As String) GetType(ReportDocument).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(r)
        Dim tabelle As DataTable = feld("m_table")
        Dim par As List(Of KeyValuePair(Of String, Object)) = feld("m_parameter")
        Return (r.GetType().Name, tabelle.Rows.Cast(Of DataRow).Select(Function(z) CStr(z("ID_GUID"))).Where(Function(i) i.StartsWith("stat-")).OrderBy(Function(i) i).ToArray(),
                par.ToDictionary(Function(k) k.Key, Function(k) k.Value))
    End Function

    Private Shared Sub Markiere(screen As Object, id As String)
        Dim grid As DataGridView = screen.m_DataGrid
        grid.ClearSelection()
        ' First throws if the row is not in the grid, e.g. when the date range hides it.
        grid.Rows.Cast(Of DataGridViewRow).First(Function(z) CStr(z.Cells("ID_GUID").Value) = id).Selected = True
    End Sub

    <Fact>
    Public Sub TagesstatistikRowsSumsAndPrint()
        Dim s = Zeige(New Tagesstatistik(P, Mcm), "Waegungsstatistik", "Tagesstatistik")
        Zeitraum(s, Tag5, Tag5)
        ' Tag5 alone holds stat-1 and stat-2: 1200 + 800.
        Summen(s, 2, 2000)
        Zeitraum(s, Tag5, Tag6)
        ' Both days add stat-3: 3 rows, 2500.
        Summen(s, 3, 2500)
        s.m_select_Kunde.Text = "K1"
        ' Customer K1 leaves stat-1 and stat-3: 1200 + 500 = 1700.
        Summen(s, 2, 1700)
        ' Kept to check that printing leaves the screen's filter unchanged.
        Dim filter As String = s.m_DataView.RowFilter

        ' Print: the rows in view, the selected one, all; header and the picker dates.
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printSelection")
        Dim b = Bericht()
        ' The selection print takes the rows in view. Its header is the alias, and its dates are
        ' the first ten characters of the picker dates as text.
        Assert.Equal({"stat-1", "stat-3"}, b.Ids)
        Assert.Equal("Rep_Tagestatsistik", b.Typ)
        Assert.Equal({"Tagesstatistik", Mid(CStr(Tag5), 1, 10), Mid(CStr(Tag6), 1, 10)}, {b.Parameter("iHeaderText"), b.Parameter("pDatumVon"), b.Parameter("pDatumBis")})
        Markiere(s, "stat-3")
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printSingleRow")
        Assert.Equal({"stat-3"}, Bericht().Ids)
        ' Printing all ignores the dates and the customer, so every stat- row appears.
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printAll")
        Assert.Equal({"stat-1", "stat-2", "stat-3", "stat-4"}, Bericht().Ids)
        Assert.Equal(filter, s.m_DataView.RowFilter)

        ' A dialog filter narrows the rows in view; resetting it keeps the dates and the customer box.
        Dim dialogfilter = CType(s, Control).Controls.Find("m_FilterStr", True)(0)
        ' The system filter box is filled first, and setting m_FilterStr applies it. Only stat-1
        ' (1200 > 1000) remains; clearing the filter returns the two K1 rows.
        CType(s, Control).Controls.Find("m_FilterBoxForSystem", True)(0).Text = "Nettogewicht > 1000"
        dialogfilter.Text = "Nettogewicht > 1000"
        Summen(s, 1, 1200)
        dialogfilter.Text = ""
        Summen(s, 2, 1700)
        ' Rows whose weight is empty sum to 0.
        For Each zeile As DataRowView In s.m_DataView
            zeile.Row("Nettogewicht") = DBNull.Value
        Next
        s.m_select_Kunde.Text = "K"
        Summen(s, 3, 800)
        s.m_select_Kunde.Text = "K1"
        Summen(s, 2, 0)
    End Sub

    <Fact>
    Public Sub MonatsstatistikRowsSumsAndGroupedReport()
        ' The range ends on April 1, so stat-4 falls out: 3 rows, 2500. Product Sand leaves only
        ' stat-2.
        Dim s = Zeige(New Monatsstatistik(P, Mcm), "Tankstatistik", "Monatsstatistik")
        Zeitraum(s, #3/1/2031#, #4/1/2031#)
        Summen(s, 3, 2500)
        s.m_select_Produkt.Text = "Sand"
        Summen(s, 1, 800)
        ' The grouped reports are offered by the print dialog and reached.
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printSorten")
        Dim b = Bericht()
        Assert.Equal(("Rep_Statistik_Sorten", "Monatsstatistik Sorten"), (b.Typ, CStr(b.Parameter("pHeaderText"))))
        Assert.Equal({"stat-2"}, b.Ids)
    End Sub

    <Fact>
    Public Sub TankstatistikRowsSumsAndPrint()
        Dim s = Zeige(New Tankstatistik(P, Mcm), "Tankstatistik", "Tankstatistik")
        Zeitraum(s, Tag5, Tag6)
        Summen(s, 3, 2500)
        ' Vehicle "MA" matches only stat-2's MA-B 2, and its report carries pLieferart "gesamt".
        s.m_select_Fahrzeug.Text = "MA"
        Summen(s, 1, 800)
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printSelection")
        Dim b = Bericht()
        Assert.Equal({"stat-2", "gesamt"}, b.Ids.Append(CStr(b.Parameter("pLieferart"))))
    End Sub

    <Fact>
    Public Sub TransportstatistikRowsSumsAndCustomerFilter()
        ' Endpreis becomes 12.31 for stat-1 and 8.31 for stat-2, so Tag5 sums to 20.62.
        P.Database.ExecuteNonQuery("update Wägungen set Endpreis = Nettogewicht / 100 + 0.31 where ID_GUID like 'stat-%'")
        Dim s = Zeige(New Transportstatistik(P, Mcm), "Transportstatistik", "Transportstatistik")
        Dim preis = Function() CType(s, Control).Controls.Find("m_sum_endpreis", True)(0).Text
        Zeitraum(s, Tag5, Tag5)
        Summen(s, 2, 2000)
        Assert.Equal(Format(20.62, "###,##0.00"), preis())
        ' A private customer (no company name) is found by his name.
        s.TxtMandant.Text = "Huber"
        Summen(s, 1, 800)
        Assert.Equal(Format(8.31, "###,##0.00"), preis())
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printSelection")
        Dim b = Bericht()
        Assert.Equal({"stat-2", "Transportstatistik"}, b.Ids.Append(CStr(b.Parameter("iHeaderText"))))
        ' A quick filter narrows the date and client filter; a sum over empty values only is 0.
        s.TxtMandant.Text = ""
        ' With the client box empty, quick filter HD leaves stat-1 on Tag5. After its weight and
        ' price are emptied, client "Bau" still keeps that row, and both sums show 0.
        CType(s, Control).Controls.Find("Fahrzeug_F_s", True)(0).Text = "HD"
        Summen(s, 1, 1200)
        s.m_DataView(0).Row("Nettogewicht") = DBNull.Value
        s.m_DataView(0).Row("Endpreis") = DBNull.Value
        s.TxtMandant.Text = "Bau"
        Summen(s, 1, 0)
        Assert.Equal(Format(0, "###,##0.00"), preis())
    End Sub

    <Fact>
    Public Sub FremdstatistikRowsSumsAndItsOwnHeader()
        ' Only the external weighings (Fremdwiegung, LieferRechnung 4) are listed.
        P.Database.ExecuteNonQuery("update Wägungen set LieferRechnung = 4 where ID_GUID in ('stat-1', 'stat-2')")
        Dim s = Zeige(New Fremdstatistik(P, Mcm), "Fremdstatistik", "Fremdstatistik")
        Zeitraum(s, Tag5, Tag6)
        Summen(s, 2, 2000)
        ' Together, "Hal" and "Kies" leave only stat-1.
        s.m_select_Abladestelle.Text = "Hal"
        s.m_select_Produkt.Text = "Kies"
        Summen(s, 1, 1200)
        Dialoge(Sub() s.m_btnCallPrintOptions.PerformClick(), "m_printSelection")
        Assert.Equal("Fremdstatistik", Bericht().Parameter("iHeaderText"))
    End Sub

    <Fact>
    Public Sub JahresstatistikRowsSumsAndCsvExport()
        Dim s = Zeige(New Jahresstatistik(P, Mcm), "Waegungsstatistik", "Jahresstatistik")
        ' The whole year takes all four rows: 2800. K1 leaves three: 1200 + 500 + 300 = 2000.
        Zeitraum(s, #1/1/2031#, #12/31/2031#)
        Summen(s, 4, 2800)
        s.m_select_Kunde.Text = "K1"
        Summen(s, 3, 2000)

        ' A unique name, so no file of an earlier run is read.
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "stat-" & Guid.NewGuid().ToString("N") & ".csv")
        Dim knopf As Button = CType(s, Control).Controls.Find("BtnExportExcel", True)(0)
        ' The export asks for a file name, which is filled with datei, and reports with a
        ' "Hinweis" box.
        Assert.Contains("Hinweis", Dialoge(Sub() knopf.PerformClick(), datei:=datei))
        Dim zeilen = IO.File.ReadAllLines(datei, Text.Encoding.Default)
        IO.File.Delete(datei)
        ' The header plus the three K1 rows: only rows in view are exported. Fields are separated
        ' by semicolons, and each line has as many fields as the header.
        Assert.Equal(4, zeilen.Length)
        Dim kopf = zeilen(0).Split(";"c)
        Assert.All(zeilen, Sub(z) Assert.Equal(kopf.Length, z.Split(";"c).Length))
        ' stat-1 is found by its first field, 9100001, its Lieferscheinnummer. Zeit keeps its
        ' text, and the weight is written without grouping.
        Dim erste = zeilen.Skip(1).Select(Function(z) z.Split(";"c)).First(Function(f) f(0) = "9100001")
        Assert.Equal({"10:15:00", "1200"}, {erste(Array.IndexOf(kopf, "Zeit")), erste(Array.IndexOf(kopf, "Nettogewicht"))})
    End Sub

    <Fact>
    Public Sub ReworkHandsTheSelectedWeighingToWaegung()
        Dim s = Zeige(New Tagesstatistik(P, Mcm), "Waegungsstatistik", "Tagesstatistik")
        Zeitraum(s, Tag5, Tag5)
        Markiere(s, "stat-2")
        ' The rework button takes the selected row: its guid goes to P.SaveGuid and the statistics
        ' screen is hidden. Waegung takes its place in Panel2 with the cancel button shown and the
        ' row's net weight of 800 loaded.
        s.btn_nachbearbeitung.PerformClick()
        Assert.Equal("stat-2", P.SaveGuid)
        Assert.False(s.Visible)
        Dim w As Waegung = Mcm.WaegungControl
        Assert.Same(Split.Panel2, w.Parent)
        Assert.True(w.Visible AndAlso w.btn_storno.Visible)
        Assert.Equal("800", w.WaegungWaageControl.TxtNettogewicht.Text)
        ' "Neue Wiegung" makes it a new weighing again, with its yard-list button.
        w.m_neueWaegung.PerformClick()
        Assert.True(w.Btn_Erstwiegung.Visible AndAlso w.BtnHofliste.Visible)
    End Sub
End Class
