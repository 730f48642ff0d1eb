<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Detail_Fracht
    Inherits MisaRo.ListAuswahl_template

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
        Me.m_DataGridView = New System.Windows.Forms.DataGridView()
        Me.m_GridColumn_KundenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.m_GridColumn_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Firmenname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_DataGridView
        '
        Me.m_DataGridView.AllowUserToAddRows = False
        Me.m_DataGridView.AllowUserToDeleteRows = False
        Me.m_DataGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.m_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.m_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.m_GridColumn_KundenNr, Me.m_GridColumn_Bezeichnung, Me.Firmenname})
        Me.m_DataGridView.Location = New System.Drawing.Point(7, 37)
        Me.m_DataGridView.Name = "m_DataGridView"
        Me.m_DataGridView.ReadOnly = True
        Me.m_DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.m_DataGridView.Size = New System.Drawing.Size(717, 374)
        Me.m_DataGridView.TabIndex = 18
        '
        'm_GridColumn_KundenNr
        '
        Me.m_GridColumn_KundenNr.DataPropertyName = "Kunden-Code"
        Me.m_GridColumn_KundenNr.HeaderText = "Nummer"
        Me.m_GridColumn_KundenNr.Name = "m_GridColumn_KundenNr"
        Me.m_GridColumn_KundenNr.ReadOnly = True
        '
        'm_GridColumn_Bezeichnung
        '
        Me.m_GridColumn_Bezeichnung.DataPropertyName = "Nachname"
        Me.m_GridColumn_Bezeichnung.HeaderText = "Name"
        Me.m_GridColumn_Bezeichnung.Name = "m_GridColumn_Bezeichnung"
        Me.m_GridColumn_Bezeichnung.ReadOnly = True
        Me.m_GridColumn_Bezeichnung.Width = 250
        '
        'Firmenname
        '
        Me.Firmenname.DataPropertyName = "Firmenname"
        Me.Firmenname.HeaderText = "Firmenname"
        Me.Firmenname.Name = "Firmenname"
        Me.Firmenname.ReadOnly = True
        Me.Firmenname.Width = 300
        '
        'Detail_Fracht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 465)
        Me.Controls.Add(Me.m_DataGridView)
        Me.Name = "Detail_Kunde"
        Me.Text = "Auswahl Kunde"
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
    Friend WithEvents Firmenname As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
