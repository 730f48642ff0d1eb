<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuration
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuration))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.m_provider = New System.Windows.Forms.TextBox()
        Me.m_integratedSecurity = New System.Windows.Forms.TextBox()
        Me.m_initialCatalog = New System.Windows.Forms.TextBox()
        Me.m_datasource = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.m_save = New System.Windows.Forms.Button()
        Me.m_btnClose = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.m_logfilepath = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtLokalPort = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtRemotePort = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIPAdresse = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtWiegescheinNr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtComport = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTransportNr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.m_provider)
        Me.GroupBox1.Controls.Add(Me.m_integratedSecurity)
        Me.GroupBox1.Controls.Add(Me.m_initialCatalog)
        Me.GroupBox1.Controls.Add(Me.m_datasource)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 137)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SQL Settings:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(17, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 13)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Provider:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 78)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Integrated Security:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 51)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Initial Catalog:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(19, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Data Source:"
        '
        'm_provider
        '
        Me.m_provider.Location = New System.Drawing.Point(115, 98)
        Me.m_provider.Name = "m_provider"
        Me.m_provider.Size = New System.Drawing.Size(168, 20)
        Me.m_provider.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.m_provider, "SQLOLEDB")
        '
        'm_integratedSecurity
        '
        Me.m_integratedSecurity.Location = New System.Drawing.Point(115, 74)
        Me.m_integratedSecurity.Name = "m_integratedSecurity"
        Me.m_integratedSecurity.Size = New System.Drawing.Size(168, 20)
        Me.m_integratedSecurity.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.m_integratedSecurity, "sspi")
        '
        'm_initialCatalog
        '
        Me.m_initialCatalog.Location = New System.Drawing.Point(115, 50)
        Me.m_initialCatalog.Name = "m_initialCatalog"
        Me.m_initialCatalog.Size = New System.Drawing.Size(168, 20)
        Me.m_initialCatalog.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.m_initialCatalog, "Datenbankname")
        '
        'm_datasource
        '
        Me.m_datasource.Location = New System.Drawing.Point(115, 25)
        Me.m_datasource.Name = "m_datasource"
        Me.m_datasource.Size = New System.Drawing.Size(168, 20)
        Me.m_datasource.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.m_datasource, "PCNAME")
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
        '
        'm_save
        '
        Me.m_save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.m_save.ImageKey = "Save.bmp"
        Me.m_save.ImageList = Me.ImageList1
        Me.m_save.Location = New System.Drawing.Point(12, 571)
        Me.m_save.Name = "m_save"
        Me.m_save.Size = New System.Drawing.Size(49, 35)
        Me.m_save.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.m_save, "Save Data")
        Me.m_save.UseVisualStyleBackColor = True
        '
        'm_btnClose
        '
        Me.m_btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.m_btnClose.ImageKey = "btn_beenden.bmp"
        Me.m_btnClose.ImageList = Me.ImageList1
        Me.m_btnClose.Location = New System.Drawing.Point(696, 571)
        Me.m_btnClose.Name = "m_btnClose"
        Me.m_btnClose.Size = New System.Drawing.Size(46, 35)
        Me.m_btnClose.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.m_btnClose, "Close")
        Me.m_btnClose.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 13)
        Me.Label27.TabIndex = 42
        Me.Label27.Text = "Logfile Path:"
        '
        'm_logfilepath
        '
        Me.m_logfilepath.Location = New System.Drawing.Point(83, 27)
        Me.m_logfilepath.Name = "m_logfilepath"
        Me.m_logfilepath.Size = New System.Drawing.Size(639, 20)
        Me.m_logfilepath.TabIndex = 41
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.TxtTransportNr)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.TxtLokalPort)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.TxtRemotePort)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.TxtIPAdresse)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.TxtWiegescheinNr)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.TxtComport)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.m_logfilepath)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(12, 169)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(728, 320)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Local Settings"
        '
        'TxtLokalPort
        '
        Me.TxtLokalPort.Location = New System.Drawing.Point(345, 138)
        Me.TxtLokalPort.Name = "TxtLokalPort"
        Me.TxtLokalPort.Size = New System.Drawing.Size(110, 20)
        Me.TxtLokalPort.TabIndex = 51
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(242, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Lokal Port:"
        '
        'TxtRemotePort
        '
        Me.TxtRemotePort.Location = New System.Drawing.Point(345, 103)
        Me.TxtRemotePort.Name = "TxtRemotePort"
        Me.TxtRemotePort.Size = New System.Drawing.Size(110, 20)
        Me.TxtRemotePort.TabIndex = 49
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(242, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Remote Port:"
        '
        'TxtIPAdresse
        '
        Me.TxtIPAdresse.Location = New System.Drawing.Point(345, 70)
        Me.TxtIPAdresse.Name = "TxtIPAdresse"
        Me.TxtIPAdresse.Size = New System.Drawing.Size(110, 20)
        Me.TxtIPAdresse.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(242, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "IP Adresse:"
        '
        'TxtWiegescheinNr
        '
        Me.TxtWiegescheinNr.Location = New System.Drawing.Point(115, 103)
        Me.TxtWiegescheinNr.Name = "TxtWiegescheinNr"
        Me.TxtWiegescheinNr.Size = New System.Drawing.Size(74, 20)
        Me.TxtWiegescheinNr.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Wiegeschein-Nr.:"
        '
        'TxtComport
        '
        Me.TxtComport.Location = New System.Drawing.Point(115, 66)
        Me.TxtComport.Name = "TxtComport"
        Me.TxtComport.Size = New System.Drawing.Size(74, 20)
        Me.TxtComport.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Comport Scanner:"
        '
        'TxtTransportNr
        '
        Me.TxtTransportNr.Location = New System.Drawing.Point(115, 141)
        Me.TxtTransportNr.Name = "TxtTransportNr"
        Me.TxtTransportNr.Size = New System.Drawing.Size(74, 20)
        Me.TxtTransportNr.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Transport-Nr.:"
        '
        'Configuration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Bottom
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(754, 618)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.m_save)
        Me.Controls.Add(Me.m_btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Configuration"
        Me.Text = "Einstellungen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents m_save As System.Windows.Forms.Button
    Friend WithEvents m_btnClose As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents m_provider As System.Windows.Forms.TextBox
    Friend WithEvents m_integratedSecurity As System.Windows.Forms.TextBox
    Friend WithEvents m_initialCatalog As System.Windows.Forms.TextBox
    Friend WithEvents m_datasource As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents m_logfilepath As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtComport As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtWiegescheinNr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtLokalPort As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtRemotePort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIPAdresse As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTransportNr As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
