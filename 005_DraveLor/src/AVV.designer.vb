<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AVV
    Inherits DraveLor_Template.template

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.m_InputField = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_nummer = New System.Windows.Forms.TextBox()
        Me.m_bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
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
        'SplitContainer1.Panel2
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
        Me.TLabel2.Text = "AVV Schlüssel"
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.Label1)
        Me.m_InputField.Controls.Add(Me.m_nummer)
        Me.m_InputField.Controls.Add(Me.m_bezeichnung)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Location = New System.Drawing.Point(3, -3)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(790, 109)
        Me.m_InputField.TabIndex = 19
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
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.BackgroundImage = My.Resources.Resources.T_Stationen1
        Me.pb_symbol.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_symbol.Location = New System.Drawing.Point(10, 7)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 18
        Me.pb_symbol.TabStop = False
        '
        'AVV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "AVV"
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
    Friend WithEvents m_bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_nummer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label


End Class
