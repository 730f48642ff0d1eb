<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Select_PreiseBaustelle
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
        Me.m_auswahl = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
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
        Me.m_preis = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.m_uebernehmen = New System.Windows.Forms.Button()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_uebernehmen)
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 262)
        Me.m_PanelBottom.Size = New System.Drawing.Size(520, 62)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnSave, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnClose, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_uebernehmen, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(518, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(518, 49)
        Me.TLabel2.Text = "Baustellenpreis auswählen"
        '
        'm_btnSave
        '
        Me.m_btnSave.Visible = False
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(62, 13)
        Me.m_btnClose.Visible = False
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.Baustelle
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_auswahl)
        Me.m_InputField.Controls.Add(Me.Label18)
        Me.m_InputField.Controls.Add(Me.Label17)
        Me.m_InputField.Controls.Add(Me.Label16)
        Me.m_InputField.Controls.Add(Me.Label15)
        Me.m_InputField.Controls.Add(Me.Label14)
        Me.m_InputField.Controls.Add(Me.Label13)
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
        Me.m_InputField.Controls.Add(Me.m_preis)
        Me.m_InputField.Controls.Add(Me.Label20)
        Me.m_InputField.Location = New System.Drawing.Point(1, 55)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(515, 197)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_auswahl
        '
        Me.m_auswahl.FormattingEnabled = True
        Me.m_auswahl.Location = New System.Drawing.Point(297, 25)
        Me.m_auswahl.Name = "m_auswahl"
        Me.m_auswahl.Size = New System.Drawing.Size(115, 21)
        Me.m_auswahl.TabIndex = 58
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(237, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "€"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(237, 105)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "€"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(237, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "€"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(237, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "€"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(237, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "€"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(237, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "€"
        '
        'm_preis5
        '
        Me.m_preis5.Enabled = False
        Me.m_preis5.Location = New System.Drawing.Point(148, 122)
        Me.m_preis5.Name = "m_preis5"
        Me.m_preis5.ReadOnly = True
        Me.m_preis5.Size = New System.Drawing.Size(83, 20)
        Me.m_preis5.TabIndex = 43
        Me.m_preis5.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 13)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Preis Baustelle Fahrmischer"
        '
        'm_preis4
        '
        Me.m_preis4.Enabled = False
        Me.m_preis4.Location = New System.Drawing.Point(148, 102)
        Me.m_preis4.Name = "m_preis4"
        Me.m_preis4.ReadOnly = True
        Me.m_preis4.Size = New System.Drawing.Size(83, 20)
        Me.m_preis4.TabIndex = 41
        Me.m_preis4.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Preis Baustelle 4.Achser"
        '
        'm_preis3
        '
        Me.m_preis3.Enabled = False
        Me.m_preis3.Location = New System.Drawing.Point(148, 82)
        Me.m_preis3.Name = "m_preis3"
        Me.m_preis3.ReadOnly = True
        Me.m_preis3.Size = New System.Drawing.Size(83, 20)
        Me.m_preis3.TabIndex = 39
        Me.m_preis3.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Preis von Baustelle:"
        '
        'm_preis2
        '
        Me.m_preis2.Enabled = False
        Me.m_preis2.Location = New System.Drawing.Point(148, 62)
        Me.m_preis2.Name = "m_preis2"
        Me.m_preis2.ReadOnly = True
        Me.m_preis2.Size = New System.Drawing.Size(83, 20)
        Me.m_preis2.TabIndex = 37
        Me.m_preis2.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Preis Baustelle Sattelzug:"
        '
        'm_preis1
        '
        Me.m_preis1.Enabled = False
        Me.m_preis1.Location = New System.Drawing.Point(148, 42)
        Me.m_preis1.Name = "m_preis1"
        Me.m_preis1.ReadOnly = True
        Me.m_preis1.Size = New System.Drawing.Size(83, 20)
        Me.m_preis1.TabIndex = 35
        Me.m_preis1.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Preis Baustelle Solo:"
        '
        'm_preis
        '
        Me.m_preis.Enabled = False
        Me.m_preis.Location = New System.Drawing.Point(148, 22)
        Me.m_preis.Name = "m_preis"
        Me.m_preis.ReadOnly = True
        Me.m_preis.Size = New System.Drawing.Size(83, 20)
        Me.m_preis.TabIndex = 4
        Me.m_preis.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(7, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Preis ab Werk:"
        '
        'm_uebernehmen
        '
        Me.m_uebernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_uebernehmen.BackgroundImage = Global.DraveLor.My.Resources.Resources.bestaetigen
        Me.m_uebernehmen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_uebernehmen.ImageKey = "(none)"
        Me.m_uebernehmen.Location = New System.Drawing.Point(463, 13)
        Me.m_uebernehmen.Name = "m_uebernehmen"
        Me.m_uebernehmen.Size = New System.Drawing.Size(45, 40)
        Me.m_uebernehmen.TabIndex = 107
        Me.m_uebernehmen.UseVisualStyleBackColor = True
        '
        'Select_PreiseBaustelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 324)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "Select_PreiseBaustelle"
        Me.Text = "Auswahl Preise Baustelle"
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents m_preis As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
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
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents m_auswahl As System.Windows.Forms.ComboBox
    Public WithEvents m_uebernehmen As System.Windows.Forms.Button
End Class
