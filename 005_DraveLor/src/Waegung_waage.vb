' Shows live readings from scale 1 and works out a net weight from a first and a second weighing
' typed into the form. SetScaleValues1 may be called from any thread. It re-invokes itself on the
' UI thread, parses the text through ScaleValues and colours the validity and standstill labels,
' with the project's G_WaegungsFormsAreBusy flag raised around the work. Editing either weight
' recomputes the net weight and stamps the date and an "H" alibi number for that weighing.
' KundenHelper holds a KundenNr and a Kundenname.
Imports Winscale_Connect
Public Class Waegung_waage

    Private m_Project As Project
    Private m_BenutzerRechte As Integer
    Private m_Resultbox As TextBox
    Private m_ds As New DataSet()
    Private m_InitIsReady As Boolean = False
    Private m_waagenkopplung As Waagenkopplung

    ''' <summary>
    ''' These are the signatures Invoke uses to marshal a scale reading onto the UI thread.
    ''' </summary>
    Public Delegate Sub WriteWaagenWerte1Delegate(ByVal Text As String)
    Public Delegate Sub WriteWaagenWerte2Delegate(ByVal Text As String)

    Public Sub New(ByVal iproject As Project, ByVal ibenutzerrechte As Integer, ByVal iWaagenkopplung As Waagenkopplung)

        InitializeComponent()
        m_Project = iproject
        m_BenutzerRechte = ibenutzerrechte
        m_waagenkopplung = iWaagenkopplung

        m_InitIsReady = True
    End Sub

    Public Sub SetScaleValues1(ByVal Text As String)

        ' Aktualisiert die Waagenwerte der 1. Waage
        m_Project.Register.G_WaegungsFormsAreBusy = True
        If Me.InvokeRequired Then

            ' Invoke blocks until the UI thread has rerun this method with the same text. That
            ' inner call sets and clears the busy flag itself.
            Me.Invoke(New WriteWaagenWerte1Delegate(AddressOf SetScaleValues1), Text)
        Else

            Dim waagenwerte As New ScaleValues(Text)

            m_waagenwert1.Text = waagenwerte.Gewichtswert
            If waagenwerte.Gueltig = True Then
                m_lblgueltig1.Text = "gültig"
                m_lblgueltig1.BackColor = Color.Lime
            Else
                m_lblgueltig1.Text = "ungültig"
                m_lblgueltig1.BackColor = Color.Red
            End If

            If waagenwerte.Stillstand = True Then
                m_lblStillstand1.Text = "Stillstand"
                m_lblStillstand1.BackColor = Color.Lime
            Else
                m_lblStillstand1.Text = "variiert"
                m_lblStillstand1.BackColor = Color.Yellow
            End If
        End If
        ' Lets pending messages repaint the labels before the busy flag is cleared.
        Application.DoEvents()
        m_Project.Register.G_WaegungsFormsAreBusy = False
    End Sub
    ''' <summary>
    ''' Despite its name, this runs on every text change of the first weight. Writing 0 into a blank
    ''' field raises that field's own TextChanged handler before this one goes on.
    ''' </summary>
    Private Sub TxtErstgewicht_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtErstgewicht.TextChanged, TxtErstgewicht.TextChanged
        Dim nettogewicht As Long = 0
        If TxtZweitgewicht.Text = "" Then
            TxtZweitgewicht.Text = 0
        End If

        If TxtErstgewicht.Text = "" Then
            TxtErstgewicht.Text = 0
        End If

        ' A nonzero second weight converts to True, so the net weight is computed only once a
        ' second weight is present. The blank-to-0 defaults above keep CDbl from failing on empty
        ' text. Example: first 12500 and second 4300 give Abs(4300 - 12500) = 8200, shown as
        ' "8,200". A fractional difference is rounded into the Long.
        If CDbl(TxtZweitgewicht.Text) Then
            nettogewicht = Math.Abs(CDbl(TxtZweitgewicht.Text) - CDbl(TxtErstgewicht.Text))
            TxtNettogewicht.Text = Format(nettogewicht, "###,##0")
            TxtAlibiDatumEW.Text = Now.Date
            TxtAlibiNrEW.Text = "H"
        End If
    End Sub

    Private Sub TxtZweitgewicht_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtZweitgewicht.TextChanged
        Dim nettogewicht As Long = 0
        If TxtZweitgewicht.Text = "" Then
            TxtZweitgewicht.Text = 0
        End If

        If TxtErstgewicht.Text = "" Then
            TxtErstgewicht.Text = 0
        End If
        ' This mirrors the first-weight handler, but here the first weight must be nonzero, and
        ' the date and "H" go to the second-weighing fields.
        If CDbl(TxtErstgewicht.Text) Then
            nettogewicht = Math.Abs(CDbl(TxtZweitgewicht.Text) - CDbl(TxtErstgewicht.Text))
            TxtNettogewicht.Text = Format(nettogewicht, "###,##0")
            TxtAlibidatumZW.Text = Now.Date
            TxtAlibiNrZW.Text = "H"
        End If
    End Sub

    Private Sub m_btnNullstellen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnNullstellen1.Click
        ' Passes scale number 1 to the coupling's Nullstellen.
        m_waagenkopplung.Nullstellen(1)
    End Sub

End Class
Public Class KundenHelper

    Private m_KundenNr As Integer
    Property KundenNr() As Integer
        Get
            Return Me.m_KundenNr
        End Get
        Set(ByVal Value As Integer)
            Me.m_KundenNr = Value
        End Set
    End Property

    '----------
    Private m_Kundenname As String
    Property Kundenname() As String
        Get
            Return Me.m_Kundenname
        End Get
        Set(ByVal Value As String)
            Me.m_Kundenname = Value
        End Set
    End Property

End Class
