<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class User
    Inherits DraveLor_Template.Background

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(User))
        Me.m_DataGrid = New System.Windows.Forms.DataGridView()
        Me.m_btnAddNewLogin = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.m_deleteRow = New System.Windows.Forms.Button()
        Me.m_setpassword = New System.Windows.Forms.Button()
        Me.m_gridcolumn_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_Login = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_Vorname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_Nachname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_pwd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_gridcolumn_UsergruppeText = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_setpassword)
        Me.m_PanelBottom.Controls.Add(Me.m_deleteRow)
        Me.m_PanelBottom.Controls.Add(Me.m_btnClose)
        Me.m_PanelBottom.Controls.Add(Me.m_btnAddNewLogin)
        '
        'TLabel2
        '
        Me.TLabel2.Text = "User"
        '
        'm_DataGrid
        '
        Me.m_DataGrid.AllowUserToAddRows = False
        Me.m_DataGrid.AllowUserToDeleteRows = False
        Me.m_DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.m_gridcolumn_ID, Me.m_gridcolumn_Login, Me.m_gridcolumn_Vorname, Me.m_gridcolumn_Nachname, Me.m_gridcolumn_pwd, Me.m_gridcolumn_UsergruppeText})
        Me.m_DataGrid.Location = New System.Drawing.Point(3, 55)
        Me.m_DataGrid.Name = "m_DataGrid"
        Me.m_DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGrid.Size = New System.Drawing.Size(795, 546)
        Me.m_DataGrid.TabIndex = 12
        '
        'm_btnAddNewLogin
        '
        Me.m_btnAddNewLogin.ImageIndex = 18
        Me.m_btnAddNewLogin.ImageList = Me.ImageList1
        Me.m_btnAddNewLogin.Location = New System.Drawing.Point(17, 14)
        Me.m_btnAddNewLogin.Name = "m_btnAddNewLogin"
        Me.m_btnAddNewLogin.Size = New System.Drawing.Size(46, 35)
        Me.m_btnAddNewLogin.TabIndex = 6
        Me.m_btnAddNewLogin.UseVisualStyleBackColor = True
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
        Me.ImageList1.Images.SetKeyName(19, "security.bmp")
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.ImageList = Me.ImageList1
        Me.m_btnClose.Location = New System.Drawing.Point(740, 14)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 35)
        Me.m_btnClose.TabIndex = 7
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'm_deleteRow
        '
        Me.m_deleteRow.ImageIndex = 6
        Me.m_deleteRow.ImageList = Me.ImageList1
        Me.m_deleteRow.Location = New System.Drawing.Point(235, 14)
        Me.m_deleteRow.Name = "m_deleteRow"
        Me.m_deleteRow.Size = New System.Drawing.Size(46, 35)
        Me.m_deleteRow.TabIndex = 8
        Me.m_deleteRow.UseVisualStyleBackColor = True
        '
        'm_setpassword
        '
        Me.m_setpassword.ImageIndex = 19
        Me.m_setpassword.ImageList = Me.ImageList1
        Me.m_setpassword.Location = New System.Drawing.Point(69, 14)
        Me.m_setpassword.Name = "m_setpassword"
        Me.m_setpassword.Size = New System.Drawing.Size(46, 35)
        Me.m_setpassword.TabIndex = 9
        Me.m_setpassword.UseVisualStyleBackColor = True
        '
        'm_gridcolumn_ID
        '
        Me.m_gridcolumn_ID.DataPropertyName = "ID"
        Me.m_gridcolumn_ID.HeaderText = "ID"
        Me.m_gridcolumn_ID.Name = "m_gridcolumn_ID"
        Me.m_gridcolumn_ID.Width = 50
        '
        'm_gridcolumn_Login
        '
        Me.m_gridcolumn_Login.DataPropertyName = "Login"
        Me.m_gridcolumn_Login.HeaderText = "Login"
        Me.m_gridcolumn_Login.Name = "m_gridcolumn_Login"
        '
        'm_gridcolumn_Vorname
        '
        Me.m_gridcolumn_Vorname.DataPropertyName = "Vorname"
        Me.m_gridcolumn_Vorname.HeaderText = "First  Name"
        Me.m_gridcolumn_Vorname.Name = "m_gridcolumn_Vorname"
        Me.m_gridcolumn_Vorname.Width = 150
        '
        'm_gridcolumn_Nachname
        '
        Me.m_gridcolumn_Nachname.DataPropertyName = "Nachname"
        Me.m_gridcolumn_Nachname.HeaderText = "Last Name"
        Me.m_gridcolumn_Nachname.Name = "m_gridcolumn_Nachname"
        Me.m_gridcolumn_Nachname.Width = 150
        '
        'm_gridcolumn_pwd
        '
        Me.m_gridcolumn_pwd.DataPropertyName = "password"
        Me.m_gridcolumn_pwd.HeaderText = "Password"
        Me.m_gridcolumn_pwd.Name = "m_gridcolumn_pwd"
        Me.m_gridcolumn_pwd.Visible = False
        '
        'm_gridcolumn_UsergruppeText
        '
        Me.m_gridcolumn_UsergruppeText.DataPropertyName = "UsergruppeText"
        Me.m_gridcolumn_UsergruppeText.HeaderText = "Usergroup"
        Me.m_gridcolumn_UsergruppeText.Name = "m_gridcolumn_UsergruppeText"
        Me.m_gridcolumn_UsergruppeText.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.m_gridcolumn_UsergruppeText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.m_gridcolumn_UsergruppeText.Width = 150
        '
        'User
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.m_DataGrid)
        Me.Name = "User"
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.m_DataGrid, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents m_btnAddNewLogin As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents m_deleteRow As System.Windows.Forms.Button
    Friend WithEvents m_setpassword As System.Windows.Forms.Button
    Friend WithEvents m_gridcolumn_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_Login As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_Vorname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_Nachname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_pwd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_gridcolumn_UsergruppeText As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
