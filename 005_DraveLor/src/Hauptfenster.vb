Imports Winscale_Connect

''' <summary>
''' Hauptfenster: links die Waage (Waage_mini), rechts der Bildschirm, den das Menü wählt.
''' Die Bildschirme hält der MenuControlManager; die, für die er kein Feld hat, hält dieses Fenster.
''' </summary>
Public Class Hauptfenster
    ''' <summary>
    ''' The project passed to the constructor and handed on to every screen built here. Load opens
    ''' its OPC connection and FormClosing closes it, and the post-processing menu reads its
    ''' SaveGuid.
    ''' </summary>
    Private m_project As Project
    ''' <summary>
    ''' Built over m_SplitMain in the constructor. It holds most of the cached screens, the scale
    ''' control and the coupling, and Anzeigen uses it to swap the screen shown on the right.
    ''' </summary>
    Private m_mcm As MenuControlManager
    ''' <summary>
    ''' The scale control and the coupling refer to each other. The constructor therefore builds the
    ''' control without a coupling and hands the coupling to it afterwards.
    ''' </summary>
    Private m_waagemini As Waage_mini
    Private m_waagenkopplung As Waagenkopplung
    ''' <summary>
    ''' Screens that have no field in MenuControlManager. Each stays Nothing until its menu item is
    ''' first clicked. Re-login sets it back to Nothing, so the next click builds it again for the
    ''' new user.
    ''' </summary>
    Private m_Monatsstatistik As Monatsstatistik = Nothing
    Private m_Tankstatistik As Tankstatistik = Nothing
    Private m_Fremdstatistik As Fremdstatistik = Nothing
    Private m_Stationen As Stationen = Nothing
    Private m_EquipementTypes As Equipement_Types = Nothing
    Private m_ActEquipement As Act_Equipement = Nothing
    Private m_DQSBenutzer As DQS_Benutzer = Nothing

    ''' <summary>
    ''' InitializeComponent must run first, because m_SplitMain exists only after it and
    ''' MenuControlManager is built over it on the next line.
    ''' </summary>
    Public Sub New(ByVal iproject As Project)
        InitializeComponent()
        m_project = iproject
        m_mcm = New MenuControlManager(m_SplitMain)
        ' Nothing stands in for the coupling, which cannot exist yet because Waagenkopplung takes
        ' this control as an argument. The assignment two lines down closes the loop.
        m_waagemini = New Waage_mini(m_project, Nothing)
        m_waagenkopplung = New Waagenkopplung(m_waagemini, m_project, m_mcm)
        m_waagemini.Waagenkopplung = m_waagenkopplung
        ' MenuControlManager gets the control and the coupling only after both are wired to each
        ' other. It then holds the same two instances as this window.
        m_mcm.waegungminiControl = m_waagemini
        m_mcm.Waagenkopplung = m_waagenkopplung
        ' The scale control stays docked at the top of the left frame for the whole session.
        ' Re-login disposes only what sits in Panel2, so the scale control survives it.
        m_mcm.AddControlToMainFrameLeft(m_waagemini)
        m_waagemini.Dock = DockStyle.Top
    End Sub

    Private Sub Hauptfenster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The timers start when the window loads, not in the constructor. The OPC connection is
        ' opened before the OPC timer starts.
        m_waagenkopplung.Starttimer()
        m_project.OPC.OPCConnection.OpenOPCConnection()
        m_project.OPC.Starttimer()
    End Sub

    Private Sub Hauptfenster_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The OPC part runs in the reverse order of Load: the timer stops first and then the
        ' connection closes. The coupling is closed last.
        m_project.OPC.Stoptimer()
        m_project.OPC.OPCConnection.CloseOPCConnection()
        m_waagenkopplung.Close()
    End Sub

    ' Zeigt einen Bildschirm rechts an (HideDetails deaktiviert ihn, darum wieder Enabled).
    Private Sub Anzeigen(ByVal ctrl As Control)
        ' Every screen is shown through here. A cached screen comes back as the same instance, so
        ' it keeps whatever state it had when the user left it.
        m_mcm.HideDetails()
        m_mcm.AddControlToMainFrameRigth(ctrl)
        ctrl.Enabled = True
        ' Fill makes the screen take up the whole area it was added to.
        ctrl.Dock = DockStyle.Fill
        ctrl.Show()
    End Sub

