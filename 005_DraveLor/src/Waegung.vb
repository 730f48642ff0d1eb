' Drives a two-step vehicle weighing in one window. On load it builds three sub-controls (order
' and price data, scale, and address details) and docks them into the split panels. The first
' weighing copies the live scale reading into the first weight and stores a row in Wägungen. The
' second weighing completes that row, takes the next delivery-note number and prints it. Cash
' sales also update the cash balance and its log. m_guid ties every save, reload and cancellation
' to one Wägungen row until neueWiegung clears it. The sub-controls must exist before any handler
' runs, so ControlDocking has to come first in Load.
Imports MisaRo
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Data
Imports Winscale_Connect
Imports Winscale_Report


Public Class Waegung
    Inherits MisaRo.Background

    ''' <summary>
    ''' Supplies the database, the configuration with the note counter, the login name, and
    ''' SaveGuid, which is how the Hofliste dialog hands back the picked row.
    ''' </summary>
    Private m_Project As Project
    Public WaegungStandartControl As Waegung_standart = Nothing
    Public WaegungWaageControl As Waegung_waage = Nothing
    Public WaegungDetailsControl As Waegung_details = Nothing
    ''' <summary>
    ''' Passed unchanged into the scale control's constructor; nothing in this class changes it.
    ''' </summary>
    Private m_BenutzerRechte As Integer = 1
    ''' <summary>
    ''' Passed unchanged into the standard control's constructor; nothing in this class changes it.
    ''' </summary>
    Private m_AnzeigeTyp As Integer = 1
    ''' <summary>
    ''' Handed to the scale control, which produces the live reading in m_waagenwert1 that both
    ''' weighing buttons copy.
    ''' </summary>
    Private m_waagenkopplung As Waagenkopplung = Nothing
    Private alibidatum As String = ""
    Private alibinr As String = ""
    ''' <summary>
    ''' ID_GUID of the Wägungen row this form is editing. Empty means the next Daten_Speichern
    ''' inserts a new row. LoadData sets it, and neueWiegung resets it.
    ''' </summary>
    Private m_guid As String = ""

    ''' <summary>
    ''' Only stores the dependencies. The three sub-controls stay Nothing until Load calls
    ''' ControlDocking.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal iWaagenkopplung As Waagenkopplung)


        InitializeComponent()
        m_Project = iproject
        m_waagenkopplung = iWaagenkopplung

    End Sub

    ''' <summary>
    ''' ControlDocking must run before InitValues, because InitValues writes into the sub-controls
    ''' that ControlDocking creates.
    ''' </summary>
    Private Sub Waegung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ControlDocking()
        InitValues()
        m_print.Visible = False
    End Sub

    ''' <summary>
    ''' Puts the form into the state for a fresh first weighing: the current date and time, all
    ''' three weights at 0, and only the first-weighing button shown.
    ''' </summary>
    Private Sub InitValues()

        WaegungDetailsControl.m_Date.Text = Now.Date.ToShortDateString
        WaegungDetailsControl.m_time.Text = DateTime.Now.ToString("HH:mm:ss")
        WaegungWaageControl.TxtErstgewicht.Text = 0
        WaegungWaageControl.TxtZweitgewicht.Text = 0
        WaegungWaageControl.TxtNettogewicht.Text = 0
        Btn_Erstwiegung.Visible = True
        Btn_Zweitwiegung.Visible = False
        m_print.Visible = False
    End Sub

    ''' <summary>
    ''' Handles the three sub-controls in turn. A control that is Nothing is created; a visible one
    ''' is hidden and the method returns at once; a hidden one is shown. The control is then docked
    ''' to fill its panel. On the first call all three are Nothing, so all three are built.
    ''' neueWiegung sets them to Nothing first, so it gets three fresh controls.
    ''' </summary>
    Private Sub ControlDocking()

        If WaegungStandartControl Is Nothing Then

            WaegungStandartControl = New Waegung_standart(m_Project, m_AnzeigeTyp, Me)

        ElseIf WaegungStandartControl.Visible = True Then
            WaegungStandartControl.Hide()
            ' Returning here also skips the scale and details controls, so a call that finds the
            ' standard control visible only hides that one.
            Exit Sub
        Else
            WaegungStandartControl.Show()
        End If

        ' Layout is suspended while the control is docked and added, so the panel is arranged
        ' once, when ResumeLayout runs.
        SuspendLayout()

        WaegungStandartControl.Enabled = True
        WaegungStandartControl.Show()
        WaegungStandartControl.Dock = DockStyle.Fill
        ' The standard control sits in SplitContainer2.Panel1, the scale control in
        ' SplitContainer2.Panel2 and the details control in SplitContainer1.Panel2.
        SplitContainer2.Panel1.Controls.Add(WaegungStandartControl)

        ResumeLayout()

        If WaegungWaageControl Is Nothing Then

            WaegungWaageControl = New Waegung_waage(m_Project, m_BenutzerRechte, m_waagenkopplung)

        ElseIf WaegungWaageControl.Visible = True Then
            WaegungWaageControl.Hide()
            Exit Sub
        Else
            WaegungWaageControl.Show()
        End If

        SuspendLayout()

        WaegungWaageControl.Enabled = True
        WaegungWaageControl.Show()
        WaegungWaageControl.Dock = DockStyle.Fill
        SplitContainer2.Panel2.Controls.Add(WaegungWaageControl)
        ResumeLayout()

        If WaegungDetailsControl Is Nothing Then

            WaegungDetailsControl = New Waegung_details(m_Project)

        ElseIf WaegungDetailsControl.Visible = True Then
            WaegungDetailsControl.Hide()
            Exit Sub
        Else
            WaegungDetailsControl.Show()
        End If
        SuspendLayout()

        WaegungDetailsControl.Enabled = True
        WaegungDetailsControl.Show()
        WaegungDetailsControl.Dock = DockStyle.Fill
        SplitContainer1.Panel2.Controls.Add(WaegungDetailsControl)
        ResumeLayout()

    End Sub

    ''' <summary>
    ''' Only hides the window, so the current weighing, m_guid and the sub-controls remain for when
    ''' it is shown again.
    ''' </summary>
    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object: 0 for an empty box, otherwise the raw
    ''' text. Callers rely on implicit conversion, e.g. "" gives 0 in a numeric column and "12" is
    ''' stored as given.
    ''' </summary>
    Private Function tbValueNull(ByVal textbox As TextBox)
        If textbox.Text = "" Then
            Return 0
        Else
            Return textbox.Text
        End If
    End Function

    ''' <summary>
    ''' Maps a checkbox to 1 when checked and 0 otherwise.
    ''' </summary>
    Private Function cbSetValue(ByVal checkbox As CheckBox)
        If checkbox.Checked = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller must stop, after showing a message for the first empty field.
    ''' Fields are checked in this order: vehicle, order, customer, product, carrier, site. With
    ''' erstwiegung only the vehicle is required. When every check passes, control reaches End
    ''' Function and the Boolean default False is returned.
    ''' </summary>
    Private Function verifyData(Optional ByVal erstwiegung As Boolean = False) As Boolean

        If WaegungStandartControl.m_fahrzeugNr.Text = "" Then
            MsgBox("Bitte wählen Sie ein Fahrzeug aus !", MsgBoxStyle.OkOnly, "Information")
            Return True
        End If
        If erstwiegung = True Then
            Return False
        End If

        If WaegungStandartControl.m_AuftragNr.Text = "" Then
            MsgBox("Bitte wählen Sie ein Auftrag aus !", MsgBoxStyle.OkOnly, "Information")
            Return True
        End If

        If WaegungStandartControl.m_kundenr.Text = "" Then
            MsgBox("Bitte wählen Sie einen Kunden aus !", MsgBoxStyle.OkOnly, "Information")
            Return True
        End If

        If WaegungStandartControl.m_produktnr.Text = "" Then
            MsgBox("Bitte wählen Sie ein Produkt aus !", MsgBoxStyle.OkOnly, "Information")
            Return True
        End If

        If WaegungStandartControl.m_spediteurNr.Text = "" Then
            MsgBox("Bitte wählen Sie einen Spediteur aus !", MsgBoxStyle.OkOnly, "Information")
            Return True
        End If

        If WaegungStandartControl.m_baustelleNr.Text = "" Then
            MsgBox("Bitte wählen Sie eine Baustelle aus !", MsgBoxStyle.OkOnly, "Information")
            Return True
        End If


    End Function

    ''' <summary>
    ''' Copies the whole form state into one Wägungen row and writes it. With setLieferschein the
    ''' stored counter is incremented and saved first, e.g. 41 becomes note 42 and 42 is stored
    ''' back. Otherwise the number already in the box is kept, and an empty box gives 0. storno only
    ''' decides the storniert flag.
    ''' </summary>
    Private Sub Daten_Speichern(ByVal setLieferschein As Boolean, Optional ByVal storno As Boolean = False)

        Dim lieferscheinnummer As Int64 = tbValueNull(WaegungDetailsControl.m_wiegescheinnummer)
        If setLieferschein = True Then
            ' The counter is persisted before the weighing row is written, so the number is used
            ' up even if the later write does not happen.
            lieferscheinnummer = m_Project.KonfigurationsDaten.WiegescheinNr + 1
            m_Project.KonfigurationsDaten.WiegescheinNr = lieferscheinnummer
            m_Project.KonfigurationsDaten.SaveData()
        End If

        WaegungDetailsControl.m_wiegescheinnummer.Text = lieferscheinnummer

        ' Both weighing buttons are hidden here; Btn_Erstwiegung_Click shows the second-weighing
        ' button again after this call.
        Btn_Erstwiegung.Visible = False
        Btn_Zweitwiegung.Visible = False
        Dim idds As New DataSet
        ' With no current record a row is added to the fetched table. Every field below is written
        ' into Rows(0) either way.
        If m_guid = "" Then

            idds = m_Project.Database.getdata("Wägungen", "where Lieferscheinnummer = 9999999999")
            idds.Tables(0).Rows.Add()
        Else
            ' With a current record, the row matching m_guid is fetched and overwritten field by
            ' field.
            idds = m_Project.Database.getdata("Wägungen", "where ID_GUID = '" & m_guid & "'")
        End If

        Dim guid As String = System.Guid.NewGuid.ToString
        ' Only a new row takes the generated GUID. Storing it in m_guid makes the second weighing,
        ' a later Übernehmen or a cancellation update this same row.
        If m_guid = "" Then
            idds.Tables(0).Rows(0)("ID_GUID") = guid
            m_guid = guid
        End If


        ' Stores the invoice type as a code: Wiegeschein 1, Barverkauf 2, anything else 4.
        ' LoadData reads 1 and 2 back and shows every other code as Fremdwiegung.
        If WaegungStandartControl.m_Lieferrechnung.Text = "Wiegeschein" Then
            idds.Tables(0).Rows(0)("LieferRechnung") = 1
        ElseIf WaegungStandartControl.m_Lieferrechnung.Text = "Barverkauf" Then
            idds.Tables(0).Rows(0)("LieferRechnung") = 2
        Else
            idds.Tables(0).Rows(0)("LieferRechnung") = 4
        End If


        ' Direction codes are 1 = Wareneingang and 2 = everything else.
        If WaegungStandartControl.m_EinAusgang.Text = "Wareneingang" Then
            idds.Tables(0).Rows(0)("EinAusgang") = 1

        Else
            idds.Tables(0).Rows(0)("EinAusgang") = 2
        End If

        ' Numeric fields pass through tbValueNull, so blank boxes become 0. Text fields are stored
        ' as typed.
        idds.Tables(0).Rows(0)("Kurzkennung") = (tbValueNull(WaegungStandartControl.m_Fahrzeug))
        idds.Tables(0).Rows(0)("Fahrzeug") = WaegungStandartControl.m_fahrzeugNr.Text.ToString
        idds.Tables(0).Rows(0)("Auftrag") = WaegungStandartControl.m_AuftragNr.Text.ToString
        idds.Tables(0).Rows(0)("Kunde") = WaegungStandartControl.m_kundenr.Text.ToString
        ' The details control's customer name is assigned to kunNachname again further down, and
        ' that later value is the one written.
        idds.Tables(0).Rows(0)("kunNachname") = WaegungStandartControl.m_kundename.Text.ToString
        idds.Tables(0).Rows(0)("Produktnummer") = WaegungStandartControl.m_produktnr.Text.ToString
        idds.Tables(0).Rows(0)("Produktname") = WaegungStandartControl.m_produktname.Text.ToString
        idds.Tables(0).Rows(0)("Spediteur") = WaegungStandartControl.m_spediteurNr.Text.ToString
        idds.Tables(0).Rows(0)("spnachname") = WaegungStandartControl.m_spediteurName.Text.ToString
        idds.Tables(0).Rows(0)("bauNummer") = WaegungStandartControl.m_baustelleNr.Text.ToString
        ' bauName is also assigned later from the details control's bauName box, which overrides
        ' this value.
        idds.Tables(0).Rows(0)("bauName") = WaegungStandartControl.m_produktname.Text.ToString
        idds.Tables(0).Rows(0)("Abladeort") = WaegungStandartControl.m_bemerkung.Text.ToString
        idds.Tables(0).Rows(0)("Wiegegebühr") = tbValueNull(WaegungStandartControl.m_wiegegebuehr)
        idds.Tables(0).Rows(0)("Preis") = tbValueNull(WaegungStandartControl.m_einzelpreis)
        idds.Tables(0).Rows(0)("rabatt_dm") = tbValueNull(WaegungStandartControl.m_rabatt_prozent)
        idds.Tables(0).Rows(0)("rabatt") = tbValueNull(WaegungStandartControl.m_rabatt)
        idds.Tables(0).Rows(0)("skonto_dm") = tbValueNull(WaegungStandartControl.m_skonto)
        idds.Tables(0).Rows(0)("skonto_prozent") = tbValueNull(WaegungStandartControl.m_skonto_prozent)
        idds.Tables(0).Rows(0)("Gewichtspreis") = tbValueNull(WaegungStandartControl.m_gewichtspreis)
        idds.Tables(0).Rows(0)("PreisGewichtMinusRabatt") = tbValueNull(WaegungStandartControl.m_preisplusfracht)
        idds.Tables(0).Rows(0)("mehrwertsteuer_prozent") = tbValueNull(WaegungStandartControl.m_mwst_prozent)
        idds.Tables(0).Rows(0)("mehrwertsteuer_DM") = tbValueNull(WaegungStandartControl.m_mehrwertsteuer_DM)
        idds.Tables(0).Rows(0)("Endpreis") = tbValueNull(WaegungStandartControl.m_endpreis)

        ' Date and time are stored as the display strings from the details control, not as fresh
        ' timestamps.
        idds.Tables(0).Rows(0)("Datum") = WaegungDetailsControl.m_Date.Text.ToString
        idds.Tables(0).Rows(0)("Zeit") = WaegungDetailsControl.m_time.Text.ToString
        ' Takes the number that was just put into the box, so the row and the screen show the same
        ' delivery-note number.
        idds.Tables(0).Rows(0)("Lieferscheinnummer") = WaegungDetailsControl.m_wiegescheinnummer.Text.ToString

        idds.Tables(0).Rows(0)("kunNachname") = WaegungDetailsControl.TxtKundenName.Text.ToString
        idds.Tables(0).Rows(0)("kunFirmenname") = WaegungDetailsControl.TxtFirma.Text.ToString
        idds.Tables(0).Rows(0)("kunStraße") = WaegungDetailsControl.TxtStrasse.Text.ToString
        idds.Tables(0).Rows(0)("kunPostleitzahl") = WaegungDetailsControl.TxtPLZ.Text.ToString
        idds.Tables(0).Rows(0)("kunStadt") = WaegungDetailsControl.TxtOrt.Text.ToString

        idds.Tables(0).Rows(0)("Bezeichnung1") = WaegungDetailsControl.m_entsorger.Text.ToString
        idds.Tables(0).Rows(0)("EAK_nummer") = WaegungDetailsControl.m_avv.Text.ToString
        idds.Tables(0).Rows(0)("VEN_nummer") = WaegungDetailsControl.m_VEN_nummer.Text.ToString


        idds.Tables(0).Rows(0)("spVorname") = WaegungDetailsControl.spVorname.Text.ToString
        idds.Tables(0).Rows(0)("spNachname") = WaegungDetailsControl.spNachname.Text.ToString
        idds.Tables(0).Rows(0)("spStraße") = WaegungDetailsControl.spStrasse.Text.ToString
        idds.Tables(0).Rows(0)("spPostleitzahl") = WaegungDetailsControl.spPlz.Text.ToString
        idds.Tables(0).Rows(0)("spStadt") = WaegungDetailsControl.spStadt.Text.ToString


        idds.Tables(0).Rows(0)("Bezeichnung2") = WaegungDetailsControl.m_bezeichnung2.Text.ToString
        idds.Tables(0).Rows(0)("bauName") = WaegungDetailsControl.bauName.Text.ToString
        idds.Tables(0).Rows(0)("bauStraße") = WaegungDetailsControl.bauStrasse.Text.ToString
        idds.Tables(0).Rows(0)("bauPostleitzahl") = WaegungDetailsControl.bauPLZ.Text.ToString
        idds.Tables(0).Rows(0)("bauStadt") = WaegungDetailsControl.bauStadt.Text.ToString

        ' All three weights come from the scale control's boxes; blank ones are stored as 0.
        idds.Tables(0).Rows(0)("Erstgewicht") = tbValueNull(WaegungWaageControl.TxtErstgewicht)
        idds.Tables(0).Rows(0)("Zweitgewicht") = tbValueNull(WaegungWaageControl.TxtZweitgewicht)
        idds.Tables(0).Rows(0)("Nettogewicht") = tbValueNull(WaegungWaageControl.TxtNettogewicht)
        idds.Tables(0).Rows(0)("Preisbezug") = WaegungWaageControl.m_preisbezug.Text
        If storno = False Then
            idds.Tables(0).Rows(0)("storniert") = 0
        Else
            idds.Tables(0).Rows(0)("storniert") = 1
        End If


        ' Once the row is written, printing is allowed, because drucken reads the row back from
        ' the database.
        m_Project.Database.writeData(idds, "Wägungen")
        m_print.Visible = True

    End Sub

    ''' <summary>
    ''' Records a cash sale. It adds a protocol row numbered one above the highest existing Nummer,
    ''' e.g. 17 becomes 18. It also raises the stored balance by the final price. For example, a
    ''' balance of 100 and an Endpreis of "25" give KassenstandVorher 100 and KassenstandNachher
    ''' 125.
    ''' </summary>
    Private Sub SaveKassenProtokoll()
        Dim idds As DataSet

        Dim dsKasse As New DataSet
        ' The fetched table is used as the shape for the single new protocol row added below.
        dsKasse = m_Project.Database.getdata("T_Kassenprotokoll", "where ID_GUID = 'aaaa'")

        dsKasse.Tables(0).Rows.Add()
        Dim guid As String = System.Guid.NewGuid.ToString
        dsKasse.Tables(0).Rows(0)("ID_GUID") = guid

        dsKasse.Tables(0).Rows(0)("Nummer") = m_Project.Database.GetHighestID("T_Kassenprotokoll", "Nummer") + 1
        dsKasse.Tables(0).Rows(0)("Datum") = Now
        dsKasse.Tables(0).Rows(0)("Wieger") = m_Project.LoginFullname
        dsKasse.Tables(0).Rows(0)("Begründung") = "Barverkauf"
        idds = New DataSet
        ' Reads T_Kassenstand without a filter and uses only its first row as the balance.
        idds = m_Project.Database.getdata("T_Kassenstand", "")
        dsKasse.Tables(0).Rows(0)("KassenstandVorher") = idds.Tables(0).Rows(0)("Kassenstand")

        ' Late-bound + converts the price text to a number, so the sum is numeric addition rather
        ' than string joining.
        dsKasse.Tables(0).Rows(0)("KassenstandNachher") = idds.Tables(0).Rows(0)("Kassenstand") + WaegungStandartControl.m_endpreis.Text
        idds.Tables(0).Rows(0)("Kassenstand") = idds.Tables(0).Rows(0)("Kassenstand") + WaegungStandartControl.m_endpreis.Text
        ' The new balance is written before the protocol row is saved.
        m_Project.Database.writeData(idds, "T_Kassenstand")

        ' Status and Exportiert start at 0 for every new protocol entry.
        dsKasse.Tables(0).Rows(0)("Status") = 0
        dsKasse.Tables(0).Rows(0)("Betrag") = WaegungStandartControl.m_endpreis.Text
        dsKasse.Tables(0).Rows(0)("Uhrzeit") = Now
        dsKasse.Tables(0).Rows(0)("Sorte") = WaegungStandartControl.m_produktname.Text
        dsKasse.Tables(0).Rows(0)("Menge") = WaegungWaageControl.TxtNettogewicht.Text
        dsKasse.Tables(0).Rows(0)("Preisbezug") = WaegungWaageControl.m_preisbezug.Text
        dsKasse.Tables(0).Rows(0)("Exportiert") = 0
        dsKasse.Tables(0).Rows(0)("Nettobetrag") = WaegungStandartControl.m_preisplusfracht.Text
        dsKasse.Tables(0).Rows(0)("Mwst_betrag") = WaegungStandartControl.m_mehrwertsteuer_DM.Text
        m_Project.Database.writeData(dsKasse, "T_Kassenprotokoll")

    End Sub

    Private Sub m_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_print.Click
        drucken()
    End Sub

    ''' <summary>
    ''' Prints the delivery note. It refuses while the note number is 0, which is the value a
    ''' weighing has before it has been saved with a number. Otherwise it loads the Wägungen rows
    ''' carrying that number and binds them to the Rep_Lieferschein report. It prints one uncollated
    ''' copy; start and end page 0 select all pages.
    ''' </summary>
    Private Sub drucken()
        'drucken
        If WaegungDetailsControl.m_wiegescheinnummer.Text = 0 Then
            MsgBox("Sie müssen die Daten zuerst übernehmen.", MsgBoxStyle.OkOnly, "Hinweis")
            Exit Sub
        End If
        Dim dsReport As New DataSet
        ' Int truncates the number taken from the text before it goes into the query, e.g. "42"
        ' gives 42.
        dsReport = m_Project.Database.getdata("Wägungen", "where Lieferscheinnummer = " & Int(WaegungDetailsControl.m_wiegescheinnummer.Text.ToString))

        Dim cryRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = New Rep_Lieferschein
        Dim objtable As New DataTable
        objtable = dsReport.Tables(0)

        cryRpt.SetDataSource(objtable)
        cryRpt.PrintToPrinter(1, False, 0, 0)
        cryRpt.Dispose()
    End Sub

    ''' <summary>
    ''' Starts an empty weighing. Disposing the three sub-controls and clearing their references
    ''' makes ControlDocking take its create branch for each of them. Clearing m_guid makes the next
    ''' save insert a new row. The buttons are reset to the first-weighing state.
    ''' </summary>
    Private Sub neueWiegung()
        Me.Controls.Remove(WaegungDetailsControl)
        Me.Controls.Remove(WaegungStandartControl)
        Me.Controls.Remove(WaegungWaageControl)
        WaegungDetailsControl.Dispose()
        WaegungStandartControl.Dispose()
        WaegungWaageControl.Dispose()
        WaegungDetailsControl = Nothing
        WaegungStandartControl = Nothing
        WaegungWaageControl = Nothing
        ControlDocking()
        Btn_Erstwiegung.Visible = True
        Btn_Zweitwiegung.Visible = False
        BtnHofliste.Visible = True
        Btn_Uebernehmen.Visible = True
        btn_storno.Visible = False
        m_print.Visible = False
        m_guid = ""

    End Sub

    Private Sub m_neueWaegung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_neueWaegung.Click
        neueWiegung()
    End Sub

    ''' <summary>
    ''' The first weighing needs only a vehicle. A reading that is not numeric ends the handler with
    ''' no message. The save keeps the note number unchanged, and afterwards printing and the second
    ''' weighing are offered.
    ''' </summary>
    Private Sub Btn_Erstwiegung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Erstwiegung.Click

        If (verifyData(True)) Then
            Exit Sub
        End If
        If Not IsNumeric(WaegungWaageControl.m_waagenwert1.Text) Then
            Exit Sub
        End If

        ' The live reading is frozen as the first weight here, so later scale changes do not
        ' affect it.
        WaegungWaageControl.TxtErstgewicht.Text = WaegungWaageControl.m_waagenwert1.Text
        Daten_Speichern(False)
        m_print.Visible = True
        Btn_Zweitwiegung.Visible = True


    End Sub

    ''' <summary>
    ''' The second weighing runs the full validation, freezes the reading as the second weight,
    ''' saves with a new note number, prints, and then locks the order and detail fields.
    ''' </summary>
    Private Sub Btn_Zweitwiegung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Zweitwiegung.Click

        If (verifyData()) Then
            Exit Sub
        End If
        If Not IsNumeric(WaegungWaageControl.m_waagenwert1.Text) Then
            Exit Sub
        End If

        WaegungWaageControl.TxtZweitgewicht.Text = WaegungWaageControl.m_waagenwert1.Text
        ' Called before anything is saved, because SaveKassenProtokoll and Daten_Speichern read
        ' the price boxes of the standard control.
        WaegungStandartControl.SetPrice()
        ' Only a cash sale goes into the cash balance and its log, before the record is saved.
        If WaegungStandartControl.m_Lieferrechnung.Text = "Barverkauf" Then SaveKassenProtokoll()

        Daten_Speichern(True)
        ' Printing comes after saving, so the note number is no longer 0 and the row can be read
        ' back.
        drucken()

        ' Disabling these controls keeps a completed weighing from being edited on screen.
        WaegungStandartControl.Enabled = False
        WaegungDetailsControl.Enabled = False
        Btn_Zweitwiegung.Visible = False
        Btn_Uebernehmen.Visible = False


    End Sub

    ''' <summary>
    ''' Opens the yard list, whose query lists only the Wägungen rows whose second weight is still
    ''' 0.
    ''' </summary>
    Private Sub BtnHofliste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHofliste.Click
        Dim hoflisteForm As New Hofliste(Me.m_Project)
        hoflisteForm.aliasTableName = "Hofliste"
        hoflisteForm.SqlString = "SELECT * from Wägungen where zweitgewicht = 0"
        hoflisteForm.LinkedTable = "Wägungen"
        ' Cleared before the dialog, so closing it without a pick leaves SaveGuid empty; LoadData
        ' then does nothing and the second-weighing button stays as it was.
        m_Project.SaveGuid = ""
        hoflisteForm.ShowDialog()
        hoflisteForm.Dispose()

        ' Loads the picked weighing; its second weighing completes that record.
        LoadData()
        If m_Project.SaveGuid <> "" Then Btn_Zweitwiegung.Visible = True
    End Sub


    ''' <summary>
    ''' Fills every sub-control from the Wägungen row named by SaveGuid, mirroring the field mapping
    ''' of Daten_Speichern. A SaveGuid of length 0 or 1, or one with no matching row, leaves the
    ''' form and m_guid untouched.
    ''' </summary>
    Public Sub LoadData()
        If m_Project.SaveGuid.Length > 1 Then
            Dim dsEinzel As New DataSet
            dsEinzel = m_Project.Database.getdata("Wägungen", String.Format("where ID_GUID = '{0}'", m_Project.SaveGuid))
            If dsEinzel.Tables(0).Rows.Count > 0 Then
                ' Later saves and the cancellation go to this record.
                m_guid = m_Project.SaveGuid
                'Lieferrechnung
                If dsEinzel.Tables(0).Rows(0)("LieferRechnung") = 1 Then
                    WaegungStandartControl.m_Lieferrechnung.Text = "Wiegeschein"
                ElseIf dsEinzel.Tables(0).Rows(0)("LieferRechnung") = 2 Then
                    WaegungStandartControl.m_Lieferrechnung.Text = "Barverkauf"
                Else : WaegungStandartControl.m_Lieferrechnung.Text = "Fremdwiegung"
                End If

                'Ein-/Ausgang
                If dsEinzel.Tables(0).Rows(0)("EinAusgang") = 1 Then
                    WaegungStandartControl.m_EinAusgang.Text = "Wareneingang"
                Else : WaegungStandartControl.m_EinAusgang.Text = "Warenausgang"
                End If


                ' Database values are assigned to the Text properties through implicit conversion,
                ' field for field.
                WaegungStandartControl.m_Fahrzeug.Text = dsEinzel.Tables(0).Rows(0)("Kurzkennung")
                WaegungStandartControl.m_fahrzeugNr.Text = dsEinzel.Tables(0).Rows(0)("Fahrzeug")
                WaegungStandartControl.m_AuftragNr.Text = dsEinzel.Tables(0).Rows(0)("Auftrag")
                WaegungStandartControl.m_kundenr.Text = dsEinzel.Tables(0).Rows(0)("Kunde")
                ' kunNachname fills both the short customer name here and TxtKundenName in the
                ' details control.
                WaegungStandartControl.m_kundename.Text = dsEinzel.Tables(0).Rows(0)("kunNachname")
                WaegungStandartControl.m_produktnr.Text = dsEinzel.Tables(0).Rows(0)("Produktnummer")
                WaegungStandartControl.m_produktname.Text = dsEinzel.Tables(0).Rows(0)("Produktname")
                WaegungStandartControl.m_spediteurNr.Text = dsEinzel.Tables(0).Rows(0)("Spediteur")
                WaegungStandartControl.m_spediteurName.Text = dsEinzel.Tables(0).Rows(0)("spnachname")
                WaegungStandartControl.m_baustelleNr.Text = dsEinzel.Tables(0).Rows(0)("bauNummer")
                WaegungStandartControl.m_baustelle.Text = dsEinzel.Tables(0).Rows(0)("bauName")
                WaegungStandartControl.m_bemerkung.Text = dsEinzel.Tables(0).Rows(0)("Abladeort")
                WaegungStandartControl.m_wiegegebuehr.Text = dsEinzel.Tables(0).Rows(0)("Wiegegebühr")
                WaegungStandartControl.m_einzelpreis.Text = dsEinzel.Tables(0).Rows(0)("Preis")
                WaegungStandartControl.m_rabatt_prozent.Text = dsEinzel.Tables(0).Rows(0)("rabatt_dm")
                WaegungStandartControl.m_rabatt.Text = dsEinzel.Tables(0).Rows(0)("rabatt")
                WaegungStandartControl.m_skonto.Text = dsEinzel.Tables(0).Rows(0)("skonto_dm")
                WaegungStandartControl.m_skonto_prozent.Text = dsEinzel.Tables(0).Rows(0)("skonto_prozent")
                WaegungStandartControl.m_gewichtspreis.Text = dsEinzel.Tables(0).Rows(0)("Gewichtspreis")
                WaegungStandartControl.m_preisplusfracht.Text = dsEinzel.Tables(0).Rows(0)("PreisGewichtMinusRabatt")
                WaegungStandartControl.m_mwst_prozent.Text = dsEinzel.Tables(0).Rows(0)("mehrwertsteuer_prozent")
                WaegungStandartControl.m_mehrwertsteuer_DM.Text = dsEinzel.Tables(0).Rows(0)("mehrwertsteuer_DM")
                WaegungStandartControl.m_endpreis.Text = dsEinzel.Tables(0).Rows(0)("Endpreis")

                WaegungDetailsControl.m_Date.Text = dsEinzel.Tables(0).Rows(0)("Datum")
                WaegungDetailsControl.m_time.Text = dsEinzel.Tables(0).Rows(0)("Zeit")
                ' Restoring the stored note number means drucken and a later save without a new
                ' number keep using it.
                WaegungDetailsControl.m_wiegescheinnummer.Text = dsEinzel.Tables(0).Rows(0)("Lieferscheinnummer")

                WaegungDetailsControl.TxtKundenName.Text = dsEinzel.Tables(0).Rows(0)("kunNachname")
                WaegungDetailsControl.TxtFirma.Text = dsEinzel.Tables(0).Rows(0)("kunFirmenname")
                WaegungDetailsControl.TxtStrasse.Text = dsEinzel.Tables(0).Rows(0)("kunStraße")
                WaegungDetailsControl.TxtPLZ.Text = dsEinzel.Tables(0).Rows(0)("kunPostleitzahl")
                WaegungDetailsControl.TxtOrt.Text = dsEinzel.Tables(0).Rows(0)("kunStadt")

                WaegungDetailsControl.m_entsorger.Text = dsEinzel.Tables(0).Rows(0)("Bezeichnung1")
                WaegungDetailsControl.m_avv.Text = dsEinzel.Tables(0).Rows(0)("EAK_nummer")
                WaegungDetailsControl.m_VEN_nummer.Text = dsEinzel.Tables(0).Rows(0)("VEN_nummer")


                WaegungDetailsControl.spVorname.Text = dsEinzel.Tables(0).Rows(0)("spVorname")
                WaegungDetailsControl.spNachname.Text = dsEinzel.Tables(0).Rows(0)("spNachname")
                WaegungDetailsControl.spStrasse.Text = dsEinzel.Tables(0).Rows(0)("spStraße")
                WaegungDetailsControl.spPlz.Text = dsEinzel.Tables(0).Rows(0)("spPostleitzahl")
                WaegungDetailsControl.spStadt.Text = dsEinzel.Tables(0).Rows(0)("spStadt")


                WaegungDetailsControl.m_bezeichnung2.Text = dsEinzel.Tables(0).Rows(0)("Bezeichnung2")
                WaegungDetailsControl.bauName.Text = dsEinzel.Tables(0).Rows(0)("bauName")
                WaegungDetailsControl.bauStrasse.Text = dsEinzel.Tables(0).Rows(0)("bauStraße")
                WaegungDetailsControl.bauPLZ.Text = dsEinzel.Tables(0).Rows(0)("bauPostleitzahl")
                WaegungDetailsControl.bauStadt.Text = dsEinzel.Tables(0).Rows(0)("bauStadt")

                ' The stored weights come back as they were saved; a row taken from the yard list
                ' shows a second weight of 0.
                WaegungWaageControl.TxtErstgewicht.Text = dsEinzel.Tables(0).Rows(0)("Erstgewicht")
                WaegungWaageControl.TxtZweitgewicht.Text = dsEinzel.Tables(0).Rows(0)("Zweitgewicht")
                WaegungWaageControl.TxtNettogewicht.Text = dsEinzel.Tables(0).Rows(0)("Nettogewicht")
                WaegungWaageControl.m_preisbezug.Text = dsEinzel.Tables(0).Rows(0)("Preisbezug")

            End If
        End If

    End Sub
    ''' <summary>
    ''' Public switch for editing an existing weighing: weighing and yard-list buttons are hidden,
    ''' so only saving and printing remain for the loaded record.
    ''' </summary>
    Public Sub NachbearbeitungActive()
        Btn_Erstwiegung.Visible = False
        Btn_Zweitwiegung.Visible = False
        BtnHofliste.Visible = False

    End Sub

    ''' <summary>
    ''' Cancels the current weighing. An empty reason, which includes cancelling the InputBox, stops
    ''' the handler. Otherwise it logs a T_Stornoprotokoll entry numbered one above the highest
    ''' Nummer, with the note number, the user and the reason. The record is then marked as
    ''' cancelled and the form reset.
    ''' </summary>
    Private Sub btn_storno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_storno.Click
        Dim grund As String = InputBox("Bitte Grund des Stornos angeben", "Storno")
        If grund = "" Then
            Exit Sub
        End If

        Dim dsStorno As New Data.DataSet
        dsStorno = m_Project.Database.getdata("T_Stornoprotokoll", "where ID_GUID = 'aaa'")
        dsStorno.Tables(0).Rows.Add()
        Dim guid As String = System.Guid.NewGuid.ToString
        dsStorno.Tables(0).Rows(0)("ID_GUID") = guid

        dsStorno.Tables(0).Rows(0)("Nummer") = m_Project.Database.GetHighestID("T_Stornoprotokoll", "Nummer") + 1
        dsStorno.Tables(0).Rows(0)("Datum") = Now
        dsStorno.Tables(0).Rows(0)("WiegescheinNr") = WaegungDetailsControl.m_wiegescheinnummer.Text
        dsStorno.Tables(0).Rows(0)("Wieger") = m_Project.LoginFullname
        dsStorno.Tables(0).Rows(0)("StornoGrund") = grund
        m_Project.Database.writeData(dsStorno, "T_Stornoprotokoll")

        ' Keeps the existing note number and sets storniert to 1 on the row in m_guid. It must run
        ' before neueWiegung, because that clears m_guid.
        Daten_Speichern(False, True)
        neueWiegung()
    End Sub

    ''' <summary>
    ''' Yes saves with a new note number, No saves with the current one, and Cancel returns without
    ''' saving. The confirmation message appears after either save.
    ''' </summary>
    Private Sub Btn_Uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Uebernehmen.Click

        Dim msgboxresult As Windows.Forms.DialogResult = MsgBox("Eine Neue Lieferscheinnummer vergeben ?", MsgBoxStyle.YesNoCancel, "Information")
        If msgboxresult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        ElseIf msgboxresult = Windows.Forms.DialogResult.Yes Then
            Daten_Speichern(True)
        Else : Daten_Speichern(False)

        End If

        MsgBox("Daten wurden übernommen", MsgBoxStyle.OkOnly, "Hinweis")
    End Sub

End Class
