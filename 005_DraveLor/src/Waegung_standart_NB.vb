' Edits the standard fields of a weighing record during post-processing: the first and second
' weights, the customer, the material and the container, all inside a parent
' Waegung_Nachbearbeitung. Each weight edit works out the net weight from the two weights and
' stamps an alibi date and code. The customer, material and container buttons open a lookup dialog
' that is bound to this control's textboxes, then read the chosen record from the database by its
' number. Edits and successful lookups make the parent's btn_uebernehmen visible, and customer
' address data is written into the parent's WaegungDetailsControl.
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Windows.Forms
Imports Drasania_Connect
Imports Drasania_Utils
Imports Drasania_Report

Public Class Waegung_standart_NB


    Private m_Project As Drasania_Connect.Project
    Private m_AnzeigeTyp As Integer
    Private m_parent As Waegung_Nachbearbeitung
    Private m_kundenNr As Long
    Private m_Kundenname As String
    Private m_firma As String
    Private m_strasse As String
    Private m_plz As String
    Private m_ort As String


    ''' <summary>
    ''' The parent must not be missing, because every handler writes to its btn_uebernehmen and the
    ''' customer lookup also writes to its WaegungDetailsControl; iAnzeigeTyp is only stored.
    ''' </summary>
    Public Sub New(ByVal iproject As Drasania_Connect.Project, ByVal iAnzeigeTyp As Integer, ByVal iparent As Waegung_Nachbearbeitung)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Project = iproject
        m_AnzeigeTyp = iAnzeigeTyp
        m_parent = iparent

    End Sub

    Private Sub TxtErstgewicht_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtErstgewicht.Validated
        'Erstgewicht verändert => Differenz anzeigen

        Dim nettogewicht As Long = 0

        ' Blank fields are set to 0 first so the numeric comparison and subtraction below can work
        ' on the text, which is converted implicitly.
        If TxtZweitgewicht.Text = "" Then TxtZweitgewicht.Text = 0
        If TxtErstgewicht.Text = "" Then TxtErstgewicht.Text = 0

        m_parent.btn_uebernehmen.Visible = True


        ' The net weight is the absolute difference, so the order of the weighings does not
        ' matter: a first weight of 14500 and a second of 3200 give 11300, shown with group
        ' separators by the current culture (11.300 under German settings). With no second weight
        ' nothing is computed and the alibi fields stay unchanged.
        If TxtZweitgewicht.Text <> 0 Then
            'Zweitgewicht vorhanden 
            'Differenz berechnen und anzeigen
            nettogewicht = CLng(Math.Abs(TxtZweitgewicht.Text - TxtErstgewicht.Text))
            TxtNettogewicht.Text = Strings.Format(nettogewicht, "###,##0")
            'alibi-Nr vergeben und Datum ermitteln
            TxtAlibiDatumEW.Text = Now.Date
            ' Alibi code H and today's date are set only when a net weight was computed.
            TxtAlibiNrEW.Text = "H"
        End If
    End Sub

    Private Sub TxtZweitgewicht_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZweitgewicht.Validated
        'Zweitgewicht verändert => Differenz anzeigen

        Dim nettogewicht As Long = 0

        If TxtZweitgewicht.Text = "" Then TxtZweitgewicht.Text = 0
        If TxtErstgewicht.Text = "" Then TxtErstgewicht.Text = 0

        m_parent.btn_uebernehmen.Visible = True

        ' Mirror of the first-weight handler, but it stamps the second weighing's alibi fields.
        If TxtErstgewicht.Text <> 0 Then
            'Erstgewicht vorhanden 
            'Differenz berechnen und anzeigen
            nettogewicht = CLng(Math.Abs(TxtZweitgewicht.Text - TxtErstgewicht.Text))
            TxtNettogewicht.Text = Strings.Format(nettogewicht, "###,##0")
            'alibi-Nr vergeben und Datum ermitteln
            TxtAlibidatumZW.Text = Now.Date
            TxtAlibiNrZW.Text = "H"
        End If

    End Sub
    Private Sub btn_detail_kunden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_detail_kunden.Click
        Dim ds As New DataSet

        ' The dialog gets this control's number and name textboxes; after it closes, whatever
        ' number is then in TxtKundenNr decides the lookup.
        Dim detail As New Detail_Kunde(m_Project, Me.TxtKundenNr, Me.TxtKundenname)

        'Sqlstring für die Suche zuweisen
        detail.LinkedTable = "SELECT KundenNr AS KundenCode, Kundenname AS Nachname from T_Kunden order by KundenNr"
        detail.ShowDialog()
        detail.Dispose()

        If Me.TxtKundenNr.Text.Length > 0 Then
            ' Val takes the leading number of the text, so "42 x" looks up customer 42 and text
            ' without digits looks up 0.
            ds = m_Project.Database.getdata("T_Kunden", "KundenNr=" & CLng(Val(Me.TxtKundenNr.Text)))

            ' Only an existing customer gets its name and address copied to the parent and the
            ' take-over button shown; an unknown number leaves both untouched.
            If ds.Tables(0).Rows.Count > 0 Then
                Me.m_parent.WaegungDetailsControl.TxtKundenName.Text = Me.TxtKundenname.Text

                Me.m_parent.WaegungDetailsControl.TxtFirma.Text = ds.Tables(0).Rows(0).Item("Firmenbezeichnung").ToString()
                Me.m_parent.WaegungDetailsControl.TxtStrasse.Text = ds.Tables(0).Rows(0).Item("Strasse").ToString()
                Me.m_parent.WaegungDetailsControl.TxtPLZ.Text = ds.Tables(0).Rows(0).Item("PLZ").ToString()
                Me.m_parent.WaegungDetailsControl.TxtOrt.Text = ds.Tables(0).Rows(0).Item("Ort").ToString()

                Me.m_parent.btn_uebernehmen.Visible = True
                Me.m_parent.WaegungDetailsControl.Refresh()

                End If
        End If
    End Sub


    Private Sub btn_detail_Material_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_detail_Material.Click
        Dim ds As New DataSet

        Dim detail As New Detail_Material(m_Project, Me.TxtMaterialNr, Me.TxtMaterialname)

        'Sqlstring für die Suche zuweisen
        detail.LinkedTable = "SELECT MaterialNr, Materialbezeichnung,AVV_Nr from T_Material order by MaterialNr"
        detail.ShowDialog()
        detail.Dispose()
        If Me.TxtMaterialNr.Text.Length > 0 Then
            ' Same lookup pattern as for customers; the chosen material's AVV_Nr is filled in
            ' here.
            ds = m_Project.Database.getdata("T_Material", "MaterialNr=" & CLng(Val(Me.TxtMaterialNr.Text)))
            If ds.Tables(0).Rows.Count > 0 Then
                Me.TxtAVVNr.Text = ds.Tables(0).Rows(0).Item("AVV_Nr").ToString()

                Me.m_parent.btn_uebernehmen.Visible = True
            End If

        End If
    End Sub

    Private Sub btn_detail_behaelter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_detail_behaelter.Click

        Dim ds As New DataSet

        ' The dialog lists only containers that are not blocked and are tied to no material and no
        ' customer, or to the ones entered now; an empty material or customer number counts as 0.
        Dim detail As New Detail_Behaelter(m_Project, Me.TxtBehaelterNr, Me.TxtBehaeltername)

        'Sqlstring für die Suche zuweisen
        detail.LinkedTable = "SELECT BehaelterNr, Bezeichnung,Taragewicht from T_Behaelter where (MaterialNr = 0 or MaterialNr is null or MaterialNr=" & CLng(Val(Me.TxtMaterialNr.Text)) & ") and (KundenNr = 0 or KundenNr is null or KundenNr=" & CLng(Val(Me.TxtKundenNr.Text)) & ") and (Gesperrt = 0 or Gesperrt is null) order by BehaelterNr"
        detail.ShowDialog()
        detail.Dispose()

        If Me.TxtBehaelterNr.Text.Length > 0 Then
            ds = m_Project.Database.getdata("T_Behaelter", "BehaelterNr=" & CLng(Val(Me.TxtBehaelterNr.Text)))

            If ds.Tables(0).Rows.Count > 0 Then
                If Me.TxtErstgewicht.Text = "" Then Me.TxtErstgewicht.Text = 0
                ' The container's tare is taken as the first weight only when none is entered yet,
                ' and a nonzero first weight is kept. Example: a tare of 850 with a second weight
                ' of 4350 gives a net weight of 3500.
                If CDbl(Me.TxtErstgewicht.Text) = 0 Then
                    Me.TxtErstgewicht.Text = CStr(ds.Tables(0).Rows(0).Item("Taragewicht"))
                    'alibi auf pt setzen und datum übernehmen
                    Me.TxtAlibiDatumEW.Text = Now.Date
                    ' Alibi code PT sets this tare-derived first weight apart from the H used for
                    ' manual entry.
                    Me.TxtAlibiNrEW.Text = "PT"
                    If Me.TxtZweitgewicht.Text <> "" AndAlso CDbl(Me.TxtZweitgewicht.Text) <> 0 Then
                        Me.TxtNettogewicht.Text = Strings.Format(CLng(Math.Abs(CDbl(Me.TxtZweitgewicht.Text) - CDbl(Me.TxtErstgewicht.Text))), "###,##0")
                    End If
                End If
                ' The take-over button appears for any container that is found, even when the
                ' first weight was left as it was.
                Me.m_parent.btn_uebernehmen.Visible = True
            End If
        End If

    End Sub


    Private Sub TxtBemerkung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBemerkung.Validated
        'beim eingabefeld bemerkung blendet die Button Übernehmen ein
        m_parent.btn_uebernehmen.Visible = True
    End Sub


End Class
