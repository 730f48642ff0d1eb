<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintSelectionStatistic
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintSelectionStatistic))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.m_printSelection = New System.Windows.Forms.RadioButton()
        Me.m_printSingleRow = New System.Windows.Forms.RadioButton()
        Me.m_printAll = New System.Windows.Forms.RadioButton()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.m_printEinzellagen = New System.Windows.Forms.RadioButton()
        Me.m_printQualitaet = New System.Windows.Forms.RadioButton()
        Me.m_printSorten = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackgroundImage = My.Resources.Resources.Printer
        Me.OK_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OK_Button.Location = New System.Drawing.Point(64, 209)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(50, 33)
        Me.OK_Button.TabIndex = 0
        '
        'm_printSelection
        '
        Me.m_printSelection.AutoSize = True
        Me.m_printSelection.Location = New System.Drawing.Point(53, 34)
        Me.m_printSelection.Name = "m_printSelection"
        Me.m_printSelection.Size = New System.Drawing.Size(147, 17)
        Me.m_printSelection.TabIndex = 1
        Me.m_printSelection.TabStop = True
        Me.m_printSelection.Text = "aktuelle Auswahl drucken"
        Me.m_printSelection.UseVisualStyleBackColor = True
        '
        'm_printSingleRow
        '
        Me.m_printSingleRow.AutoSize = True
        Me.m_printSingleRow.Location = New System.Drawing.Point(53, 58)
        Me.m_printSingleRow.Name = "m_printSingleRow"
        Me.m_printSingleRow.Size = New System.Drawing.Size(184, 17)
        Me.m_printSingleRow.TabIndex = 2
        Me.m_printSingleRow.TabStop = True
        Me.m_printSingleRow.Text = "ausgewählten Datensatz drucken"
        Me.m_printSingleRow.UseVisualStyleBackColor = True
        '
        'm_printAll
        '
        Me.m_printAll.AutoSize = True
        Me.m_printAll.Location = New System.Drawing.Point(53, 82)
        Me.m_printAll.Name = "m_printAll"
        Me.m_printAll.Size = New System.Drawing.Size(88, 17)
        Me.m_printAll.TabIndex = 3
        Me.m_printAll.TabStop = True
        Me.m_printAll.Text = "alles drucken"
        Me.m_printAll.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackgroundImage = My.Resources.Resources.Abort
        Me.Cancel_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(171, 209)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(48, 33)
        Me.Cancel_Button.TabIndex = 1
        '
        'm_printEinzellagen
        '
        Me.m_printEinzellagen.AutoSize = True
        Me.m_printEinzellagen.Location = New System.Drawing.Point(53, 106)
        Me.m_printEinzellagen.Name = "m_printEinzellagen"
        Me.m_printEinzellagen.TabIndex = 4
        Me.m_printEinzellagen.Text = "Einzellagen drucken"
        Me.m_printEinzellagen.Visible = False
        '
        'm_printQualitaet
        '
        Me.m_printQualitaet.AutoSize = True
        Me.m_printQualitaet.Location = New System.Drawing.Point(53, 130)
        Me.m_printQualitaet.Name = "m_printQualitaet"
        Me.m_printQualitaet.TabIndex = 5
        Me.m_printQualitaet.Text = "Qualitäten drucken"
        Me.m_printQualitaet.Visible = False
        '
        'm_printSorten
        '
        Me.m_printSorten.AutoSize = True
        Me.m_printSorten.Location = New System.Drawing.Point(53, 154)
        Me.m_printSorten.Name = "m_printSorten"
        Me.m_printSorten.TabIndex = 6
        Me.m_printSorten.Text = "Sorten drucken"
        Me.m_printSorten.Visible = False
        '
        'PrintSelectionStatistic
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(287, 258)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.m_printAll)
        Me.Controls.Add(Me.m_printSingleRow)
        Me.Controls.Add(Me.m_printSelection)
        Me.Controls.Add(Me.m_printEinzellagen)
        Me.Controls.Add(Me.m_printQualitaet)
        Me.Controls.Add(Me.m_printSorten)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintSelectionStatistic"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Drucken"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents m_printSelection As System.Windows.Forms.RadioButton
    Friend WithEvents m_printSingleRow As System.Windows.Forms.RadioButton
    Friend WithEvents m_printAll As System.Windows.Forms.RadioButton
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents m_printEinzellagen As System.Windows.Forms.RadioButton
    Friend WithEvents m_printQualitaet As System.Windows.Forms.RadioButton
    Friend WithEvents m_printSorten As System.Windows.Forms.RadioButton
End Class
