Imports Winscale_CustomControls
Imports Winscale_Connect
Public Class New_VENNummer

#Region "Declaration"

    Private m_project As Project
    Private m_DS As DataSet

#End Region


#Region "CONSTRUCTOR"

    ''' <summary>
    ''' iDS is filled in place on Save, then passed to writeData for T_VEN_Nummer.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject
        m_DS = iDS
    End Sub

#End Region

    Private Sub New_VENNummer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' Expects Tables(0) to start empty, so the row added here on the first click is Rows(0) and
        ' is reused on later clicks; that table must have the columns set below.
        If m_DS.Tables(0).Rows.Count = 0 Then
            m_DS.Tables(0).Rows.Add()
        End If
        m_DS.Tables(0).Rows(0).Item("ID_GUID") = Guid.NewGuid
        ' No field is checked, so a product or disposer that was never picked is saved as an empty
        ' string.
        m_DS.Tables(0).Rows(0).Item("VEN_Nummer") = m_entsorgungsnachweisnummer.Text
        m_DS.Tables(0).Rows(0).Item("ProduktNr") = m_ProduktNr.Text
        m_DS.Tables(0).Rows(0).Item("Produkt") = m_ProduktName.Text
        m_DS.Tables(0).Rows(0).Item("EntsorgerNr") = m_entsorgernr.Text
        m_DS.Tables(0).Rows(0).Item("Entsorger") = m_entsorgername.Text

        m_project.Database.writeData(m_DS, "T_VEN_Nummer")
        ' Runs only if writeData returns without throwing; if it throws, the window stays open.
        Me.Close()
    End Sub

    Private Sub m_ProduktDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_ProduktDetail.Click
        Dim detailform As New Detail_Produkt(m_project, m_ProduktNr, m_ProduktName)
        detailform.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
        detailform.ShowDialog()
        detailform.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim detailform As New Detail_Kunde(m_project, m_entsorgernr, m_entsorgername)
        detailform.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        detailform.ShowDialog()
        detailform.Dispose()
    End Sub
End Class
