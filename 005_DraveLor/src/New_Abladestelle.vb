' Creates a record for the Baustellen table: loading proposes the next Nummer, and saving copies
' the text boxes into the first row of the first table in the supplied DataSet, hands it to
' writeData and closes the form. A customer lookup dialog receives the customer number and name
' boxes.
Imports Winscale_Connect

Public Class New_Abladestelle

    Private m_project As Project
    Private m_DS As DataSet


    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject
        m_DS = iDS

    End Sub
    Private Sub New_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Proposes the highest existing Nummer plus one, so a highest of 41 shows 42.
        m_nummer.Text = CStr(m_project.Database.GetHighestID("Baustellen", "Nummer") + 1)

    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' Ensures Rows(0) exists; if a first row already exists it is overwritten, with a new
        ' ID_GUID on each save.
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        m_DS.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
        m_DS.Tables(0).Rows(0).Item("Nummer") = m_nummer.Text
        m_DS.Tables(0).Rows(0).Item("Name") = m_name.Text.ToString
        m_DS.Tables(0).Rows(0).Item("Kundenname") = m_Kundenbez.Text.ToString
        m_DS.Tables(0).Rows(0).Item("KundenNr") = m_Kundennr.Text
        m_DS.Tables(0).Rows(0).Item("Straße") = m_street.Text.ToString
        m_DS.Tables(0).Rows(0).Item("Postleitzahl") = m_plz.Text.ToString
        m_DS.Tables(0).Rows(0).Item("Stadt") = m_ort.Text.ToString
        m_DS.Tables(0).Rows(0).Item("ID1") = m_ID1.Text


        m_project.Database.writeData(m_DS, "Baustellen")
        Me.Close()

    End Sub

    Private Sub m_detail_kunden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detail_kunden.Click
        Dim Suchansicht As Detail_Kunde

        Suchansicht = New Detail_Kunde(m_project, m_Kundennr, m_Kundenbez)
        Suchansicht.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        Suchansicht.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        Suchansicht.Dispose()


    End Sub
End Class
