<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_AVV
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.m_nummer = New System.Windows.Forms.TextBox
        Me.m_bezeichnung = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 169)
        Me.m_PanelBottom.Size = New System.Drawing.Size(796, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(794, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(794, 49)
        Me.TLabel2.Text = "Eingabe AVV Schlüssel"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(739, 13)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.T_Stationen1
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Controls.Add(Me.m_nummer)
        Me.m_InputField.Controls.Add(Me.m_bezeichnung)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Location = New System.Drawing.Point(0, 48)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(790, 109)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Nummer:"
        '
        'm_nummer
        '
        Me.m_nummer.Location = New System.Drawing.Point(20, 36)
        Me.m_nummer.Name = "m_nummer"
        Me.m_nummer.Size = New System.Drawing.Size(208, 20)
        Me.m_nummer.TabIndex = 1
        Me.m_nummer.Text = "0"
        '
        'm_bezeichnung
        '
        Me.m_bezeichnung.Location = New System.Drawing.Point(234, 36)
        Me.m_bezeichnung.Name = "m_bezeichnung"
        Me.m_bezeichnung.Size = New System.Drawing.Size(474, 20)
        Me.m_bezeichnung.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Bezeichnung:"
        '
        'New_AVV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 231)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_AVV"
        Me.Text = "AVV Nummer"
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m_nummer As System.Windows.Forms.TextBox
    Friend WithEvents m_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
