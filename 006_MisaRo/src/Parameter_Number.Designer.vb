<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parameter_Number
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
        Me.ui_takeValue = New System.Windows.Forms.Button
        Me.ui_tb_parameter = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ui_takeValue
        '
        Me.ui_takeValue.BackColor = System.Drawing.SystemColors.Control
        Me.ui_takeValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ui_takeValue.Location = New System.Drawing.Point(3, 29)
        Me.ui_takeValue.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.ui_takeValue.Name = "ui_takeValue"
        Me.ui_takeValue.Size = New System.Drawing.Size(91, 23)
        Me.ui_takeValue.TabIndex = 22
        Me.ui_takeValue.Text = "<"
        Me.ui_takeValue.UseVisualStyleBackColor = False
        '
        'ui_tb_parameter
        '
        Me.ui_tb_parameter.Location = New System.Drawing.Point(3, 3)
        Me.ui_tb_parameter.Name = "ui_tb_parameter"
        Me.ui_tb_parameter.Size = New System.Drawing.Size(214, 20)
        Me.ui_tb_parameter.TabIndex = 21
        '
        'Parameter_Number
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.ui_takeValue)
        Me.Controls.Add(Me.ui_tb_parameter)
        Me.Name = "Parameter_Number"
        Me.Size = New System.Drawing.Size(220, 150)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ui_takeValue As System.Windows.Forms.Button
    Friend WithEvents ui_tb_parameter As System.Windows.Forms.TextBox

End Class
