<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportBaseFormExcel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportBaseFormExcel))
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.SheetsListbox = New System.Windows.Forms.ListBox()
        Me.ExcelSheetGrid = New System.Windows.Forms.DataGridView()
        Me.lbl_Sheets = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ExcelWorkBookText = New System.Windows.Forms.TextBox()
        Me.ColumnCountText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HeaderCheckbox = New System.Windows.Forms.CheckBox()
        Me.FieldListbox = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RowCountText = New System.Windows.Forms.TextBox()
        Me.HeaderRowText = New System.Windows.Forms.TextBox()
        Me.AssignButton = New System.Windows.Forms.Button()
        Me.ManualCheckbox = New System.Windows.Forms.CheckBox()
        Me.ProfileText = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LoadProfileButton = New System.Windows.Forms.Button()
        Me.SaveProfileButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ImportButton = New System.Windows.Forms.Button()
        Me.SelectFileButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FieldLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.AutoFilterLabel = New System.Windows.Forms.Label()
        Me.FilterIgnoreCheckbox = New System.Windows.Forms.CheckBox()
        Me.DestinationTextBox = New System.Windows.Forms.TextBox()
        Me.SelectDestinationButton = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UseNameCheckBox = New System.Windows.Forms.CheckBox()
        Me.m_cbTables = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.ExcelSheetGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer
        '
        resources.ApplyResources(Me.SplitContainer, "SplitContainer")
        Me.SplitContainer.Name = "SplitContainer"
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.SheetsListbox)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.ExcelSheetGrid)
        '
        'SheetsListbox
        '
        Me.SheetsListbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.SheetsListbox, "SheetsListbox")
        Me.SheetsListbox.FormattingEnabled = True
        Me.SheetsListbox.Name = "SheetsListbox"
        '
        'ExcelSheetGrid
        '
        Me.ExcelSheetGrid.AllowUserToAddRows = False
        Me.ExcelSheetGrid.AllowUserToDeleteRows = False
        Me.ExcelSheetGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.ExcelSheetGrid, "ExcelSheetGrid")
        Me.ExcelSheetGrid.MultiSelect = False
        Me.ExcelSheetGrid.Name = "ExcelSheetGrid"
        '
        'lbl_Sheets
        '
        resources.ApplyResources(Me.lbl_Sheets, "lbl_Sheets")
        Me.lbl_Sheets.Name = "lbl_Sheets"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ExcelWorkBookText
        '
        resources.ApplyResources(Me.ExcelWorkBookText, "ExcelWorkBookText")
        Me.ExcelWorkBookText.Name = "ExcelWorkBookText"
        '
        'ColumnCountText
        '
        resources.ApplyResources(Me.ColumnCountText, "ColumnCountText")
        Me.ColumnCountText.Name = "ColumnCountText"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'HeaderCheckbox
        '
        resources.ApplyResources(Me.HeaderCheckbox, "HeaderCheckbox")
        Me.HeaderCheckbox.Name = "HeaderCheckbox"
        Me.HeaderCheckbox.UseVisualStyleBackColor = True
        '
        'FieldListbox
        '
        resources.ApplyResources(Me.FieldListbox, "FieldListbox")
        Me.FieldListbox.FormattingEnabled = True
        Me.FieldListbox.Name = "FieldListbox"
        Me.FieldListbox.Sorted = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'RowCountText
        '
        resources.ApplyResources(Me.RowCountText, "RowCountText")
        Me.RowCountText.Name = "RowCountText"
        '
        'HeaderRowText
        '
        resources.ApplyResources(Me.HeaderRowText, "HeaderRowText")
        Me.HeaderRowText.Name = "HeaderRowText"
        '
        'AssignButton
        '
        resources.ApplyResources(Me.AssignButton, "AssignButton")
        Me.AssignButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.AssignButton.CausesValidation = False
        Me.AssignButton.Name = "AssignButton"
        Me.AssignButton.UseVisualStyleBackColor = False
        '
        'ManualCheckbox
        '
        resources.ApplyResources(Me.ManualCheckbox, "ManualCheckbox")
        Me.ManualCheckbox.Name = "ManualCheckbox"
        Me.ManualCheckbox.UseVisualStyleBackColor = True
        '
        'ProfileText
        '
        resources.ApplyResources(Me.ProfileText, "ProfileText")
        Me.ProfileText.BackColor = System.Drawing.SystemColors.MenuBar
        Me.ProfileText.Name = "ProfileText"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'LoadProfileButton
        '
        resources.ApplyResources(Me.LoadProfileButton, "LoadProfileButton")
        Me.LoadProfileButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LoadProfileButton.Name = "LoadProfileButton"
        Me.LoadProfileButton.UseVisualStyleBackColor = False
        '
        'SaveProfileButton
        '
        resources.ApplyResources(Me.SaveProfileButton, "SaveProfileButton")
        Me.SaveProfileButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SaveProfileButton.Name = "SaveProfileButton"
        Me.SaveProfileButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        resources.ApplyResources(Me.CloseButton, "CloseButton")
        Me.CloseButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'ImportButton
        '
        resources.ApplyResources(Me.ImportButton, "ImportButton")
        Me.ImportButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.UseVisualStyleBackColor = False
        '
        'SelectFileButton
        '
        resources.ApplyResources(Me.SelectFileButton, "SelectFileButton")
        Me.SelectFileButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SelectFileButton.Name = "SelectFileButton"
        Me.SelectFileButton.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'FieldLabel
        '
        resources.ApplyResources(Me.FieldLabel, "FieldLabel")
        Me.FieldLabel.Name = "FieldLabel"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'RemoveButton
        '
        resources.ApplyResources(Me.RemoveButton, "RemoveButton")
        Me.RemoveButton.BackColor = System.Drawing.SystemColors.ControlLight
        Me.RemoveButton.CausesValidation = False
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.UseVisualStyleBackColor = False
        '
        'AutoFilterLabel
        '
        resources.ApplyResources(Me.AutoFilterLabel, "AutoFilterLabel")
        Me.AutoFilterLabel.Name = "AutoFilterLabel"
        '
        'FilterIgnoreCheckbox
        '
        resources.ApplyResources(Me.FilterIgnoreCheckbox, "FilterIgnoreCheckbox")
        Me.FilterIgnoreCheckbox.Name = "FilterIgnoreCheckbox"
        Me.FilterIgnoreCheckbox.UseVisualStyleBackColor = True
        '
        'DestinationTextBox
        '
        resources.ApplyResources(Me.DestinationTextBox, "DestinationTextBox")
        Me.DestinationTextBox.BackColor = System.Drawing.SystemColors.MenuBar
        Me.DestinationTextBox.Name = "DestinationTextBox"
        '
        'SelectDestinationButton
        '
        resources.ApplyResources(Me.SelectDestinationButton, "SelectDestinationButton")
        Me.SelectDestinationButton.BackColor = System.Drawing.SystemColors.Control
        Me.SelectDestinationButton.Name = "SelectDestinationButton"
        Me.SelectDestinationButton.UseVisualStyleBackColor = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'UseNameCheckBox
        '
        resources.ApplyResources(Me.UseNameCheckBox, "UseNameCheckBox")
        Me.UseNameCheckBox.Name = "UseNameCheckBox"
        Me.UseNameCheckBox.UseVisualStyleBackColor = True
        '
        'm_cbTables
        '
        Me.m_cbTables.FormattingEnabled = True
        resources.ApplyResources(Me.m_cbTables, "m_cbTables")
        Me.m_cbTables.Name = "m_cbTables"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ImportBaseFormExcel
        '
        Me.AcceptButton = Me.ImportButton
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.CloseButton
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.m_cbTables)
        Me.Controls.Add(Me.UseNameCheckBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.SelectDestinationButton)
        Me.Controls.Add(Me.DestinationTextBox)
        Me.Controls.Add(Me.FilterIgnoreCheckbox)
        Me.Controls.Add(Me.AutoFilterLabel)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.FieldListbox)
        Me.Controls.Add(Me.SplitContainer)
        Me.Controls.Add(Me.FieldLabel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SelectFileButton)
        Me.Controls.Add(Me.ImportButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.SaveProfileButton)
        Me.Controls.Add(Me.LoadProfileButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProfileText)
        Me.Controls.Add(Me.ManualCheckbox)
        Me.Controls.Add(Me.AssignButton)
        Me.Controls.Add(Me.HeaderRowText)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RowCountText)
        Me.Controls.Add(Me.HeaderCheckbox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ColumnCountText)
        Me.Controls.Add(Me.ExcelWorkBookText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Sheets)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportBaseFormExcel"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.ExcelSheetGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Sheets As System.Windows.Forms.Label
    Friend WithEvents SheetsListbox As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExcelWorkBookText As System.Windows.Forms.TextBox
    Friend WithEvents ColumnCountText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HeaderCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents FieldListbox As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RowCountText As System.Windows.Forms.TextBox
    Friend WithEvents HeaderRowText As System.Windows.Forms.TextBox
    Friend WithEvents AssignButton As System.Windows.Forms.Button
    Friend WithEvents ExcelSheetGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ManualCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents ProfileText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LoadProfileButton As System.Windows.Forms.Button
    Friend WithEvents SaveProfileButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents SelectFileButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel As System.Windows.Forms.Label
    Friend WithEvents SplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents AutoFilterLabel As System.Windows.Forms.Label
    Friend WithEvents FilterIgnoreCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents DestinationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SelectDestinationButton As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UseNameCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents m_cbTables As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
