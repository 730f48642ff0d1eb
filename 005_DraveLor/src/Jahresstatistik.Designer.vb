<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Jahresstatistik
    Inherits MisaRo.Statistic_template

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
        Me.pb_symbol = New System.Windows.Forms.PictureBox()
        Me.BtnExportExcel = New System.Windows.Forms.Button()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Size = New System.Drawing.Size(889, 550)
        Me.SplitContainer1.SplitterDistance = 426
        '
        'm_btnClose
        '
        Me.m_btnClose.Location = New System.Drawing.Point(840, 10)
        '
        'm_rowCount
        '
        Me.m_rowCount.Text = "0"
        '
        'm_DataView
        '
        Me.m_DataView.RowFilter = "Datum >= '2014-1-10' AND Datum <= '2014-1-10'"
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.Controls.Add(Me.BtnExportExcel)
        Me.m_PanelBottom.Size = New System.Drawing.Size(890, 62)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnClose, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_datum_von, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_datum_bis, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_btnCallPrintOptions, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_printresult, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.m_refresh, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.BtnExportExcel, 0)
        Me.m_PanelBottom.Controls.SetChildIndex(Me.btn_nachbearbeitung, 0)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pb_symbol)
        Me.Panel1.Size = New System.Drawing.Size(890, 49)
        Me.Panel1.Controls.SetChildIndex(Me.TLabel2, 0)
        Me.Panel1.Controls.SetChildIndex(Me.pb_symbol, 0)
        '
        'TLabel2
        '
        Me.TLabel2.Size = New System.Drawing.Size(890, 49)
        Me.TLabel2.Text = "Jahresstatistik"
        '
        'pb_symbol
        '
        Me.pb_symbol.BackColor = System.Drawing.Color.Transparent
        Me.pb_symbol.Image = Global.DraveLor.My.Resources.Resources.t_jahresstatistik
        Me.pb_symbol.Location = New System.Drawing.Point(15, 3)
        Me.pb_symbol.Name = "pb_symbol"
        Me.pb_symbol.Size = New System.Drawing.Size(40, 39)
        Me.pb_symbol.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_symbol.TabIndex = 19
        Me.pb_symbol.TabStop = False
        '
        'BtnExportExcel
        '
        Me.BtnExportExcel.Location = New System.Drawing.Point(651, 12)
        Me.BtnExportExcel.Name = "BtnExportExcel"
        Me.BtnExportExcel.Size = New System.Drawing.Size(80, 32)
        Me.BtnExportExcel.TabIndex = 17
        Me.BtnExportExcel.Text = "Export Excel"
        Me.BtnExportExcel.UseVisualStyleBackColor = True
        Me.BtnExportExcel.Visible = True
        '
        'Jahresstatistik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Jahresstatistik"
        Me.Size = New System.Drawing.Size(890, 669)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_PanelBottom.ResumeLayout(False)
        Me.m_PanelBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pb_symbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents pb_symbol As System.Windows.Forms.PictureBox
    Friend WithEvents BtnExportExcel As System.Windows.Forms.Button
End Class
