<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class New_Auftraege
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
        Me.m_nummer = New System.Windows.Forms.TextBox()
        Me.m_Restmenge = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.m_Istmenge = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.m_kundeDetail = New System.Windows.Forms.Button()
        Me.m_KundenName = New System.Windows.Forms.TextBox()
        Me.m_KundenNr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.m_ProduktDetail = New System.Windows.Forms.Button()
        Me.m_SortenName = New System.Windows.Forms.TextBox()
        Me.m_SortenNr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_Sollmenge = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.m_VertragsNr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 211)
        Me.m_PanelBottom.Size = New System.Drawing.Size(803, 62)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(801, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(801, 49)
        Me.TLabel2.Text = "Neuer Auftrag"
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(746, 13)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.clipboard
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_nummer)
        Me.m_InputField.Controls.Add(Me.m_Restmenge)
        Me.m_InputField.Controls.Add(Me.Label3)
        Me.m_InputField.Controls.Add(Me.m_Istmenge)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_kundeDetail)
        Me.m_InputField.Controls.Add(Me.m_KundenName)
        Me.m_InputField.Controls.Add(Me.m_KundenNr)
        Me.m_InputField.Controls.Add(Me.Label7)
        Me.m_InputField.Controls.Add(Me.m_ProduktDetail)
        Me.m_InputField.Controls.Add(Me.m_SortenName)
        Me.m_InputField.Controls.Add(Me.m_SortenNr)
        Me.m_InputField.Controls.Add(Me.Label6)
        Me.m_InputField.Controls.Add(Me.m_Sollmenge)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_VertragsNr)
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Location = New System.Drawing.Point(1, 49)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(798, 103)
        Me.m_InputField.TabIndex = 20
        Me.m_InputField.TabStop = False
        '
        'm_nummer
        '
        Me.m_nummer.BackColor = System.Drawing.Color.Red
        Me.m_nummer.Location = New System.Drawing.Point(610, 71)
        Me.m_nummer.Name = "m_nummer"
        Me.m_nummer.Size = New System.Drawing.Size(142, 20)
        Me.m_nummer.TabIndex = 54
        Me.m_nummer.Text = "0"
        Me.m_nummer.Visible = False
        '
        'm_Restmenge
        '
        Me.m_Restmenge.Location = New System.Drawing.Point(672, 17)
        Me.m_Restmenge.Name = "m_Restmenge"
        Me.m_Restmenge.ReadOnly = True
        Me.m_Restmenge.Size = New System.Drawing.Size(94, 20)
        Me.m_Restmenge.TabIndex = 4
        Me.m_Restmenge.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(607, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Restmenge:"
        '
        'm_Istmenge
        '
        Me.m_Istmenge.Location = New System.Drawing.Point(490, 17)
        Me.m_Istmenge.Name = "m_Istmenge"
        Me.m_Istmenge.Size = New System.Drawing.Size(94, 20)
        Me.m_Istmenge.TabIndex = 3
        Me.m_Istmenge.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(425, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Istmenge:"
        '
        'm_kundeDetail
        '
        Me.m_kundeDetail.Location = New System.Drawing.Point(196, 49)
        Me.m_kundeDetail.Name = "m_kundeDetail"
        Me.m_kundeDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_kundeDetail.TabIndex = 6
        Me.m_kundeDetail.Text = "..."
        Me.m_kundeDetail.UseVisualStyleBackColor = True
        '
        'm_KundenName
        '
        Me.m_KundenName.Location = New System.Drawing.Point(20, 71)
        Me.m_KundenName.Name = "m_KundenName"
        Me.m_KundenName.ReadOnly = True
        Me.m_KundenName.Size = New System.Drawing.Size(215, 20)
        Me.m_KundenName.TabIndex = 7
        '
        'm_KundenNr
        '
        Me.m_KundenNr.Location = New System.Drawing.Point(77, 50)
        Me.m_KundenNr.Name = "m_KundenNr"
        Me.m_KundenNr.ReadOnly = True
        Me.m_KundenNr.Size = New System.Drawing.Size(118, 20)
        Me.m_KundenNr.TabIndex = 5
        Me.m_KundenNr.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Kunde:"
        '
        'm_ProduktDetail
        '
        Me.m_ProduktDetail.Location = New System.Drawing.Point(430, 49)
        Me.m_ProduktDetail.Name = "m_ProduktDetail"
        Me.m_ProduktDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_ProduktDetail.TabIndex = 9
        Me.m_ProduktDetail.Text = "..."
        Me.m_ProduktDetail.UseVisualStyleBackColor = True
        '
        'm_SortenName
        '
        Me.m_SortenName.Location = New System.Drawing.Point(254, 71)
        Me.m_SortenName.Name = "m_SortenName"
        Me.m_SortenName.ReadOnly = True
        Me.m_SortenName.Size = New System.Drawing.Size(215, 20)
        Me.m_SortenName.TabIndex = 10
        '
        'm_SortenNr
        '
        Me.m_SortenNr.Location = New System.Drawing.Point(311, 50)
        Me.m_SortenNr.Name = "m_SortenNr"
        Me.m_SortenNr.ReadOnly = True
        Me.m_SortenNr.Size = New System.Drawing.Size(118, 20)
        Me.m_SortenNr.TabIndex = 8
        Me.m_SortenNr.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(253, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Produkt:"
        '
        'm_Sollmenge
        '
        Me.m_Sollmenge.Location = New System.Drawing.Point(310, 17)
        Me.m_Sollmenge.Name = "m_Sollmenge"
        Me.m_Sollmenge.Size = New System.Drawing.Size(94, 20)
        Me.m_Sollmenge.TabIndex = 2
        Me.m_Sollmenge.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(248, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Sollmenge:"
        '
        'm_VertragsNr
        '
        Me.m_VertragsNr.Location = New System.Drawing.Point(93, 17)
        Me.m_VertragsNr.Name = "m_VertragsNr"
        Me.m_VertragsNr.Size = New System.Drawing.Size(142, 20)
        Me.m_VertragsNr.TabIndex = 1
        Me.m_VertragsNr.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vertragsnummer:"
        '
        'New_Auftraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 273)
        Me.Controls.Add(Me.m_InputField)
        Me.Name = "New_Auftraege"
        Me.Text = "Neuer Auftrag"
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
    Friend WithEvents m_Restmenge As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_Istmenge As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_kundeDetail As System.Windows.Forms.Button
    Friend WithEvents m_KundenName As System.Windows.Forms.TextBox
    Friend WithEvents m_KundenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_ProduktDetail As System.Windows.Forms.Button
    Friend WithEvents m_SortenName As System.Windows.Forms.TextBox
    Friend WithEvents m_SortenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents m_Sollmenge As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_VertragsNr As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m_nummer As System.Windows.Forms.TextBox
End Class
