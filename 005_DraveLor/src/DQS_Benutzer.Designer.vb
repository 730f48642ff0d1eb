<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DQS_Benutzer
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
        Me.m_InputField = New System.Windows.Forms.GroupBox
        Me.mf_barcode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.mf_Berechtigungsstufe = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.mf_passwort = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.mf_Nachname = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.mf_vorname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.mf_Login_ID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pb_symbol = New System.Windows.Forms.PictureBox
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.m_InputField.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_InputField)
        Me.SplitContainer1.Size = New System.Drawing.Size(850, 477)
        Me.SplitContainer1.SplitterDistance = 411
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 569)
        Me.m_PanelBottom.Size = New System.Drawing.Size(851, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(851, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(780, 33)
        Me.TLabel2.Text = "DQS Benutzer"
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.mf_barcode)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.mf_Berechtigungsstufe)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.mf_passwort)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.mf_Nachname)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.mf_vorname)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.mf_Login_ID)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Location = New System.Drawing.Point(9, 3)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(826, 92)
        Me.m_InputField.TabIndex = 19
        Me.m_InputField.TabStop = False
        '
        'mf_barcode
        '
        Me.mf_barcode.Location = New System.Drawing.Point(581, 53)
        Me.mf_barcode.Name = "mf_barcode"
        Me.mf_barcode.Size = New System.Drawing.Size(159, 20)
        Me.mf_barcode.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(516, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Barcode:"
        '
        'mf_Berechtigungsstufe
        '
        Me.mf_Berechtigungsstufe.Location = New System.Drawing.Point(438, 53)
        Me.mf_Berechtigungsstufe.Name = "mf_Berechtigungsstufe"
        Me.mf_Berechtigungsstufe.Size = New System.Drawing.Size(57, 20)
        Me.mf_Berechtigungsstufe.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(322, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Berechtigungsstufe:"
        '
        'mf_passwort
        '
        Me.mf_passwort.Location = New System.Drawing.Point(71, 53)
        Me.mf_passwort.Name = "mf_passwort"
        Me.mf_passwort.Size = New System.Drawing.Size(199, 20)
        Me.mf_passwort.TabIndex = 7
        Me.mf_passwort.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Passwort:"
        '
        'mf_Nachname
        '
        Me.mf_Nachname.Location = New System.Drawing.Point(580, 17)
        Me.mf_Nachname.Name = "mf_Nachname"
        Me.mf_Nachname.Size = New System.Drawing.Size(199, 20)
        Me.mf_Nachname.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(516, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Nachname:"
        '
        'mf_vorname
        '
        Me.mf_vorname.Location = New System.Drawing.Point(296, 17)
        Me.mf_vorname.Name = "mf_vorname"
        Me.mf_vorname.Size = New System.Drawing.Size(199, 20)
        Me.mf_vorname.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(218, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Vorname:"
        '
        'mf_Login_ID
        '
        Me.mf_Login_ID.Location = New System.Drawing.Point(71, 17)
        Me.mf_Login_ID.Name = "mf_Login_ID"
        Me.mf_Login_ID.Size = New System.Drawing.Size(119, 20)
        Me.mf_Login_ID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Login ID:"
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.ti_Entsorger
        Me.pb_symbol.Location = New System.Drawing.Point(8, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 18
        Me.pb_symbol.TabStop = False
        '
        'DQS_Benutzer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "DQS_Benutzer"
        Me.Size = New System.Drawing.Size(851, 631)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents mf_vorname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mf_Login_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents mf_Nachname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mf_barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mf_Berechtigungsstufe As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mf_passwort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
