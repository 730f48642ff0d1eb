<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListAuswahl_template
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ListAuswahl_template))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.m_QuickSelect = New System.Windows.Forms.TextBox
        Me.m_ColumnSelection = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_btn_close = New System.Windows.Forms.Button
        Me.m_btnClose = New System.Windows.Forms.Button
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
        'm_QuickSelect
        '
        Me.m_QuickSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_QuickSelect.Location = New System.Drawing.Point(173, 12)
        Me.m_QuickSelect.Name = "m_QuickSelect"
        Me.m_QuickSelect.Size = New System.Drawing.Size(551, 20)
        Me.m_QuickSelect.TabIndex = 13
        '
        'm_ColumnSelection
        '
        Me.m_ColumnSelection.FormattingEnabled = True
        Me.m_ColumnSelection.Location = New System.Drawing.Point(7, 11)
        Me.m_ColumnSelection.Name = "m_ColumnSelection"
        Me.m_ColumnSelection.Size = New System.Drawing.Size(160, 21)
        Me.m_ColumnSelection.TabIndex = 14
        '
        'm_btn_close
        '
        Me.m_btn_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btn_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btn_close.ImageKey = "Copy.bmp"
        Me.m_btn_close.ImageList = Me.ImageList1
        Me.m_btn_close.Location = New System.Drawing.Point(617, 418)
        Me.m_btn_close.Name = "m_btn_close"
        Me.m_btn_close.Size = New System.Drawing.Size(46, 35)
        Me.m_btn_close.TabIndex = 12
        Me.m_btn_close.UseVisualStyleBackColor = True
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.ImageList = Me.ImageList1
        Me.m_btnClose.Location = New System.Drawing.Point(678, 418)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 35)
        Me.m_btnClose.TabIndex = 11
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'ListAuswahl_template
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(730, 465)
        Me.Controls.Add(Me.m_ColumnSelection)
        Me.Controls.Add(Me.m_QuickSelect)
        Me.Controls.Add(Me.m_btn_close)
        Me.Controls.Add(Me.m_btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ListAuswahl_template"
        Me.Text = "ListAuswahl"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents m_QuickSelect As System.Windows.Forms.TextBox
    Public WithEvents m_ColumnSelection As System.Windows.Forms.ComboBox
    Public WithEvents m_btn_close As System.Windows.Forms.Button
    Public WithEvents m_btnClose As System.Windows.Forms.Button
End Class
