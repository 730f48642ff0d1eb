Imports Winscale_CustomControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class template
    Inherits DraveLor.Background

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(template))
        Me.m_DataGrid = New System.Windows.Forms.DataGridView
        Me.m_FilterStr = New System.Windows.Forms.Label
        Me.m_btnOpenFilterDialog = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_btnResetFilter = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.m_btnCopy = New System.Windows.Forms.Button
        Me.m_btnAddnewRow = New System.Windows.Forms.Button
        Me.m_btnRowDelete = New System.Windows.Forms.Button
        Me.m_btnCancel = New System.Windows.Forms.Button
        Me.m_btnCallPrintOptions = New System.Windows.Forms.Button
        Me.m_refresh = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.m_FilterBoxForSystem = New System.Windows.Forms.Label
        Me.m_printresult = New System.Windows.Forms.TextBox
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_refresh)
        Me.m_PanelBottom.Controls.Add(Me.m_printresult)
        Me.m_PanelBottom.Controls.Add(Me.m_btnCancel)
        Me.m_PanelBottom.Controls.Add(Me.m_btnAddnewRow)
        Me.m_PanelBottom.Controls.Add(Me.m_btnCallPrintOptions)
        Me.m_PanelBottom.Controls.Add(Me.m_btnRowDelete)
        Me.m_PanelBottom.Controls.Add(Me.m_btnCopy)
        '
        'TLabel2
        '
        Me.TLabel2.Location = New System.Drawing.Point(56, 9)
        Me.TLabel2.Size = New System.Drawing.Size(684, 33)
        '
        'm_DataGrid
        '
        Me.m_DataGrid.AllowUserToAddRows = False
        Me.m_DataGrid.AllowUserToDeleteRows = False
        Me.m_DataGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.m_DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGrid.Location = New System.Drawing.Point(3, 51)
        Me.m_DataGrid.Name = "m_DataGrid"
        Me.m_DataGrid.ReadOnly = True
        Me.m_DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGrid.Size = New System.Drawing.Size(793, 268)
        Me.m_DataGrid.TabIndex = 0
        '
        'm_FilterStr
        '
        Me.m_FilterStr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_FilterStr.BackColor = System.Drawing.Color.DarkGray
        Me.m_FilterStr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m_FilterStr.Location = New System.Drawing.Point(3, 2)
        Me.m_FilterStr.Name = "m_FilterStr"
        Me.m_FilterStr.Size = New System.Drawing.Size(751, 46)
        Me.m_FilterStr.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.m_FilterStr, "Aktiver Filter")
        '
        'm_btnOpenFilterDialog
        '
        Me.m_btnOpenFilterDialog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnOpenFilterDialog.Location = New System.Drawing.Point(760, 25)
        Me.m_btnOpenFilterDialog.Name = "m_btnOpenFilterDialog"
        Me.m_btnOpenFilterDialog.Size = New System.Drawing.Size(34, 23)
        Me.m_btnOpenFilterDialog.TabIndex = 4
        Me.m_btnOpenFilterDialog.Text = "..."
        Me.ToolTip1.SetToolTip(Me.m_btnOpenFilterDialog, "Filterdialog aufrufen")
        Me.m_btnOpenFilterDialog.UseVisualStyleBackColor = True
        '
        'm_btnResetFilter
        '
        Me.m_btnResetFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnResetFilter.BackColor = System.Drawing.SystemColors.Control
        Me.m_btnResetFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.m_btnResetFilter.ImageKey = "Filter.bmp"
        Me.m_btnResetFilter.ImageList = Me.ImageList1
        Me.m_btnResetFilter.Location = New System.Drawing.Point(760, 0)
        Me.m_btnResetFilter.Name = "m_btnResetFilter"
        Me.m_btnResetFilter.Size = New System.Drawing.Size(34, 26)
        Me.m_btnResetFilter.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.m_btnResetFilter, "Filter löschen")
        Me.m_btnResetFilter.UseVisualStyleBackColor = False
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
        'm_btnCopy
        '
        Me.m_btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_btnCopy.ImageKey = "Copy.bmp"
        Me.m_btnCopy.ImageList = Me.ImageList1
        Me.m_btnCopy.Location = New System.Drawing.Point(72, 13)
        Me.m_btnCopy.Name = "m_btnCopy"
        Me.m_btnCopy.Size = New System.Drawing.Size(48, 35)
        Me.m_btnCopy.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.m_btnCopy, "markierte Zeile kopieren")
        Me.m_btnCopy.UseVisualStyleBackColor = True
        Me.m_btnCopy.Visible = False
        '
        'm_btnAddnewRow
        '
        Me.m_btnAddnewRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnAddnewRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_btnAddnewRow.ImageKey = "AddNew.bmp"
        Me.m_btnAddnewRow.ImageList = Me.ImageList1
        Me.m_btnAddnewRow.Location = New System.Drawing.Point(18, 13)
        Me.m_btnAddnewRow.Name = "m_btnAddnewRow"
        Me.m_btnAddnewRow.Size = New System.Drawing.Size(48, 35)
        Me.m_btnAddnewRow.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.m_btnAddnewRow, "Neuen Datensatz anlegen")
        Me.m_btnAddnewRow.UseVisualStyleBackColor = True
        Me.m_btnAddnewRow.Visible = False
        '
        'm_btnRowDelete
        '
        Me.m_btnRowDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnRowDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m_btnRowDelete.ImageKey = "Delete.bmp"
        Me.m_btnRowDelete.ImageList = Me.ImageList1
        Me.m_btnRowDelete.Location = New System.Drawing.Point(126, 13)
        Me.m_btnRowDelete.Name = "m_btnRowDelete"
        Me.m_btnRowDelete.Size = New System.Drawing.Size(48, 35)
        Me.m_btnRowDelete.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.m_btnRowDelete, "markierte Zeile löschen")
        Me.m_btnRowDelete.UseVisualStyleBackColor = True
        Me.m_btnRowDelete.Visible = False
        '
        'm_btnCancel
        '
        Me.m_btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnCancel.ImageKey = "btn_beenden.bmp"
        Me.m_btnCancel.ImageList = Me.ImageList1
        Me.m_btnCancel.Location = New System.Drawing.Point(740, 13)
        Me.m_btnCancel.Name = "m_btnCancel"
        Me.m_btnCancel.Size = New System.Drawing.Size(46, 35)
        Me.m_btnCancel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.m_btnCancel, "Ansicht schliessen")
        Me.m_btnCancel.UseVisualStyleBackColor = True
        '
        'm_btnCallPrintOptions
        '
        Me.m_btnCallPrintOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnCallPrintOptions.ImageKey = "print.bmp"
        Me.m_btnCallPrintOptions.ImageList = Me.ImageList1
        Me.m_btnCallPrintOptions.Location = New System.Drawing.Point(203, 13)
        Me.m_btnCallPrintOptions.Name = "m_btnCallPrintOptions"
        Me.m_btnCallPrintOptions.Size = New System.Drawing.Size(49, 35)
        Me.m_btnCallPrintOptions.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.m_btnCallPrintOptions, "Druckauftrag anstossen")
        Me.m_btnCallPrintOptions.UseVisualStyleBackColor = True
        '
        'm_refresh
        '
        Me.m_refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_refresh.ImageKey = "RefreshIco.bmp"
        Me.m_refresh.ImageList = Me.ImageList1
        Me.m_refresh.Location = New System.Drawing.Point(314, 13)
        Me.m_refresh.Name = "m_refresh"
        Me.m_refresh.Size = New System.Drawing.Size(49, 35)
        Me.m_refresh.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.m_refresh, "Daten aktualisieren")
        Me.m_refresh.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(-1, 51)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_FilterBoxForSystem)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_FilterStr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_btnResetFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_DataGrid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_btnOpenFilterDialog)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 550)
        Me.SplitContainer1.SplitterDistance = 326
        Me.SplitContainer1.TabIndex = 9
        '
        'm_FilterBoxForSystem
        '
        Me.m_FilterBoxForSystem.AutoSize = True
        Me.m_FilterBoxForSystem.Location = New System.Drawing.Point(681, 25)
        Me.m_FilterBoxForSystem.Name = "m_FilterBoxForSystem"
        Me.m_FilterBoxForSystem.Size = New System.Drawing.Size(39, 13)
        Me.m_FilterBoxForSystem.TabIndex = 5
        Me.m_FilterBoxForSystem.Text = "Label1"
        Me.m_FilterBoxForSystem.Visible = False
        '
        'm_printresult
        '
        Me.m_printresult.Location = New System.Drawing.Point(258, 13)
        Me.m_printresult.Name = "m_printresult"
        Me.m_printresult.Size = New System.Drawing.Size(38, 20)
        Me.m_printresult.TabIndex = 10
        Me.m_printresult.Text = "4"
        Me.m_printresult.Visible = False
        '
        'template
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.SplitContainer1)
        Me.DoubleBuffered = True
        Me.Name = "template"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.SplitContainer1, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.m_PanelBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_btnResetFilter As System.Windows.Forms.Button
    Friend WithEvents m_FilterStr As System.Windows.Forms.Label
    Friend WithEvents m_btnOpenFilterDialog As System.Windows.Forms.Button
    Friend WithEvents m_btnCallPrintOptions As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents m_btnCopy As System.Windows.Forms.Button
    Friend WithEvents m_btnAddnewRow As System.Windows.Forms.Button
    Friend WithEvents m_btnRowDelete As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Protected WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents m_FilterBoxForSystem As System.Windows.Forms.Label
    Friend WithEvents m_printresult As System.Windows.Forms.TextBox
    Friend WithEvents m_refresh As System.Windows.Forms.Button
    Friend WithEvents m_btnCancel As System.Windows.Forms.Button
    Friend WithEvents m_DataGrid As DataGridView
End Class
