Imports Drasania_CustomControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Filter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Filter))
        Me.ui_deleteSelectedRow = New System.Windows.Forms.Button
        Me.ui_delete_all = New System.Windows.Forms.Button
        Me.ui_GridView = New System.Windows.Forms.DataGridView
        Me.ui_GridViewColumnSpalte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ui_GridViewColumnFilter = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ui_GridViewColumnType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ui_GridViewColumnTablename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ui_GridViewColumnColumnname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Headername = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FilterForSystem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.m_Parameterpanel = New System.Windows.Forms.Panel
        Me.ui_accept = New System.Windows.Forms.Button
        Me.ui_close = New System.Windows.Forms.Button
        Me.lbactuallinkedOperator = New System.Windows.Forms.Label
        Me.lblinkedOperator = New System.Windows.Forms.ListBox
        Me.lbactualOperator = New System.Windows.Forms.Label
        Me.OperatorList = New System.Windows.Forms.ListBox
        CType(Me.ui_GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ui_deleteSelectedRow
        '
        Me.ui_deleteSelectedRow.Location = New System.Drawing.Point(95, 319)
        Me.ui_deleteSelectedRow.Name = "ui_deleteSelectedRow"
        Me.ui_deleteSelectedRow.Size = New System.Drawing.Size(75, 23)
        Me.ui_deleteSelectedRow.TabIndex = 12
        Me.ui_deleteSelectedRow.Text = "Feld löschen"
        Me.ui_deleteSelectedRow.UseVisualStyleBackColor = True
        '
        'ui_delete_all
        '
        Me.ui_delete_all.Location = New System.Drawing.Point(13, 319)
        Me.ui_delete_all.Name = "ui_delete_all"
        Me.ui_delete_all.Size = New System.Drawing.Size(75, 23)
        Me.ui_delete_all.TabIndex = 11
        Me.ui_delete_all.Text = "Alle löschen"
        Me.ui_delete_all.UseVisualStyleBackColor = True
        '
        'ui_GridView
        '
        Me.ui_GridView.AllowUserToAddRows = False
        Me.ui_GridView.AllowUserToDeleteRows = False
        Me.ui_GridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ui_GridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ui_GridViewColumnSpalte, Me.ui_GridViewColumnFilter, Me.ui_GridViewColumnType, Me.ui_GridViewColumnTablename, Me.ui_GridViewColumnColumnname, Me.Headername, Me.FilterForSystem})
        Me.ui_GridView.Location = New System.Drawing.Point(10, 12)
        Me.ui_GridView.MultiSelect = False
        Me.ui_GridView.Name = "ui_GridView"
        Me.ui_GridView.ReadOnly = True
        Me.ui_GridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ui_GridView.Size = New System.Drawing.Size(444, 301)
        Me.ui_GridView.TabIndex = 8
        '
        'ui_GridViewColumnSpalte
        '
        Me.ui_GridViewColumnSpalte.HeaderText = "Spalte"
        Me.ui_GridViewColumnSpalte.Name = "ui_GridViewColumnSpalte"
        Me.ui_GridViewColumnSpalte.ReadOnly = True
        Me.ui_GridViewColumnSpalte.Width = 115
        '
        'ui_GridViewColumnFilter
        '
        Me.ui_GridViewColumnFilter.HeaderText = "Filter"
        Me.ui_GridViewColumnFilter.Name = "ui_GridViewColumnFilter"
        Me.ui_GridViewColumnFilter.ReadOnly = True
        Me.ui_GridViewColumnFilter.Width = 285
        '
        'ui_GridViewColumnType
        '
        Me.ui_GridViewColumnType.HeaderText = "Type"
        Me.ui_GridViewColumnType.Name = "ui_GridViewColumnType"
        Me.ui_GridViewColumnType.ReadOnly = True
        Me.ui_GridViewColumnType.Visible = False
        '
        'ui_GridViewColumnTablename
        '
        Me.ui_GridViewColumnTablename.HeaderText = "Tablename"
        Me.ui_GridViewColumnTablename.Name = "ui_GridViewColumnTablename"
        Me.ui_GridViewColumnTablename.ReadOnly = True
        Me.ui_GridViewColumnTablename.Visible = False
        '
        'ui_GridViewColumnColumnname
        '
        Me.ui_GridViewColumnColumnname.HeaderText = "Columnname"
        Me.ui_GridViewColumnColumnname.Name = "ui_GridViewColumnColumnname"
        Me.ui_GridViewColumnColumnname.ReadOnly = True
        Me.ui_GridViewColumnColumnname.Visible = False
        '
        'Headername
        '
        Me.Headername.HeaderText = "Headername"
        Me.Headername.Name = "Headername"
        Me.Headername.ReadOnly = True
        Me.Headername.Visible = False
        '
        'FilterForSystem
        '
        Me.FilterForSystem.HeaderText = "FilterForSystem"
        Me.FilterForSystem.Name = "FilterForSystem"
        Me.FilterForSystem.ReadOnly = True
        Me.FilterForSystem.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(460, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Funktion:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(460, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Suchbegriff:"
        '
        'm_Parameterpanel
        '
        Me.m_Parameterpanel.Location = New System.Drawing.Point(460, 159)
        Me.m_Parameterpanel.Name = "m_Parameterpanel"
        Me.m_Parameterpanel.Size = New System.Drawing.Size(220, 150)
        Me.m_Parameterpanel.TabIndex = 23
        '
        'ui_accept
        '
        Me.ui_accept.Location = New System.Drawing.Point(463, 317)
        Me.ui_accept.Name = "ui_accept"
        Me.ui_accept.Size = New System.Drawing.Size(75, 23)
        Me.ui_accept.TabIndex = 24
        Me.ui_accept.Text = "übernehmen"
        Me.ui_accept.UseVisualStyleBackColor = True
        '
        'ui_close
        '
        Me.ui_close.Location = New System.Drawing.Point(605, 317)
        Me.ui_close.Name = "ui_close"
        Me.ui_close.Size = New System.Drawing.Size(75, 23)
        Me.ui_close.TabIndex = 25
        Me.ui_close.Text = "abbrechen"
        Me.ui_close.UseVisualStyleBackColor = True
        '
        'lbactuallinkedOperator
        '
        Me.lbactuallinkedOperator.AutoSize = True
        Me.lbactuallinkedOperator.Location = New System.Drawing.Point(562, 19)
        Me.lbactuallinkedOperator.Name = "lbactuallinkedOperator"
        Me.lbactuallinkedOperator.Size = New System.Drawing.Size(30, 13)
        Me.lbactuallinkedOperator.TabIndex = 29
        Me.lbactuallinkedOperator.Text = "AND"
        '
        'lblinkedOperator
        '
        Me.lblinkedOperator.FormattingEnabled = True
        Me.lblinkedOperator.Location = New System.Drawing.Point(565, 37)
        Me.lblinkedOperator.Name = "lblinkedOperator"
        Me.lblinkedOperator.Size = New System.Drawing.Size(111, 95)
        Me.lblinkedOperator.TabIndex = 28
        '
        'lbactualOperator
        '
        Me.lbactualOperator.AutoSize = True
        Me.lbactualOperator.Location = New System.Drawing.Point(461, 19)
        Me.lbactualOperator.Name = "lbactualOperator"
        Me.lbactualOperator.Size = New System.Drawing.Size(13, 13)
        Me.lbactualOperator.TabIndex = 27
        Me.lbactualOperator.Text = "="
        '
        'OperatorList
        '
        Me.OperatorList.FormattingEnabled = True
        Me.OperatorList.Location = New System.Drawing.Point(461, 37)
        Me.OperatorList.Name = "OperatorList"
        Me.OperatorList.Size = New System.Drawing.Size(98, 95)
        Me.OperatorList.TabIndex = 26
        '
        'Filter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(688, 351)
        Me.Controls.Add(Me.lbactuallinkedOperator)
        Me.Controls.Add(Me.lblinkedOperator)
        Me.Controls.Add(Me.lbactualOperator)
        Me.Controls.Add(Me.OperatorList)
        Me.Controls.Add(Me.ui_close)
        Me.Controls.Add(Me.ui_accept)
        Me.Controls.Add(Me.m_Parameterpanel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ui_deleteSelectedRow)
        Me.Controls.Add(Me.ui_delete_all)
        Me.Controls.Add(Me.ui_GridView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Filter"
        Me.Text = "Filter"
        Me.TopMost = True
        CType(Me.ui_GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ui_deleteSelectedRow As System.Windows.Forms.Button
    Friend WithEvents ui_delete_all As System.Windows.Forms.Button
    Friend WithEvents ui_GridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents m_Parameterpanel As System.Windows.Forms.Panel
    Friend WithEvents ui_accept As System.Windows.Forms.Button
    Friend WithEvents ui_close As System.Windows.Forms.Button
    Friend WithEvents lbactuallinkedOperator As System.Windows.Forms.Label
    Friend WithEvents lblinkedOperator As System.Windows.Forms.ListBox
    Friend WithEvents lbactualOperator As System.Windows.Forms.Label
    Friend WithEvents OperatorList As System.Windows.Forms.ListBox
    Friend WithEvents ui_GridViewColumnSpalte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ui_GridViewColumnFilter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ui_GridViewColumnType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ui_GridViewColumnTablename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ui_GridViewColumnColumnname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Headername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilterForSystem As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
