' A form that creates or overwrites one order record in "T_Aufträge". On load it proposes a
' contract number; on save it copies every text box into the first row of the first table of the
' DataSet passed to the constructor, writes it through the project's database and closes. Two
' buttons open lookup dialogs, passing them the customer or product text boxes. The remaining
' quantity is recomputed whenever the target or actual quantity changes.
Imports Winscale_Connect
Public Class New_Auftraege

    Private m_project As Winscale_Connect.Project
    Private m_DS As DataSet


    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)
        InitializeComponent()
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_Kunden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Proposes the next free contract number, e.g. highest existing 41 gives 42.
        m_VertragsNr.Text = m_project.Database.GetHighestID("T_Aufträge", "VertragsNr") + 1
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnSave.Click

        ' Only row 0 is filled, so an existing first row is overwritten and gets a new GUID.
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        m_DS.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
        m_DS.Tables(0).Rows(0).Item("VertragsNr") = m_VertragsNr.Text
        m_DS.Tables(0).Rows(0).Item("KundenNr") = m_KundenNr.Text
        m_DS.Tables(0).Rows(0).Item("KundenName") = m_KundenName.Text
        m_DS.Tables(0).Rows(0).Item("SortenNr") = m_SortenNr.Text
        m_DS.Tables(0).Rows(0).Item("SortenName") = m_SortenName.Text
        m_DS.Tables(0).Rows(0).Item("Sollmenge") = m_Sollmenge.Text
        m_DS.Tables(0).Rows(0).Item("Istmenge") = m_Istmenge.Text
        m_DS.Tables(0).Rows(0).Item("Restmenge") = m_Restmenge.Text
        m_DS.Tables(0).Rows(0).Item("nummer") = m_nummer.Text

        m_project.Database.writeData(m_DS, "T_Aufträge")
        Me.Close()

    End Sub

    Private Sub m_kundeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click
        Dim form As New Detail_Kunde(m_project, m_KundenNr, m_KundenName)
        form.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        form.ShowDialog()
        ' A form shown with ShowDialog is not disposed when closed, so it is disposed here.
        form.Dispose()
    End Sub

    Private Sub m_ProduktDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_ProduktDetail.Click
        Dim form As New Detail_Produkt(m_project, m_SortenNr, m_SortenName)
        form.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
        form.ShowDialog()
        form.Dispose()

    End Sub

    Private Sub m_Sollmenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Sollmenge.TextChanged
        ' Val reads only a leading number and gives 0 otherwise, e.g. "100" minus "30kg" gives 70.
        m_Restmenge.Text = Val(m_Sollmenge.Text) - Val(m_Istmenge.Text)

    End Sub

    Private Sub m_Istmenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Istmenge.TextChanged
        ' Same formula as the target-quantity handler, so editing either box keeps the remainder
        ' current.
        m_Restmenge.Text = Val(m_Sollmenge.Text) - Val(m_Istmenge.Text)

    End Sub
End Class
