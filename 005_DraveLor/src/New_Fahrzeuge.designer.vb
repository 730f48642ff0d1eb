<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Fahrzeuge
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
        Me.pb_symbol = New System.Windows.Forms.PictureBox
        Me.m_InputField = New System.Windows.Forms.GroupBox
        Me.m_kundeDetail = New System.Windows.Forms.Button
        Me.m_kundeName = New System.Windows.Forms.TextBox
        Me.m_kundeNr = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.m_spediteurDetail = New System.Windows.Forms.Button
        Me.m_SpediteurName = New System.Windows.Forms.TextBox
        Me.m_SpediteurNr = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.m_ProduktDetail = New System.Windows.Forms.Button
        Me.m_ProduktName = New System.Windows.Forms.TextBox
        Me.m_ProduktNr = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.m_Taragewicht = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.m_datum = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_kurzkennung = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.m_kennzeichen = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 269)
        Me.m_PanelBottom.Size = New System.Drawing.Size(661, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(659, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(659, 49)
        Me.TLabel2.Text = "Neues Fahrzeug"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(604, 13)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.MuldenLKW
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(58, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_kundeDetail)
        Me.m_InputField.Controls.Add(Me.m_kundeName)
        Me.m_InputField.Controls.Add(Me.m_kundeNr)
        Me.m_InputField.Controls.Add(Me.Label7)
        Me.m_InputField.Controls.Add(Me.m_spediteurDetail)
        Me.m_InputField.Controls.Add(Me.m_SpediteurName)
        Me.m_InputField.Controls.Add(Me.m_SpediteurNr)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.m_ProduktDetail)
        Me.m_InputField.Controls.Add(Me.m_ProduktName)
        Me.m_InputField.Controls.Add(Me.m_ProduktNr)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.m_Taragewicht)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_datum)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_kurzkennung)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.m_kennzeichen)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Location = New System.Drawing.Point(5, 48)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(651, 209)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_kundeDetail
        '
        Me.m_kundeDetail.Location = New System.Drawing.Point(196, 49)
        Me.m_kundeDetail.Name = "m_kundeDetail"
        Me.m_kundeDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_kundeDetail.TabIndex = 5
        Me.m_kundeDetail.Text = "..."
        Me.m_kundeDetail.UseVisualStyleBackColor = True
        '
        'm_kundeName
        '
        Me.m_kundeName.Location = New System.Drawing.Point(20, 71)
        Me.m_kundeName.Name = "m_kundeName"
        Me.m_kundeName.ReadOnly = True
        Me.m_kundeName.Size = New System.Drawing.Size(215, 20)
        Me.m_kundeName.TabIndex = 6
        '
        'm_kundeNr
        '
        Me.m_kundeNr.Location = New System.Drawing.Point(77, 50)
        Me.m_kundeNr.Name = "m_kundeNr"
        Me.m_kundeNr.ReadOnly = True
        Me.m_kundeNr.Size = New System.Drawing.Size(118, 20)
        Me.m_kundeNr.TabIndex = 4
        Me.m_kundeNr.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Kunde:"
        '
        'm_spediteurDetail
        '
        Me.m_spediteurDetail.Location = New System.Drawing.Point(196, 100)
        Me.m_spediteurDetail.Name = "m_spediteurDetail"
        Me.m_spediteurDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_spediteurDetail.TabIndex = 9
        Me.m_spediteurDetail.Text = "..."
        Me.m_spediteurDetail.UseVisualStyleBackColor = True
        '
        'm_SpediteurName
        '
        Me.m_SpediteurName.Location = New System.Drawing.Point(20, 122)
        Me.m_SpediteurName.Name = "m_SpediteurName"
        Me.m_SpediteurName.ReadOnly = True
        Me.m_SpediteurName.Size = New System.Drawing.Size(215, 20)
        Me.m_SpediteurName.TabIndex = 10
        '
        'm_SpediteurNr
        '
        Me.m_SpediteurNr.Location = New System.Drawing.Point(77, 101)
        Me.m_SpediteurNr.Name = "m_SpediteurNr"
        Me.m_SpediteurNr.ReadOnly = True
        Me.m_SpediteurNr.Size = New System.Drawing.Size(118, 20)
        Me.m_SpediteurNr.TabIndex = 8
        Me.m_SpediteurNr.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Spediteur:"
        '
        'm_ProduktDetail
        '
        Me.m_ProduktDetail.Location = New System.Drawing.Point(421, 99)
        Me.m_ProduktDetail.Name = "m_ProduktDetail"
        Me.m_ProduktDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_ProduktDetail.TabIndex = 12
        Me.m_ProduktDetail.Text = "..."
        Me.m_ProduktDetail.UseVisualStyleBackColor = True
        '
        'm_ProduktName
        '
        Me.m_ProduktName.Location = New System.Drawing.Point(245, 121)
        Me.m_ProduktName.Name = "m_ProduktName"
        Me.m_ProduktName.ReadOnly = True
        Me.m_ProduktName.Size = New System.Drawing.Size(215, 20)
        Me.m_ProduktName.TabIndex = 13
        '
        'm_ProduktNr
        '
        Me.m_ProduktNr.Location = New System.Drawing.Point(302, 100)
        Me.m_ProduktNr.Name = "m_ProduktNr"
        Me.m_ProduktNr.ReadOnly = True
        Me.m_ProduktNr.Size = New System.Drawing.Size(118, 20)
        Me.m_ProduktNr.TabIndex = 11
        Me.m_ProduktNr.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(244, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Produkt:"
        '
        'm_Taragewicht
        '
        Me.m_Taragewicht.Location = New System.Drawing.Point(365, 68)
        Me.m_Taragewicht.Name = "m_Taragewicht"
        Me.m_Taragewicht.Size = New System.Drawing.Size(94, 20)
        Me.m_Taragewicht.TabIndex = 7
        Me.m_Taragewicht.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(290, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Taragewicht:"
        '
        'm_datum
        '
        Me.m_datum.Location = New System.Drawing.Point(421, 17)
        Me.m_datum.Name = "m_datum"
        Me.m_datum.Size = New System.Drawing.Size(164, 20)
        Me.m_datum.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(374, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Datum:"
        '
        'm_kurzkennung
        '
        Me.m_kurzkennung.Location = New System.Drawing.Point(265, 17)
        Me.m_kurzkennung.Name = "m_kurzkennung"
        Me.m_kurzkennung.Size = New System.Drawing.Size(94, 20)
        Me.m_kurzkennung.TabIndex = 2
        Me.m_kurzkennung.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(210, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Nummer:"
        '
        'm_kennzeichen
        '
        Me.m_kennzeichen.Location = New System.Drawing.Point(84, 17)
        Me.m_kennzeichen.Name = "m_kennzeichen"
        Me.m_kennzeichen.Size = New System.Drawing.Size(111, 20)
        Me.m_kennzeichen.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Kennzeichen:"
        '
        'New_Fahrzeuge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 331)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_Fahrzeuge"
        Me.Text = "Eingabe Fahrzeuge"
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
    Friend WithEvents m_kundeDetail As System.Windows.Forms.Button
    Friend WithEvents m_kundeName As System.Windows.Forms.TextBox
    Friend WithEvents m_kundeNr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_spediteurDetail As System.Windows.Forms.Button
    Friend WithEvents m_SpediteurName As System.Windows.Forms.TextBox
    Friend WithEvents m_SpediteurNr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_ProduktDetail As System.Windows.Forms.Button
    Friend WithEvents m_ProduktName As System.Windows.Forms.TextBox
    Friend WithEvents m_ProduktNr As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_Taragewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_datum As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_kurzkennung As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_kennzeichen As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
