<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Produkt
    Inherits MisaRo.template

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
        Me.components = New System.ComponentModel.Container()
        Me.pb_symbol = New System.Windows.Forms.PictureBox
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_InputField = New System.Windows.Forms.GroupBox
        Me.m_avv_bezeichnung = New System.Windows.Forms.TextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.m_EAK_Nummer = New System.Windows.Forms.TextBox
        Me.m_avv_detail = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.m_anmerkung = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.m_festigkeit = New System.Windows.Forms.TextBox
        Me.m_lieferart = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.m_pg9 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.m_pg4 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.m_pg8 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.m_pg3 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.m_pg7 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.m_pg2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.m_pg6 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.m_pg1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.m_pg5 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.m_preisbezug = New System.Windows.Forms.ComboBox
        Me.m_pg0 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.m_abgabenpflichtig = New System.Windows.Forms.CheckBox
        Me.m_bestand = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.m_summe2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.m_summe1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_name = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.m_produktnummer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_InputField)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 612)
        Me.SplitContainer1.SplitterDistance = 331
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 669)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Text = "Produkte"
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.t_produkte
        Me.pb_symbol.Location = New System.Drawing.Point(8, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 18
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_avv_bezeichnung)
        Me.m_InputField.Controls.Add(Me.PictureBox5)
        Me.m_InputField.Controls.Add(Me.Label21)
        Me.m_InputField.Controls.Add(Me.m_EAK_Nummer)
        Me.m_InputField.Controls.Add(Me.m_avv_detail)
        Me.m_InputField.Controls.Add(Me.Label20)
        Me.m_InputField.Controls.Add(Me.m_anmerkung)
        Me.m_InputField.Controls.Add(Me.Label19)
        Me.m_InputField.Controls.Add(Me.m_festigkeit)
        Me.m_InputField.Controls.Add(Me.m_lieferart)
        Me.m_InputField.Controls.Add(Me.Label17)
        Me.m_InputField.Controls.Add(Me.m_pg9)
        Me.m_InputField.Controls.Add(Me.Label15)
        Me.m_InputField.Controls.Add(Me.m_pg4)
        Me.m_InputField.Controls.Add(Me.Label16)
        Me.m_InputField.Controls.Add(Me.m_pg8)
        Me.m_InputField.Controls.Add(Me.Label13)
        Me.m_InputField.Controls.Add(Me.m_pg3)
        Me.m_InputField.Controls.Add(Me.Label14)
        Me.m_InputField.Controls.Add(Me.m_pg7)
        Me.m_InputField.Controls.Add(Me.Label11)
        Me.m_InputField.Controls.Add(Me.m_pg2)
        Me.m_InputField.Controls.Add(Me.Label12)
        Me.m_InputField.Controls.Add(Me.m_pg6)
        Me.m_InputField.Controls.Add(Me.Label10)
        Me.m_InputField.Controls.Add(Me.m_pg1)
        Me.m_InputField.Controls.Add(Me.Label9)
        Me.m_InputField.Controls.Add(Me.m_pg5)
        Me.m_InputField.Controls.Add(Me.Label8)
        Me.m_InputField.Controls.Add(Me.m_preisbezug)
        Me.m_InputField.Controls.Add(Me.m_pg0)
        Me.m_InputField.Controls.Add(Me.Label7)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.m_abgabenpflichtig)
        Me.m_InputField.Controls.Add(Me.m_bestand)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.m_summe2)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_summe1)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_name)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.m_produktnummer)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Location = New System.Drawing.Point(6, -5)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(789, 277)
        Me.m_InputField.TabIndex = 21
        Me.m_InputField.TabStop = False
        '
        'm_avv_bezeichnung
        '
        Me.m_avv_bezeichnung.Location = New System.Drawing.Point(514, 153)
        Me.m_avv_bezeichnung.Name = "m_avv_bezeichnung"
        Me.m_avv_bezeichnung.ReadOnly = True
        Me.m_avv_bezeichnung.Size = New System.Drawing.Size(222, 20)
        Me.m_avv_bezeichnung.TabIndex = 112
        Me.m_avv_bezeichnung.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImage = Global.DraveLor.My.Resources.Resources.entsorger
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(164, 152)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.TabIndex = 111
        Me.PictureBox5.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(190, 156)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "AVV Nr.:"
        '
        'm_EAK_Nummer
        '
        Me.m_EAK_Nummer.Location = New System.Drawing.Point(164, 172)
        Me.m_EAK_Nummer.Name = "m_EAK_Nummer"
        Me.m_EAK_Nummer.ReadOnly = True
        Me.m_EAK_Nummer.Size = New System.Drawing.Size(154, 20)
        Me.m_EAK_Nummer.TabIndex = 109
        '
        'm_avv_detail
        '
        Me.m_avv_detail.Location = New System.Drawing.Point(318, 171)
        Me.m_avv_detail.Name = "m_avv_detail"
        Me.m_avv_detail.Size = New System.Drawing.Size(39, 22)
        Me.m_avv_detail.TabIndex = 110
        Me.m_avv_detail.Text = "..."
        Me.m_avv_detail.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "Anmerkung:"
        '
        'm_anmerkung
        '
        Me.m_anmerkung.Location = New System.Drawing.Point(11, 217)
        Me.m_anmerkung.Multiline = True
        Me.m_anmerkung.Name = "m_anmerkung"
        Me.m_anmerkung.Size = New System.Drawing.Size(725, 51)
        Me.m_anmerkung.TabIndex = 50
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(364, 156)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 13)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "zertifiziert nach:"
        '
        'm_festigkeit
        '
        Me.m_festigkeit.Location = New System.Drawing.Point(367, 172)
        Me.m_festigkeit.Name = "m_festigkeit"
        Me.m_festigkeit.Size = New System.Drawing.Size(369, 20)
        Me.m_festigkeit.TabIndex = 48
        '
        'm_lieferart
        '
        Me.m_lieferart.FormattingEnabled = True
        Me.m_lieferart.Items.AddRange(New Object() {"Wareneingang", "Warenausgang"})
        Me.m_lieferart.Location = New System.Drawing.Point(13, 171)
        Me.m_lieferart.Name = "m_lieferart"
        Me.m_lieferart.Size = New System.Drawing.Size(145, 21)
        Me.m_lieferart.TabIndex = 45
        Me.m_lieferart.Text = "Warenausgang"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 155)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "Lieferart:"
        '
        'm_pg9
        '
        Me.m_pg9.Location = New System.Drawing.Point(682, 117)
        Me.m_pg9.Name = "m_pg9"
        Me.m_pg9.Size = New System.Drawing.Size(52, 20)
        Me.m_pg9.TabIndex = 42
        Me.m_pg9.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(601, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "Preisgruppe 9:"
        '
        'm_pg4
        '
        Me.m_pg4.Location = New System.Drawing.Point(682, 95)
        Me.m_pg4.Name = "m_pg4"
        Me.m_pg4.Size = New System.Drawing.Size(52, 20)
        Me.m_pg4.TabIndex = 40
        Me.m_pg4.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(601, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 13)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Preisgruppe 4:"
        '
        'm_pg8
        '
        Me.m_pg8.Location = New System.Drawing.Point(531, 117)
        Me.m_pg8.Name = "m_pg8"
        Me.m_pg8.Size = New System.Drawing.Size(52, 20)
        Me.m_pg8.TabIndex = 38
        Me.m_pg8.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(450, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Preisgruppe 8:"
        '
        'm_pg3
        '
        Me.m_pg3.Location = New System.Drawing.Point(531, 95)
        Me.m_pg3.Name = "m_pg3"
        Me.m_pg3.Size = New System.Drawing.Size(52, 20)
        Me.m_pg3.TabIndex = 36
        Me.m_pg3.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(450, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Preisgruppe 3:"
        '
        'm_pg7
        '
        Me.m_pg7.Location = New System.Drawing.Point(383, 117)
        Me.m_pg7.Name = "m_pg7"
        Me.m_pg7.Size = New System.Drawing.Size(52, 20)
        Me.m_pg7.TabIndex = 34
        Me.m_pg7.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(302, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Preisgruppe 7:"
        '
        'm_pg2
        '
        Me.m_pg2.Location = New System.Drawing.Point(383, 95)
        Me.m_pg2.Name = "m_pg2"
        Me.m_pg2.Size = New System.Drawing.Size(52, 20)
        Me.m_pg2.TabIndex = 32
        Me.m_pg2.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(302, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Preisgruppe 2:"
        '
        'm_pg6
        '
        Me.m_pg6.Location = New System.Drawing.Point(233, 117)
        Me.m_pg6.Name = "m_pg6"
        Me.m_pg6.Size = New System.Drawing.Size(52, 20)
        Me.m_pg6.TabIndex = 30
        Me.m_pg6.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(152, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Preisgruppe 6:"
        '
        'm_pg1
        '
        Me.m_pg1.Location = New System.Drawing.Point(233, 95)
        Me.m_pg1.Name = "m_pg1"
        Me.m_pg1.Size = New System.Drawing.Size(52, 20)
        Me.m_pg1.TabIndex = 28
        Me.m_pg1.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(152, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Preisgruppe 1:"
        '
        'm_pg5
        '
        Me.m_pg5.Location = New System.Drawing.Point(87, 117)
        Me.m_pg5.Name = "m_pg5"
        Me.m_pg5.Size = New System.Drawing.Size(52, 20)
        Me.m_pg5.TabIndex = 26
        Me.m_pg5.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Preisgruppe 5:"
        '
        'm_preisbezug
        '
        Me.m_preisbezug.FormattingEnabled = True
        Me.m_preisbezug.Location = New System.Drawing.Point(325, 62)
        Me.m_preisbezug.Name = "m_preisbezug"
        Me.m_preisbezug.Size = New System.Drawing.Size(97, 21)
        Me.m_preisbezug.TabIndex = 25
        Me.m_preisbezug.Text = "kg"
        '
        'm_pg0
        '
        Me.m_pg0.Location = New System.Drawing.Point(87, 95)
        Me.m_pg0.Name = "m_pg0"
        Me.m_pg0.Size = New System.Drawing.Size(52, 20)
        Me.m_pg0.TabIndex = 23
        Me.m_pg0.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Preisgruppe 0:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(256, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Preisbezug:"
        '
        'm_abgabenpflichtig
        '
        Me.m_abgabenpflichtig.AutoSize = True
        Me.m_abgabenpflichtig.Location = New System.Drawing.Point(600, 43)
        Me.m_abgabenpflichtig.Name = "m_abgabenpflichtig"
        Me.m_abgabenpflichtig.Size = New System.Drawing.Size(134, 17)
        Me.m_abgabenpflichtig.TabIndex = 7
        Me.m_abgabenpflichtig.Text = "Überwachungspflichtig"
        Me.m_abgabenpflichtig.UseVisualStyleBackColor = True
        '
        'm_bestand
        '
        Me.m_bestand.Location = New System.Drawing.Point(325, 42)
        Me.m_bestand.Name = "m_bestand"
        Me.m_bestand.Size = New System.Drawing.Size(97, 20)
        Me.m_bestand.TabIndex = 4
        Me.m_bestand.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(256, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Bestand:"
        '
        'm_summe2
        '
        Me.m_summe2.Location = New System.Drawing.Point(104, 63)
        Me.m_summe2.Name = "m_summe_ausgang"
        Me.m_summe2.Size = New System.Drawing.Size(97, 20)
        Me.m_summe2.TabIndex = 5
        Me.m_summe2.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Summe Ausgang:"
        '
        'm_summe1
        '
        Me.m_summe1.Location = New System.Drawing.Point(104, 42)
        Me.m_summe1.Name = "m_summe_eingang"
        Me.m_summe1.Size = New System.Drawing.Size(97, 20)
        Me.m_summe1.TabIndex = 3
        Me.m_summe1.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Summe Eingang:"
        '
        'm_name
        '
        Me.m_name.Location = New System.Drawing.Point(241, 17)
        Me.m_name.Name = "m_name"
        Me.m_name.Size = New System.Drawing.Size(493, 20)
        Me.m_name.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(163, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bezeichnung:"
        '
        'm_produktnummer
        '
        Me.m_produktnummer.Location = New System.Drawing.Point(65, 17)
        Me.m_produktnummer.Name = "m_produktnummer"
        Me.m_produktnummer.Size = New System.Drawing.Size(74, 20)
        Me.m_produktnummer.TabIndex = 1
        Me.m_produktnummer.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nummer:"
        '
        'Produkt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Produkt"
        Me.Size = New System.Drawing.Size(801, 731)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_PanelBottom.ResumeLayout(False)
        Me.m_PanelBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents m_avv_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents m_EAK_Nummer As System.Windows.Forms.TextBox
    Friend WithEvents m_avv_detail As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents m_anmerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents m_festigkeit As System.Windows.Forms.TextBox
    Friend WithEvents m_lieferart As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents m_pg9 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents m_pg4 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents m_pg8 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents m_pg3 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents m_pg7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents m_pg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents m_pg6 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents m_pg1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents m_pg5 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents m_preisbezug As System.Windows.Forms.ComboBox
    Friend WithEvents m_pg0 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_abgabenpflichtig As System.Windows.Forms.CheckBox
    Friend WithEvents m_bestand As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_summe2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_summe1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_name As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_produktnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
