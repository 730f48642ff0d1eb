' Small scale form that shows live readings of scale 1 and passes zeroing and timer requests to
' the Waagenkopplung it was given. SetScaleValues1 may be called from any thread; it re-invokes
' itself on the UI thread, parses the text with ScaleValues and sets the value and status labels,
' marking the shared Register busy meanwhile.
Imports System.Data.SqlClient
Imports crystaldecisions.crystalreports.engine
Imports System.Threading
Imports Drasania_Connect
Imports DraveLor_Template
Imports Drasania_ControlBuilder


#Region "Waagenkopplung"

Partial Public Class Waage_mini

#Region "Declarations"

    Private m_project As Project

    ' Waagenkopplung
    Private m_Waagenkopplung As Waagenkopplung

#End Region

    ''' <summary>
    ''' InitializeComponent runs before the fields are assigned, so the designer controls exist but
    ''' m_project and m_Waagenkopplung are still Nothing until the last two lines.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal iWaagenkopplung As Waagenkopplung)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Initialization goes here
        m_project = iproject
        m_Waagenkopplung = iWaagenkopplung

    End Sub

    ''' <summary>
    ''' Replacing the coupling here changes the target of all later zeroing and timer calls from
    ''' this form.
    ''' </summary>
    Public Property Waagenkopplung() As Waagenkopplung
        Get
            Return Me.m_Waagenkopplung
        End Get
        Set(ByVal value As Waagenkopplung)
            Me.m_Waagenkopplung = value
        End Set
    End Property

    '-----------------------------------
    Public Delegate Sub WriteWaagenWerte1Delegate(ByVal Text As String)

    Public Delegate Sub WriteWaagenWerte2Delegate(ByVal Text As String)

    ' Anzeigen der empfangenen Waagendaten auf Punkt 1 der Waage.
    Sub SetScaleValues1(ByVal Text As String)

        ' Jump to control main thread


        m_project.Register.G_WaegungsFormsAreBusy = True
        ' Off the UI thread the method calls itself through Invoke, which waits until the UI run
        ' is done; that inner run sets the busy flag True and then False itself, and the outer run
        ' then writes False again.
        If Me.InvokeRequired Then
            Dim d As New WriteWaagenWerte1Delegate(AddressOf SetScaleValues1)
            Me.Invoke(d, New Object() {Text})
        Else
            ' Anzeige Waagenwert je nach gültig, stillstand, unbeweglich
            Dim wert As New ScaleValues(Text)
            m_waagenwert1.Text = wert.Wert
            If wert.Gueltig = True Then
                m_lblgueltig1.Text = "gültig"
                m_lblgueltig1.BackColor = System.Drawing.Color.Lime
            Else
                m_lblgueltig1.Text = "ungültig"
                m_lblgueltig1.BackColor = System.Drawing.Color.Red
            End If
            If wert.Stillstand = True Then
                m_lblStillstand1.Text = "Stillstand"
                m_lblStillstand1.BackColor = System.Drawing.Color.Lime
            Else
                m_lblStillstand1.Text = "variiert"
                m_lblStillstand1.BackColor = System.Drawing.Color.Yellow
            End If
        End If
        Me.m_project.Register.G_WaegungsFormsAreBusy = False
    End Sub  ' SetScaleValues1

    Private Sub m_btnNullstellen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnNullstellen1.Click
        Me.m_Waagenkopplung.Nullstellen(1)
    End Sub

    Private Sub m_btnNullstellen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.m_Waagenkopplung.Nullstellen(2)
    End Sub


    Private Sub m_waagenwert1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        m_Waagenkopplung.Starttimer()
    End Sub


    '---------------------------
    Private Sub Waage_mini_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_waagenwert1.Visible = True
    End Sub
End Class

#End Region
