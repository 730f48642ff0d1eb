<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Background
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.m_PanelBottom = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TLabel2 = New Winscale_CustomControls.TLabel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_PanelBottom
        '
        Me.m_PanelBottom.BackgroundImage = My.Resources.Resources.Bottom
        Me.m_PanelBottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m_PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.m_PanelBottom.Location = New System.Drawing.Point(0, 607)
        Me.m_PanelBottom.Name = "m_PanelBottom"
        Me.m_PanelBottom.Size = New System.Drawing.Size(801, 62)
        Me.m_PanelBottom.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.Bottom
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.TLabel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(801, 49)
        Me.Panel1.TabIndex = 11
        '
        'TLabel2
        '
        Me.TLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLabel2.Location = New System.Drawing.Point(36, 9)
        Me.TLabel2.Name = "TLabel2"
        Me.TLabel2.Size = New System.Drawing.Size(728, 33)
        Me.TLabel2.TabIndex = 11
        Me.TLabel2.Text = "CAPTION"
        Me.TLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Background
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.m_PanelBottom)
        Me.Name = "Background"
        Me.Size = New System.Drawing.Size(801, 669)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents m_PanelBottom As System.Windows.Forms.Panel
    Protected WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents TLabel2 As Winscale_CustomControls.TLabel

End Class
