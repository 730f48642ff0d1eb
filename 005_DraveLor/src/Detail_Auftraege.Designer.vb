<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Detail_Auftraege
    Inherits MisaRo.ListAuswahl_template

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
        Me.m_DataGridView = New System.Windows.Forms.DataGridView()
        Me.m_GridColumn_KundenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_GridColumn_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kundenname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_DataGridView
        '
        Me.m_DataGridView.AllowUserToAddRows = False
        Me.m_DataGridView.AllowUserToDeleteRows = False
        Me.m_DataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.m_GridColumn_KundenNr, Me.m_GridColumn_Bezeichnung, Me.Kundenname})
        Me.m_DataGridView.Location = New System.Drawing.Point(7, 37)
        Me.m_DataGridView.Name = "m_DataGridView"
        Me.m_DataGridView.ReadOnly = True
        Me.m_DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGridView.Size = New System.Drawing.Size(717, 374)
        Me.m_DataGridView.TabIndex = 18
        '
        'm_GridColumn_KundenNr
        '
        Me.m_GridColumn_KundenNr.DataPropertyName = "VertragsNr"
        Me.m_GridColumn_KundenNr.HeaderText = "Vertragsnummer"
        Me.m_GridColumn_KundenNr.Name = "m_GridColumn_KundenNr"
        Me.m_GridColumn_KundenNr.ReadOnly = True
        Me.m_GridColumn_KundenNr.Width = 250
        '
        'm_GridColumn_Bezeichnung
        '
        Me.m_GridColumn_Bezeichnung.DataPropertyName = "kundennr"
        Me.m_GridColumn_Bezeichnung.HeaderText = "Kundennr"
        Me.m_GridColumn_Bezeichnung.Name = "m_GridColumn_Bezeichnung"
        Me.m_GridColumn_Bezeichnung.ReadOnly = True
        Me.m_GridColumn_Bezeichnung.Width = 150
        '
        'Kundenname
        '
        Me.Kundenname.DataPropertyName = "kundenname"
        Me.Kundenname.HeaderText = "Kundenname"
        Me.Kundenname.Name = "Kundenname"
        Me.Kundenname.ReadOnly = True
        Me.Kundenname.Width = 250
        '
        'Detail_Auftraege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 465)
        Me.Controls.Add(Me.m_DataGridView)
        Me.Name = "Detail_Auftraege"
        Me.Text = "Auswahl Auftrag"
        Me.Controls.SetChildIndex(Me.m_btnClose, 0)
        Me.Controls.SetChildIndex(Me.m_btn_close, 0)
        Me.Controls.SetChildIndex(Me.m_QuickSelect, 0)
        Me.Controls.SetChildIndex(Me.m_ColumnSelection, 0)
        Me.Controls.SetChildIndex(Me.m_DataGridView, 0)
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents m_DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents m_GridColumn_KundenNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents m_GridColumn_Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kundenname As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
