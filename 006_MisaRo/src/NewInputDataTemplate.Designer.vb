<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewInputDataTemplate
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewInputDataTemplate))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_btnSave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.m_PanelBottom = New System.Windows.Forms.Panel()
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.TLabel2 = New Winscale_CustomControls.TLabel()
        Me.Panel1.SuspendLayout()
        Me.m_PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "AddNew.bmp")
        Me.ImageList1.Images.SetKeyName(1, "btn_beenden.bmp")
        Me.ImageList1.Images.SetKeyName(2, "Computer.bmp")
        Me.ImageList1.Images.SetKeyName(3, "Copy.bmp")
        Me.ImageList1.Images.SetKeyName(4, "Cut.bmp")
        Me.ImageList1.Images.SetKeyName(5, "DBIco.bmp")
        Me.ImageList1.Images.SetKeyName(6, "Delete.bmp")
        Me.ImageList1.Images.SetKeyName(7, "Filter.bmp")
        Me.ImageList1.Images.SetKeyName(8, "FilterAktiv.bmp")
        Me.ImageList1.Images.SetKeyName(9, "InsertHyperlink.bmp")
        Me.ImageList1.Images.SetKeyName(10, "InsertImage.bmp")
        Me.ImageList1.Images.SetKeyName(11, "paste.bmp")
        Me.ImageList1.Images.SetKeyName(12, "print.bmp")
        Me.ImageList1.Images.SetKeyName(13, "RefreshIco.bmp")
        Me.ImageList1.Images.SetKeyName(14, "Save.bmp")
        Me.ImageList1.Images.SetKeyName(15, "search.bmp")
        Me.ImageList1.Images.SetKeyName(16, "SettingsIco.bmp")
        Me.ImageList1.Images.SetKeyName(17, "StatusEye.bmp")
        '
        'm_btnSave
        '
        Me.m_btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnSave.BackgroundImage = My.Resources.Resources.Save1
        Me.m_btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnSave.ImageKey = "(none)"
        Me.m_btnSave.Location = New System.Drawing.Point(11, 13)
        Me.m_btnSave.Name = "m_btnSave"
        Me.m_btnSave.Size = New System.Drawing.Size(45, 40)
        Me.m_btnSave.TabIndex = 99
        Me.ToolTip1.SetToolTip(Me.m_btnSave, "speichern und schliessen")
        Me.m_btnSave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackgroundImage = My.Resources.Resources.Bottom
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.TLabel2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 49)
        Me.Panel1.TabIndex = 11
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.BackgroundImage = My.Resources.Resources.Bottom
        Me.m_PanelBottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_PanelBottom.Controls.Add(Me.m_btnClose)
        Me.m_PanelBottom.Controls.Add(Me.m_btnSave)
        Me.m_PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 381)
        Me.m_PanelBottom.Name = "m_PanelBottom"
        Me.m_PanelBottom.Size = New System.Drawing.Size(743, 62)
        Me.m_PanelBottom.TabIndex = 9
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImage = My.Resources.Resources._Exit
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnClose.ImageKey = "(none)"
        Me.m_btnClose.Location = New System.Drawing.Point(657, 10)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(45, 40)
        Me.m_btnClose.TabIndex = 101
        Me.ToolTip1.SetToolTip(Me.m_btnClose, "speichern und schliessen")
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'TLabel2
        '
        Me.TLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLabel2.Location = New System.Drawing.Point(0, 0)
        Me.TLabel2.Name = "TLabel2"
        Me.TLabel2.Size = New System.Drawing.Size(744, 49)
        Me.TLabel2.TabIndex = 11
        Me.TLabel2.Text = "Caption"
        Me.TLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NewInputDataTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(743, 443)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.m_PanelBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewInputDataTemplate"
        Me.Text = "Eingabe"
        Me.Panel1.ResumeLayout(False)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents m_PanelBottom As System.Windows.Forms.Panel
    Protected WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents TLabel2 As Winscale_CustomControls.TLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents m_btnSave As Button
    Public WithEvents m_btnClose As System.Windows.Forms.Button
End Class
