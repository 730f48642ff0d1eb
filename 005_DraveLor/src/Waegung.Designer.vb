<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Waegung
    Inherits MisaRo.Background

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Waegung))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.m_print = New System.Windows.Forms.Button()
        Me.m_neueWaegung = New System.Windows.Forms.Button()
        Me.BtnHofliste = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Btn_Erstwiegung = New System.Windows.Forms.Button()
        Me.Btn_Zweitwiegung = New System.Windows.Forms.Button()
        Me.Btn_Uebernehmen = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_storno = New System.Windows.Forms.Button()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.btn_storno)
        Me.m_PanelBottom.Controls.Add(Me.BtnHofliste)
        Me.m_PanelBottom.Controls.Add(Me.Btn_Uebernehmen)
        Me.m_PanelBottom.Controls.Add(Me.Btn_Zweitwiegung)
        Me.m_PanelBottom.Controls.Add(Me.Btn_Erstwiegung)
        Me.m_PanelBottom.Controls.Add(Me.m_neueWaegung)
        Me.m_PanelBottom.Controls.Add(Me.m_print)
        Me.m_PanelBottom.Controls.Add(Me.m_btnClose)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.SetChildIndex(Me.PictureBox1, 0)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLabel2.Location = New System.Drawing.Point(0, 0)
        Me.TLabel2.Size = New System.Drawing.Size(801, 49)
        Me.TLabel2.Text = "Wägung"
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImage = My.Resources.Resources._Exit
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnClose.ImageKey = "(none)"
        Me.m_btnClose.Location = New System.Drawing.Point(751, 10)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(47, 41)
        Me.m_btnClose.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.m_btnClose, "Ansicht schliessen")
        Me.m_btnClose.UseVisualStyleBackColor = True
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
        Me.ImageList1.Images.SetKeyName(18, "btn_ok.bmp")
        '
        'm_print
        '
        Me.m_print.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_print.BackgroundImage = My.Resources.Resources.Printer
        Me.m_print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_print.ImageKey = "(none)"
        Me.m_print.Location = New System.Drawing.Point(666, 13)
        Me.m_print.Name = "m_print"
        Me.m_print.Size = New System.Drawing.Size(46, 35)
        Me.m_print.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.m_print, "drucken")
        Me.m_print.UseVisualStyleBackColor = True
        '
        'm_neueWaegung
        '
        Me.m_neueWaegung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_neueWaegung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_neueWaegung.ImageKey = "(Keine)"
        Me.m_neueWaegung.ImageList = Me.ImageList1
        Me.m_neueWaegung.Location = New System.Drawing.Point(510, 13)
        Me.m_neueWaegung.Name = "m_neueWaegung"
        Me.m_neueWaegung.Size = New System.Drawing.Size(84, 35)
        Me.m_neueWaegung.TabIndex = 15
        Me.m_neueWaegung.Text = "Neue Wiegung"
        Me.ToolTip1.SetToolTip(Me.m_neueWaegung, "neue Wägung")
        Me.m_neueWaegung.UseVisualStyleBackColor = True
        '
        'BtnHofliste
        '
        Me.BtnHofliste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnHofliste.BackgroundImage = My.Resources.Resources.hofliste1
        Me.BtnHofliste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnHofliste.ImageKey = "(Keine)"
        Me.BtnHofliste.Location = New System.Drawing.Point(600, 14)
        Me.BtnHofliste.Name = "BtnHofliste"
        Me.BtnHofliste.Size = New System.Drawing.Size(50, 35)
        Me.BtnHofliste.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.BtnHofliste, "Hofliste")
        Me.BtnHofliste.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(920, 558)
        Me.SplitContainer1.SplitterDistance = 390
        Me.SplitContainer1.TabIndex = 10
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Size = New System.Drawing.Size(390, 558)
        Me.SplitContainer2.SplitterDistance = 444
        Me.SplitContainer2.TabIndex = 0
        '
        'Btn_Erstwiegung
        '
        Me.Btn_Erstwiegung.Location = New System.Drawing.Point(28, 14)
        Me.Btn_Erstwiegung.Name = "Btn_Erstwiegung"
        Me.Btn_Erstwiegung.Size = New System.Drawing.Size(101, 35)
        Me.Btn_Erstwiegung.TabIndex = 16
        Me.Btn_Erstwiegung.Text = "Erstwiegung"
        Me.Btn_Erstwiegung.UseVisualStyleBackColor = True
        '
        'Btn_Zweitwiegung
        '
        Me.Btn_Zweitwiegung.Location = New System.Drawing.Point(152, 14)
        Me.Btn_Zweitwiegung.Name = "Btn_Zweitwiegung"
        Me.Btn_Zweitwiegung.Size = New System.Drawing.Size(101, 35)
        Me.Btn_Zweitwiegung.TabIndex = 17
        Me.Btn_Zweitwiegung.Text = "Zweitwiegung"
        Me.Btn_Zweitwiegung.UseVisualStyleBackColor = True
        '
        'Btn_Uebernehmen
        '
        Me.Btn_Uebernehmen.Location = New System.Drawing.Point(274, 14)
        Me.Btn_Uebernehmen.Name = "Btn_Uebernehmen"
        Me.Btn_Uebernehmen.Size = New System.Drawing.Size(108, 35)
        Me.Btn_Uebernehmen.TabIndex = 18
        Me.Btn_Uebernehmen.Text = "Handeingaben übernehmen"
        Me.Btn_Uebernehmen.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.WinScale
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 48)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'btn_storno
        '
        Me.btn_storno.Location = New System.Drawing.Point(396, 13)
        Me.btn_storno.Name = "btn_storno"
        Me.btn_storno.Size = New System.Drawing.Size(108, 35)
        Me.btn_storno.TabIndex = 20
        Me.btn_storno.Text = "Stornieren"
        Me.btn_storno.UseVisualStyleBackColor = True
        Me.btn_storno.Visible = False
        '
        'Waegung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "Waegung"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.SplitContainer1, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents m_print As System.Windows.Forms.Button
    Friend WithEvents m_neueWaegung As System.Windows.Forms.Button
    Friend WithEvents Btn_Uebernehmen As System.Windows.Forms.Button
    Friend WithEvents Btn_Zweitwiegung As System.Windows.Forms.Button
    Friend WithEvents Btn_Erstwiegung As System.Windows.Forms.Button
    Friend WithEvents BtnHofliste As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents btn_storno As System.Windows.Forms.Button
End Class
