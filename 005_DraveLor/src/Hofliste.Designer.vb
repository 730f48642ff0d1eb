<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hofliste
    Inherits MisaRo.BackgroundForm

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
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hofliste))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_deleteRowEntry = New System.Windows.Forms.Button()
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.m_refresh = New System.Windows.Forms.Button()
        Me.btn_bestaetigen = New System.Windows.Forms.Button()
        Me.m_DataGrid = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.m_FilterButtonPanel = New System.Windows.Forms.Panel()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_FilterButtonPanel)
        Me.m_PanelBottom.Controls.Add(Me.btn_bestaetigen)
        Me.m_PanelBottom.Controls.Add(Me.m_refresh)
        Me.m_PanelBottom.Controls.Add(Me.m_deleteRowEntry)
        Me.m_PanelBottom.Controls.Add(Me.m_btnClose)
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 575)
        Me.m_PanelBottom.Size = New System.Drawing.Size(810, 62)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(810, 49)
        Me.Panel1.Controls.SetChildIndex(Me.PictureBox1, 0)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLabel2.Location = New System.Drawing.Point(24, 9)
        Me.TLabel2.Size = New System.Drawing.Size(753, 33)
        Me.TLabel2.Text = "Hofliste"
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
        Me.ImageList1.Images.SetKeyName(18, "minus.bmp")
        Me.ImageList1.Images.SetKeyName(19, "plus.bmp")
        Me.ImageList1.Images.SetKeyName(20, "ti_waegung_buchen.bmp")
        Me.ImageList1.Images.SetKeyName(21, "ti_Rechnung.bmp")
        '
        'm_deleteRowEntry
        '
        Me.m_deleteRowEntry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_deleteRowEntry.BackgroundImage = Global.DraveLor.My.Resources.Resources.Abbrechen
        Me.m_deleteRowEntry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_deleteRowEntry.ImageKey = "plus.bmp"
        Me.m_deleteRowEntry.Location = New System.Drawing.Point(119, 12)
        Me.m_deleteRowEntry.Name = "m_deleteRowEntry"
        Me.m_deleteRowEntry.Size = New System.Drawing.Size(49, 35)
        Me.m_deleteRowEntry.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.m_deleteRowEntry, "Aktuellen Datensatz aus Liste entfernen")
        Me.m_deleteRowEntry.UseVisualStyleBackColor = True
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImage = Global.DraveLor.My.Resources.Resources._Exit
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.Location = New System.Drawing.Point(754, 11)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(49, 44)
        Me.m_btnClose.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.m_btnClose, "Ansicht schliessen")
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'm_refresh
        '
        Me.m_refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_refresh.BackgroundImage = Global.DraveLor.My.Resources.Resources.Refresh
        Me.m_refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_refresh.ImageKey = "RefreshIco.bmp"
        Me.m_refresh.Location = New System.Drawing.Point(335, 15)
        Me.m_refresh.Name = "m_refresh"
        Me.m_refresh.Size = New System.Drawing.Size(49, 35)
        Me.m_refresh.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.m_refresh, "aktualisiere Daten")
        Me.m_refresh.UseVisualStyleBackColor = True
        '
        'btn_bestaetigen
        '
        Me.btn_bestaetigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_bestaetigen.BackgroundImage = Global.DraveLor.My.Resources.Resources.bestaetigen
        Me.btn_bestaetigen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_bestaetigen.ImageKey = "plus.bmp"
        Me.btn_bestaetigen.Location = New System.Drawing.Point(390, 15)
        Me.btn_bestaetigen.Name = "btn_bestaetigen"
        Me.btn_bestaetigen.Size = New System.Drawing.Size(49, 35)
        Me.btn_bestaetigen.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.btn_bestaetigen, "Aktuellen Datensatz in Wiegemaske übernehmen")
        Me.btn_bestaetigen.UseVisualStyleBackColor = True
        '
        'm_DataGrid
        '
        Me.m_DataGrid.AllowUserToAddRows = False
        Me.m_DataGrid.AllowUserToDeleteRows = False
        Me.m_DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_DataGrid.Location = New System.Drawing.Point(0, 49)
        Me.m_DataGrid.MultiSelect = False
        Me.m_DataGrid.Name = "m_DataGrid"
        Me.m_DataGrid.ReadOnly = True
        Me.m_DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGrid.Size = New System.Drawing.Size(810, 526)
        Me.m_DataGrid.TabIndex = 13
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = Global.DraveLor.My.Resources.Resources.hofliste1
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(13, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 50)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'm_FilterButtonPanel
        '
        Me.m_FilterButtonPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_FilterButtonPanel.AutoScroll = True
        Me.m_FilterButtonPanel.BackColor = System.Drawing.Color.Silver
        Me.m_FilterButtonPanel.Location = New System.Drawing.Point(5, 33)
        Me.m_FilterButtonPanel.Name = "m_FilterButtonPanel"
        Me.m_FilterButtonPanel.Size = New System.Drawing.Size(793, 29)
        Me.m_FilterButtonPanel.TabIndex = 14
        Me.m_FilterButtonPanel.Visible = False
        '
        'Hofliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 637)
        Me.Controls.Add(Me.m_DataGrid)
        Me.Name = "Hofliste"
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.m_DataGrid, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents m_deleteRowEntry As System.Windows.Forms.Button
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents m_DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents m_refresh As System.Windows.Forms.Button
    Friend WithEvents btn_bestaetigen As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents m_FilterButtonPanel As System.Windows.Forms.Panel
End Class
