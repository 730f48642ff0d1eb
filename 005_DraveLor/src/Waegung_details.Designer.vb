<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Waegung_details
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.m_Date = New System.Windows.Forms.TextBox
        Me.m_wiegescheinnummer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_time = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPLZ = New System.Windows.Forms.TextBox
        Me.TxtKundenName = New System.Windows.Forms.TextBox
        Me.TxtOrt = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtStrasse = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtFirma = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.m_GUIDErstwägung = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.m_entsorger = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.m_bezeichnung2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.m_avv = New System.Windows.Forms.TextBox
        Me.m_avv_detail = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.spPlz = New System.Windows.Forms.TextBox
        Me.spStadt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.spStrasse = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.spFirmenname = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.bauPLZ = New System.Windows.Forms.TextBox
        Me.bauStadt = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.bauStrasse = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.bauName = New System.Windows.Forms.TextBox
        Me.spVorname = New System.Windows.Forms.TextBox
        Me.spNachname = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.spBefoerdererNr = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.m_avv_bezeichnung = New System.Windows.Forms.TextBox
        Me.m_VEN_nummer = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datum:"
        '
        'm_Date
        '
        Me.m_Date.Location = New System.Drawing.Point(22, 35)
        Me.m_Date.Name = "m_Date"
        Me.m_Date.ReadOnly = True
        Me.m_Date.Size = New System.Drawing.Size(104, 20)
        Me.m_Date.TabIndex = 1
        '
        'm_wiegescheinnummer
        '
        Me.m_wiegescheinnummer.Location = New System.Drawing.Point(234, 35)
        Me.m_wiegescheinnummer.Name = "m_wiegescheinnummer"
        Me.m_wiegescheinnummer.ReadOnly = True
        Me.m_wiegescheinnummer.Size = New System.Drawing.Size(205, 20)
        Me.m_wiegescheinnummer.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "WiegescheinNr:"
        '
        'm_time
        '
        Me.m_time.Location = New System.Drawing.Point(128, 35)
        Me.m_time.Name = "m_time"
        Me.m_time.ReadOnly = True
        Me.m_time.Size = New System.Drawing.Size(104, 20)
        Me.m_time.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(125, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Uhrzeit:"
        '
        'TxtPLZ
        '
        Me.TxtPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPLZ.Location = New System.Drawing.Point(97, 138)
        Me.TxtPLZ.Name = "TxtPLZ"
        Me.TxtPLZ.Size = New System.Drawing.Size(71, 22)
        Me.TxtPLZ.TabIndex = 49
        '
        'TxtKundenName
        '
        Me.TxtKundenName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtKundenName.Location = New System.Drawing.Point(97, 66)
        Me.TxtKundenName.Name = "TxtKundenName"
        Me.TxtKundenName.Size = New System.Drawing.Size(342, 22)
        Me.TxtKundenName.TabIndex = 46
        '
        'TxtOrt
        '
        Me.TxtOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrt.Location = New System.Drawing.Point(170, 138)
        Me.TxtOrt.Name = "TxtOrt"
        Me.TxtOrt.Size = New System.Drawing.Size(269, 22)
        Me.TxtOrt.TabIndex = 51
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 141)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 16)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Stadt:"
        '
        'TxtStrasse
        '
        Me.TxtStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStrasse.Location = New System.Drawing.Point(97, 114)
        Me.TxtStrasse.Name = "TxtStrasse"
        Me.TxtStrasse.Size = New System.Drawing.Size(342, 22)
        Me.TxtStrasse.TabIndex = 48
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 119)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 16)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Strasse:"
        '
        'TxtFirma
        '
        Me.TxtFirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFirma.Location = New System.Drawing.Point(97, 90)
        Me.TxtFirma.Name = "TxtFirma"
        Me.TxtFirma.Size = New System.Drawing.Size(342, 22)
        Me.TxtFirma.TabIndex = 47
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(19, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Name:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Firma:"
        '
        'm_GUIDErstwägung
        '
        Me.m_GUIDErstwägung.BackColor = System.Drawing.SystemColors.ControlLight
        Me.m_GUIDErstwägung.Enabled = False
        Me.m_GUIDErstwägung.Location = New System.Drawing.Point(327, 537)
        Me.m_GUIDErstwägung.Name = "m_GUIDErstwägung"
        Me.m_GUIDErstwägung.Size = New System.Drawing.Size(136, 20)
        Me.m_GUIDErstwägung.TabIndex = 78
        Me.m_GUIDErstwägung.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(221, 540)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 13)
        Me.Label21.TabIndex = 77
        Me.Label21.Text = "GUID Erstwägung"
        Me.Label21.Visible = False
        '
        'm_entsorger
        '
        Me.m_entsorger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_entsorger.Location = New System.Drawing.Point(125, 166)
        Me.m_entsorger.Name = "m_entsorger"
        Me.m_entsorger.Size = New System.Drawing.Size(314, 22)
        Me.m_entsorger.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 16)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "Entsorgernr.:"
        '
        'm_bezeichnung2
        '
        Me.m_bezeichnung2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_bezeichnung2.Location = New System.Drawing.Point(125, 197)
        Me.m_bezeichnung2.Multiline = True
        Me.m_bezeichnung2.Name = "m_bezeichnung2"
        Me.m_bezeichnung2.Size = New System.Drawing.Size(314, 47)
        Me.m_bezeichnung2.TabIndex = 81
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Bezeichnung:"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.entsorger
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(136, 256)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.TabIndex = 87
        Me.PictureBox5.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(162, 259)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "AVV Nr.:"
        '
        'm_avv
        '
        Me.m_avv.Location = New System.Drawing.Point(216, 254)
        Me.m_avv.Name = "m_avv"
        Me.m_avv.ReadOnly = True
        Me.m_avv.Size = New System.Drawing.Size(184, 20)
        Me.m_avv.TabIndex = 84
        '
        'm_avv_detail
        '
        Me.m_avv_detail.Location = New System.Drawing.Point(400, 253)
        Me.m_avv_detail.Name = "m_avv_detail"
        Me.m_avv_detail.Size = New System.Drawing.Size(39, 22)
        Me.m_avv_detail.TabIndex = 86
        Me.m_avv_detail.Text = "..."
        Me.m_avv_detail.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 358)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 16)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "Firma:"
        '
        'spPlz
        '
        Me.spPlz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spPlz.Location = New System.Drawing.Point(97, 403)
        Me.spPlz.Name = "spPlz"
        Me.spPlz.Size = New System.Drawing.Size(71, 22)
        Me.spPlz.TabIndex = 90
        '
        'spStadt
        '
        Me.spStadt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spStadt.Location = New System.Drawing.Point(170, 403)
        Me.spStadt.Name = "spStadt"
        Me.spStadt.Size = New System.Drawing.Size(269, 22)
        Me.spStadt.TabIndex = 91
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 406)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 16)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "Stadt:"
        '
        'spStrasse
        '
        Me.spStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spStrasse.Location = New System.Drawing.Point(97, 379)
        Me.spStrasse.Name = "spStrasse"
        Me.spStrasse.Size = New System.Drawing.Size(342, 22)
        Me.spStrasse.TabIndex = 89
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(19, 384)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 16)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "Strasse:"
        '
        'spFirmenname
        '
        Me.spFirmenname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spFirmenname.Location = New System.Drawing.Point(97, 355)
        Me.spFirmenname.Name = "spFirmenname"
        Me.spFirmenname.Size = New System.Drawing.Size(342, 22)
        Me.spFirmenname.TabIndex = 88
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 462)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 16)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Baustelle:"
        '
        'bauPLZ
        '
        Me.bauPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bauPLZ.Location = New System.Drawing.Point(97, 507)
        Me.bauPLZ.Name = "bauPLZ"
        Me.bauPLZ.Size = New System.Drawing.Size(71, 22)
        Me.bauPLZ.TabIndex = 97
        '
        'bauStadt
        '
        Me.bauStadt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bauStadt.Location = New System.Drawing.Point(170, 507)
        Me.bauStadt.Name = "bauStadt"
        Me.bauStadt.Size = New System.Drawing.Size(269, 22)
        Me.bauStadt.TabIndex = 98
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 510)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 16)
        Me.Label13.TabIndex = 100
        Me.Label13.Text = "Stadt:"
        '
        'bauStrasse
        '
        Me.bauStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bauStrasse.Location = New System.Drawing.Point(97, 483)
        Me.bauStrasse.Name = "bauStrasse"
        Me.bauStrasse.Size = New System.Drawing.Size(342, 22)
        Me.bauStrasse.TabIndex = 96
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(19, 488)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 16)
        Me.Label16.TabIndex = 99
        Me.Label16.Text = "Strasse:"
        '
        'bauName
        '
        Me.bauName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bauName.Location = New System.Drawing.Point(97, 459)
        Me.bauName.Name = "bauName"
        Me.bauName.Size = New System.Drawing.Size(342, 22)
        Me.bauName.TabIndex = 95
        '
        'spVorname
        '
        Me.spVorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spVorname.Location = New System.Drawing.Point(97, 331)
        Me.spVorname.Name = "spVorname"
        Me.spVorname.Size = New System.Drawing.Size(71, 22)
        Me.spVorname.TabIndex = 102
        '
        'spNachname
        '
        Me.spNachname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spNachname.Location = New System.Drawing.Point(170, 331)
        Me.spNachname.Name = "spNachname"
        Me.spNachname.Size = New System.Drawing.Size(269, 22)
        Me.spNachname.TabIndex = 103
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(19, 334)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 16)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Transp.:"
        '
        'spBefoerdererNr
        '
        Me.spBefoerdererNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spBefoerdererNr.Location = New System.Drawing.Point(125, 431)
        Me.spBefoerdererNr.Name = "spBefoerdererNr"
        Me.spBefoerdererNr.Size = New System.Drawing.Size(314, 22)
        Me.spBefoerdererNr.TabIndex = 105
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(19, 434)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 16)
        Me.Label18.TabIndex = 106
        Me.Label18.Text = "Beförderer Nr.:"
        '
        'm_avv_bezeichnung
        '
        Me.m_avv_bezeichnung.Location = New System.Drawing.Point(136, 275)
        Me.m_avv_bezeichnung.Name = "m_avv_bezeichnung"
        Me.m_avv_bezeichnung.ReadOnly = True
        Me.m_avv_bezeichnung.Size = New System.Drawing.Size(303, 20)
        Me.m_avv_bezeichnung.TabIndex = 107
        '
        'm_VEN_nummer
        '
        Me.m_VEN_nummer.Location = New System.Drawing.Point(216, 305)
        Me.m_VEN_nummer.Name = "m_VEN_nummer"
        Me.m_VEN_nummer.ReadOnly = True
        Me.m_VEN_nummer.Size = New System.Drawing.Size(223, 20)
        Me.m_VEN_nummer.TabIndex = 108
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(147, 308)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = "Entsorg.-Nr:"
        '
        'Waegung_details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.m_VEN_nummer)
        Me.Controls.Add(Me.m_avv_bezeichnung)
        Me.Controls.Add(Me.spBefoerdererNr)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.spVorname)
        Me.Controls.Add(Me.spNachname)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.bauPLZ)
        Me.Controls.Add(Me.bauStadt)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.bauStrasse)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.bauName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.spPlz)
        Me.Controls.Add(Me.spStadt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.spStrasse)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.spFirmenname)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.m_avv)
        Me.Controls.Add(Me.m_avv_detail)
        Me.Controls.Add(Me.m_bezeichnung2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.m_entsorger)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.m_GUIDErstwägung)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtPLZ)
        Me.Controls.Add(Me.TxtKundenName)
        Me.Controls.Add(Me.TxtOrt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtStrasse)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtFirma)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.m_time)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.m_wiegescheinnummer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.m_Date)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Waegung_details"
        Me.Size = New System.Drawing.Size(474, 568)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents m_Date As System.Windows.Forms.TextBox
    Public WithEvents m_wiegescheinnummer As System.Windows.Forms.TextBox
    Public WithEvents m_time As System.Windows.Forms.TextBox
    Public WithEvents TxtPLZ As System.Windows.Forms.TextBox
    Public WithEvents TxtKundenName As System.Windows.Forms.TextBox
    Public WithEvents TxtOrt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TxtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TxtFirma As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents m_GUIDErstwägung As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents m_entsorger As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents m_bezeichnung2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents m_avv As System.Windows.Forms.TextBox
    Friend WithEvents m_avv_detail As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents spPlz As System.Windows.Forms.TextBox
    Public WithEvents spStadt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents spStrasse As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents spFirmenname As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents bauPLZ As System.Windows.Forms.TextBox
    Public WithEvents bauStadt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents bauStrasse As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents bauName As System.Windows.Forms.TextBox
    Public WithEvents spVorname As System.Windows.Forms.TextBox
    Public WithEvents spNachname As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents spBefoerdererNr As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents m_avv_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents m_VEN_nummer As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

End Class
