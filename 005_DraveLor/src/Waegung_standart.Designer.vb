<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Waegung_standart
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.m_FahrzeugDetail = New System.Windows.Forms.Button()
        Me.m_Fahrzeug = New System.Windows.Forms.TextBox()
        Me.m_fahrzeugNr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_produktDetails = New System.Windows.Forms.Button()
        Me.m_produktname = New System.Windows.Forms.TextBox()
        Me.m_produktnr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.m_EinAusgang = New System.Windows.Forms.ComboBox()
        Me.m_Lieferrechnung = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.m_deleteauftrag = New System.Windows.Forms.Button()
        Me.m_bemerkung = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.m_wiegegebuehr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.m_baustelleNr = New System.Windows.Forms.TextBox()
        Me.m_baustelle = New System.Windows.Forms.TextBox()
        Me.m_baustelleDetail = New System.Windows.Forms.Button()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.m_spediteurDetail = New System.Windows.Forms.Button()
        Me.m_spediteurName = New System.Windows.Forms.TextBox()
        Me.m_spediteurNr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.m_kundenr = New System.Windows.Forms.TextBox()
        Me.m_kundename = New System.Windows.Forms.TextBox()
        Me.m_kundeDetail = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_AuftragNr = New System.Windows.Forms.TextBox()
        Me.m_detailAuftrag = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.m_gewichtspreis = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.m_preisplusfracht = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.m_mwst_prozent = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.m_mehrwertsteuer_DM = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.m_endpreis = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.m_baustellenpreis = New System.Windows.Forms.TextBox()
        Me.m_preisstufeKunde = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.m_skonto = New System.Windows.Forms.TextBox()
        Me.m_rabatt = New System.Windows.Forms.TextBox()
        Me.m_einzelpreis = New System.Windows.Forms.TextBox()
        Me.m_skonto_prozent = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.m_rabatt_prozent = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.m_preis = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_FahrzeugDetail
        '
        Me.m_FahrzeugDetail.Location = New System.Drawing.Point(274, 3)
        Me.m_FahrzeugDetail.Name = "m_FahrzeugDetail"
        Me.m_FahrzeugDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_FahrzeugDetail.TabIndex = 44
        Me.m_FahrzeugDetail.Text = "..."
        Me.m_FahrzeugDetail.UseVisualStyleBackColor = True
        '
        'm_Fahrzeug
        '
        Me.m_Fahrzeug.Location = New System.Drawing.Point(10, 24)
        Me.m_Fahrzeug.Name = "m_Fahrzeug"
        Me.m_Fahrzeug.ReadOnly = True
        Me.m_Fahrzeug.Size = New System.Drawing.Size(303, 20)
        Me.m_Fahrzeug.TabIndex = 43
        '
        'm_fahrzeugNr
        '
        Me.m_fahrzeugNr.Location = New System.Drawing.Point(151, 4)
        Me.m_fahrzeugNr.Name = "m_fahrzeugNr"
        Me.m_fahrzeugNr.ReadOnly = True
        Me.m_fahrzeugNr.Size = New System.Drawing.Size(123, 20)
        Me.m_fahrzeugNr.TabIndex = 42
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Fahrzeug:"
        '
        'm_produktDetails
        '
        Me.m_produktDetails.Location = New System.Drawing.Point(274, 110)
        Me.m_produktDetails.Name = "m_produktDetails"
        Me.m_produktDetails.Size = New System.Drawing.Size(39, 22)
        Me.m_produktDetails.TabIndex = 49
        Me.m_produktDetails.Text = "..."
        Me.m_produktDetails.UseVisualStyleBackColor = True
        '
        'm_produktname
        '
        Me.m_produktname.Location = New System.Drawing.Point(10, 131)
        Me.m_produktname.Name = "m_produktname"
        Me.m_produktname.ReadOnly = True
        Me.m_produktname.Size = New System.Drawing.Size(303, 20)
        Me.m_produktname.TabIndex = 48
        '
        'm_produktnr
        '
        Me.m_produktnr.Location = New System.Drawing.Point(151, 111)
        Me.m_produktnr.Name = "m_produktnr"
        Me.m_produktnr.ReadOnly = True
        Me.m_produktnr.Size = New System.Drawing.Size(123, 20)
        Me.m_produktnr.TabIndex = 47
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Produkt:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.m_EinAusgang)
        Me.Panel1.Controls.Add(Me.m_Lieferrechnung)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(322, 29)
        Me.Panel1.TabIndex = 56
        '
        'm_EinAusgang
        '
        Me.m_EinAusgang.FormattingEnabled = True
        Me.m_EinAusgang.Items.AddRange(New Object() {"Wareneingang", "Warenausgang"})
        Me.m_EinAusgang.Location = New System.Drawing.Point(167, 2)
        Me.m_EinAusgang.Name = "m_EinAusgang"
        Me.m_EinAusgang.Size = New System.Drawing.Size(142, 21)
        Me.m_EinAusgang.TabIndex = 1
        Me.m_EinAusgang.Text = "Warenausgang"
        '
        'm_Lieferrechnung
        '
        Me.m_Lieferrechnung.BackColor = System.Drawing.SystemColors.Window
        Me.m_Lieferrechnung.FormattingEnabled = True
        Me.m_Lieferrechnung.Items.AddRange(New Object() {"Wiegeschein", "Barverkauf", "Fremdwiegung"})
        Me.m_Lieferrechnung.Location = New System.Drawing.Point(10, 2)
        Me.m_Lieferrechnung.Name = "m_Lieferrechnung"
        Me.m_Lieferrechnung.Size = New System.Drawing.Size(151, 21)
        Me.m_Lieferrechnung.TabIndex = 0
        Me.m_Lieferrechnung.Text = "Wiegeschein"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.m_deleteauftrag)
        Me.Panel3.Controls.Add(Me.m_bemerkung)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.m_wiegegebuehr)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.PictureBox7)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.m_baustelleNr)
        Me.Panel3.Controls.Add(Me.m_baustelle)
        Me.Panel3.Controls.Add(Me.m_baustelleDetail)
        Me.Panel3.Controls.Add(Me.PictureBox6)
        Me.Panel3.Controls.Add(Me.m_spediteurDetail)
        Me.Panel3.Controls.Add(Me.m_spediteurName)
        Me.Panel3.Controls.Add(Me.m_spediteurNr)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TextBox7)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.TextBox8)
        Me.Panel3.Controls.Add(Me.m_produktDetails)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.m_produktname)
        Me.Panel3.Controls.Add(Me.m_produktnr)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.m_kundenr)
        Me.Panel3.Controls.Add(Me.m_kundename)
        Me.Panel3.Controls.Add(Me.m_kundeDetail)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.m_AuftragNr)
        Me.Panel3.Controls.Add(Me.m_detailAuftrag)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.m_fahrzeugNr)
        Me.Panel3.Controls.Add(Me.m_Fahrzeug)
        Me.Panel3.Controls.Add(Me.m_FahrzeugDetail)
        Me.Panel3.Location = New System.Drawing.Point(3, 38)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(322, 332)
        Me.Panel3.TabIndex = 58
        '
        'm_deleteauftrag
        '
        Me.m_deleteauftrag.BackgroundImage = My.Resources.Resources.Abort
        Me.m_deleteauftrag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_deleteauftrag.Location = New System.Drawing.Point(129, 47)
        Me.m_deleteauftrag.Name = "m_deleteauftrag"
        Me.m_deleteauftrag.Size = New System.Drawing.Size(23, 21)
        Me.m_deleteauftrag.TabIndex = 78
        Me.m_deleteauftrag.UseVisualStyleBackColor = True
        '
        'm_bemerkung
        '
        Me.m_bemerkung.Location = New System.Drawing.Point(10, 260)
        Me.m_bemerkung.Multiline = True
        Me.m_bemerkung.Name = "m_bemerkung"
        Me.m_bemerkung.Size = New System.Drawing.Size(303, 37)
        Me.m_bemerkung.TabIndex = 73
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Bemerkung:"
        '
        'm_wiegegebuehr
        '
        Me.m_wiegegebuehr.Location = New System.Drawing.Point(219, 303)
        Me.m_wiegegebuehr.Name = "m_wiegegebuehr"
        Me.m_wiegegebuehr.Size = New System.Drawing.Size(94, 20)
        Me.m_wiegegebuehr.TabIndex = 71
        Me.m_wiegegebuehr.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 306)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Wiegegebühr:"
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImage = My.Resources.Resources.Baustelle
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Location = New System.Drawing.Point(10, 196)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox7.TabIndex = 70
        Me.PictureBox7.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 199)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Abladestelle:"
        '
        'm_baustelleNr
        '
        Me.m_baustelleNr.Location = New System.Drawing.Point(151, 195)
        Me.m_baustelleNr.Name = "m_baustelleNr"
        Me.m_baustelleNr.ReadOnly = True
        Me.m_baustelleNr.Size = New System.Drawing.Size(123, 20)
        Me.m_baustelleNr.TabIndex = 67
        '
        'm_baustelle
        '
        Me.m_baustelle.Location = New System.Drawing.Point(10, 215)
        Me.m_baustelle.Name = "m_baustelle"
        Me.m_baustelle.ReadOnly = True
        Me.m_baustelle.Size = New System.Drawing.Size(303, 20)
        Me.m_baustelle.TabIndex = 68
        '
        'm_baustelleDetail
        '
        Me.m_baustelleDetail.Location = New System.Drawing.Point(274, 194)
        Me.m_baustelleDetail.Name = "m_baustelleDetail"
        Me.m_baustelleDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_baustelleDetail.TabIndex = 69
        Me.m_baustelleDetail.Text = "..."
        Me.m_baustelleDetail.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.p_spediteur
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(10, 154)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.TabIndex = 65
        Me.PictureBox6.TabStop = False
        '
        'm_spediteurDetail
        '
        Me.m_spediteurDetail.Location = New System.Drawing.Point(274, 152)
        Me.m_spediteurDetail.Name = "m_spediteurDetail"
        Me.m_spediteurDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_spediteurDetail.TabIndex = 64
        Me.m_spediteurDetail.Text = "..."
        Me.m_spediteurDetail.UseVisualStyleBackColor = True
        '
        'm_spediteurName
        '
        Me.m_spediteurName.Location = New System.Drawing.Point(10, 173)
        Me.m_spediteurName.Name = "m_spediteurName"
        Me.m_spediteurName.ReadOnly = True
        Me.m_spediteurName.Size = New System.Drawing.Size(303, 20)
        Me.m_spediteurName.TabIndex = 63
        '
        'm_spediteurNr
        '
        Me.m_spediteurNr.Location = New System.Drawing.Point(151, 153)
        Me.m_spediteurNr.Name = "m_spediteurNr"
        Me.m_spediteurNr.ReadOnly = True
        Me.m_spediteurNr.Size = New System.Drawing.Size(123, 20)
        Me.m_spediteurNr.TabIndex = 62
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Spediteur:"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.Fracht
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(10, 238)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.TabIndex = 60
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Fracht:"
        Me.Label4.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(151, 237)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(123, 20)
        Me.TextBox7.TabIndex = 57
        Me.TextBox7.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.t_produkte
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(10, 111)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 50
        Me.PictureBox2.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(10, 237)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(303, 20)
        Me.TextBox8.TabIndex = 58
        Me.TextBox8.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(274, 236)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(39, 22)
        Me.Button4.TabIndex = 59
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.t_Mitglieder1
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(10, 69)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.TabIndex = 55
        Me.PictureBox4.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "Kunde:"
        '
        'm_kundenr
        '
        Me.m_kundenr.Location = New System.Drawing.Point(151, 69)
        Me.m_kundenr.Name = "m_kundenr"
        Me.m_kundenr.ReadOnly = True
        Me.m_kundenr.Size = New System.Drawing.Size(123, 20)
        Me.m_kundenr.TabIndex = 52
        '
        'm_kundename
        '
        Me.m_kundename.Location = New System.Drawing.Point(10, 89)
        Me.m_kundename.Name = "m_kundename"
        Me.m_kundename.ReadOnly = True
        Me.m_kundename.Size = New System.Drawing.Size(303, 20)
        Me.m_kundename.TabIndex = 53
        '
        'm_kundeDetail
        '
        Me.m_kundeDetail.Location = New System.Drawing.Point(274, 68)
        Me.m_kundeDetail.Name = "m_kundeDetail"
        Me.m_kundeDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_kundeDetail.TabIndex = 54
        Me.m_kundeDetail.Text = "..."
        Me.m_kundeDetail.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.clipboard
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(10, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 50
        Me.PictureBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Auftrag:"
        '
        'm_AuftragNr
        '
        Me.m_AuftragNr.Location = New System.Drawing.Point(151, 47)
        Me.m_AuftragNr.Name = "m_AuftragNr"
        Me.m_AuftragNr.ReadOnly = True
        Me.m_AuftragNr.Size = New System.Drawing.Size(123, 20)
        Me.m_AuftragNr.TabIndex = 47
        '
        'm_detailAuftrag
        '
        Me.m_detailAuftrag.Location = New System.Drawing.Point(274, 46)
        Me.m_detailAuftrag.Name = "m_detailAuftrag"
        Me.m_detailAuftrag.Size = New System.Drawing.Size(39, 22)
        Me.m_detailAuftrag.TabIndex = 49
        Me.m_detailAuftrag.Text = "..."
        Me.m_detailAuftrag.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.MuldenLKW
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(10, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(28, 20)
        Me.PictureBox1.TabIndex = 45
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.m_gewichtspreis)
        Me.Panel2.Controls.Add(Me.m_preisplusfracht)
        Me.Panel2.Controls.Add(Me.m_mwst_prozent)
        Me.Panel2.Controls.Add(Me.m_mehrwertsteuer_DM)
        Me.Panel2.Controls.Add(Me.m_endpreis)
        Me.Panel2.Controls.Add(Me.m_baustellenpreis)
        Me.Panel2.Controls.Add(Me.m_preisstufeKunde)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.m_skonto)
        Me.Panel2.Controls.Add(Me.m_rabatt)
        Me.Panel2.Controls.Add(Me.m_einzelpreis)
        Me.Panel2.Controls.Add(Me.m_skonto_prozent)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.m_rabatt_prozent)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.m_preis)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(3, 372)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(322, 98)
        Me.Panel2.TabIndex = 59
        '
        'm_gewichtspreis
        '
        Me.m_gewichtspreis.Location = New System.Drawing.Point(248, 2)
        Me.m_gewichtspreis.Name = "m_gewichtspreis"
        Me.m_gewichtspreis.SetFormat = "default"
        Me.m_gewichtspreis.Size = New System.Drawing.Size(65, 20)
        Me.m_gewichtspreis.TabIndex = 25
        Me.m_gewichtspreis.tbValue = 0
        Me.m_gewichtspreis.Text = "0"
        '
        'm_preisplusfracht
        '
        Me.m_preisplusfracht.Location = New System.Drawing.Point(248, 24)
        Me.m_preisplusfracht.Name = "m_preisplusfracht"
        Me.m_preisplusfracht.SetFormat = "default"
        Me.m_preisplusfracht.Size = New System.Drawing.Size(65, 20)
        Me.m_preisplusfracht.TabIndex = 24
        Me.m_preisplusfracht.tbValue = 0
        Me.m_preisplusfracht.Text = "0"
        '
        'm_mwst_prozent
        '
        Me.m_mwst_prozent.Location = New System.Drawing.Point(209, 46)
        Me.m_mwst_prozent.Name = "m_mwst_prozent"
        Me.m_mwst_prozent.SetFormat = "default"
        Me.m_mwst_prozent.Size = New System.Drawing.Size(38, 20)
        Me.m_mwst_prozent.TabIndex = 23
        Me.m_mwst_prozent.tbValue = 0
        Me.m_mwst_prozent.Text = "0"
        '
        'm_mehrwertsteuer_DM
        '
        Me.m_mehrwertsteuer_DM.Location = New System.Drawing.Point(248, 46)
        Me.m_mehrwertsteuer_DM.Name = "m_mehrwertsteuer_DM"
        Me.m_mehrwertsteuer_DM.SetFormat = "default"
        Me.m_mehrwertsteuer_DM.Size = New System.Drawing.Size(65, 20)
        Me.m_mehrwertsteuer_DM.TabIndex = 22
        Me.m_mehrwertsteuer_DM.tbValue = 0
        Me.m_mehrwertsteuer_DM.Text = "0"
        '
        'm_endpreis
        '
        Me.m_endpreis.Location = New System.Drawing.Point(226, 68)
        Me.m_endpreis.Name = "m_endpreis"
        Me.m_endpreis.SetFormat = "0"
        Me.m_endpreis.Size = New System.Drawing.Size(87, 20)
        Me.m_endpreis.TabIndex = 21
        Me.m_endpreis.tbValue = 0
        Me.m_endpreis.Text = "0"
        '
        'm_baustellenpreis
        '
        Me.m_baustellenpreis.Location = New System.Drawing.Point(39, 72)
        Me.m_baustellenpreis.Name = "m_baustellenpreis"
        Me.m_baustellenpreis.Size = New System.Drawing.Size(58, 20)
        Me.m_baustellenpreis.TabIndex = 20
        Me.m_baustellenpreis.Text = "0"
        Me.m_baustellenpreis.Visible = False
        '
        'm_preisstufeKunde
        '
        Me.m_preisstufeKunde.Location = New System.Drawing.Point(3, 72)
        Me.m_preisstufeKunde.Name = "m_preisstufeKunde"
        Me.m_preisstufeKunde.Size = New System.Drawing.Size(58, 20)
        Me.m_preisstufeKunde.TabIndex = 19
        Me.m_preisstufeKunde.Text = "0"
        Me.m_preisstufeKunde.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(176, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Gesamt:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(176, 49)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Mwst:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(176, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Nettobetrag:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(176, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Mengenpreis:"
        '
        'm_skonto
        '
        Me.m_skonto.Location = New System.Drawing.Point(105, 46)
        Me.m_skonto.Name = "m_skonto"
        Me.m_skonto.Size = New System.Drawing.Size(65, 20)
        Me.m_skonto.TabIndex = 8
        Me.m_skonto.Text = "0"
        '
        'm_rabatt
        '
        Me.m_rabatt.Location = New System.Drawing.Point(105, 24)
        Me.m_rabatt.Name = "m_rabatt"
        Me.m_rabatt.Size = New System.Drawing.Size(65, 20)
        Me.m_rabatt.TabIndex = 7
        Me.m_rabatt.Text = "0"
        '
        'm_einzelpreis
        '
        Me.m_einzelpreis.Location = New System.Drawing.Point(105, 2)
        Me.m_einzelpreis.Name = "m_einzelpreis"
        Me.m_einzelpreis.Size = New System.Drawing.Size(65, 20)
        Me.m_einzelpreis.TabIndex = 6
        Me.m_einzelpreis.Text = "0"
        '
        'm_skonto_prozent
        '
        Me.m_skonto_prozent.Location = New System.Drawing.Point(45, 46)
        Me.m_skonto_prozent.Name = "m_skonto_prozent"
        Me.m_skonto_prozent.Size = New System.Drawing.Size(58, 20)
        Me.m_skonto_prozent.TabIndex = 5
        Me.m_skonto_prozent.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Skonto:"
        '
        'm_rabatt_prozent
        '
        Me.m_rabatt_prozent.Location = New System.Drawing.Point(45, 24)
        Me.m_rabatt_prozent.Name = "m_rabatt_prozent"
        Me.m_rabatt_prozent.Size = New System.Drawing.Size(58, 20)
        Me.m_rabatt_prozent.TabIndex = 3
        Me.m_rabatt_prozent.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Rabatt:"
        '
        'm_preis
        '
        Me.m_preis.Location = New System.Drawing.Point(45, 2)
        Me.m_preis.Name = "m_preis"
        Me.m_preis.Size = New System.Drawing.Size(58, 20)
        Me.m_preis.TabIndex = 1
        Me.m_preis.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Preis:"
        '
        'Waegung_standart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Waegung_standart"
        Me.Size = New System.Drawing.Size(329, 476)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_FahrzeugDetail As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents m_produktDetails As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_detailAuftrag As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_kundeDetail As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_baustelleDetail As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents m_spediteurDetail As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents m_Fahrzeug As System.Windows.Forms.TextBox
    Public WithEvents m_fahrzeugNr As System.Windows.Forms.TextBox
    Public WithEvents m_produktname As System.Windows.Forms.TextBox
    Public WithEvents m_produktnr As System.Windows.Forms.TextBox
    Public WithEvents m_AuftragNr As System.Windows.Forms.TextBox
    Public WithEvents TextBox7 As System.Windows.Forms.TextBox
    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents m_kundenr As System.Windows.Forms.TextBox
    Public WithEvents m_kundename As System.Windows.Forms.TextBox
    Public WithEvents m_baustelleNr As System.Windows.Forms.TextBox
    Public WithEvents m_baustelle As System.Windows.Forms.TextBox
    Public WithEvents m_spediteurName As System.Windows.Forms.TextBox
    Public WithEvents m_spediteurNr As System.Windows.Forms.TextBox
    Public WithEvents m_bemerkung As System.Windows.Forms.TextBox
    Public WithEvents m_wiegegebuehr As System.Windows.Forms.TextBox
    Friend WithEvents m_Lieferrechnung As System.Windows.Forms.ComboBox
    Friend WithEvents m_EinAusgang As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents m_preis As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents m_skonto As System.Windows.Forms.TextBox
    Friend WithEvents m_rabatt As System.Windows.Forms.TextBox
    Friend WithEvents m_einzelpreis As System.Windows.Forms.TextBox
    Friend WithEvents m_skonto_prozent As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents m_rabatt_prozent As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents m_preisstufeKunde As System.Windows.Forms.TextBox
    Friend WithEvents m_baustellenpreis As System.Windows.Forms.TextBox
    Friend WithEvents m_endpreis As Winscale_CustomControls.FormatTextbox
    Friend WithEvents m_deleteauftrag As System.Windows.Forms.Button
    Friend WithEvents m_mehrwertsteuer_DM As Winscale_CustomControls.FormatTextbox
    Friend WithEvents m_preisplusfracht As Winscale_CustomControls.FormatTextbox
    Friend WithEvents m_mwst_prozent As Winscale_CustomControls.FormatTextbox
    Friend WithEvents m_gewichtspreis As Winscale_CustomControls.FormatTextbox

End Class
