<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Abladestelle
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
        Me.m_InputField = New System.Windows.Forms.GroupBox()
        Me.m_detail_kunden = New System.Windows.Forms.Button()
        Me.m_Kundenbez = New System.Windows.Forms.TextBox()
        Me.m_name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_Kundennr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.m_ort = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.m_street = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.m_plz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_nummer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pb_symbol = New System.Windows.Forms.PictureBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.m_InputField.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_InputField)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 612)
        Me.SplitContainer1.SplitterDistance = 488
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
        Me.TLabel2.Text = "Abladestelle"
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_detail_kunden)
        Me.m_InputField.Controls.Add(Me.m_Kundenbez)
        Me.m_InputField.Controls.Add(Me.m_name)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_Kundennr)
        Me.m_InputField.Controls.Add(Me.Label8)
        Me.m_InputField.Controls.Add(Me.m_ort)
        Me.m_InputField.Controls.Add(Me.Label20)
        Me.m_InputField.Controls.Add(Me.m_street)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Controls.Add(Me.m_plz)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.m_nummer)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Enabled = False
        Me.m_InputField.Location = New System.Drawing.Point(3, 3)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(790, 103)
        Me.m_InputField.TabIndex = 19
        Me.m_InputField.TabStop = False
        '
        'm_detail_kunden
        '
        Me.m_detail_kunden.Location = New System.Drawing.Point(697, 44)
        Me.m_detail_kunden.Name = "m_detail_kunden"
        Me.m_detail_kunden.Size = New System.Drawing.Size(39, 22)
        Me.m_detail_kunden.TabIndex = 7
        Me.m_detail_kunden.Text = "..."
        Me.m_detail_kunden.UseVisualStyleBackColor = True
        '
        'm_Kundenbez
        '
        Me.m_Kundenbez.Location = New System.Drawing.Point(521, 66)
        Me.m_Kundenbez.Name = "m_Kundenbez"
        Me.m_Kundenbez.ReadOnly = True
        Me.m_Kundenbez.Size = New System.Drawing.Size(215, 20)
        Me.m_Kundenbez.TabIndex = 8
        '
        'm_name
        '
        Me.m_name.Location = New System.Drawing.Point(235, 17)
        Me.m_name.Name = "m_name"
        Me.m_name.Size = New System.Drawing.Size(501, 20)
        Me.m_name.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(157, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Bezeichnung:"
        '
        'm_Kundennr
        '
        Me.m_Kundennr.Location = New System.Drawing.Point(521, 45)
        Me.m_Kundennr.Name = "m_Kundennr"
        Me.m_Kundennr.ReadOnly = True
        Me.m_Kundennr.Size = New System.Drawing.Size(176, 20)
        Me.m_Kundennr.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(460, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Kunde:"
        '
        'm_ort
        '
        Me.m_ort.Location = New System.Drawing.Point(65, 70)
        Me.m_ort.Name = "m_ort"
        Me.m_ort.Size = New System.Drawing.Size(148, 20)
        Me.m_ort.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(28, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Ort:"
        '
        'm_street
        '
        Me.m_street.Location = New System.Drawing.Point(65, 43)
        Me.m_street.Name = "m_street"
        Me.m_street.Size = New System.Drawing.Size(257, 20)
        Me.m_street.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Straße:"
        '
        'm_plz
        '
        Me.m_plz.Location = New System.Drawing.Point(248, 70)
        Me.m_plz.Name = "m_plz"
        Me.m_plz.Size = New System.Drawing.Size(74, 20)
        Me.m_plz.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "PLZ:"
        '
        'm_nummer
        '
        Me.m_nummer.Location = New System.Drawing.Point(65, 17)
        Me.m_nummer.Name = "m_nummer"
        Me.m_nummer.Size = New System.Drawing.Size(74, 20)
        Me.m_nummer.TabIndex = 1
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
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.Baustelle
        Me.pb_symbol.Location = New System.Drawing.Point(8, 0)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(48, 46)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 18
        Me.pb_symbol.TabStop = False
        '
        'Abladestelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Abladestelle"
        Me.Size = New System.Drawing.Size(801, 731)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_PanelBottom.ResumeLayout(False)
        Me.m_PanelBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents m_nummer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents m_street As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_plz As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_ort As System.Windows.Forms.TextBox
    Friend WithEvents m_Kundennr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents m_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_Kundenbez As System.Windows.Forms.TextBox
    Friend WithEvents m_detail_kunden As System.Windows.Forms.Button
End Class
