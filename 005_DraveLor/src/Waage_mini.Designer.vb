<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Waage_mini
    Inherits System.Windows.Forms.UserControl

#Region "Component Objects"
    Friend WithEvents m_lblStillstand1 As System.Windows.Forms.Label
    Friend WithEvents m_lblgueltig1 As System.Windows.Forms.Label
    Friend WithEvents m_waagenwert1 As System.Windows.Forms.Label
    Friend WithEvents m_btnNullstellen1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '******************************************************************************

#Region "Windows Form Designer generated code "
    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.m_lblStillstand1 = New System.Windows.Forms.Label()
        Me.m_lblgueltig1 = New System.Windows.Forms.Label()
        Me.m_waagenwert1 = New System.Windows.Forms.Label()
        Me.m_btnNullstellen1 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SuspendLayout()
        '
        'm_lblStillstand1
        '
        Me.m_lblStillstand1.BackColor = System.Drawing.Color.Lime
        Me.m_lblStillstand1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_lblStillstand1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_lblStillstand1.Location = New System.Drawing.Point(0, 0)
        Me.m_lblStillstand1.Name = "m_lblStillstand1"
        Me.m_lblStillstand1.Size = New System.Drawing.Size(96, 25)
        Me.m_lblStillstand1.TabIndex = 2
        Me.m_lblStillstand1.Text = "Stillstand"
        Me.m_lblStillstand1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'm_lblgueltig1
        '
        Me.m_lblgueltig1.BackColor = System.Drawing.Color.Lime
        Me.m_lblgueltig1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_lblgueltig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_lblgueltig1.Location = New System.Drawing.Point(0, 0)
        Me.m_lblgueltig1.Name = "m_lblgueltig1"
        Me.m_lblgueltig1.Size = New System.Drawing.Size(88, 25)
        Me.m_lblgueltig1.TabIndex = 3
        Me.m_lblgueltig1.Text = "Gültig"
        Me.m_lblgueltig1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'm_waagenwert1
        '
        Me.m_waagenwert1.BackColor = System.Drawing.Color.White
        Me.m_waagenwert1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_waagenwert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_waagenwert1.Location = New System.Drawing.Point(0, 0)
        Me.m_waagenwert1.Name = "m_waagenwert1"
        Me.m_waagenwert1.Size = New System.Drawing.Size(188, 38)
        Me.m_waagenwert1.TabIndex = 4
        Me.m_waagenwert1.Text = "0"
        Me.m_waagenwert1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'm_btnNullstellen1
        '
        Me.m_btnNullstellen1.BackColor = System.Drawing.Color.Yellow
        Me.m_btnNullstellen1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.m_btnNullstellen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_btnNullstellen1.Location = New System.Drawing.Point(0, 0)
        Me.m_btnNullstellen1.Name = "m_btnNullstellen1"
        Me.m_btnNullstellen1.Size = New System.Drawing.Size(67, 67)
        Me.m_btnNullstellen1.TabIndex = 6
        Me.m_btnNullstellen1.Text = "-O-"
        Me.ToolTip1.SetToolTip(Me.m_btnNullstellen1, "Waage 1 Nullstellen")
        Me.m_btnNullstellen1.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.m_btnNullstellen1)
        Me.SplitContainer1.Size = New System.Drawing.Size(259, 67)
        Me.SplitContainer1.SplitterDistance = 188
        Me.SplitContainer1.TabIndex = 8
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.m_waagenwert1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(188, 67)
        Me.SplitContainer2.SplitterDistance = 38
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.m_lblStillstand1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.m_lblgueltig1)
        Me.SplitContainer3.Size = New System.Drawing.Size(188, 25)
        Me.SplitContainer3.SplitterDistance = 96
        Me.SplitContainer3.TabIndex = 0
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer4.Size = New System.Drawing.Size(259, 135)
        Me.SplitContainer4.SplitterDistance = 67
        Me.SplitContainer4.TabIndex = 9
        '
        'Waage_mini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.SplitContainer4)
        Me.Name = "Waage_mini"
        Me.Size = New System.Drawing.Size(259, 135)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
