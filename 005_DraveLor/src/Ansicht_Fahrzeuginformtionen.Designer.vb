<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ansicht_Fahrzeuginformtionen
    Inherits MisaRo.NewInputDataTemplate


    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.pb_symbol = New System.Windows.Forms.PictureBox
        Me.m_Grid = New System.Windows.Forms.DataGridView
        Me.m_InputField = New System.Windows.Forms.GroupBox
        Me.m_NächstesDatum = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.m_anmerkung = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_Kennzeichen = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.m_row_new = New System.Windows.Forms.Button
        Me.m_row_delete = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_refreshGrid = New System.Windows.Forms.Button
        Me.m_edit_row = New System.Windows.Forms.Button
        Me.ID_GUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uhrzeit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Kennzeichen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gewicht = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Alibidatum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AlibiNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_InputField.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.m_edit_row)
        Me.m_PanelBottom.Controls.Add(Me.m_refreshGrid)
        Me.m_PanelBottom.Controls.Add(Me.m_row_delete)
        Me.m_PanelBottom.Controls.Add(Me.m_row_new)
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 474)
        Me.m_PanelBottom.Size = New System.Drawing.Size(591, 62)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_row_new, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_row_delete, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_refreshGrid, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_edit_row, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnClose, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnSave, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(591, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(591, 49)
        Me.TLabel2.Text = "Fahrzeuginformationen"
        '
        'm_btnSave
        '
        Me.m_btnSave.Visible = False
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(525, 13)
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.MuldenLKW
        Me.pb_symbol.Location = New System.Drawing.Point(5, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(50, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'm_Grid
        '
        Me.m_Grid.AllowUserToAddRows = False
        Me.m_Grid.AllowUserToDeleteRows = False
        Me.m_Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_GUID, Me.ID, Me.Uhrzeit, Me.Kennzeichen, Me.Datum, Me.Gewicht, Me.Alibidatum, Me.AlibiNr})
        Me.m_Grid.Location = New System.Drawing.Point(5, 187)
        Me.m_Grid.MultiSelect = False
        Me.m_Grid.Name = "m_Grid"
        Me.m_Grid.ReadOnly = True
        Me.m_Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_Grid.Size = New System.Drawing.Size(582, 282)
        Me.m_Grid.TabIndex = 26
        '
        'm_InputField
        '
        Me.m_InputField.Controls.Add(Me.m_NächstesDatum)
        Me.m_InputField.Controls.Add(Me.Label4)
        Me.m_InputField.Controls.Add(Me.m_anmerkung)
        Me.m_InputField.Controls.Add(Me.Label2)
        Me.m_InputField.Controls.Add(Me.m_Kennzeichen)
        Me.m_InputField.Controls.Add(Me.Label22)
        Me.m_InputField.Location = New System.Drawing.Point(5, 45)
        Me.m_InputField.Name = "m_InputField"
        Me.m_InputField.Size = New System.Drawing.Size(582, 136)
        Me.m_InputField.TabIndex = 27
        Me.m_InputField.TabStop = False
        '
        'm_NächstesDatum
        '
        Me.m_NächstesDatum.CustomFormat = "dd.MM.yyyy"
        Me.m_NächstesDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.m_NächstesDatum.Location = New System.Drawing.Point(104, 30)
        Me.m_NächstesDatum.Name = "m_NächstesDatum"
        Me.m_NächstesDatum.Size = New System.Drawing.Size(101, 20)
        Me.m_NächstesDatum.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Anmerkung:"
        '
        'm_anmerkung
        '
        Me.m_anmerkung.Location = New System.Drawing.Point(11, 74)
        Me.m_anmerkung.Multiline = True
        Me.m_anmerkung.Name = "m_anmerkung"
        Me.m_anmerkung.Size = New System.Drawing.Size(565, 53)
        Me.m_anmerkung.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(101, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Wiegedatum:"
        '
        'm_Kennzeichen
        '
        Me.m_Kennzeichen.Location = New System.Drawing.Point(11, 30)
        Me.m_Kennzeichen.Name = "m_Kennzeichen"
        Me.m_Kennzeichen.Size = New System.Drawing.Size(74, 20)
        Me.m_Kennzeichen.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Kennzeichen:"
        '
        'm_row_new
        '
        Me.m_row_new.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_row_new.BackgroundImage = Global.DraveLor.My.Resources.Resources.plus1
        Me.m_row_new.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_row_new.ImageKey = "(none)"
        Me.m_row_new.Location = New System.Drawing.Point(99, 13)
        Me.m_row_new.Name = "m_row_new"
        Me.m_row_new.Size = New System.Drawing.Size(45, 40)
        Me.m_row_new.TabIndex = 102
        Me.m_row_new.UseVisualStyleBackColor = True
        '
        'm_row_delete
        '
        Me.m_row_delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_row_delete.BackgroundImage = Global.DraveLor.My.Resources.Resources.Abbrechen
        Me.m_row_delete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_row_delete.ImageKey = "(none)"
        Me.m_row_delete.Location = New System.Drawing.Point(189, 13)
        Me.m_row_delete.Name = "m_row_delete"
        Me.m_row_delete.Size = New System.Drawing.Size(45, 40)
        Me.m_row_delete.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.m_row_delete, "markiertemn Datensatz löschen")
        Me.m_row_delete.UseVisualStyleBackColor = True
        '
        'm_refreshGrid
        '
        Me.m_refreshGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_refreshGrid.BackgroundImage = Global.DraveLor.My.Resources.Resources.Refresh
        Me.m_refreshGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_refreshGrid.ImageKey = "(none)"
        Me.m_refreshGrid.Location = New System.Drawing.Point(308, 13)
        Me.m_refreshGrid.Name = "m_refreshGrid"
        Me.m_refreshGrid.Size = New System.Drawing.Size(45, 40)
        Me.m_refreshGrid.TabIndex = 105
        Me.ToolTip1.SetToolTip(Me.m_refreshGrid, "aktualisieren")
        Me.m_refreshGrid.UseVisualStyleBackColor = True
        '
        'm_edit_row
        '
        Me.m_edit_row.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_edit_row.BackgroundImage = Global.DraveLor.My.Resources.Resources.edit
        Me.m_edit_row.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_edit_row.ImageKey = "(none)"
        Me.m_edit_row.Location = New System.Drawing.Point(144, 13)
        Me.m_edit_row.Name = "m_edit_row"
        Me.m_edit_row.Size = New System.Drawing.Size(45, 40)
        Me.m_edit_row.TabIndex = 106
        Me.m_edit_row.UseVisualStyleBackColor = True
        '
        'ID_GUID
        '
        Me.ID_GUID.DataPropertyName = "ID_GUID"
        Me.ID_GUID.HeaderText = "ID_GUID"
        Me.ID_GUID.Name = "ID_GUID"
        Me.ID_GUID.ReadOnly = True
        Me.ID_GUID.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'Uhrzeit
        '
        Me.Uhrzeit.DataPropertyName = "Uhrzeit"
        Me.Uhrzeit.HeaderText = "Uhrzeit"
        Me.Uhrzeit.Name = "Uhrzeit"
        Me.Uhrzeit.ReadOnly = True
        '
        'Kennzeichen
        '
        Me.Kennzeichen.DataPropertyName = "Kennzeichen"
        Me.Kennzeichen.HeaderText = "Kennzeichen"
        Me.Kennzeichen.Name = "Kennzeichen"
        Me.Kennzeichen.ReadOnly = True
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        '
        'Gewicht
        '
        Me.Gewicht.DataPropertyName = "Gewicht"
        Me.Gewicht.HeaderText = "Gewicht"
        Me.Gewicht.Name = "Gewicht"
        Me.Gewicht.ReadOnly = True
        '
        'Alibidatum
        '
        Me.Alibidatum.DataPropertyName = "Alibidatum"
        Me.Alibidatum.HeaderText = "Alibidatum"
        Me.Alibidatum.Name = "Alibidatum"
        Me.Alibidatum.ReadOnly = True
        '
        'AlibiNr
        '
        Me.AlibiNr.DataPropertyName = "AlibiNr"
        Me.AlibiNr.HeaderText = "AlibiNr"
        Me.AlibiNr.Name = "AlibiNr"
        Me.AlibiNr.ReadOnly = True
        '
        'Ansicht_Fahrzeuginformtionen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 536)
        Me.Controls.Add(Me.m_InputField)
        Me.Controls.Add(Me.m_Grid)
        Me.Name = "Ansicht_Fahrzeuginformtionen"
        Me.Text = "Übersicht Fahrzeuginformationen"
        Me.Controls.SetChildIndex(Me.m_Grid, 0)
        Me.Controls.SetChildIndex(Me.m_InputField, 0)
        Me.Controls.SetChildIndex(Me.m_PanelBottom, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.m_PanelBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_InputField.ResumeLayout(False)
        Me.m_InputField.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents m_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents m_InputField As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents m_anmerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_Kennzeichen As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents m_row_new As System.Windows.Forms.Button
    Public WithEvents m_row_delete As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents m_edit_row As System.Windows.Forms.Button
    Public WithEvents m_NächstesDatum As System.Windows.Forms.DateTimePicker
    Public WithEvents m_refreshGrid As System.Windows.Forms.Button
    Friend WithEvents ID_GUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uhrzeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kennzeichen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gewicht As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alibidatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlibiNr As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
