<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetPassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetPassword))
        Me.m_password = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.m_passwordcheck = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.m_btnClose = New System.Windows.Forms.Button
        Me.m_setpassword = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'm_password
        '
        Me.m_password.Location = New System.Drawing.Point(92, 10)
        Me.m_password.Name = "m_password"
        Me.m_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.m_password.Size = New System.Drawing.Size(112, 20)
        Me.m_password.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Password:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Conirm:"
        '
        'm_passwordcheck
        '
        Me.m_passwordcheck.Location = New System.Drawing.Point(92, 36)
        Me.m_passwordcheck.Name = "m_passwordcheck"
        Me.m_passwordcheck.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.m_passwordcheck.Size = New System.Drawing.Size(112, 20)
        Me.m_passwordcheck.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "AddNew.bmp")
        Me.ImageList1.Images.SetKeyName(1, "btn_beenden.bmp")
        Me.ImageList1.Images.SetKeyName(2, "Computer.bmp")
        Me.ImageList1.Images.SetKeyName(3, "Copy.bmp")
        Me.ImageList1.Images.SetKeyName(4, "Cut.bmp")
        Me.ImageList1.Images.SetKeyName(5, "DBIco.bmp")
        Me.ImageList1.Images.SetKeyName(6, "Delete.bmp")
        Me.ImageList1.Images.SetKeyName(7, "Filter.bmp")
        Me.ImageList1.Images.SetKeyName(8, "FilterAktiv.bmp")
        Me.ImageList1.Images.SetKeyName(9, "InsertHyperlink.bmp")
        Me.ImageList1.Images.SetKeyName(10, "InsertImage.bmp")
        Me.ImageList1.Images.SetKeyName(11, "paste.bmp")
        Me.ImageList1.Images.SetKeyName(12, "print.bmp")
        Me.ImageList1.Images.SetKeyName(13, "RefreshIco.bmp")
        Me.ImageList1.Images.SetKeyName(14, "Save.bmp")
        Me.ImageList1.Images.SetKeyName(15, "search.bmp")
        Me.ImageList1.Images.SetKeyName(16, "SettingsIco.bmp")
        Me.ImageList1.Images.SetKeyName(17, "StatusEye.bmp")
        Me.ImageList1.Images.SetKeyName(18, "TI_User_gross.bmp")
        Me.ImageList1.Images.SetKeyName(19, "security.bmp")
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.ImageList = Me.ImageList1
        Me.m_btnClose.Location = New System.Drawing.Point(232, 76)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 35)
        Me.m_btnClose.TabIndex = 8
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'm_setpassword
        '
        Me.m_setpassword.ImageIndex = 19
        Me.m_setpassword.ImageList = Me.ImageList1
        Me.m_setpassword.Location = New System.Drawing.Point(16, 81)
        Me.m_setpassword.Name = "m_setpassword"
        Me.m_setpassword.Size = New System.Drawing.Size(46, 35)
        Me.m_setpassword.TabIndex = 10
        Me.m_setpassword.UseVisualStyleBackColor = True
        '
        'SetPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(290, 123)
        Me.Controls.Add(Me.m_setpassword)
        Me.Controls.Add(Me.m_btnClose)
        Me.Controls.Add(Me.m_passwordcheck)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.m_password)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetPassword"
        Me.Text = "Change Password"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents m_password As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents m_passwordcheck As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents m_setpassword As System.Windows.Forms.Button
End Class
