<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ansicht_Kundeninformation_container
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
        Me.m_Grid = New System.Windows.Forms.DataGridView()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PLZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_InputField = New System.Windows.Forms.GroupBox()
        Me.m_anmerkung = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_zahlungsvermerk = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_Bonität = New System.Windows.Forms.CheckBox()
        Me.m_VENNummer = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.m_Tagemahnstufe3 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.m_Tagemahnstufe2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.m_Tagemahnstufe1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.m_nachname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.m_vorname = New System.Windows.Forms.TextBox()
        Me.m_firmenbezeichnung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_KundenCode = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.m_btnCallPrintOptions = New System.Windows.Forms.Button()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_btnCallPrintOptions)
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 525)
        Me.m_PanelBottom.Size = New System.Drawing.Size(1004, 62)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnClose, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnSave, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnCallPrintOptions, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(1004, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(1004, 49)
        Me.TLabel2.Text = "Kundeninformation - Container"
        '
        'm_btnSave
        '
        Me.m_btnSave.Visible = False
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(947, 9)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.kundeContainer
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_Grid
        '
        Me.m_Grid.AllowUserToAddRows = False
        Me.m_Grid.AllowUserToDeleteRows = False
        Me.m_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bezeichnung, Me.Strasse, Me.PLZ, Me.Ort, Me.Nummer})
        Me.m_Grid.Location = New System.Drawing.Point(5, 249)
        Me.m_Grid.MultiSelect = False
        Me.m_Grid.Name = "m_Grid"
        Me.m_Grid.ReadOnly = True
        Me.m_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_Grid.Size = New System.Drawing.Size(996, 270)
        Me.m_Grid.TabIndex = 26
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Name"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        Me.Bezeichnung.Width = 250
        '
        'Strasse
        '
        Me.Strasse.DataPropertyName = "Straße"
        Me.Strasse.HeaderText = "Strasse"
        Me.Strasse.Name = "Strasse"
        Me.Strasse.ReadOnly = True
        Me.Strasse.Width = 250
        '
        'PLZ
        '
        Me.PLZ.DataPropertyName = "Postleitzahl"
        Me.PLZ.HeaderText = "PLZ"
        Me.PLZ.Name = "PLZ"
        Me.PLZ.ReadOnly = True
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Stadt"
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.ReadOnly = True
        Me.Ort.Width = 200
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        Me.Nummer.Width = 150
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_anmerkung)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.m_zahlungsvermerk)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Controls.Add(Me.m_Bonität)
        Me.m_InputField.Controls.Add(Me.m_VENNummer)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.m_Tagemahnstufe3)
        Me.m_InputField.Controls.Add(Me.Label21)
        Me.m_InputField.Controls.Add(Me.m_Tagemahnstufe2)
        Me.m_InputField.Controls.Add(Me.Label19)
        Me.m_InputField.Controls.Add(Me.m_Tagemahnstufe1)
        Me.m_InputField.Controls.Add(Me.Label18)
        Me.m_InputField.Controls.Add(Me.m_nachname)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_vorname)
        Me.m_InputField.Controls.Add(Me.m_firmenbezeichnung)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_KundenCode)
        Me.m_InputField.Controls.Add(Me.Label22)
        Me.m_InputField.Location = New System.Drawing.Point(5, 55)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(996, 188)
        Me.m_InputField.TabIndex = 27
        Me.m_InputField.TabStop = False
        '
        'm_anmerkung
        '
        Me.m_anmerkung.Location = New System.Drawing.Point(110, 114)
        Me.m_anmerkung.Multiline = True
        Me.m_anmerkung.Name = "m_anmerkung"
        Me.m_anmerkung.Size = New System.Drawing.Size(689, 68)
        Me.m_anmerkung.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Anmerkung:"
        '
        'm_zahlungsvermerk
        '
        Me.m_zahlungsvermerk.Location = New System.Drawing.Point(110, 87)
        Me.m_zahlungsvermerk.Name = "m_zahlungsvermerk"
        Me.m_zahlungsvermerk.Size = New System.Drawing.Size(689, 20)
        Me.m_zahlungsvermerk.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Zahlungsvermerk:"
        '
        'm_Bonität
        '
        Me.m_Bonität.AutoSize = True
        Me.m_Bonität.Location = New System.Drawing.Point(514, 61)
        Me.m_Bonität.Name = "m_Bonität"
        Me.m_Bonität.Size = New System.Drawing.Size(125, 17)
        Me.m_Bonität.TabIndex = 6
        Me.m_Bonität.Text = "Kunde zahlt schlecht"
        Me.m_Bonität.UseVisualStyleBackColor = True
        '
        'm_VENNummer
        '
        Me.m_VENNummer.Location = New System.Drawing.Point(65, 61)
        Me.m_VENNummer.Name = "m_VENNummer"
        Me.m_VENNummer.Size = New System.Drawing.Size(263, 20)
        Me.m_VENNummer.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "VEN:"
        '
        'm_Tagemahnstufe3
        '
        Me.m_Tagemahnstufe3.Location = New System.Drawing.Point(759, 58)
        Me.m_Tagemahnstufe3.Name = "m_Tagemahnstufe3"
        Me.m_Tagemahnstufe3.Size = New System.Drawing.Size(40, 20)
        Me.m_Tagemahnstufe3.TabIndex = 11
        Me.m_Tagemahnstufe3.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(660, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Tage Mahnstufe III:"
        '
        'm_Tagemahnstufe2
        '
        Me.m_Tagemahnstufe2.Location = New System.Drawing.Point(759, 37)
        Me.m_Tagemahnstufe2.Name = "m_Tagemahnstufe2"
        Me.m_Tagemahnstufe2.Size = New System.Drawing.Size(40, 20)
        Me.m_Tagemahnstufe2.TabIndex = 10
        Me.m_Tagemahnstufe2.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(660, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Tage Mahnstufe II:"
        '
        'm_Tagemahnstufe1
        '
        Me.m_Tagemahnstufe1.Location = New System.Drawing.Point(759, 16)
        Me.m_Tagemahnstufe1.Name = "m_Tagemahnstufe1"
        Me.m_Tagemahnstufe1.Size = New System.Drawing.Size(40, 20)
        Me.m_Tagemahnstufe1.TabIndex = 9
        Me.m_Tagemahnstufe1.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(660, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(94, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Tage Mahnstufe I:"
        '
        'm_nachname
        '
        Me.m_nachname.Location = New System.Drawing.Point(65, 38)
        Me.m_nachname.Name = "m_nachname"
        Me.m_nachname.Size = New System.Drawing.Size(263, 20)
        Me.m_nachname.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Name:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(350, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Vorname:"
        '
        'm_vorname
        '
        Me.m_vorname.Location = New System.Drawing.Point(408, 39)
        Me.m_vorname.Name = "m_vorname"
        Me.m_vorname.Size = New System.Drawing.Size(231, 20)
        Me.m_vorname.TabIndex = 4
        '
        'm_firmenbezeichnung
        '
        Me.m_firmenbezeichnung.Location = New System.Drawing.Point(206, 17)
        Me.m_firmenbezeichnung.Name = "m_firmenbezeichnung"
        Me.m_firmenbezeichnung.Size = New System.Drawing.Size(433, 20)
        Me.m_firmenbezeichnung.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(148, 20)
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
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Nummer:"
        '
        'm_btnCallPrintOptions
        '
        Me.m_btnCallPrintOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnCallPrintOptions.BackgroundImage = My.Resources.Resources.Printer
        Me.m_btnCallPrintOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnCallPrintOptions.ImageKey = "(none)"
        Me.m_btnCallPrintOptions.Location = New System.Drawing.Point(481, 14)
        Me.m_btnCallPrintOptions.Name = "m_btnCallPrintOptions"
        Me.m_btnCallPrintOptions.Size = New System.Drawing.Size(49, 35)
        Me.m_btnCallPrintOptions.TabIndex = 101
        Me.m_btnCallPrintOptions.UseVisualStyleBackColor = True
        '
        'Ansicht_Kundeninformation_container
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 587)
        Me.Controls.Add(Me.m_InputField)
        Me.Controls.Add(Me.m_Grid)
        Me.Name = "Ansicht_Kundeninformation_container"
        Me.Text = "Übersicht Kundencontainer"
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.m_Grid, 0)
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents m_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents m_Tagemahnstufe3 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents m_Tagemahnstufe2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents m_Tagemahnstufe1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents m_nachname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_vorname As System.Windows.Forms.TextBox
    Friend WithEvents m_firmenbezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_KundenCode As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents m_Bonität As System.Windows.Forms.CheckBox
    Friend WithEvents m_VENNummer As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Strasse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PLZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents m_btnCallPrintOptions As System.Windows.Forms.Button
    Friend WithEvents m_anmerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_zahlungsvermerk As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
