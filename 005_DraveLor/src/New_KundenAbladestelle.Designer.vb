<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_KundenAbladestelle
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
        Me.m_Nummer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.m_kundeDetail = New System.Windows.Forms.Button()
        Me.m_kundenName = New System.Windows.Forms.TextBox()
        Me.m_kundenNr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.m_bautelleDetail = New System.Windows.Forms.Button()
        Me.m_Bauname = New System.Windows.Forms.TextBox()
        Me.m_BaustelleNr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 170)
        Me.m_PanelBottom.Size = New System.Drawing.Size(797, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(795, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(795, 49)
        Me.TLabel2.Text = "Neue Kunde / Abladestelle"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(740, 13)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.t_Mitglieder1
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_Nummer)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.m_kundeDetail)
        Me.m_InputField.Controls.Add(Me.m_kundenName)
        Me.m_InputField.Controls.Add(Me.m_kundenNr)
        Me.m_InputField.Controls.Add(Me.Label7)
        Me.m_InputField.Controls.Add(Me.m_bautelleDetail)
        Me.m_InputField.Controls.Add(Me.m_Bauname)
        Me.m_InputField.Controls.Add(Me.m_BaustelleNr)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Location = New System.Drawing.Point(2, 55)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(791, 106)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_Nummer
        '
        Me.m_Nummer.Location = New System.Drawing.Point(69, 18)
        Me.m_Nummer.Name = "m_Nummer"
        Me.m_Nummer.Size = New System.Drawing.Size(94, 20)
        Me.m_Nummer.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Nummer:"
        '
        'm_kundeDetail
        '
        Me.m_kundeDetail.Location = New System.Drawing.Point(412, 18)
        Me.m_kundeDetail.Name = "m_kundeDetail"
        Me.m_kundeDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_kundeDetail.TabIndex = 3
        Me.m_kundeDetail.Text = "..."
        Me.m_kundeDetail.UseVisualStyleBackColor = True
        '
        'm_kundenName
        '
        Me.m_kundenName.Location = New System.Drawing.Point(198, 40)
        Me.m_kundenName.Name = "m_kundenName"
        Me.m_kundenName.ReadOnly = True
        Me.m_kundenName.Size = New System.Drawing.Size(253, 20)
        Me.m_kundenName.TabIndex = 4
        '
        'm_kundenNr
        '
        Me.m_kundenNr.Location = New System.Drawing.Point(255, 19)
        Me.m_kundenNr.Name = "m_kundenNr"
        Me.m_kundenNr.ReadOnly = True
        Me.m_kundenNr.Size = New System.Drawing.Size(157, 20)
        Me.m_kundenNr.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(197, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Kunde:"
        '
        'm_bautelleDetail
        '
        Me.m_bautelleDetail.Location = New System.Drawing.Point(698, 18)
        Me.m_bautelleDetail.Name = "m_bautelleDetail"
        Me.m_bautelleDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_bautelleDetail.TabIndex = 6
        Me.m_bautelleDetail.Text = "..."
        Me.m_bautelleDetail.UseVisualStyleBackColor = True
        '
        'm_Bauname
        '
        Me.m_Bauname.Location = New System.Drawing.Point(479, 40)
        Me.m_Bauname.Name = "m_Bauname"
        Me.m_Bauname.ReadOnly = True
        Me.m_Bauname.Size = New System.Drawing.Size(258, 20)
        Me.m_Bauname.TabIndex = 7
        '
        'm_BaustelleNr
        '
        Me.m_BaustelleNr.Location = New System.Drawing.Point(536, 19)
        Me.m_BaustelleNr.Name = "m_BaustelleNr"
        Me.m_BaustelleNr.ReadOnly = True
        Me.m_BaustelleNr.Size = New System.Drawing.Size(163, 20)
        Me.m_BaustelleNr.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(478, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Baustelle:"
        '
        'New_KundenAbladestelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 232)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_KundenAbladestelle"
        Me.Text = "Mandanten"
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
    Friend WithEvents m_Nummer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_kundeDetail As System.Windows.Forms.Button
    Friend WithEvents m_kundenName As System.Windows.Forms.TextBox
    Friend WithEvents m_kundenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_bautelleDetail As System.Windows.Forms.Button
    Friend WithEvents m_Bauname As System.Windows.Forms.TextBox
    Friend WithEvents m_BaustelleNr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
