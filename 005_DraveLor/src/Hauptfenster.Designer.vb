<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hauptfenster
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.m_MenuMain = New System.Windows.Forms.MenuStrip()
        Me.m_mnuDatei = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuWaegung = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuNachbearbeitung = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuNeuAnmelden = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuBeenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuStammdaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuKunden = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuProdukte = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuSpediteure = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuFahrzeuge = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuAbladestellen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuAuftraege = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuKundeAbladestelle = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuVEN = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuAVV = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuStationen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuEquipementTypen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuActEquipement = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuDQSBenutzer = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuStatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuTagesstatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuMonatsstatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuJahresstatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuTankstatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuTransportstatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuFremdstatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuVerwaltung = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuBenutzer = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuBenutzergruppen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuSystemfelder = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuExcelImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuEinstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuHilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_mnuInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_SplitMain = New System.Windows.Forms.SplitContainer()
        Me.m_MenuMain.SuspendLayout()
        Me.m_SplitMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_MenuMain
        '
        Me.m_MenuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_mnuDatei, Me.m_mnuStammdaten, Me.m_mnuStatistik, Me.m_mnuVerwaltung, Me.m_mnuHilfe})
        Me.m_MenuMain.Location = New System.Drawing.Point(0, 0)
        Me.m_MenuMain.Name = "m_MenuMain"
        Me.m_MenuMain.Size = New System.Drawing.Size(1024, 24)
        Me.m_MenuMain.TabIndex = 0
        '
        'm_mnuDatei
        '
        Me.m_mnuDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_mnuWaegung, Me.m_mnuNachbearbeitung, Me.m_mnuNeuAnmelden, Me.m_mnuBeenden})
        Me.m_mnuDatei.Name = "m_mnuDatei"
        Me.m_mnuDatei.Text = "&Datei"
        '
        'm_mnuWaegung
        '
        Me.m_mnuWaegung.Name = "m_mnuWaegung"
        Me.m_mnuWaegung.Text = "&Wägung"
        '
        'm_mnuNachbearbeitung
        '
        Me.m_mnuNachbearbeitung.Name = "m_mnuNachbearbeitung"
        Me.m_mnuNachbearbeitung.Text = "Na&chbearbeitung"
        '
        'm_mnuNeuAnmelden
        '
        Me.m_mnuNeuAnmelden.Name = "m_mnuNeuAnmelden"
        Me.m_mnuNeuAnmelden.Text = "&Neu anmelden"
        '
        'm_mnuBeenden
        '
        Me.m_mnuBeenden.Name = "m_mnuBeenden"
        Me.m_mnuBeenden.Text = "&Beenden"
        '
        'm_mnuStammdaten
        '
        Me.m_mnuStammdaten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_mnuKunden, Me.m_mnuProdukte, Me.m_mnuSpediteure, Me.m_mnuFahrzeuge, Me.m_mnuAbladestellen, Me.m_mnuAuftraege, Me.m_mnuKundeAbladestelle, Me.m_mnuVEN, Me.m_mnuAVV, Me.m_mnuStationen, Me.m_mnuEquipementTypen, Me.m_mnuActEquipement, Me.m_mnuDQSBenutzer})
        Me.m_mnuStammdaten.Name = "m_mnuStammdaten"
        Me.m_mnuStammdaten.Text = "&Stammdaten"
        '
        'm_mnuKunden
        '
        Me.m_mnuKunden.Name = "m_mnuKunden"
        Me.m_mnuKunden.Text = "Kunden"
        '
        'm_mnuProdukte
        '
        Me.m_mnuProdukte.Name = "m_mnuProdukte"
        Me.m_mnuProdukte.Text = "Produkte"
        '
        'm_mnuSpediteure
        '
        Me.m_mnuSpediteure.Name = "m_mnuSpediteure"
        Me.m_mnuSpediteure.Text = "Spediteure"
        '
        'm_mnuFahrzeuge
        '
        Me.m_mnuFahrzeuge.Name = "m_mnuFahrzeuge"
        Me.m_mnuFahrzeuge.Text = "Fahrzeuge"
        '
        'm_mnuAbladestellen
        '
        Me.m_mnuAbladestellen.Name = "m_mnuAbladestellen"
        Me.m_mnuAbladestellen.Text = "Abladestellen"
        '
        'm_mnuAuftraege
        '
        Me.m_mnuAuftraege.Name = "m_mnuAuftraege"
        Me.m_mnuAuftraege.Text = "Aufträge"
        '
        'm_mnuKundeAbladestelle
        '
        Me.m_mnuKundeAbladestelle.Name = "m_mnuKundeAbladestelle"
        Me.m_mnuKundeAbladestelle.Text = "Kunde - Abladestelle"
        '
        'm_mnuVEN
        '
        Me.m_mnuVEN.Name = "m_mnuVEN"
        Me.m_mnuVEN.Text = "VEN-Nummern"
        '
        'm_mnuAVV
        '
        Me.m_mnuAVV.Name = "m_mnuAVV"
        Me.m_mnuAVV.Text = "AVV-Nummern"
        '
        'm_mnuStationen
        '
        Me.m_mnuStationen.Name = "m_mnuStationen"
        Me.m_mnuStationen.Text = "Stationen"
        '
        'm_mnuEquipementTypen
        '
        Me.m_mnuEquipementTypen.Name = "m_mnuEquipementTypen"
        Me.m_mnuEquipementTypen.Text = "Equipment-Typen"
        '
        'm_mnuActEquipement
        '
        Me.m_mnuActEquipement.Name = "m_mnuActEquipement"
        Me.m_mnuActEquipement.Text = "Aktuelles Equipment"
        '
        'm_mnuDQSBenutzer
        '
        Me.m_mnuDQSBenutzer.Name = "m_mnuDQSBenutzer"
        Me.m_mnuDQSBenutzer.Text = "DQS-Benutzer"
        '
        'm_mnuStatistik
        '
        Me.m_mnuStatistik.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_mnuTagesstatistik, Me.m_mnuMonatsstatistik, Me.m_mnuJahresstatistik, Me.m_mnuTankstatistik, Me.m_mnuTransportstatistik, Me.m_mnuFremdstatistik})
        Me.m_mnuStatistik.Name = "m_mnuStatistik"
        Me.m_mnuStatistik.Text = "S&tatistik"
        '
        'm_mnuTagesstatistik
        '
        Me.m_mnuTagesstatistik.Name = "m_mnuTagesstatistik"
        Me.m_mnuTagesstatistik.Text = "Tagesstatistik"
        '
        'm_mnuMonatsstatistik
        '
        Me.m_mnuMonatsstatistik.Name = "m_mnuMonatsstatistik"
        Me.m_mnuMonatsstatistik.Text = "Monatsstatistik"
        '
        'm_mnuJahresstatistik
        '
        Me.m_mnuJahresstatistik.Name = "m_mnuJahresstatistik"
        Me.m_mnuJahresstatistik.Text = "Jahresstatistik"
        '
        'm_mnuTankstatistik
        '
        Me.m_mnuTankstatistik.Name = "m_mnuTankstatistik"
        Me.m_mnuTankstatistik.Text = "Tankstatistik"
        '
        'm_mnuTransportstatistik
        '
        Me.m_mnuTransportstatistik.Name = "m_mnuTransportstatistik"
        Me.m_mnuTransportstatistik.Text = "Transportstatistik"
        '
        'm_mnuFremdstatistik
        '
        Me.m_mnuFremdstatistik.Name = "m_mnuFremdstatistik"
        Me.m_mnuFremdstatistik.Text = "Fremdstatistik"
        '
        'm_mnuVerwaltung
        '
        Me.m_mnuVerwaltung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_mnuBenutzer, Me.m_mnuBenutzergruppen, Me.m_mnuSystemfelder, Me.m_mnuExcelImport, Me.m_mnuEinstellungen})
        Me.m_mnuVerwaltung.Name = "m_mnuVerwaltung"
        Me.m_mnuVerwaltung.Text = "&Verwaltung"
        '
        'm_mnuBenutzer
        '
        Me.m_mnuBenutzer.Name = "m_mnuBenutzer"
        Me.m_mnuBenutzer.Text = "Benutzer"
        '
        'm_mnuBenutzergruppen
        '
        Me.m_mnuBenutzergruppen.Name = "m_mnuBenutzergruppen"
        Me.m_mnuBenutzergruppen.Text = "Benutzergruppen"
        '
        'm_mnuSystemfelder
        '
        Me.m_mnuSystemfelder.Name = "m_mnuSystemfelder"
        Me.m_mnuSystemfelder.Text = "Systemfelder"
        '
        'm_mnuExcelImport
        '
        Me.m_mnuExcelImport.Name = "m_mnuExcelImport"
        Me.m_mnuExcelImport.Text = "Excel-Import"
        '
        'm_mnuEinstellungen
        '
        Me.m_mnuEinstellungen.Name = "m_mnuEinstellungen"
        Me.m_mnuEinstellungen.Text = "Einstellungen"
        '
        'm_mnuHilfe
        '
        Me.m_mnuHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_mnuInfo})
        Me.m_mnuHilfe.Name = "m_mnuHilfe"
        Me.m_mnuHilfe.Text = "&?"
        '
        'm_mnuInfo
        '
        Me.m_mnuInfo.Name = "m_mnuInfo"
        Me.m_mnuInfo.Text = "Info"
        '
        'm_SplitMain
        '
        Me.m_SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_SplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.m_SplitMain.Location = New System.Drawing.Point(0, 24)
        Me.m_SplitMain.Name = "m_SplitMain"
        Me.m_SplitMain.Size = New System.Drawing.Size(1024, 720)
        Me.m_SplitMain.SplitterDistance = 265
        Me.m_SplitMain.TabIndex = 1
        '
        'Hauptfenster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 744)
        Me.Controls.Add(Me.m_SplitMain)
        Me.Controls.Add(Me.m_MenuMain)
        Me.MainMenuStrip = Me.m_MenuMain
        Me.Name = "Hauptfenster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Winscale"
        Me.m_MenuMain.ResumeLayout(False)
        Me.m_MenuMain.PerformLayout()
        Me.m_SplitMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents m_MenuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents m_mnuDatei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuWaegung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuNachbearbeitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuNeuAnmelden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuStammdaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuKunden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuProdukte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuSpediteure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuFahrzeuge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuAbladestellen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuAuftraege As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuKundeAbladestelle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuVEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuAVV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuStationen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuEquipementTypen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuActEquipement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuDQSBenutzer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuStatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuTagesstatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuMonatsstatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuJahresstatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuTankstatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuTransportstatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuFremdstatistik As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuVerwaltung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuBenutzer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuBenutzergruppen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuSystemfelder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuExcelImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuEinstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuHilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_mnuInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_SplitMain As System.Windows.Forms.SplitContainer
End Class
