<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VEN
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.m_entsorgername = New System.Windows.Forms.TextBox()
        Me.m_entsorgernr = New System.Windows.Forms.TextBox()
        Me.m_ProduktDetail = New System.Windows.Forms.Button()
        Me.m_ProduktName = New System.Windows.Forms.TextBox()
        Me.m_ProduktNr = New System.Windows.Forms.TextBox()
        Me.m_entsorgungsnachweisnummer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.SplitContainer1.SplitterDistance = 495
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
        Me.TLabel2.Text = "VEN Nummern"
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.Button1)
        Me.m_InputField.Controls.Add(Me.m_entsorgername)
        Me.m_InputField.Controls.Add(Me.m_entsorgernr)
        Me.m_InputField.Controls.Add(Me.m_ProduktDetail)
        Me.m_InputField.Controls.Add(Me.m_ProduktName)
        Me.m_InputField.Controls.Add(Me.m_ProduktNr)
        Me.m_InputField.Controls.Add(Me.m_entsorgungsnachweisnummer)
        Me.m_InputField.Controls.Add(Me.Label8)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Location = New System.Drawing.Point(3, -3)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(790, 109)
        Me.m_InputField.TabIndex = 19
        Me.m_InputField.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(232, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 22)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'm_entsorgername
        '
        Me.m_entsorgername.Location = New System.Drawing.Point(14, 81)
        Me.m_entsorgername.Name = "m_entsorgername"
        Me.m_entsorgername.ReadOnly = True
        Me.m_entsorgername.Size = New System.Drawing.Size(257, 20)
        Me.m_entsorgername.TabIndex = 47
        '
        'm_entsorgernr
        '
        Me.m_entsorgernr.Location = New System.Drawing.Point(72, 61)
        Me.m_entsorgernr.Name = "m_entsorgernr"
        Me.m_entsorgernr.ReadOnly = True
        Me.m_entsorgernr.Size = New System.Drawing.Size(160, 20)
        Me.m_entsorgernr.TabIndex = 46
        '
        'm_ProduktDetail
        '
        Me.m_ProduktDetail.Location = New System.Drawing.Point(232, 15)
        Me.m_ProduktDetail.Name = "m_ProduktDetail"
        Me.m_ProduktDetail.Size = New System.Drawing.Size(39, 22)
        Me.m_ProduktDetail.TabIndex = 44
        Me.m_ProduktDetail.Text = "..."
        Me.m_ProduktDetail.UseVisualStyleBackColor = True
        '
        'm_ProduktName
        '
        Me.m_ProduktName.Location = New System.Drawing.Point(14, 36)
        Me.m_ProduktName.Name = "m_ProduktName"
        Me.m_ProduktName.ReadOnly = True
        Me.m_ProduktName.Size = New System.Drawing.Size(257, 20)
        Me.m_ProduktName.TabIndex = 43
        '
        'm_ProduktNr
        '
        Me.m_ProduktNr.Location = New System.Drawing.Point(72, 16)
        Me.m_ProduktNr.Name = "m_ProduktNr"
        Me.m_ProduktNr.ReadOnly = True
        Me.m_ProduktNr.Size = New System.Drawing.Size(160, 20)
        Me.m_ProduktNr.TabIndex = 42
        '
        'm_entsorgungsnachweisnummer
        '
        Me.m_entsorgungsnachweisnummer.Location = New System.Drawing.Point(310, 36)
        Me.m_entsorgungsnachweisnummer.Name = "m_entsorgungsnachweisnummer"
        Me.m_entsorgungsnachweisnummer.Size = New System.Drawing.Size(474, 20)
        Me.m_entsorgungsnachweisnummer.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Entsorger:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(307, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Entsorgungsnachweisnummer:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Produkt:"
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.BackgroundImage = My.Resources.Resources.entsorger
        Me.pb_symbol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_symbol.Location = New System.Drawing.Point(10, 7)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 18
        Me.pb_symbol.TabStop = False
        '
        'VEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "VEN"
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
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents m_entsorgungsnachweisnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_ProduktDetail As System.Windows.Forms.Button
    Friend WithEvents m_ProduktName As System.Windows.Forms.TextBox
    Friend WithEvents m_ProduktNr As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents m_entsorgername As System.Windows.Forms.TextBox
    Friend WithEvents m_entsorgernr As System.Windows.Forms.TextBox
End Class
