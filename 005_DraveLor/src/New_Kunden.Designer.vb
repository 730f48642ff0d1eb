<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Kunden
    Inherits DraveLor_Template.NewInputDataTemplate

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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pb_symbol = New System.Windows.Forms.PictureBox()
        Me.m_InputField = New System.Windows.Forms.GroupBox()
        Me.m_anrede = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.m_sammelrechnung = New System.Windows.Forms.CheckBox()
        Me.m_Tagemahnstufe3 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.m_Tagemahnstufe2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.m_Tagemahnstufe1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.m_freieTageContainer = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.m_nachname = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.m_preisstufe = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.m_vorname = New System.Windows.Forms.TextBox()
        Me.m_MWST = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.m_KnotoNrLexware = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.m_skonto_tage = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.m_skonto_prozent = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.m_netto_tage = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.m_rechnungsanschrift = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.m_rabatt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.m_telefax = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.m_telefon = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.m_ort = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.m_strasse = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.m_plz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_firmenbezeichnung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_KundenCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 243)
        Me.m_PanelBottom.Size = New System.Drawing.Size(736, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(734, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(734, 49)
        Me.TLabel2.Text = "Neuer Kunde"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(679, 10)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.t_Mitglieder1
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_anrede)
        Me.m_InputField.Controls.Add(Me.Label22)
        Me.m_InputField.Controls.Add(Me.m_sammelrechnung)
        Me.m_InputField.Controls.Add(Me.m_Tagemahnstufe3)
        Me.m_InputField.Controls.Add(Me.Label21)
        Me.m_InputField.Controls.Add(Me.m_Tagemahnstufe2)
        Me.m_InputField.Controls.Add(Me.Label19)
        Me.m_InputField.Controls.Add(Me.m_Tagemahnstufe1)
        Me.m_InputField.Controls.Add(Me.Label18)
        Me.m_InputField.Controls.Add(Me.m_freieTageContainer)
        Me.m_InputField.Controls.Add(Me.Label17)
        Me.m_InputField.Controls.Add(Me.m_nachname)
        Me.m_InputField.Controls.Add(Me.Label16)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.m_preisstufe)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_vorname)
        Me.m_InputField.Controls.Add(Me.m_MWST)
        Me.m_InputField.Controls.Add(Me.Label15)
        Me.m_InputField.Controls.Add(Me.m_KnotoNrLexware)
        Me.m_InputField.Controls.Add(Me.Label14)
        Me.m_InputField.Controls.Add(Me.m_skonto_tage)
        Me.m_InputField.Controls.Add(Me.Label13)
        Me.m_InputField.Controls.Add(Me.m_skonto_prozent)
        Me.m_InputField.Controls.Add(Me.Label12)
        Me.m_InputField.Controls.Add(Me.m_netto_tage)
        Me.m_InputField.Controls.Add(Me.Label11)
        Me.m_InputField.Controls.Add(Me.m_rechnungsanschrift)
        Me.m_InputField.Controls.Add(Me.Label10)
        Me.m_InputField.Controls.Add(Me.m_rabatt)
        Me.m_InputField.Controls.Add(Me.Label9)
        Me.m_InputField.Controls.Add(Me.m_telefax)
        Me.m_InputField.Controls.Add(Me.Label7)
        Me.m_InputField.Controls.Add(Me.m_telefon)
        Me.m_InputField.Controls.Add(Me.Label8)
        Me.m_InputField.Controls.Add(Me.m_ort)
        Me.m_InputField.Controls.Add(Me.Label20)
        Me.m_InputField.Controls.Add(Me.m_strasse)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.m_plz)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.m_firmenbezeichnung)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_KundenCode)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Location = New System.Drawing.Point(2, 52)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(727, 182)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_anrede
        '
        Me.m_anrede.FormattingEnabled = True
        Me.m_anrede.Items.AddRange(New Object() {"Herr", "Frau", "Firma"})
        Me.m_anrede.Location = New System.Drawing.Point(185, 16)
        Me.m_anrede.Name = "m_anrede"
        Me.m_anrede.Size = New System.Drawing.Size(79, 21)
        Me.m_anrede.TabIndex = 47
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(145, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 46
        Me.Label22.Text = "Anrede:"
        '
        'm_sammelrechnung
        '
        Me.m_sammelrechnung.AutoSize = True
        Me.m_sammelrechnung.Location = New System.Drawing.Point(597, 151)
        Me.m_sammelrechnung.Name = "m_sammelrechnung"
        Me.m_sammelrechnung.Size = New System.Drawing.Size(108, 17)
        Me.m_sammelrechnung.TabIndex = 22
        Me.m_sammelrechnung.Text = "Sammelrechnung"
        Me.m_sammelrechnung.UseVisualStyleBackColor = True
        '
        'm_Tagemahnstufe3
        '
        Me.m_Tagemahnstufe3.Location = New System.Drawing.Point(665, 126)
        Me.m_Tagemahnstufe3.Name = "m_Tagemahnstufe3"
        Me.m_Tagemahnstufe3.Size = New System.Drawing.Size(40, 20)
        Me.m_Tagemahnstufe3.TabIndex = 21
        Me.m_Tagemahnstufe3.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(566, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Tage Mahnstufe III:"
        '
        'm_Tagemahnstufe2
        '
        Me.m_Tagemahnstufe2.Location = New System.Drawing.Point(665, 105)
        Me.m_Tagemahnstufe2.Name = "m_Tagemahnstufe2"
        Me.m_Tagemahnstufe2.Size = New System.Drawing.Size(40, 20)
        Me.m_Tagemahnstufe2.TabIndex = 20
        Me.m_Tagemahnstufe2.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(566, 108)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Tage Mahnstufe II:"
        '
        'm_Tagemahnstufe1
        '
        Me.m_Tagemahnstufe1.Location = New System.Drawing.Point(665, 84)
        Me.m_Tagemahnstufe1.Name = "m_Tagemahnstufe1"
        Me.m_Tagemahnstufe1.Size = New System.Drawing.Size(40, 20)
        Me.m_Tagemahnstufe1.TabIndex = 19
        Me.m_Tagemahnstufe1.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(566, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Tage Mahnstufe I:"
        '
        'm_freieTageContainer
        '
        Me.m_freieTageContainer.Location = New System.Drawing.Point(123, 149)
        Me.m_freieTageContainer.Name = "m_freieTageContainer"
        Me.m_freieTageContainer.Size = New System.Drawing.Size(40, 20)
        Me.m_freieTageContainer.TabIndex = 16
        Me.m_freieTageContainer.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Freie Tage Container:"
        '
        'm_nachname
        '
        Me.m_nachname.Location = New System.Drawing.Point(65, 59)
        Me.m_nachname.Name = "m_nachname"
        Me.m_nachname.Size = New System.Drawing.Size(199, 20)
        Me.m_nachname.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(552, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Preisstufe:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Name:"
        '
        'm_preisstufe
        '
        Me.m_preisstufe.FormattingEnabled = True
        Me.m_preisstufe.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.m_preisstufe.Location = New System.Drawing.Point(614, 63)
        Me.m_preisstufe.Name = "m_preisstufe"
        Me.m_preisstufe.Size = New System.Drawing.Size(91, 21)
        Me.m_preisstufe.TabIndex = 18
        Me.m_preisstufe.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(278, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Vorname:"
        '
        'm_vorname
        '
        Me.m_vorname.Location = New System.Drawing.Point(336, 59)
        Me.m_vorname.Name = "m_vorname"
        Me.m_vorname.Size = New System.Drawing.Size(199, 20)
        Me.m_vorname.TabIndex = 7
        '
        'm_MWST
        '
        Me.m_MWST.Location = New System.Drawing.Point(495, 123)
        Me.m_MWST.Name = "m_MWST"
        Me.m_MWST.Size = New System.Drawing.Size(40, 20)
        Me.m_MWST.TabIndex = 15
        Me.m_MWST.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(458, 126)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "USt.:"
        '
        'm_KnotoNrLexware
        '
        Me.m_KnotoNrLexware.Location = New System.Drawing.Point(454, 149)
        Me.m_KnotoNrLexware.Name = "m_KnotoNrLexware"
        Me.m_KnotoNrLexware.Size = New System.Drawing.Size(81, 20)
        Me.m_KnotoNrLexware.TabIndex = 17
        Me.m_KnotoNrLexware.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(385, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Debitoren Nr.:"
        '
        'm_skonto_tage
        '
        Me.m_skonto_tage.Location = New System.Drawing.Point(285, 123)
        Me.m_skonto_tage.Name = "m_skonto_tage"
        Me.m_skonto_tage.Size = New System.Drawing.Size(40, 20)
        Me.m_skonto_tage.TabIndex = 13
        Me.m_skonto_tage.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(212, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Skonto Tage:"
        '
        'm_skonto_prozent
        '
        Me.m_skonto_prozent.Location = New System.Drawing.Point(164, 123)
        Me.m_skonto_prozent.Name = "m_skonto_prozent"
        Me.m_skonto_prozent.Size = New System.Drawing.Size(40, 20)
        Me.m_skonto_prozent.TabIndex = 12
        Me.m_skonto_prozent.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(120, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Skonto:"
        '
        'm_netto_tage
        '
        Me.m_netto_tage.Location = New System.Drawing.Point(403, 123)
        Me.m_netto_tage.Name = "m_netto_tage"
        Me.m_netto_tage.Size = New System.Drawing.Size(40, 20)
        Me.m_netto_tage.TabIndex = 14
        Me.m_netto_tage.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(337, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Netto Tage:"
        '
        'm_rechnungsanschrift
        '
        Me.m_rechnungsanschrift.Location = New System.Drawing.Point(123, 101)
        Me.m_rechnungsanschrift.Name = "m_rechnungsanschrift"
        Me.m_rechnungsanschrift.Size = New System.Drawing.Size(412, 20)
        Me.m_rechnungsanschrift.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Rechnungsanschrift:"
        '
        'm_rabatt
        '
        Me.m_rabatt.Location = New System.Drawing.Point(65, 123)
        Me.m_rabatt.Name = "m_rabatt"
        Me.m_rabatt.Size = New System.Drawing.Size(40, 20)
        Me.m_rabatt.TabIndex = 11
        Me.m_rabatt.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Rabatt:"
        '
        'm_telefax
        '
        Me.m_telefax.Location = New System.Drawing.Point(336, 80)
        Me.m_telefax.Name = "m_telefax"
        Me.m_telefax.Size = New System.Drawing.Size(199, 20)
        Me.m_telefax.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(278, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Telefax:"
        '
        'm_telefon
        '
        Me.m_telefon.Location = New System.Drawing.Point(65, 80)
        Me.m_telefon.Name = "m_telefon"
        Me.m_telefon.Size = New System.Drawing.Size(199, 20)
        Me.m_telefon.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Telefon:"
        '
        'm_ort
        '
        Me.m_ort.Location = New System.Drawing.Point(336, 38)
        Me.m_ort.Name = "m_ort"
        Me.m_ort.Size = New System.Drawing.Size(199, 20)
        Me.m_ort.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(278, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Ort:"
        '
        'm_strasse
        '
        Me.m_strasse.Location = New System.Drawing.Point(65, 38)
        Me.m_strasse.Name = "m_strasse"
        Me.m_strasse.Size = New System.Drawing.Size(199, 20)
        Me.m_strasse.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Straße:"
        '
        'm_plz
        '
        Me.m_plz.Location = New System.Drawing.Point(588, 38)
        Me.m_plz.Name = "m_plz"
        Me.m_plz.Size = New System.Drawing.Size(117, 20)
        Me.m_plz.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(552, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "PLZ:"
        '
        'm_firmenbezeichnung
        '
        Me.m_firmenbezeichnung.Location = New System.Drawing.Point(336, 17)
        Me.m_firmenbezeichnung.Name = "m_firmenbezeichnung"
        Me.m_firmenbezeichnung.Size = New System.Drawing.Size(369, 20)
        Me.m_firmenbezeichnung.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(278, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Firma:"
        '
        'm_KundenCode
        '
        Me.m_KundenCode.Location = New System.Drawing.Point(65, 17)
        Me.m_KundenCode.Name = "m_KundenCode"
        Me.m_KundenCode.Size = New System.Drawing.Size(74, 20)
        Me.m_KundenCode.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nummer:"
        '
        'New_Kunden
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 305)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_Kunden"
        Me.Text = "Mandanten"
        Me.TopMost = True
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents m_sammelrechnung As System.Windows.Forms.CheckBox
    Friend WithEvents m_Tagemahnstufe3 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents m_Tagemahnstufe2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents m_Tagemahnstufe1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents m_freieTageContainer As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents m_nachname As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_preisstufe As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_vorname As System.Windows.Forms.TextBox
    Friend WithEvents m_MWST As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents m_KnotoNrLexware As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents m_skonto_tage As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents m_skonto_prozent As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents m_netto_tage As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents m_rechnungsanschrift As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents m_rabatt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents m_telefax As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_telefon As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents m_ort As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents m_strasse As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_plz As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_firmenbezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_KundenCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m_anrede As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
