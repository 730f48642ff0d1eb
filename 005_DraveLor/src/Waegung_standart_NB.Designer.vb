<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Waegung_standart_NB
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.TxtKundenNr = New Drasania_CustomControls.TTextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtKundenname = New System.Windows.Forms.TextBox()
        Me.btn_detail_kunden = New System.Windows.Forms.Button()
        Me.TxtMaterialNr = New Drasania_CustomControls.TTextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtMaterialname = New System.Windows.Forms.TextBox()
        Me.btn_detail_Material = New System.Windows.Forms.Button()
        Me.TxtBehaelterNr = New Drasania_CustomControls.TTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtBehaeltername = New System.Windows.Forms.TextBox()
        Me.btn_detail_behaelter = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtAlibidatumZW = New System.Windows.Forms.TextBox()
        Me.TxtAlibiDatumEW = New System.Windows.Forms.TextBox()
        Me.TxtNettogewicht = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtZweitgewicht = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtErstgewicht = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtBemerkung = New System.Windows.Forms.TextBox()
        Me.TxtAlibiNrZW = New System.Windows.Forms.TextBox()
        Me.TxtAlibiNrEW = New System.Windows.Forms.TextBox()
        Me.TxtAVVNr = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TxtKundenNr
        '
        Me.TxtKundenNr.Enabled = False
        Me.TxtKundenNr.Location = New System.Drawing.Point(103, 12)
        Me.TxtKundenNr.Name = "TxtKundenNr"
        Me.TxtKundenNr.Size = New System.Drawing.Size(178, 20)
        Me.TxtKundenNr.TabIndex = 1
        Me.TxtKundenNr.Text = "0"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 17)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Name:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 17)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Mandant:"
        '
        'TxtKundenname
        '
        Me.TxtKundenname.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtKundenname.Enabled = False
        Me.TxtKundenname.Location = New System.Drawing.Point(103, 32)
        Me.TxtKundenname.Name = "TxtKundenname"
        Me.TxtKundenname.ReadOnly = True
        Me.TxtKundenname.Size = New System.Drawing.Size(200, 20)
        Me.TxtKundenname.TabIndex = 2
        '
        'btn_detail_kunden
        '
        Me.btn_detail_kunden.Location = New System.Drawing.Point(282, 12)
        Me.btn_detail_kunden.Name = "btn_detail_kunden"
        Me.btn_detail_kunden.Size = New System.Drawing.Size(24, 21)
        Me.btn_detail_kunden.TabIndex = 3
        Me.btn_detail_kunden.Text = "..."
        Me.btn_detail_kunden.UseVisualStyleBackColor = True
        '
        'TxtMaterialNr
        '
        Me.TxtMaterialNr.Enabled = False
        Me.TxtMaterialNr.Location = New System.Drawing.Point(103, 90)
        Me.TxtMaterialNr.Name = "TxtMaterialNr"
        Me.TxtMaterialNr.Size = New System.Drawing.Size(178, 20)
        Me.TxtMaterialNr.TabIndex = 4
        Me.TxtMaterialNr.Text = "0"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Bezeichnung:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 17)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Material:"
        '
        'TxtMaterialname
        '
        Me.TxtMaterialname.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtMaterialname.Enabled = False
        Me.TxtMaterialname.Location = New System.Drawing.Point(103, 110)
        Me.TxtMaterialname.Name = "TxtMaterialname"
        Me.TxtMaterialname.ReadOnly = True
        Me.TxtMaterialname.Size = New System.Drawing.Size(200, 20)
        Me.TxtMaterialname.TabIndex = 5
        '
        'btn_detail_Material
        '
        Me.btn_detail_Material.Location = New System.Drawing.Point(282, 90)
        Me.btn_detail_Material.Name = "btn_detail_Material"
        Me.btn_detail_Material.Size = New System.Drawing.Size(24, 21)
        Me.btn_detail_Material.TabIndex = 6
        Me.btn_detail_Material.Text = "..."
        Me.btn_detail_Material.UseVisualStyleBackColor = True
        '
        'TxtBehaelterNr
        '
        Me.TxtBehaelterNr.Enabled = False
        Me.TxtBehaelterNr.Location = New System.Drawing.Point(99, 166)
        Me.TxtBehaelterNr.Name = "TxtBehaelterNr"
        Me.TxtBehaelterNr.Size = New System.Drawing.Size(178, 20)
        Me.TxtBehaelterNr.TabIndex = 7
        Me.TxtBehaelterNr.Text = "0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 17)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "Bezeichnung:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 17)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Behälter:"
        '
        'TxtBehaeltername
        '
        Me.TxtBehaeltername.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtBehaeltername.Enabled = False
        Me.TxtBehaeltername.Location = New System.Drawing.Point(99, 186)
        Me.TxtBehaeltername.Name = "TxtBehaeltername"
        Me.TxtBehaeltername.ReadOnly = True
        Me.TxtBehaeltername.Size = New System.Drawing.Size(200, 20)
        Me.TxtBehaeltername.TabIndex = 8
        '
        'btn_detail_behaelter
        '
        Me.btn_detail_behaelter.Location = New System.Drawing.Point(278, 166)
        Me.btn_detail_behaelter.Name = "btn_detail_behaelter"
        Me.btn_detail_behaelter.Size = New System.Drawing.Size(24, 21)
        Me.btn_detail_behaelter.TabIndex = 9
        Me.btn_detail_behaelter.Text = "..."
        Me.btn_detail_behaelter.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(294, 357)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Kg"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(191, 357)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "Kg"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(85, 357)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Kg"
        '
        'TxtAlibidatumZW
        '
        Me.TxtAlibidatumZW.Location = New System.Drawing.Point(111, 381)
        Me.TxtAlibidatumZW.Name = "TxtAlibidatumZW"
        Me.TxtAlibidatumZW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibidatumZW.TabIndex = 71
        Me.TxtAlibidatumZW.Visible = False
        '
        'TxtAlibiDatumEW
        '
        Me.TxtAlibiDatumEW.Location = New System.Drawing.Point(8, 381)
        Me.TxtAlibiDatumEW.Name = "TxtAlibiDatumEW"
        Me.TxtAlibiDatumEW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibiDatumEW.TabIndex = 70
        Me.TxtAlibiDatumEW.Visible = False
        '
        'TxtNettogewicht
        '
        Me.TxtNettogewicht.Enabled = False
        Me.TxtNettogewicht.Location = New System.Drawing.Point(213, 354)
        Me.TxtNettogewicht.Name = "TxtNettogewicht"
        Me.TxtNettogewicht.Size = New System.Drawing.Size(75, 20)
        Me.TxtNettogewicht.TabIndex = 13
        Me.TxtNettogewicht.Text = "0"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(210, 336)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 15)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Nettogewicht"
        '
        'TxtZweitgewicht
        '
        Me.TxtZweitgewicht.BackColor = System.Drawing.Color.Chartreuse
        Me.TxtZweitgewicht.Enabled = False
        Me.TxtZweitgewicht.Location = New System.Drawing.Point(111, 354)
        Me.TxtZweitgewicht.Name = "TxtZweitgewicht"
        Me.TxtZweitgewicht.Size = New System.Drawing.Size(77, 20)
        Me.TxtZweitgewicht.TabIndex = 12
        Me.TxtZweitgewicht.Text = "0"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(108, 336)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 15)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Zweitgewicht"
        '
        'TxtErstgewicht
        '
        Me.TxtErstgewicht.BackColor = System.Drawing.Color.Chartreuse
        Me.TxtErstgewicht.Enabled = False
        Me.TxtErstgewicht.Location = New System.Drawing.Point(8, 354)
        Me.TxtErstgewicht.Name = "TxtErstgewicht"
        Me.TxtErstgewicht.Size = New System.Drawing.Size(76, 20)
        Me.TxtErstgewicht.TabIndex = 11
        Me.TxtErstgewicht.Text = "0"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 336)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 15)
        Me.Label12.TabIndex = 64
        Me.Label12.Text = "Erstgewicht"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(1, 233)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 18)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "Bemerkung:"
        '
        'TxtBemerkung
        '
        Me.TxtBemerkung.Location = New System.Drawing.Point(4, 254)
        Me.TxtBemerkung.Multiline = True
        Me.TxtBemerkung.Name = "TxtBemerkung"
        Me.TxtBemerkung.Size = New System.Drawing.Size(315, 22)
        Me.TxtBemerkung.TabIndex = 10
        '
        'TxtAlibiNrZW
        '
        Me.TxtAlibiNrZW.Location = New System.Drawing.Point(111, 406)
        Me.TxtAlibiNrZW.Name = "TxtAlibiNrZW"
        Me.TxtAlibiNrZW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibiNrZW.TabIndex = 78
        Me.TxtAlibiNrZW.Visible = False
        '
        'TxtAlibiNrEW
        '
        Me.TxtAlibiNrEW.Location = New System.Drawing.Point(8, 406)
        Me.TxtAlibiNrEW.Name = "TxtAlibiNrEW"
        Me.TxtAlibiNrEW.Size = New System.Drawing.Size(100, 20)
        Me.TxtAlibiNrEW.TabIndex = 77
        Me.TxtAlibiNrEW.Visible = False
        '
        'TxtAVVNr
        '
        Me.TxtAVVNr.Location = New System.Drawing.Point(103, 136)
        Me.TxtAVVNr.Name = "TxtAVVNr"
        Me.TxtAVVNr.Size = New System.Drawing.Size(100, 20)
        Me.TxtAVVNr.TabIndex = 79
        Me.TxtAVVNr.Visible = False
        '
        'Waegung_standart_NB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.TxtAVVNr)
        Me.Controls.Add(Me.TxtAlibiNrZW)
        Me.Controls.Add(Me.TxtAlibiNrEW)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtBemerkung)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtAlibidatumZW)
        Me.Controls.Add(Me.TxtAlibiDatumEW)
        Me.Controls.Add(Me.TxtNettogewicht)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtZweitgewicht)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtErstgewicht)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtBehaelterNr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtBehaeltername)
        Me.Controls.Add(Me.btn_detail_behaelter)
        Me.Controls.Add(Me.TxtMaterialNr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtMaterialname)
        Me.Controls.Add(Me.btn_detail_Material)
        Me.Controls.Add(Me.TxtKundenNr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtKundenname)
        Me.Controls.Add(Me.btn_detail_kunden)
        Me.Name = "Waegung_standart_NB"
        Me.Size = New System.Drawing.Size(328, 429)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TxtKundenNr As Drasania_CustomControls.TTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TxtKundenname As System.Windows.Forms.TextBox
    Friend WithEvents btn_detail_kunden As System.Windows.Forms.Button
    Public WithEvents TxtMaterialNr As Drasania_CustomControls.TTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TxtMaterialname As System.Windows.Forms.TextBox
    Friend WithEvents btn_detail_Material As System.Windows.Forms.Button
    Public WithEvents TxtBehaelterNr As Drasania_CustomControls.TTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TxtBehaeltername As System.Windows.Forms.TextBox
    Friend WithEvents btn_detail_behaelter As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtAlibidatumZW As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlibiDatumEW As System.Windows.Forms.TextBox
    Public WithEvents TxtNettogewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TxtZweitgewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TxtErstgewicht As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TxtBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlibiNrZW As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlibiNrEW As System.Windows.Forms.TextBox
    Friend WithEvents TxtAVVNr As System.Windows.Forms.TextBox
End Class