#Region "Datei"
    Private Sub m_mnuWaegung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuWaegung.Click
        ' The weighing screen is built once and receives the coupling. It is the only cached
        ' screen that re-login neither disposes nor resets.
        If m_mcm.WaegungControl Is Nothing Then m_mcm.WaegungControl = New Waegung(m_project, m_waagenkopplung)
        Anzeigen(m_mcm.WaegungControl)
    End Sub

    Private Sub m_mnuNachbearbeitung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuNachbearbeitung.Click
        ' Die Nachbearbeitung lädt die Wägung, die Hofliste oder Statistik zuletzt übergeben haben (Project.SaveGuid).
        If m_project.SaveGuid = "" Then Return
        ' Unlike the other screens, a new instance is built on every click and replaces the one in
        ' the field. It therefore always opens the current SaveGuid.
        m_mcm.NachbearbeitungControl = New Waegung_Nachbearbeitung(m_project, m_project.SaveGuid, m_mcm, 1)
        Anzeigen(m_mcm.NachbearbeitungControl)
    End Sub

    Private Sub m_mnuNeuAnmelden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuNeuAnmelden.Click
        ' RelogProzess is set to 1 before the dialog opens. It is not reset here, whatever the
        ' dialog returns.
        m_project.RelogProzess = 1
        Dim login As New Login(m_project)
        ' On any result other than OK nothing is rebuilt, and the screens of the previous session
        ' stay as they were.
        If login.ShowDialog() <> DialogResult.OK Then Return
        ' The screens take the rights and the column definitions when they load, so all but the
        ' weighing are built anew for the user now logged in.
        For Each c As Control In m_SplitMain.Panel2.Controls.Cast(Of Control).ToList()
            ' The loop runs over a ToList copy because disposing a control removes it from
            ' Panel2.Controls, which would otherwise change the collection while it is being
            ' enumerated. The weighing screen is skipped, so it stays alive.
            If c IsNot m_mcm.WaegungControl Then c.Dispose()
        Next
        ' Every cached screen field except the weighing screen is cleared, so its menu click
        ' builds a fresh one. Any new cached screen field must be cleared here too, or its
        ' disposed instance would be shown again. NachbearbeitungControl needs no reset because
        ' its click always builds a new instance.
        m_mcm.Kunden_Control = Nothing : m_mcm.Produkt_Control = Nothing : m_mcm.Spediteur_Control = Nothing
        m_mcm.Fahrzeuge_Control = Nothing : m_mcm.Abladestelle_Control = Nothing : m_mcm.Auftraege_Control = Nothing
        m_mcm.KundenAbladestelle_Control = Nothing : m_mcm.VEN_Control = Nothing : m_mcm.AVV_Control = Nothing
        m_mcm.TagesstatistikControl = Nothing : m_mcm.JahresstatistikControl = Nothing : m_mcm.TransportstatistikControl = Nothing
        m_mcm.BenutzerControl = Nothing : m_mcm.BenutzergruppenControl = Nothing : m_mcm.SystemfieldsControl = Nothing
        m_Monatsstatistik = Nothing : m_Tankstatistik = Nothing : m_Fremdstatistik = Nothing : m_Stationen = Nothing
        m_EquipementTypes = Nothing : m_ActEquipement = Nothing : m_DQSBenutzer = Nothing
    End Sub

    Private Sub m_mnuBeenden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuBeenden.Click
        ' Close raises FormClosing. Quitting from the menu therefore stops the OPC timer and
        ' closes both the connection and the coupling, exactly as closing the window does.
        Me.Close()
    End Sub
#End Region

