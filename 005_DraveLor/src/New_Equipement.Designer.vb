<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Equipement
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
        Me.components = New System.ComponentModel.Container()
        Me.m_InputField = New System.Windows.Forms.GroupBox()
        Me.mf_bezeichnung = New System.Windows.Forms.ComboBox()
        Me.mf_Barcode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mf_Nummer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pb_symbol = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.mb_type = New System.Windows.Forms.CheckBox()
        Me.mf_Station = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mf_Benutzer = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.m_InputField.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Location = New System.Drawing.Point(51, 9)
        Me.TLabel2.Size = New System.Drawing.Size(672, 33)
        Me.TLabel2.Text = "Eingabe von neuem Equipment"
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.mf_Benutzer)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.mf_Station)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.mb_type)
        Me.m_InputField.Controls.Add(Me.mf_bezeichnung)
        Me.m_InputField.Controls.Add(Me.mf_Barcode)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.mf_Nummer)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Location = New System.Drawing.Point(25, 67)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(629, 214)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'mf_bezeichnung
        '
        Me.mf_bezeichnung.FormattingEnabled = True
        Me.mf_bezeichnung.Location = New System.Drawing.Point(296, 19)
        Me.mf_bezeichnung.Name = "mf_bezeichnung"
        Me.mf_bezeichnung.Size = New System.Drawing.Size(199, 21)
        Me.mf_bezeichnung.TabIndex = 2
        '
        'mf_Barcode
        '
        Me.mf_Barcode.Location = New System.Drawing.Point(296, 59)
        Me.mf_Barcode.Name = "mf_Barcode"
        Me.mf_Barcode.Size = New System.Drawing.Size(199, 20)
        Me.mf_Barcode.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Barcode:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(218, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bezeichnung:"
        '
        'mf_Nummer
        '
        Me.mf_Nummer.Location = New System.Drawing.Point(62, 17)
        Me.mf_Nummer.Name = "mf_Nummer"
        Me.mf_Nummer.Size = New System.Drawing.Size(119, 20)
        Me.mf_Nummer.TabIndex = 1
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
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.ti_produkte
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'mb_type
        '
        Me.mb_type.AutoSize = True
        Me.mb_type.Location = New System.Drawing.Point(31, 103)
        Me.mb_type.Name = "mb_type"
        Me.mb_type.Size = New System.Drawing.Size(153, 17)
        Me.mb_type.TabIndex = 7
        Me.mb_type.Text = "x = Station, leer = Benutzer"
        Me.mb_type.UseVisualStyleBackColor = True
        '
        'mf_Station
        '
        Me.mf_Station.FormattingEnabled = True
        Me.mf_Station.Location = New System.Drawing.Point(296, 101)
        Me.mf_Station.Name = "mf_Station"
        Me.mf_Station.Size = New System.Drawing.Size(199, 21)
        Me.mf_Station.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Station:"
        '
        'mf_Benutzer
        '
        Me.mf_Benutzer.FormattingEnabled = True
        Me.mf_Benutzer.Location = New System.Drawing.Point(296, 145)
        Me.mf_Benutzer.Name = "mf_Benutzer"
        Me.mf_Benutzer.Size = New System.Drawing.Size(199, 21)
        Me.mf_Benutzer.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(218, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Benutzer:"
        '
        'New_Equipement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 443)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_Equipement"
        Me.Text = "Equipment"
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mf_Nummer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents mf_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents mf_bezeichnung As System.Windows.Forms.ComboBox
    Friend WithEvents mf_Benutzer As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mf_Station As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mb_type As System.Windows.Forms.CheckBox
End Class
