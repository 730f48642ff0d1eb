<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transport_Template
    Inherits MisaRo.Background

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Transport_Template))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.m_FilterStr = New System.Windows.Forms.Label()
        Me.m_btnResetFilter = New System.Windows.Forms.Button()
        Me.m_btnOpenFilterDialog = New System.Windows.Forms.Button()
        Me.m_btnCallPrintOptions = New System.Windows.Forms.Button()
        Me.btn_nachbearbeitung = New System.Windows.Forms.Button()
        Me.m_refresh = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.m_FilterButtonPanel = New System.Windows.Forms.Panel()
        Me.m_quickfilterDelete = New System.Windows.Forms.Button()
        Me.m_searchPic = New System.Windows.Forms.PictureBox()
        Me.m_DataGrid = New System.Windows.Forms.DataGridView()
        Me.m_FilterBoxForSystem = New System.Windows.Forms.Label()
        Me.m_sum_endpreis = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.m_sum_nettogewicht = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.TxtEntsorger = New System.Windows.Forms.TextBox()
        Me.TxtSpediteur = New System.Windows.Forms.TextBox()
        Me.TxtMandant = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_RowCount = New System.Windows.Forms.TextBox()
        Me.TLabel1 = New Winscale_CustomControls.TLabel()
        Me.TLabel3 = New Winscale_CustomControls.TLabel()
        Me.m_datum_von = New System.Windows.Forms.DateTimePicker()
        Me.m_datum_bis = New System.Windows.Forms.DateTimePicker()
        Me.m_printresult = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FormatTextbox1 = New Winscale_CustomControls.FormatTextbox(Me.components)
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.m_FilterButtonPanel.SuspendLayout()
        CType(Me.m_searchPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_refresh)
        Me.m_PanelBottom.Controls.Add(Me.btn_nachbearbeitung)
        Me.m_PanelBottom.Controls.Add(Me.m_printresult)
        Me.m_PanelBottom.Controls.Add(Me.m_btnCallPrintOptions)
        Me.m_PanelBottom.Controls.Add(Me.m_datum_bis)
        Me.m_PanelBottom.Controls.Add(Me.m_datum_von)
        Me.m_PanelBottom.Controls.Add(Me.TLabel3)
        Me.m_PanelBottom.Controls.Add(Me.TLabel1)
        Me.m_PanelBottom.Controls.Add(Me.m_btnClose)
        Me.m_PanelBottom.Size = New System.Drawing.Size(887, 62)
        '
        'Panel1
        '
        Me.Panel1.Size = New System.Drawing.Size(887, 49)
        '
        'TLabel2
        '
        Me.TLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLabel2.Location = New System.Drawing.Point(0, 0)
        Me.TLabel2.Size = New System.Drawing.Size(887, 49)
        Me.TLabel2.Text = "Statistik Fremdwiegung"
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImage = My.Resources.Resources._Exit
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.Location = New System.Drawing.Point(836, 16)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 42)
        Me.m_btnClose.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.m_btnClose, "Ansicht schliessen")
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'm_FilterStr
        '
        Me.m_FilterStr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_FilterStr.BackColor = System.Drawing.Color.DarkGray
        Me.m_FilterStr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.m_FilterStr.Location = New System.Drawing.Point(3, 2)
        Me.m_FilterStr.Name = "m_FilterStr"
        Me.m_FilterStr.Size = New System.Drawing.Size(841, 46)
        Me.m_FilterStr.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.m_FilterStr, "Aktiver Filter")
        '
        'm_btnResetFilter
        '
        Me.m_btnResetFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnResetFilter.BackColor = System.Drawing.SystemColors.Control
        Me.m_btnResetFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.m_btnResetFilter.ImageKey = "Filter.bmp"
        Me.m_btnResetFilter.Location = New System.Drawing.Point(846, 0)
        Me.m_btnResetFilter.Name = "m_btnResetFilter"
        Me.m_btnResetFilter.Size = New System.Drawing.Size(34, 26)
        Me.m_btnResetFilter.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.m_btnResetFilter, "Filter löschen")
        Me.m_btnResetFilter.UseVisualStyleBackColor = False
        '
        'm_btnOpenFilterDialog
        '
        Me.m_btnOpenFilterDialog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnOpenFilterDialog.Location = New System.Drawing.Point(846, 25)
        Me.m_btnOpenFilterDialog.Name = "m_btnOpenFilterDialog"
        Me.m_btnOpenFilterDialog.Size = New System.Drawing.Size(34, 23)
        Me.m_btnOpenFilterDialog.TabIndex = 4
        Me.m_btnOpenFilterDialog.Text = "..."
        Me.ToolTip1.SetToolTip(Me.m_btnOpenFilterDialog, "Filterdialog aufrufen")
        Me.m_btnOpenFilterDialog.UseVisualStyleBackColor = True
        '
        'm_btnCallPrintOptions
        '
        Me.m_btnCallPrintOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_btnCallPrintOptions.BackgroundImage = My.Resources.Resources.Printer
        Me.m_btnCallPrintOptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_btnCallPrintOptions.ImageKey = "print.bmp"
        Me.m_btnCallPrintOptions.Location = New System.Drawing.Point(532, 10)
        Me.m_btnCallPrintOptions.Name = "m_btnCallPrintOptions"
        Me.m_btnCallPrintOptions.Size = New System.Drawing.Size(49, 35)
        Me.m_btnCallPrintOptions.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.m_btnCallPrintOptions, "Druckauftrag anstossen")
        Me.m_btnCallPrintOptions.UseVisualStyleBackColor = True
        '
        'btn_nachbearbeitung
        '
        Me.btn_nachbearbeitung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_nachbearbeitung.BackgroundImage = My.Resources.Resources.Zahnraeder
        Me.btn_nachbearbeitung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_nachbearbeitung.ImageKey = "SettingsIco.bmp"
        Me.btn_nachbearbeitung.Location = New System.Drawing.Point(401, 10)
        Me.btn_nachbearbeitung.Name = "btn_nachbearbeitung"
        Me.btn_nachbearbeitung.Size = New System.Drawing.Size(49, 35)
        Me.btn_nachbearbeitung.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btn_nachbearbeitung, "Nachbearbeitung")
        Me.btn_nachbearbeitung.UseVisualStyleBackColor = True
        '
        'm_refresh
        '
        Me.m_refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_refresh.BackgroundImage = My.Resources.Resources.Refresh
        Me.m_refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_refresh.ImageKey = "(none)"
        Me.m_refresh.Location = New System.Drawing.Point(319, 10)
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
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 59)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_FilterButtonPanel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_DataGrid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_FilterBoxForSystem)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_FilterStr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_btnResetFilter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.m_btnOpenFilterDialog)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.FormatTextbox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_sum_endpreis)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_sum_nettogewicht)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtEntsorger)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtSpediteur)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TxtMandant)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_RowCount)
        Me.SplitContainer1.Size = New System.Drawing.Size(886, 550)
        Me.SplitContainer1.SplitterDistance = 431
        Me.SplitContainer1.TabIndex = 12
        '
        'm_FilterButtonPanel
        '
        Me.m_FilterButtonPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_FilterButtonPanel.AutoScroll = True
        Me.m_FilterButtonPanel.BackColor = System.Drawing.Color.Silver
        Me.m_FilterButtonPanel.Controls.Add(Me.m_quickfilterDelete)
        Me.m_FilterButtonPanel.Controls.Add(Me.m_searchPic)
        Me.m_FilterButtonPanel.Location = New System.Drawing.Point(3, 50)
        Me.m_FilterButtonPanel.Name = "m_FilterButtonPanel"
        Me.m_FilterButtonPanel.Size = New System.Drawing.Size(879, 25)
        Me.m_FilterButtonPanel.TabIndex = 7
        '
        'm_quickfilterDelete
        '
        Me.m_quickfilterDelete.BackgroundImage = My.Resources.Resources.Abort
        Me.m_quickfilterDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_quickfilterDelete.Location = New System.Drawing.Point(26, 1)
        Me.m_quickfilterDelete.Name = "m_quickfilterDelete"
        Me.m_quickfilterDelete.Size = New System.Drawing.Size(21, 23)
        Me.m_quickfilterDelete.TabIndex = 3
        Me.m_quickfilterDelete.UseVisualStyleBackColor = True
        '
        'm_searchPic
        '
        Me.m_searchPic.BackgroundImage = My.Resources.Resources.png_search
        Me.m_searchPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_searchPic.Location = New System.Drawing.Point(7, 2)
        Me.m_searchPic.Name = "m_searchPic"
        Me.m_searchPic.Size = New System.Drawing.Size(21, 20)
        Me.m_searchPic.TabIndex = 2
        Me.m_searchPic.TabStop = False
        '
        'm_DataGrid
        '
        Me.m_DataGrid.AllowUserToAddRows = False
        Me.m_DataGrid.AllowUserToDeleteRows = False
        Me.m_DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGrid.Location = New System.Drawing.Point(3, 78)
        Me.m_DataGrid.Name = "m_DataGrid"
        Me.m_DataGrid.ReadOnly = True
        Me.m_DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGrid.Size = New System.Drawing.Size(879, 348)
        Me.m_DataGrid.TabIndex = 0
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
        'm_sum_endpreis
        '
        Me.m_sum_endpreis.Location = New System.Drawing.Point(553, 7)
        Me.m_sum_endpreis.Name = "m_sum_endpreis"
        Me.m_sum_endpreis.SetFormat = "default"
        Me.m_sum_endpreis.Size = New System.Drawing.Size(100, 20)
        Me.m_sum_endpreis.TabIndex = 24
        Me.m_sum_endpreis.tbValue = 0
        Me.m_sum_endpreis.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(458, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Summe Endpreis:"
        '
        'm_sum_nettogewicht
        '
        Me.m_sum_nettogewicht.Location = New System.Drawing.Point(776, 7)
        Me.m_sum_nettogewicht.Name = "m_sum_nettogewicht"
        Me.m_sum_nettogewicht.SetFormat = "default"
        Me.m_sum_nettogewicht.Size = New System.Drawing.Size(94, 20)
        Me.m_sum_nettogewicht.TabIndex = 22
        Me.m_sum_nettogewicht.tbValue = 0
        Me.m_sum_nettogewicht.Text = "0"
        '
        'TxtEntsorger
        '
        Me.TxtEntsorger.Location = New System.Drawing.Point(317, 55)
        Me.TxtEntsorger.Name = "TxtEntsorger"
        Me.TxtEntsorger.Size = New System.Drawing.Size(134, 20)
        Me.TxtEntsorger.TabIndex = 6
        '
        'TxtSpediteur
        '
        Me.TxtSpediteur.Location = New System.Drawing.Point(163, 55)
        Me.TxtSpediteur.Name = "TxtSpediteur"
        Me.TxtSpediteur.Size = New System.Drawing.Size(134, 20)
        Me.TxtSpediteur.TabIndex = 5
        '
        'TxtMandant
        '
        Me.TxtMandant.Location = New System.Drawing.Point(13, 55)
        Me.TxtMandant.Name = "TxtMandant"
        Me.TxtMandant.Size = New System.Drawing.Size(134, 20)
        Me.TxtMandant.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(314, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Entsorger:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Spediteur:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Mandant:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(659, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Summe Nettogewicht:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Anzahl:"
        '
        'm_RowCount
        '
        Me.m_RowCount.Location = New System.Drawing.Point(58, 7)
        Me.m_RowCount.Name = "m_RowCount"
        Me.m_RowCount.Size = New System.Drawing.Size(59, 20)
        Me.m_RowCount.TabIndex = 1
        '
        'TLabel1
        '
        Me.TLabel1.AutoSize = True
        Me.TLabel1.ForeColor = System.Drawing.Color.White
        Me.TLabel1.Location = New System.Drawing.Point(15, 9)
        Me.TLabel1.Name = "TLabel1"
        Me.TLabel1.Size = New System.Drawing.Size(62, 13)
        Me.TLabel1.TabIndex = 3
        Me.TLabel1.Text = "Datum von:"
        Me.TLabel1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TLabel3
        '
        Me.TLabel3.AutoSize = True
        Me.TLabel3.ForeColor = System.Drawing.Color.White
        Me.TLabel3.Location = New System.Drawing.Point(162, 9)
        Me.TLabel3.Name = "TLabel3"
        Me.TLabel3.Size = New System.Drawing.Size(57, 13)
        Me.TLabel3.TabIndex = 4
        Me.TLabel3.Text = "Datum bis:"
        '
        'm_datum_von
        '
        Me.m_datum_von.CustomFormat = "dd.MM.yyyy"
        Me.m_datum_von.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.m_datum_von.Location = New System.Drawing.Point(18, 25)
        Me.m_datum_von.Name = "m_datum_von"
        Me.m_datum_von.Size = New System.Drawing.Size(101, 20)
        Me.m_datum_von.TabIndex = 11
        '
        'm_datum_bis
        '
        Me.m_datum_bis.CustomFormat = "dd.MM.yyyy"
        Me.m_datum_bis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.m_datum_bis.Location = New System.Drawing.Point(165, 25)
        Me.m_datum_bis.Name = "m_datum_bis"
        Me.m_datum_bis.Size = New System.Drawing.Size(101, 20)
        Me.m_datum_bis.TabIndex = 12
        '
        'm_printresult
        '
        Me.m_printresult.Location = New System.Drawing.Point(587, 9)
        Me.m_printresult.Name = "m_printresult"
        Me.m_printresult.Size = New System.Drawing.Size(38, 20)
        Me.m_printresult.TabIndex = 13
        Me.m_printresult.Text = "4"
        Me.m_printresult.Visible = False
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(139, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Summe Stück:"
        '
        'FormatTextbox1
        '
        Me.FormatTextbox1.Location = New System.Drawing.Point(215, 7)
        Me.FormatTextbox1.Name = "FormatTextbox1"
        Me.FormatTextbox1.SetFormat = "default"
        Me.FormatTextbox1.Size = New System.Drawing.Size(63, 20)
        Me.FormatTextbox1.TabIndex = 26
        Me.FormatTextbox1.tbValue = 0
        Me.FormatTextbox1.Text = "0"
        '
        'Transport_Template
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "Transport_Template"
        Me.Size = New System.Drawing.Size(887, 669)
        Me.Controls.SetChildIndex(Me.SplitContainer1, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.m_PanelBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.m_FilterButtonPanel.ResumeLayout(False)
        CType(Me.m_searchPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Protected WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents m_FilterBoxForSystem As System.Windows.Forms.Label
    Friend WithEvents m_btnResetFilter As System.Windows.Forms.Button
    Friend WithEvents m_btnOpenFilterDialog As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TLabel3 As Winscale_CustomControls.TLabel
    Friend WithEvents TLabel1 As Winscale_CustomControls.TLabel
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TxtEntsorger As System.Windows.Forms.TextBox
    Public WithEvents TxtSpediteur As System.Windows.Forms.TextBox
    Public WithEvents TxtMandant As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents btn_nachbearbeitung As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents m_quickfilterDelete As System.Windows.Forms.Button
    Friend WithEvents m_searchPic As System.Windows.Forms.PictureBox
    Public WithEvents m_btnClose As System.Windows.Forms.Button
    Public WithEvents m_btnCallPrintOptions As System.Windows.Forms.Button
    Public WithEvents m_refresh As System.Windows.Forms.Button
    Public WithEvents m_RowCount As System.Windows.Forms.TextBox
    Public WithEvents m_datum_von As System.Windows.Forms.DateTimePicker
    Public WithEvents m_datum_bis As System.Windows.Forms.DateTimePicker
    Public WithEvents m_printresult As System.Windows.Forms.TextBox
    Public WithEvents m_FilterStr As System.Windows.Forms.Label
    Public WithEvents m_DataGrid As System.Windows.Forms.DataGridView
    Public WithEvents m_FilterButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents m_sum_nettogewicht As Winscale_CustomControls.FormatTextbox
    Friend WithEvents m_sum_endpreis As Winscale_CustomControls.FormatTextbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FormatTextbox1 As Winscale_CustomControls.FormatTextbox
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
