<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Edit_Kundeninformation
    Inherits MisaRo.NewInputDataTemplate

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
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.m_netto_tage = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.m_skontoTage = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.m_skonto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.m_preis5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.m_preis4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.m_preis3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.m_preis2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.m_preis1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_detail_baustelle = New System.Windows.Forms.Button()
        Me.m_baustellenName = New System.Windows.Forms.TextBox()
        Me.m_baustellenNr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_detail_sorte = New System.Windows.Forms.Button()
        Me.m_sortenName = New System.Windows.Forms.TextBox()
        Me.m_SortenNr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.m_preis = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.m_rabatt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_kunde = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.m_nummer = New System.Windows.Forms.TextBox()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 260)
        Me.m_PanelBottom.Size = New System.Drawing.Size(779, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(777, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(777, 49)
        Me.TLabel2.Text = "Bearbeiten Kundeninformation"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(714, 13)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.p_MitgliederDetail
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.Label18)
        Me.m_InputField.Controls.Add(Me.Label17)
        Me.m_InputField.Controls.Add(Me.Label16)
        Me.m_InputField.Controls.Add(Me.Label15)
        Me.m_InputField.Controls.Add(Me.Label14)
        Me.m_InputField.Controls.Add(Me.Label13)
        Me.m_InputField.Controls.Add(Me.m_netto_tage)
        Me.m_InputField.Controls.Add(Me.Label11)
        Me.m_InputField.Controls.Add(Me.m_skontoTage)
        Me.m_InputField.Controls.Add(Me.Label10)
        Me.m_InputField.Controls.Add(Me.m_skonto)
        Me.m_InputField.Controls.Add(Me.Label9)
        Me.m_InputField.Controls.Add(Me.m_preis5)
        Me.m_InputField.Controls.Add(Me.Label7)
        Me.m_InputField.Controls.Add(Me.m_preis4)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.m_preis3)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_preis2)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.m_preis1)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_detail_baustelle)
        Me.m_InputField.Controls.Add(Me.m_baustellenName)
        Me.m_InputField.Controls.Add(Me.m_baustellenNr)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Controls.Add(Me.m_detail_sorte)
        Me.m_InputField.Controls.Add(Me.m_sortenName)
        Me.m_InputField.Controls.Add(Me.m_SortenNr)
        Me.m_InputField.Controls.Add(Me.Label8)
        Me.m_InputField.Controls.Add(Me.m_preis)
        Me.m_InputField.Controls.Add(Me.Label20)
        Me.m_InputField.Controls.Add(Me.m_rabatt)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Location = New System.Drawing.Point(5, 81)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(774, 174)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(729, 89)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "€"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(603, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "€"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(477, 89)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "€"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(351, 89)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "€"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(223, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "€"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(99, 89)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "€"
        '
        'm_netto_tage
        '
        Me.m_netto_tage.Location = New System.Drawing.Point(241, 138)
        Me.m_netto_tage.Name = "m_netto_tage"
        Me.m_netto_tage.Size = New System.Drawing.Size(74, 20)
        Me.m_netto_tage.TabIndex = 49
        Me.m_netto_tage.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(241, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Netto Tage:"
        '
        'm_skontoTage
        '
        Me.m_skontoTage.Location = New System.Drawing.Point(164, 138)
        Me.m_skontoTage.Name = "m_skontoTage"
        Me.m_skontoTage.Size = New System.Drawing.Size(74, 20)
        Me.m_skontoTage.TabIndex = 47
        Me.m_skontoTage.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(164, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Skonto Tage:"
        '
        'm_skonto
        '
        Me.m_skonto.Location = New System.Drawing.Point(87, 138)
        Me.m_skonto.Name = "m_skonto"
        Me.m_skonto.Size = New System.Drawing.Size(74, 20)
        Me.m_skonto.TabIndex = 45
        Me.m_skonto.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(87, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Skonto:"
        '
        'm_preis5
        '
        Me.m_preis5.Location = New System.Drawing.Point(629, 86)
        Me.m_preis5.Name = "m_preis5"
        Me.m_preis5.Size = New System.Drawing.Size(94, 20)
        Me.m_preis5.TabIndex = 43
        Me.m_preis5.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(626, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 13)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Preis Baustelle Fahrmischer"
        '
        'm_preis4
        '
        Me.m_preis4.Location = New System.Drawing.Point(503, 86)
        Me.m_preis4.Name = "m_preis4"
        Me.m_preis4.Size = New System.Drawing.Size(94, 20)
        Me.m_preis4.TabIndex = 41
        Me.m_preis4.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(500, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Preis Baustelle 4.Achser"
        '
        'm_preis3
        '
        Me.m_preis3.Location = New System.Drawing.Point(377, 86)
        Me.m_preis3.Name = "m_preis3"
        Me.m_preis3.Size = New System.Drawing.Size(94, 20)
        Me.m_preis3.TabIndex = 39
        Me.m_preis3.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(374, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Preis von Baustelle:"
        '
        'm_preis2
        '
        Me.m_preis2.Location = New System.Drawing.Point(251, 86)
        Me.m_preis2.Name = "m_preis2"
        Me.m_preis2.Size = New System.Drawing.Size(94, 20)
        Me.m_preis2.TabIndex = 37
        Me.m_preis2.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(248, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Preis Baustelle Sattelzug:"
        '
        'm_preis1
        '
        Me.m_preis1.Location = New System.Drawing.Point(125, 86)
        Me.m_preis1.Name = "m_preis1"
        Me.m_preis1.Size = New System.Drawing.Size(94, 20)
        Me.m_preis1.TabIndex = 35
        Me.m_preis1.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(122, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Preis Baustelle Solo:"
        '
        'm_detail_baustelle
        '
        Me.m_detail_baustelle.Location = New System.Drawing.Point(702, 14)
        Me.m_detail_baustelle.Name = "m_detail_baustelle"
        Me.m_detail_baustelle.Size = New System.Drawing.Size(39, 22)
        Me.m_detail_baustelle.TabIndex = 32
        Me.m_detail_baustelle.Text = "..."
        Me.m_detail_baustelle.UseVisualStyleBackColor = True
        '
        'm_baustellenName
        '
        Me.m_baustellenName.Location = New System.Drawing.Point(458, 36)
        Me.m_baustellenName.Name = "m_baustellenName"
        Me.m_baustellenName.ReadOnly = True
        Me.m_baustellenName.Size = New System.Drawing.Size(283, 20)
        Me.m_baustellenName.TabIndex = 33
        '
        'm_baustellenNr
        '
        Me.m_baustellenNr.Location = New System.Drawing.Point(458, 15)
        Me.m_baustellenNr.Name = "m_baustellenNr"
        Me.m_baustellenNr.ReadOnly = True
        Me.m_baustellenNr.Size = New System.Drawing.Size(244, 20)
        Me.m_baustellenNr.TabIndex = 31
        Me.m_baustellenNr.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(390, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Baustelle:"
        '
        'm_detail_sorte
        '
        Me.m_detail_sorte.Location = New System.Drawing.Point(327, 14)
        Me.m_detail_sorte.Name = "m_detail_sorte"
        Me.m_detail_sorte.Size = New System.Drawing.Size(39, 22)
        Me.m_detail_sorte.TabIndex = 7
        Me.m_detail_sorte.Text = "..."
        Me.m_detail_sorte.UseVisualStyleBackColor = True
        '
        'm_sortenName
        '
        Me.m_sortenName.Location = New System.Drawing.Point(68, 35)
        Me.m_sortenName.Name = "m_sortenName"
        Me.m_sortenName.ReadOnly = True
        Me.m_sortenName.Size = New System.Drawing.Size(298, 20)
        Me.m_sortenName.TabIndex = 8
        '
        'm_SortenNr
        '
        Me.m_SortenNr.Location = New System.Drawing.Point(68, 14)
        Me.m_SortenNr.Name = "m_SortenNr"
        Me.m_SortenNr.ReadOnly = True
        Me.m_SortenNr.Size = New System.Drawing.Size(259, 20)
        Me.m_SortenNr.TabIndex = 6
        Me.m_SortenNr.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Produkt:"
        '
        'm_preis
        '
        Me.m_preis.Location = New System.Drawing.Point(10, 86)
        Me.m_preis.Name = "m_preis"
        Me.m_preis.Size = New System.Drawing.Size(83, 20)
        Me.m_preis.TabIndex = 4
        Me.m_preis.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Preis ab Werk:"
        '
        'm_rabatt
        '
        Me.m_rabatt.Location = New System.Drawing.Point(10, 138)
        Me.m_rabatt.Name = "m_rabatt"
        Me.m_rabatt.Size = New System.Drawing.Size(74, 20)
        Me.m_rabatt.TabIndex = 5
        Me.m_rabatt.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Rabatt:"
        '
        'm_kunde
        '
        Me.m_kunde.Location = New System.Drawing.Point(55, 56)
        Me.m_kunde.Name = "m_kunde"
        Me.m_kunde.ReadOnly = True
        Me.m_kunde.Size = New System.Drawing.Size(111, 20)
        Me.m_kunde.TabIndex = 21
        Me.m_kunde.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Kunde:"
        '
        'm_nummer
        '
        Me.m_nummer.Location = New System.Drawing.Point(172, 56)
        Me.m_nummer.Name = "m_nummer"
        Me.m_nummer.ReadOnly = True
        Me.m_nummer.Size = New System.Drawing.Size(111, 20)
        Me.m_nummer.TabIndex = 52
        Me.m_nummer.Text = "0"
        Me.m_nummer.Visible = False
        '
        'Edit_Kundeninformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 322)
        Me.Controls.Add(Me.m_nummer)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.m_kunde)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "Edit_Kundeninformation"
        Me.Text = "Eingabe Preise Kundeninformation"
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.Controls.SetChildIndex(Me.m_kunde, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.m_nummer, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents m_detail_sorte As System.Windows.Forms.Button
    Friend WithEvents m_sortenName As System.Windows.Forms.TextBox
    Friend WithEvents m_SortenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents m_preis As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents m_rabatt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_detail_baustelle As System.Windows.Forms.Button
    Friend WithEvents m_baustellenName As System.Windows.Forms.TextBox
    Friend WithEvents m_baustellenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m_preis5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_preis4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_preis3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_preis2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_preis1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_netto_tage As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents m_skontoTage As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents m_skonto As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents m_kunde As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents m_nummer As System.Windows.Forms.TextBox
End Class
