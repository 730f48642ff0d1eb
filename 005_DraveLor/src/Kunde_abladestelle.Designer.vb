<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kunde_abladestelle
    Inherits MisaRo.template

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
        Me.components = New System.ComponentModel.Container
        Me.m_InputField = New System.Windows.Forms.GroupBox
        Me.m_Nummer = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.m_kundeDetail = New System.Windows.Forms.Button
        Me.m_kundenName = New System.Windows.Forms.TextBox
        Me.m_kundenNr = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.m_bautelleDetail = New System.Windows.Forms.Button
        Me.m_Bauname = New System.Windows.Forms.TextBox
        Me.m_BaustellenNr = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.pb_symbol = New System.Windows.Forms.PictureBox
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_details = New System.Windows.Forms.Button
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
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_InputField)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 612)
        Me.SplitContainer1.SplitterDistance = 482
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_details)
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 669)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnCopy, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnRowDelete, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnCallPrintOptions, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnAddnewRow, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnCancel, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_printresult, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_refresh, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_details, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Location = New System.Drawing.Point(106, 9)
        Me.TLabel2.Size = New System.Drawing.Size(612, 33)
        Me.TLabel2.Text = "Kunde / Abladestelle"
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
        Me.m_InputField.Controls.Add(Me.m_BaustellenNr)
        Me.m_InputField.Controls.Add(Me.Label5)
        Me.m_InputField.Location = New System.Drawing.Point(2, 3)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(791, 106)
        Me.m_InputField.TabIndex = 19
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
        'm_BaustellenNr
        '
        Me.m_BaustellenNr.Location = New System.Drawing.Point(536, 19)
        Me.m_BaustellenNr.Name = "m_BaustellenNr"
        Me.m_BaustellenNr.ReadOnly = True
        Me.m_BaustellenNr.Size = New System.Drawing.Size(163, 20)
        Me.m_BaustellenNr.TabIndex = 5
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
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = My.Resources.Resources.KundenAbladestelle
        Me.pb_symbol.Location = New System.Drawing.Point(2, 0)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(64, 52)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 18
        Me.pb_symbol.TabStop = False
        '
        'm_details
        '
        Me.m_details.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_details.BackgroundImage = My.Resources.Resources.p_MitgliederDetail
        Me.m_details.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_details.ImageKey = "(none)"
        Me.m_details.Location = New System.Drawing.Point(396, 13)
        Me.m_details.Name = "m_details"
        Me.m_details.Size = New System.Drawing.Size(49, 35)
        Me.m_details.TabIndex = 14
        Me.ToolTip2.SetToolTip(Me.m_details, "Kunden Details")
        Me.m_details.UseVisualStyleBackColor = True
        '
        'Kunde_abladestelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Kunde_abladestelle"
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
    Public WithEvents m_details As System.Windows.Forms.Button
    Friend WithEvents m_kundeDetail As System.Windows.Forms.Button
    Friend WithEvents m_kundenName As System.Windows.Forms.TextBox
    Friend WithEvents m_kundenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents m_bautelleDetail As System.Windows.Forms.Button
    Friend WithEvents m_Bauname As System.Windows.Forms.TextBox
    Friend WithEvents m_BaustellenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents m_Nummer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
