<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Usergroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Usergroups))
        Me.m_datagrid = New System.Windows.Forms.DataGridView()
        Me.m_gridcolumn_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_Mask = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.m_btnRemovePermission = New System.Windows.Forms.Button()
        Me.m_btnAddPermission = New System.Windows.Forms.Button()
        Me.m_list_actions = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.m_list_granted_Actions = New System.Windows.Forms.ListBox()
        Me.m_deleteRow = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.m_btnAddNewLogin = New System.Windows.Forms.Button()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.m_datagrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_deleteRow)
        Me.m_PanelBottom.Controls.Add(Me.m_btnClose)
        Me.m_PanelBottom.Controls.Add(Me.m_btnAddNewLogin)
        '
        'TLabel2
        '
        Me.TLabel2.Text = "Usergroups"
        '
        'm_datagrid
        '
        Me.m_datagrid.AllowUserToAddRows = False
        Me.m_datagrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_datagrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_datagrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.m_gridcolumn_ID, Me.m_gridcolumn_Name, Me.m_gridcolumn_Mask})
        Me.m_datagrid.Location = New System.Drawing.Point(3, 55)
        Me.m_datagrid.Name = "m_datagrid"
        Me.m_datagrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_datagrid.Size = New System.Drawing.Size(795, 356)
        Me.m_datagrid.TabIndex = 18
        '
        'm_gridcolumn_ID
        '
        Me.m_gridcolumn_ID.DataPropertyName = "ID"
        Me.m_gridcolumn_ID.HeaderText = "ID"
        Me.m_gridcolumn_ID.Name = "m_gridcolumn_ID"
        Me.m_gridcolumn_ID.Width = 75
        '
        'm_gridcolumn_Name
        '
        Me.m_gridcolumn_Name.DataPropertyName = "Name"
        Me.m_gridcolumn_Name.HeaderText = "Name"
        Me.m_gridcolumn_Name.Name = "m_gridcolumn_Name"
        Me.m_gridcolumn_Name.Width = 200
        '
        'm_gridcolumn_Mask
        '
        Me.m_gridcolumn_Mask.DataPropertyName = "Mask"
        Me.m_gridcolumn_Mask.HeaderText = "Mask"
        Me.m_gridcolumn_Mask.Name = "m_gridcolumn_Mask"
        Me.m_gridcolumn_Mask.Width = 1000
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.m_btnRemovePermission)
        Me.GroupBox1.Controls.Add(Me.m_btnAddPermission)
        Me.GroupBox1.Controls.Add(Me.m_list_actions)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.m_list_granted_Actions)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 417)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(445, 164)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        '
        'm_btnRemovePermission
        '
        Me.m_btnRemovePermission.Location = New System.Drawing.Point(189, 94)
        Me.m_btnRemovePermission.Name = "m_btnRemovePermission"
        Me.m_btnRemovePermission.Size = New System.Drawing.Size(33, 23)
        Me.m_btnRemovePermission.TabIndex = 18
        Me.m_btnRemovePermission.Text = "<"
        Me.m_btnRemovePermission.UseVisualStyleBackColor = True
        '
        'm_btnAddPermission
        '
        Me.m_btnAddPermission.Location = New System.Drawing.Point(189, 72)
        Me.m_btnAddPermission.Name = "m_btnAddPermission"
        Me.m_btnAddPermission.Size = New System.Drawing.Size(33, 23)
        Me.m_btnAddPermission.TabIndex = 17
        Me.m_btnAddPermission.Text = ">"
        Me.m_btnAddPermission.UseVisualStyleBackColor = True
        '
        'm_list_actions
        '
        Me.m_list_actions.FormattingEnabled = True
        Me.m_list_actions.Location = New System.Drawing.Point(6, 37)
        Me.m_list_actions.Name = "m_list_actions"
        Me.m_list_actions.Size = New System.Drawing.Size(177, 121)
        Me.m_list_actions.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(232, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Assigned User Rights:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Not Assigned User Rights:"
        '
        'm_list_granted_Actions
        '
        Me.m_list_granted_Actions.FormattingEnabled = True
        Me.m_list_granted_Actions.Location = New System.Drawing.Point(235, 37)
        Me.m_list_granted_Actions.Name = "m_list_granted_Actions"
        Me.m_list_granted_Actions.Size = New System.Drawing.Size(191, 121)
        Me.m_list_granted_Actions.TabIndex = 11
        '
        'm_deleteRow
        '
        Me.m_deleteRow.ImageIndex = 6
        Me.m_deleteRow.ImageList = Me.ImageList1
        Me.m_deleteRow.Location = New System.Drawing.Point(73, 14)
        Me.m_deleteRow.Name = "m_deleteRow"
        Me.m_deleteRow.Size = New System.Drawing.Size(46, 35)
        Me.m_deleteRow.TabIndex = 11
        Me.m_deleteRow.UseVisualStyleBackColor = True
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
        Me.ImageList1.Images.SetKeyName(18, "TI_User_gross.bmp")
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.ImageList = Me.ImageList1
        Me.m_btnClose.Location = New System.Drawing.Point(739, 14)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 35)
        Me.m_btnClose.TabIndex = 10
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'm_btnAddNewLogin
        '
        Me.m_btnAddNewLogin.ImageIndex = 18
        Me.m_btnAddNewLogin.ImageList = Me.ImageList1
        Me.m_btnAddNewLogin.Location = New System.Drawing.Point(12, 14)
        Me.m_btnAddNewLogin.Name = "m_btnAddNewLogin"
        Me.m_btnAddNewLogin.Size = New System.Drawing.Size(46, 35)
        Me.m_btnAddNewLogin.TabIndex = 9
        Me.m_btnAddNewLogin.UseVisualStyleBackColor = True
        '
        'Usergroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.m_datagrid)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Usergroups"
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.m_datagrid, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.m_datagrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_datagrid As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents m_btnRemovePermission As System.Windows.Forms.Button
    Friend WithEvents m_btnAddPermission As System.Windows.Forms.Button
    Friend WithEvents m_list_actions As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m_list_granted_Actions As System.Windows.Forms.ListBox
    Friend WithEvents m_deleteRow As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents m_btnAddNewLogin As System.Windows.Forms.Button
    Friend WithEvents m_gridcolumn_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_Mask As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
