<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Spediteure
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
        Me.m_befoerderernr = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.m_nachname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.m_vorname = New System.Windows.Forms.TextBox()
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
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 222)
        Me.m_PanelBottom.Size = New System.Drawing.Size(882, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(880, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(880, 49)
        Me.TLabel2.Text = "Neuer Spediteur"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(825, 10)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.p_spediteur
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_befoerderernr)
        Me.m_InputField.Controls.Add(Me.Label9)
        Me.m_InputField.Controls.Add(Me.m_nachname)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_vorname)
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
        Me.m_InputField.Location = New System.Drawing.Point(0, 55)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(870, 147)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_befoerderernr
        '
        Me.m_befoerderernr.Location = New System.Drawing.Point(638, 86)
        Me.m_befoerderernr.Name = "m_befoerderernr"
        Me.m_befoerderernr.Size = New System.Drawing.Size(135, 20)
        Me.m_befoerderernr.TabIndex = 9
        Me.m_befoerderernr.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(556, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Beförderer Nr.:"
        '
        'm_nachname
        '
        Me.m_nachname.Location = New System.Drawing.Point(69, 42)
        Me.m_nachname.Name = "m_nachname"
        Me.m_nachname.Size = New System.Drawing.Size(199, 20)
        Me.m_nachname.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Name:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(282, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Vorname:"
        '
        'm_vorname
        '
        Me.m_vorname.Location = New System.Drawing.Point(340, 42)
        Me.m_vorname.Name = "m_vorname"
        Me.m_vorname.Size = New System.Drawing.Size(199, 20)
        Me.m_vorname.TabIndex = 4
        '
        'm_telefax
        '
        Me.m_telefax.Location = New System.Drawing.Point(340, 85)
        Me.m_telefax.Name = "m_telefax"
        Me.m_telefax.Size = New System.Drawing.Size(199, 20)
        Me.m_telefax.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(282, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Telefax:"
        '
        'm_telefon
        '
        Me.m_telefon.Location = New System.Drawing.Point(69, 85)
        Me.m_telefon.Name = "m_telefon"
        Me.m_telefon.Size = New System.Drawing.Size(199, 20)
        Me.m_telefon.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Telefon:"
        '
        'm_ort
        '
        Me.m_ort.Location = New System.Drawing.Point(340, 64)
        Me.m_ort.Name = "m_ort"
        Me.m_ort.Size = New System.Drawing.Size(199, 20)
        Me.m_ort.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(282, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Ort:"
        '
        'm_strasse
        '
        Me.m_strasse.Location = New System.Drawing.Point(69, 64)
        Me.m_strasse.Name = "m_strasse"
        Me.m_strasse.Size = New System.Drawing.Size(199, 20)
        Me.m_strasse.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Straße:"
        '
        'm_plz
        '
        Me.m_plz.Location = New System.Drawing.Point(638, 64)
        Me.m_plz.Name = "m_plz"
        Me.m_plz.Size = New System.Drawing.Size(135, 20)
        Me.m_plz.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(556, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "PLZ:"
        '
        'm_firmenbezeichnung
        '
        Me.m_firmenbezeichnung.Location = New System.Drawing.Point(340, 20)
        Me.m_firmenbezeichnung.Name = "m_firmenbezeichnung"
        Me.m_firmenbezeichnung.Size = New System.Drawing.Size(433, 20)
        Me.m_firmenbezeichnung.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(282, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Firma:"
        '
        'm_KundenCode
        '
        Me.m_KundenCode.Location = New System.Drawing.Point(69, 20)
        Me.m_KundenCode.Name = "m_KundenCode"
        Me.m_KundenCode.Size = New System.Drawing.Size(74, 20)
        Me.m_KundenCode.TabIndex = 1
        Me.m_KundenCode.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Nummer:"
        '
        'New_Spediteure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 284)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_Spediteure"
        Me.Text = "Spediteure"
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
    Friend WithEvents m_befoerderernr As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents m_nachname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_vorname As System.Windows.Forms.TextBox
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
End Class
