<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Waegung_waage
    Inherits System.Windows.Forms.UserControl

    'Das UserControl überschreibt die Dispose-Methode, um die Komponentenliste zu bereinigen.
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
        Me.TxtAlibiNrZW = New System.Windows.Forms.TextBox
        Me.TxtAlibiNrEW = New System.Windows.Forms.TextBox
        Me.TxtAlibidatumZW = New System.Windows.Forms.TextBox
        Me.TxtAlibiDatumEW = New System.Windows.Forms.TextBox
        Me.TxtNettogewicht = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtZweitgewicht = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtErstgewicht = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.m_btnNullstellen1 = New System.Windows.Forms.Button
        Me.m_lblgueltig1 = New System.Windows.Forms.Label
        Me.m_lblStillstand1 = New System.Windows.Forms.Label
        Me.m_waagenwert1 = New System.Windows.Forms.TextBox
        Me.m_preisbezug = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TxtAlibiNrZW
        '
        Me.TxtAlibiNrZW.Location = New System.Drawing.Point(120, 148)
        Me.TxtAlibiNrZW.Name = "TxtAlibiNrZW"
        Me.TxtAlibiNrZW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibiNrZW.TabIndex = 90
        Me.TxtAlibiNrZW.Visible = False
        '
        'TxtAlibiNrEW
        '
        Me.TxtAlibiNrEW.Location = New System.Drawing.Point(11, 147)
        Me.TxtAlibiNrEW.Name = "TxtAlibiNrEW"
        Me.TxtAlibiNrEW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibiNrEW.TabIndex = 89
        Me.TxtAlibiNrEW.Visible = False
        '
        'TxtAlibidatumZW
        '
        Me.TxtAlibidatumZW.Location = New System.Drawing.Point(117, 147)
        Me.TxtAlibidatumZW.Name = "TxtAlibidatumZW"
        Me.TxtAlibidatumZW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibidatumZW.TabIndex = 86
        Me.TxtAlibidatumZW.Visible = False
        '
        'TxtAlibiDatumEW
        '
        Me.TxtAlibiDatumEW.Location = New System.Drawing.Point(14, 147)
        Me.TxtAlibiDatumEW.Name = "TxtAlibiDatumEW"
        Me.TxtAlibiDatumEW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibiDatumEW.TabIndex = 85
        Me.TxtAlibiDatumEW.Visible = False
        '
        'TxtNettogewicht
        '
        Me.TxtNettogewicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNettogewicht.Location = New System.Drawing.Point(225, 55)
        Me.TxtNettogewicht.Name = "TxtNettogewicht"
        Me.TxtNettogewicht.Size = New System.Drawing.Size(113, 29)
        Me.TxtNettogewicht.TabIndex = 84
        Me.TxtNettogewicht.Text = "0"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(222, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 15)
        Me.Label10.TabIndex = 83
        Me.Label10.Text = "Nettogewicht"
        '
        'TxtZweitgewicht
        '
        Me.TxtZweitgewicht.BackColor = System.Drawing.Color.Chartreuse
        Me.TxtZweitgewicht.Location = New System.Drawing.Point(117, 63)
        Me.TxtZweitgewicht.Name = "TxtZweitgewicht"
        Me.TxtZweitgewicht.Size = New System.Drawing.Size(77, 20)
        Me.TxtZweitgewicht.TabIndex = 82
        Me.TxtZweitgewicht.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(116, 45)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 15)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "Zweitgewicht"
        '
        'TxtErstgewicht
        '
        Me.TxtErstgewicht.BackColor = System.Drawing.Color.Chartreuse
        Me.TxtErstgewicht.Location = New System.Drawing.Point(14, 63)
        Me.TxtErstgewicht.Name = "TxtErstgewicht"
        Me.TxtErstgewicht.Size = New System.Drawing.Size(76, 20)
        Me.TxtErstgewicht.TabIndex = 80
        Me.TxtErstgewicht.Text = "0"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(11, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 15)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "Erstgewicht"
        '
        'm_btnNullstellen1
        '
        Me.m_btnNullstellen1.BackColor = System.Drawing.Color.Yellow
        Me.m_btnNullstellen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_btnNullstellen1.Location = New System.Drawing.Point(11, 89)
        Me.m_btnNullstellen1.Name = "m_btnNullstellen1"
        Me.m_btnNullstellen1.Size = New System.Drawing.Size(24, 55)
        Me.m_btnNullstellen1.TabIndex = 97
        Me.m_btnNullstellen1.Text = "-O-"
        Me.m_btnNullstellen1.UseVisualStyleBackColor = False
        '
        'm_lblgueltig1
        '
        Me.m_lblgueltig1.BackColor = System.Drawing.Color.Lime
        Me.m_lblgueltig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_lblgueltig1.Location = New System.Drawing.Point(159, 129)
        Me.m_lblgueltig1.Name = "m_lblgueltig1"
        Me.m_lblgueltig1.Size = New System.Drawing.Size(120, 14)
        Me.m_lblgueltig1.TabIndex = 94
        Me.m_lblgueltig1.Text = "Gültig"
        Me.m_lblgueltig1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'm_lblStillstand1
        '
        Me.m_lblStillstand1.BackColor = System.Drawing.Color.Lime
        Me.m_lblStillstand1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_lblStillstand1.Location = New System.Drawing.Point(34, 129)
        Me.m_lblStillstand1.Name = "m_lblStillstand1"
        Me.m_lblStillstand1.Size = New System.Drawing.Size(120, 14)
        Me.m_lblStillstand1.TabIndex = 93
        Me.m_lblStillstand1.Text = "Stillstand"
        Me.m_lblStillstand1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'm_waagenwert1
        '
        Me.m_waagenwert1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.m_waagenwert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_waagenwert1.Location = New System.Drawing.Point(35, 89)
        Me.m_waagenwert1.Name = "m_waagenwert1"
        Me.m_waagenwert1.Size = New System.Drawing.Size(244, 38)
        Me.m_waagenwert1.TabIndex = 98
        '
        'm_preisbezug
        '
        Me.m_preisbezug.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m_preisbezug.Location = New System.Drawing.Point(285, 96)
        Me.m_preisbezug.Name = "m_preisbezug"
        Me.m_preisbezug.Size = New System.Drawing.Size(70, 29)
        Me.m_preisbezug.TabIndex = 99
        Me.m_preisbezug.Text = "kg"
        '
        'Waegung_waage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.m_preisbezug)
        Me.Controls.Add(Me.m_waagenwert1)
        Me.Controls.Add(Me.m_btnNullstellen1)
        Me.Controls.Add(Me.m_lblgueltig1)
        Me.Controls.Add(Me.m_lblStillstand1)
        Me.Controls.Add(Me.TxtAlibiNrZW)
        Me.Controls.Add(Me.TxtAlibiNrEW)
        Me.Controls.Add(Me.TxtAlibidatumZW)
        Me.Controls.Add(Me.TxtAlibiDatumEW)
        Me.Controls.Add(Me.TxtNettogewicht)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtZweitgewicht)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtErstgewicht)
        Me.Controls.Add(Me.Label12)
        Me.Name = "Waegung_waage"
        Me.Size = New System.Drawing.Size(371, 171)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtAlibiNrZW As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlibiNrEW As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlibidatumZW As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlibiDatumEW As System.Windows.Forms.TextBox
    Public WithEvents TxtNettogewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TxtZweitgewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TxtErstgewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents m_btnNullstellen1 As System.Windows.Forms.Button
    Public WithEvents m_lblgueltig1 As System.Windows.Forms.Label
    Public WithEvents m_lblStillstand1 As System.Windows.Forms.Label
    Friend WithEvents m_waagenwert1 As System.Windows.Forms.TextBox
    Public WithEvents m_preisbezug As System.Windows.Forms.TextBox

End Class
