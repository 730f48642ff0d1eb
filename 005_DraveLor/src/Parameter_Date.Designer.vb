<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parameter_Date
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
        Me.ui_tp_parameter = New System.Windows.Forms.DateTimePicker
        Me.ui_dp_parameter = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'ui_takeValue
        '
        Me.ui_takeValue.BackColor = System.Drawing.SystemColors.Control
        Me.ui_takeValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ui_takeValue.Location = New System.Drawing.Point(3, 124)
        Me.ui_takeValue.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.ui_takeValue.Name = "ui_takeValue"
        Me.ui_takeValue.Size = New System.Drawing.Size(91, 23)
        Me.ui_takeValue.TabIndex = 22
        Me.ui_takeValue.Text = "<"
        Me.ui_takeValue.UseVisualStyleBackColor = False
        '
        'ui_tp_parameter
        '
        Me.ui_tp_parameter.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.ui_tp_parameter.Location = New System.Drawing.Point(119, 4)
        Me.ui_tp_parameter.Name = "ui_tp_parameter"
        Me.ui_tp_parameter.ShowUpDown = True
        Me.ui_tp_parameter.Size = New System.Drawing.Size(90, 20)
        Me.ui_tp_parameter.TabIndex = 24
        Me.ui_tp_parameter.TabStop = False
        Me.ui_tp_parameter.Value = New Date(2009, 7, 16, 12, 59, 20, 553)
        '
        'ui_dp_parameter
        '
        Me.ui_dp_parameter.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ui_dp_parameter.Location = New System.Drawing.Point(3, 4)
        Me.ui_dp_parameter.Name = "ui_dp_parameter"
        Me.ui_dp_parameter.Size = New System.Drawing.Size(110, 20)
        Me.ui_dp_parameter.TabIndex = 23
        Me.ui_dp_parameter.TabStop = False
        Me.ui_dp_parameter.Value = New Date(2010, 1, 12, 0, 0, 0, 0)
        '
        'Parameter_Date
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.ui_tp_parameter)
        Me.Controls.Add(Me.ui_dp_parameter)
        Me.Controls.Add(Me.ui_takeValue)
        Me.Name = "Parameter_Date"
        Me.Size = New System.Drawing.Size(220, 150)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ui_takeValue As System.Windows.Forms.Button
    Friend WithEvents ui_tp_parameter As System.Windows.Forms.DateTimePicker
    Friend WithEvents ui_dp_parameter As System.Windows.Forms.DateTimePicker

End Class
