<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Edit_Fahrzeuginformation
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
        Me.m_alibidatum = New System.Windows.Forms.DateTimePicker()
        Me.m_Datum = New System.Windows.Forms.DateTimePicker()
        Me.m_alibinr = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Alibidatum = New System.Windows.Forms.Label()
        Me.m_gewicht = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_kennzeichen = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 197)
        Me.m_PanelBottom.Size = New System.Drawing.Size(449, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(447, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(447, 49)
        Me.TLabel2.Text = "Neue Fahrzeuginformation"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(392, 10)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.Fahrzeuginfo
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(51, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_alibidatum)
        Me.m_InputField.Controls.Add(Me.m_Datum)
        Me.m_InputField.Controls.Add(Me.m_alibinr)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.Alibidatum)
        Me.m_InputField.Controls.Add(Me.m_gewicht)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Location = New System.Drawing.Point(5, 81)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(437, 87)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_alibidatum
        '
        Me.m_alibidatum.CustomFormat = "dd.MM.yyyy"
        Me.m_alibidatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.m_alibidatum.Location = New System.Drawing.Point(237, 31)
        Me.m_alibidatum.Name = "m_alibidatum"
        Me.m_alibidatum.Size = New System.Drawing.Size(101, 20)
        Me.m_alibidatum.TabIndex = 17
        Me.m_alibidatum.Value = New Date(2015, 5, 28, 6, 4, 22, 0)
        '
        'm_Datum
        '
        Me.m_Datum.CustomFormat = "dd.MM.yyyy"
        Me.m_Datum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.m_Datum.Location = New System.Drawing.Point(21, 31)
        Me.m_Datum.Name = "m_Datum"
        Me.m_Datum.Size = New System.Drawing.Size(101, 20)
        Me.m_Datum.TabIndex = 16
        Me.m_Datum.Value = New Date(2015, 5, 28, 6, 4, 22, 0)
        '
        'm_alibinr
        '
        Me.m_alibinr.Location = New System.Drawing.Point(344, 31)
        Me.m_alibinr.Name = "m_alibinr"
        Me.m_alibinr.Size = New System.Drawing.Size(74, 20)
        Me.m_alibinr.TabIndex = 12
        Me.m_alibinr.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "AlibiNr.:"
        '
        'Alibidatum
        '
        Me.Alibidatum.AutoSize = True
        Me.Alibidatum.Location = New System.Drawing.Point(234, 15)
        Me.Alibidatum.Name = "Alibidatum"
        Me.Alibidatum.Size = New System.Drawing.Size(58, 13)
        Me.Alibidatum.TabIndex = 11
        Me.Alibidatum.Text = "Alibidatum:"
        '
        'm_gewicht
        '
        Me.m_gewicht.Location = New System.Drawing.Point(128, 31)
        Me.m_gewicht.Name = "m_gewicht"
        Me.m_gewicht.Size = New System.Drawing.Size(103, 20)
        Me.m_gewicht.TabIndex = 8
        Me.m_gewicht.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(125, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Gewicht:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Datum:"
        '
        'm_kennzeichen
        '
        Me.m_kennzeichen.Location = New System.Drawing.Point(92, 56)
        Me.m_kennzeichen.Name = "m_kennzeichen"
        Me.m_kennzeichen.ReadOnly = True
        Me.m_kennzeichen.Size = New System.Drawing.Size(82, 20)
        Me.m_kennzeichen.TabIndex = 21
        Me.m_kennzeichen.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Kennzeichen:"
        '
        'New_Fahrzeuginformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 259)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.m_InputField)
        Me.Controls.Add(Me.m_kennzeichen)
        Me.Name = "New_Fahrzeuginformation"
        Me.Text = "Eingabe Fahrzeuginformation"
        Me.Controls.SetChildIndex(Me.m_kennzeichen, 0)
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.Controls.SetChildIndex(Me.Label12, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_kennzeichen As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents m_alibinr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Alibidatum As System.Windows.Forms.Label
    Friend WithEvents m_gewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents m_alibidatum As System.Windows.Forms.DateTimePicker
    Public WithEvents m_Datum As System.Windows.Forms.DateTimePicker
End Class
