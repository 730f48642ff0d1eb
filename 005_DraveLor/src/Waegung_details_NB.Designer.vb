<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Waegung_details_NB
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.m_Date = New System.Windows.Forms.TextBox
        Me.m_wiegescheinnummer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_time = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPLZ = New System.Windows.Forms.TextBox
        Me.TxtKundenName = New System.Windows.Forms.TextBox
        Me.TxtOrt = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtStrasse = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtFirma = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtBehaelterNr = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datum:"
        '
        'm_Date
        '
        Me.m_Date.Location = New System.Drawing.Point(22, 35)
        Me.m_Date.Name = "m_Date"
        Me.m_Date.Size = New System.Drawing.Size(100, 20)
        Me.m_Date.TabIndex = 1
        '
        'm_wiegescheinnummer
        '
        Me.m_wiegescheinnummer.Location = New System.Drawing.Point(234, 35)
        Me.m_wiegescheinnummer.Name = "m_wiegescheinnummer"
        Me.m_wiegescheinnummer.Size = New System.Drawing.Size(100, 20)
        Me.m_wiegescheinnummer.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "WiegescheinNr:"
        '
        'm_time
        '
        Me.m_time.Location = New System.Drawing.Point(128, 35)
        Me.m_time.Name = "m_time"
        Me.m_time.Size = New System.Drawing.Size(100, 20)
        Me.m_time.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(125, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Uhrzeit:"
        '
        'TxtPLZ
        '
        Me.TxtPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPLZ.Location = New System.Drawing.Point(82, 152)
        Me.TxtPLZ.Name = "TxtPLZ"
        Me.TxtPLZ.Size = New System.Drawing.Size(71, 22)
        Me.TxtPLZ.TabIndex = 49
        '
        'TxtKundenName
        '
        Me.TxtKundenName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtKundenName.Location = New System.Drawing.Point(82, 78)
        Me.TxtKundenName.Name = "TxtKundenName"
        Me.TxtKundenName.Size = New System.Drawing.Size(252, 22)
        Me.TxtKundenName.TabIndex = 46
        '
        'TxtOrt
        '
        Me.TxtOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrt.Location = New System.Drawing.Point(155, 152)
        Me.TxtOrt.Name = "TxtOrt"
        Me.TxtOrt.Size = New System.Drawing.Size(179, 22)
        Me.TxtOrt.TabIndex = 51
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 16)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Stadt:"
        '
        'TxtStrasse
        '
        Me.TxtStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStrasse.Location = New System.Drawing.Point(82, 128)
        Me.TxtStrasse.Name = "TxtStrasse"
        Me.TxtStrasse.Size = New System.Drawing.Size(252, 22)
        Me.TxtStrasse.TabIndex = 48
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(21, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 16)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Strasse:"
        '
        'TxtFirma
        '
        Me.TxtFirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFirma.Location = New System.Drawing.Point(82, 103)
        Me.TxtFirma.Name = "TxtFirma"
        Me.TxtFirma.Size = New System.Drawing.Size(252, 22)
        Me.TxtFirma.TabIndex = 47
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(21, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 16)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "Mandant:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Firma:"
        '
        'TxtBehaelterNr
        '
        Me.TxtBehaelterNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBehaelterNr.Location = New System.Drawing.Point(82, 203)
        Me.TxtBehaelterNr.Name = "TxtBehaelterNr"
        Me.TxtBehaelterNr.Size = New System.Drawing.Size(71, 22)
        Me.TxtBehaelterNr.TabIndex = 56
        Me.TxtBehaelterNr.Visible = False
        '
        'Waegung_details_NB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.TxtBehaelterNr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtPLZ)
        Me.Controls.Add(Me.TxtKundenName)
        Me.Controls.Add(Me.TxtOrt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtStrasse)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtFirma)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.m_time)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.m_wiegescheinnummer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.m_Date)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Waegung_details_NB"
        Me.Size = New System.Drawing.Size(474, 553)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents m_Date As System.Windows.Forms.TextBox
    Public WithEvents m_wiegescheinnummer As System.Windows.Forms.TextBox
    Public WithEvents m_time As System.Windows.Forms.TextBox
    Public WithEvents TxtPLZ As System.Windows.Forms.TextBox
    Public WithEvents TxtKundenName As System.Windows.Forms.TextBox
    Public WithEvents TxtOrt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TxtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TxtFirma As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TxtBehaelterNr As System.Windows.Forms.TextBox

End Class