#Region "Stammdaten"
    ''' <summary>
    ''' All master-data screens follow one pattern. Each is built on the first click, gets its
    ''' LinkedTable once right after construction and is reused on later clicks until re-login
    ''' clears it.
    ''' </summary>
    Private Sub m_mnuKunden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuKunden.Click
        If m_mcm.Kunden_Control Is Nothing Then
            m_mcm.Kunden_Control = New Kunden(m_project)
            m_mcm.Kunden_Control.LinkedTable = "Kunden"
        End If
        Anzeigen(m_mcm.Kunden_Control)
    End Sub

    Private Sub m_mnuProdukte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuProdukte.Click
        If m_mcm.Produkt_Control Is Nothing Then
            m_mcm.Produkt_Control = New Produkt(m_project)
            m_mcm.Produkt_Control.LinkedTable = "Produkt"
        End If
        Anzeigen(m_mcm.Produkt_Control)
    End Sub

    Private Sub m_mnuSpediteure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuSpediteure.Click
        If m_mcm.Spediteur_Control Is Nothing Then
            m_mcm.Spediteur_Control = New Spediteur(m_project)
            m_mcm.Spediteur_Control.LinkedTable = "Spediteure"
        End If
        Anzeigen(m_mcm.Spediteur_Control)
    End Sub

    Private Sub m_mnuFahrzeuge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuFahrzeuge.Click
        If m_mcm.Fahrzeuge_Control Is Nothing Then
            m_mcm.Fahrzeuge_Control = New Fahrzeuge(m_project)
            m_mcm.Fahrzeuge_Control.LinkedTable = "Fahrzeuge"
        End If
        Anzeigen(m_mcm.Fahrzeuge_Control)
    End Sub

    Private Sub m_mnuAbladestellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuAbladestellen.Click
        If m_mcm.Abladestelle_Control Is Nothing Then
            m_mcm.Abladestelle_Control = New Abladestelle(m_project)
            ' The table name need not match the screen: Abladestelle reads Baustellen, and AVV
            ' below reads T_EAK_Nummer.
            m_mcm.Abladestelle_Control.LinkedTable = "Baustellen"
        End If
        Anzeigen(m_mcm.Abladestelle_Control)
    End Sub

    Private Sub m_mnuAuftraege_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuAuftraege.Click
        If m_mcm.Auftraege_Control Is Nothing Then
            m_mcm.Auftraege_Control = New Auftraege(m_project)
            m_mcm.Auftraege_Control.LinkedTable = "T_Aufträge"
        End If
        Anzeigen(m_mcm.Auftraege_Control)
    End Sub

    Private Sub m_mnuKundeAbladestelle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuKundeAbladestelle.Click
        If m_mcm.KundenAbladestelle_Control Is Nothing Then
            m_mcm.KundenAbladestelle_Control = New Kunde_abladestelle(m_project)
            m_mcm.KundenAbladestelle_Control.LinkedTable = "T_Kunde_Baustelle"
        End If
        Anzeigen(m_mcm.KundenAbladestelle_Control)
    End Sub

    Private Sub m_mnuVEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuVEN.Click
        If m_mcm.VEN_Control Is Nothing Then
            m_mcm.VEN_Control = New VEN(m_project)
            m_mcm.VEN_Control.LinkedTable = "T_VEN_Nummer"
        End If
        Anzeigen(m_mcm.VEN_Control)
    End Sub

    Private Sub m_mnuAVV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuAVV.Click
        If m_mcm.AVV_Control Is Nothing Then
            m_mcm.AVV_Control = New AVV(m_project)
            m_mcm.AVV_Control.LinkedTable = "T_EAK_Nummer"
        End If
        Anzeigen(m_mcm.AVV_Control)
    End Sub

    Private Sub m_mnuStationen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuStationen.Click
        ' Stationen and the three screens after it live in this window's own fields rather than in
        ' MenuControlManager. Re-login clears them together with the rest.
        If m_Stationen Is Nothing Then
            m_Stationen = New Stationen(m_project)
            m_Stationen.LinkedTable = "T_Stationen"
        End If
        Anzeigen(m_Stationen)
    End Sub

    Private Sub m_mnuEquipementTypen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuEquipementTypen.Click
        If m_EquipementTypes Is Nothing Then
            m_EquipementTypes = New Equipement_Types(m_project)
            m_EquipementTypes.LinkedTable = "T_Equipment_Type"
        End If
        Anzeigen(m_EquipementTypes)
    End Sub

    Private Sub m_mnuActEquipement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuActEquipement.Click
        If m_ActEquipement Is Nothing Then
            m_ActEquipement = New Act_Equipement(m_project)
            m_ActEquipement.LinkedTable = "T_Act_Equipment"
        End If
        Anzeigen(m_ActEquipement)
    End Sub

    Private Sub m_mnuDQSBenutzer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuDQSBenutzer.Click
        If m_DQSBenutzer Is Nothing Then
            m_DQSBenutzer = New DQS_Benutzer(m_project)
            m_DQSBenutzer.LinkedTable = "T_Benutzer"
        End If
        Anzeigen(m_DQSBenutzer)
    End Sub
#End Region

#Region "Statistik"
    ''' <summary>
    ''' Statistics screens also take MenuControlManager and receive an aliasTableName in addition to
    ''' LinkedTable. The alias tells apart screens that read the same table: Tagesstatistik and
    ''' Jahresstatistik both read Waegungsstatistik, under different aliases.
    ''' </summary>
    Private Sub m_mnuTagesstatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuTagesstatistik.Click
        If m_mcm.TagesstatistikControl Is Nothing Then
            m_mcm.TagesstatistikControl = New Tagesstatistik(m_project, m_mcm)
            m_mcm.TagesstatistikControl.LinkedTable = "Waegungsstatistik"
            m_mcm.TagesstatistikControl.aliasTableName = "Tagesstatistik"
        End If
        Anzeigen(m_mcm.TagesstatistikControl)
    End Sub

    Private Sub m_mnuMonatsstatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuMonatsstatistik.Click
        If m_Monatsstatistik Is Nothing Then
            m_Monatsstatistik = New Monatsstatistik(m_project, m_mcm)
            ' Monatsstatistik reads Tankstatistik, the same table as the Tankstatistik screen, and
            ' differs from it only by its alias.
            m_Monatsstatistik.LinkedTable = "Tankstatistik"
            m_Monatsstatistik.aliasTableName = "Monatsstatistik"
        End If
        Anzeigen(m_Monatsstatistik)
    End Sub

    Private Sub m_mnuJahresstatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuJahresstatistik.Click
        If m_mcm.JahresstatistikControl Is Nothing Then
            m_mcm.JahresstatistikControl = New Jahresstatistik(m_project, m_mcm)
            m_mcm.JahresstatistikControl.LinkedTable = "Waegungsstatistik"
            m_mcm.JahresstatistikControl.aliasTableName = "Jahresstatistik"
        End If
        Anzeigen(m_mcm.JahresstatistikControl)
    End Sub

    Private Sub m_mnuTankstatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuTankstatistik.Click
        If m_Tankstatistik Is Nothing Then
            m_Tankstatistik = New Tankstatistik(m_project, m_mcm)
            m_Tankstatistik.LinkedTable = "Tankstatistik"
            m_Tankstatistik.aliasTableName = "Tankstatistik"
        End If
        Anzeigen(m_Tankstatistik)
    End Sub

    Private Sub m_mnuTransportstatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuTransportstatistik.Click
        If m_mcm.TransportstatistikControl Is Nothing Then
            m_mcm.TransportstatistikControl = New Transportstatistik(m_project, m_mcm)
            m_mcm.TransportstatistikControl.LinkedTable = "Transportstatistik"
            m_mcm.TransportstatistikControl.aliasTableName = "Transportstatistik"
        End If
        Anzeigen(m_mcm.TransportstatistikControl)
    End Sub

    Private Sub m_mnuFremdstatistik_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuFremdstatistik.Click
        If m_Fremdstatistik Is Nothing Then
            m_Fremdstatistik = New Fremdstatistik(m_project, m_mcm)
            m_Fremdstatistik.LinkedTable = "Fremdstatistik"
            m_Fremdstatistik.aliasTableName = "Fremdstatistik"
        End If
        Anzeigen(m_Fremdstatistik)
    End Sub
