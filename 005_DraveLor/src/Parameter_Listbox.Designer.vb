<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parameter_Listbox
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
        Me.ui_lb_parameter = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'ui_lb_parameter
        '
        Me.ui_lb_parameter.FormattingEnabled = True
        Me.ui_lb_parameter.Location = New System.Drawing.Point(3, 3)
        Me.ui_lb_parameter.Name = "ui_lb_parameter"
        Me.ui_lb_parameter.Size = New System.Drawing.Size(214, 147)
        Me.ui_lb_parameter.TabIndex = 23
        '
        'Parameter_Listbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.ui_lb_parameter)
        Me.Name = "Parameter_Listbox"
        Me.Size = New System.Drawing.Size(220, 150)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ui_lb_parameter As System.Windows.Forms.ListBox

End Class
