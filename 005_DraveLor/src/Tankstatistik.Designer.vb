Imports Winscale_Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tankstatistik
    Inherits MisaRo.Statistic_template

    'Control overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_PanelBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Visible = False
        '
        'm_select_Leseart
        '
        Me.m_select_Leseart.Visible = False
        '
        'm_select_Sorte
        '
        Me.m_select_Sorte.Visible = False
        '
        'm_select_Einzellage
        '
        Me.m_select_Einzellage.Visible = False
        '
        'm_select_qualitaet
        '
        Me.m_select_qualitaet.Visible = False
        '
        'Label6
        '
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.Visible = False
        '
        'm_DataView
        '
        Me.m_DataView.RowFilter = "Datum >= '2013-3-21' AND Datum <= '2013-3-21'"
        '
        'TLabel2
        '
        Me.TLabel2.Text = "Tankstatistik"
        '
        'Tankstatistik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Name = "Tankstatistik"
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.m_DataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_PanelBottom.ResumeLayout(False)
        Me.m_PanelBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
