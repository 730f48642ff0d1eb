<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Systemfields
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Systemfields))
        Me.m_DataGrid = New System.Windows.Forms.DataGridView()
        Me.FilterTableName = New System.Windows.Forms.Button()
        Me.InputBox = New System.Windows.Forms.GroupBox()
        Me.ShowAllFilteredColumns = New System.Windows.Forms.Button()
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ShowAllVisibleColumns = New System.Windows.Forms.Button()
        Me.ResetFilter = New System.Windows.Forms.Button()
        Me.m_Tablename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_Type = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.m_Header = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_SIZE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_DATABIND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_ISVISIBLE = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.m_ISREADONLY = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.m_ISLINKEDWITHTABLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_ISLINKEDWITHCOLUMN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_SORTORDER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_SHOWINFILTER = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.m_FILTERTABLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_FILTERCOLUMN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_FILTERTYPE = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.m_ID_GUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InputBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.InputBox)
        '
        'TLabel2
        '
        Me.TLabel2.Text = "Adminstration System Fields"
        '
        'm_DataGrid
        '
        Me.m_DataGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)),  _
                    System.Windows.Forms.AnchorStyles)
        Me.m_DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.m_Tablename, Me.m_Name, Me.m_Type, Me.m_Header, Me.m_SIZE, Me.m_DATABIND, Me.m_ISVISIBLE, Me.m_ISREADONLY, Me.m_ISLINKEDWITHTABLE, Me.m_ISLINKEDWITHCOLUMN, Me.m_SORTORDER, Me.m_SHOWINFILTER, Me.m_FILTERTABLE, Me.m_FILTERCOLUMN, Me.m_FILTERTYPE, Me.m_ID_GUID})
        Me.m_DataGrid.Location = New System.Drawing.Point(0, 55)
        Me.m_DataGrid.Name = "m_DataGrid"
        Me.m_DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGrid.Size = New System.Drawing.Size(801, 546)
        Me.m_DataGrid.TabIndex = 12
        '
        'FilterTableName
        '
        Me.FilterTableName.ForeColor = System.Drawing.Color.Black
        Me.FilterTableName.Location = New System.Drawing.Point(205, 19)
        Me.FilterTableName.Name = "FilterTableName"
        Me.FilterTableName.Size = New System.Drawing.Size(169, 23)
        Me.FilterTableName.TabIndex = 0
        Me.FilterTableName.Text = "Show Selected Table only "
        Me.FilterTableName.UseVisualStyleBackColor = True
        '
        'InputBox
        '
        Me.InputBox.BackColor = System.Drawing.Color.Transparent
        Me.InputBox.Controls.Add(Me.ShowAllFilteredColumns)
        Me.InputBox.Controls.Add(Me.m_btnClose)
        Me.InputBox.Controls.Add(Me.ShowAllVisibleColumns)
        Me.InputBox.Controls.Add(Me.ResetFilter)
        Me.InputBox.Controls.Add(Me.FilterTableName)
        Me.InputBox.ForeColor = System.Drawing.Color.White
        Me.InputBox.Location = New System.Drawing.Point(3, 7)
        Me.InputBox.Name = "InputBox"
        Me.InputBox.Size = New System.Drawing.Size(795, 52)
        Me.InputBox.TabIndex = 1
        Me.InputBox.TabStop = False
        Me.InputBox.Text = "Filter"
        '
        'ShowAllFilteredColumns
        '
        Me.ShowAllFilteredColumns.ForeColor = System.Drawing.Color.Black
        Me.ShowAllFilteredColumns.Location = New System.Drawing.Point(531, 19)
        Me.ShowAllFilteredColumns.Name = "ShowAllFilteredColumns"
        Me.ShowAllFilteredColumns.Size = New System.Drawing.Size(145, 23)
        Me.ShowAllFilteredColumns.TabIndex = 14
        Me.ShowAllFilteredColumns.Text = "Show all Filtered Columns"
        Me.ShowAllFilteredColumns.UseVisualStyleBackColor = True
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.ImageList = Me.ImageList1
        Me.m_btnClose.Location = New System.Drawing.Point(743, 13)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 35)
        Me.m_btnClose.TabIndex = 13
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
        '
        'ShowAllVisibleColumns
        '
        Me.ShowAllVisibleColumns.ForeColor = System.Drawing.Color.Black
        Me.ShowAllVisibleColumns.Location = New System.Drawing.Point(380, 19)
        Me.ShowAllVisibleColumns.Name = "ShowAllVisibleColumns"
        Me.ShowAllVisibleColumns.Size = New System.Drawing.Size(145, 23)
        Me.ShowAllVisibleColumns.TabIndex = 2
        Me.ShowAllVisibleColumns.Text = "Show all Visible Columns Only"
        Me.ShowAllVisibleColumns.UseVisualStyleBackColor = True
        '
        'ResetFilter
        '
        Me.ResetFilter.ForeColor = System.Drawing.Color.Black
        Me.ResetFilter.Location = New System.Drawing.Point(10, 19)
        Me.ResetFilter.Name = "ResetFilter"
        Me.ResetFilter.Size = New System.Drawing.Size(145, 23)
        Me.ResetFilter.TabIndex = 1
        Me.ResetFilter.Text = "ResetFilter"
        Me.ResetFilter.UseVisualStyleBackColor = True
        '
        'm_Tablename
        '
        Me.m_Tablename.DataPropertyName = "TABLENAME"
        Me.m_Tablename.HeaderText = "Table"
        Me.m_Tablename.Name = "m_Tablename"
        Me.m_Tablename.ReadOnly = True
        Me.m_Tablename.Width = 125
        '
        'm_Name
        '
        Me.m_Name.DataPropertyName = "NAME"
        Me.m_Name.HeaderText = "Column"
        Me.m_Name.Name = "m_Name"
        Me.m_Name.Width = 125
        '
        'm_Type
        '
        Me.m_Type.DataPropertyName = "TYPE"
        Me.m_Type.HeaderText = "Type"
        Me.m_Type.Items.AddRange(New Object() {"TextBox", "ComboBox", "CheckBox", "MultiBox", "FormatTextBox"})
        Me.m_Type.Name = "m_Type"
        '
        'm_Header
        '
        Me.m_Header.DataPropertyName = "HEADER"
        Me.m_Header.HeaderText = "Headername"
        Me.m_Header.Name = "m_Header"
        Me.m_Header.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'm_SIZE
        '
        Me.m_SIZE.DataPropertyName = "SIZE"
        Me.m_SIZE.HeaderText = "Size"
        Me.m_SIZE.Name = "m_SIZE"
        Me.m_SIZE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.m_SIZE.Width = 50
        '
        'm_DATABIND
        '
        Me.m_DATABIND.DataPropertyName = "DATABIND"
        Me.m_DATABIND.HeaderText = "Databind"
        Me.m_DATABIND.Name = "m_DATABIND"
        Me.m_DATABIND.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.m_DATABIND.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'm_ISVISIBLE
        '
        Me.m_ISVISIBLE.DataPropertyName = "ISVISIBLE"
        Me.m_ISVISIBLE.HeaderText = "IsVisible"
        Me.m_ISVISIBLE.Items.AddRange(New Object() {"Y", "N"})
        Me.m_ISVISIBLE.Name = "m_ISVISIBLE"
        '
        'm_ISREADONLY
        '
        Me.m_ISREADONLY.DataPropertyName = "ISREADONLY"
        Me.m_ISREADONLY.HeaderText = "IsReadonly"
        Me.m_ISREADONLY.Items.AddRange(New Object() {"Y", "N"})
        Me.m_ISREADONLY.Name = "m_ISREADONLY"
        '
        'm_ISLINKEDWITHTABLE
        '
        Me.m_ISLINKEDWITHTABLE.DataPropertyName = "ISLINKEDWITHTABLE"
        Me.m_ISLINKEDWITHTABLE.HeaderText = "LinkedtoTable"
        Me.m_ISLINKEDWITHTABLE.Name = "m_ISLINKEDWITHTABLE"
        '
        'm_ISLINKEDWITHCOLUMN
        '
        Me.m_ISLINKEDWITHCOLUMN.DataPropertyName = "ISLINKEDWITHCOLUMN"
        Me.m_ISLINKEDWITHCOLUMN.HeaderText = "LinkedtoColumn"
        Me.m_ISLINKEDWITHCOLUMN.Name = "m_ISLINKEDWITHCOLUMN"
        '
        'm_SORTORDER
        '
        Me.m_SORTORDER.DataPropertyName = "SORTORDER"
        Me.m_SORTORDER.HeaderText = "Sortorder"
        Me.m_SORTORDER.Name = "m_SORTORDER"
        '
        'm_SHOWINFILTER
        '
        Me.m_SHOWINFILTER.DataPropertyName = "SHOWINFILTER"
        Me.m_SHOWINFILTER.HeaderText = "ShowInFilter"
        Me.m_SHOWINFILTER.Items.AddRange(New Object() {"Y", "N"})
        Me.m_SHOWINFILTER.Name = "m_SHOWINFILTER"
        '
        'm_FILTERTABLE
        '
        Me.m_FILTERTABLE.DataPropertyName = "FILTERTABLE"
        Me.m_FILTERTABLE.HeaderText = "Filtertable"
        Me.m_FILTERTABLE.Name = "m_FILTERTABLE"
        '
        'm_FILTERCOLUMN
        '
        Me.m_FILTERCOLUMN.DataPropertyName = "FILTERCOLUMN"
        Me.m_FILTERCOLUMN.HeaderText = "Filtercolumn"
        Me.m_FILTERCOLUMN.Name = "m_FILTERCOLUMN"
        '
        'm_FILTERTYPE
        '
        Me.m_FILTERTYPE.DataPropertyName = "FILTERTYPE"
        Me.m_FILTERTYPE.HeaderText = "Filtertype"
        Me.m_FILTERTYPE.Items.AddRange(New Object() {"Int", "Text", "Date", "List"})
        Me.m_FILTERTYPE.Name = "m_FILTERTYPE"
        Me.m_FILTERTYPE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.m_FILTERTYPE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'm_ID_GUID
        '
        Me.m_ID_GUID.DataPropertyName = "ID_GUID"
        Me.m_ID_GUID.HeaderText = "ID_GUID"
        Me.m_ID_GUID.Name = "m_ID_GUID"
        Me.m_ID_GUID.ReadOnly = True
        '
        'Systemfields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.m_DataGrid)
        Me.Name = "Systemfields"
        Me.Controls.SetChildIndex(Me.m_DataGrid, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.m_DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InputBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m_DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents InputBox As System.Windows.Forms.GroupBox
    Friend WithEvents ShowAllVisibleColumns As System.Windows.Forms.Button
    Friend WithEvents ResetFilter As System.Windows.Forms.Button
    Friend WithEvents FilterTableName As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents ShowAllFilteredColumns As System.Windows.Forms.Button
    Friend WithEvents m_Tablename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_Type As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents m_Header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_SIZE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_DATABIND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_ISVISIBLE As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents m_ISREADONLY As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents m_ISLINKEDWITHTABLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_ISLINKEDWITHCOLUMN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_SORTORDER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_SHOWINFILTER As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents m_FILTERTABLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_FILTERCOLUMN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_FILTERTYPE As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents m_ID_GUID As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