#End Region

#Region "Verwaltung"
    Private Sub m_mnuBenutzer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuBenutzer.Click
        ' The administration screens are cached like the others but get no LinkedTable.
        If m_mcm.BenutzerControl Is Nothing Then m_mcm.BenutzerControl = New User(m_project)
        Anzeigen(m_mcm.BenutzerControl)
    End Sub

    Private Sub m_mnuBenutzergruppen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuBenutzergruppen.Click
        If m_mcm.BenutzergruppenControl Is Nothing Then m_mcm.BenutzergruppenControl = New Usergroups(m_project)
        Anzeigen(m_mcm.BenutzergruppenControl)
    End Sub

    Private Sub m_mnuSystemfelder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuSystemfelder.Click
        If m_mcm.SystemfieldsControl Is Nothing Then m_mcm.SystemfieldsControl = New Systemfields(m_project)
        Anzeigen(m_mcm.SystemfieldsControl)
    End Sub

    Private Sub m_mnuExcelImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuExcelImport.Click
        ' The import dialog is modal and is disposed as soon as ShowDialog returns. The OpenForms
        ' check below runs only after that.
        Dim import As New Winscale_Excel.ImportBaseFormExcel(m_project)
        import.ShowDialog()
        import.Dispose()
        ' After an import the form ends the program with Application.Exit, which closes every
        ' window; on Mono the dialog's own loop takes the quit message, so the program ends here.
        If Application.OpenForms.Count = 0 Then End
    End Sub

    Private Sub m_mnuEinstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuEinstellungen.Click
        ' The settings and info dialogs are built fresh on each click and disposed explicitly,
        ' because a form shown with ShowDialog is not disposed when it closes.
        Dim einstellungen As New Configuration()
        einstellungen.ShowDialog()
        einstellungen.Dispose()
    End Sub

    Private Sub m_mnuInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_mnuInfo.Click
        Dim info As New InfoBox()
        info.ShowDialog()
        info.Dispose()
    End Sub
#End Region

End Class
