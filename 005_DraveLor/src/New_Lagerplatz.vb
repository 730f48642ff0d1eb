''' <summary>
''' Form for a new storage location: on load it proposes the next number, and on save it fills the
''' first row of the given DataSet's first table and writes it to T_Lagerplatz before closing.
''' </summary>
Public Class New_Lagerplatz
    Private m_project As Drasania_Connect.Project
    Private m_DS As DataSet
    Sub New(ByVal iproject As Drasania_Connect.Project, ByVal iDS As DataSet)
        InitializeComponent()
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_Lagerplatz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Next number is the highest LagerNr plus one, e.g. 41 after 40.
        TxtNummer.Text = CStr(m_project.Database.GetHighestID("T_Lagerplatz", "LagerNr") + 1)
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        'write the data from the form into the DS
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        ' Only row 0 is filled, so an existing first row gets overwritten with a fresh GUID.
        m_DS.Tables(0).Rows(0)("ID_GUID") = System.Guid.NewGuid
        m_DS.Tables(0).Rows(0)("LagerNr") = TxtNummer.Text
        m_DS.Tables(0).Rows(0)("Bezeichnung") = TxtBezeichnung.Text
        m_DS.Tables(0).Rows(0)("Taragewicht") = TxtTaragewicht.Text
        m_DS.Tables(0).Rows(0)("MaxMenge") = TxtMaxMenge.Text
        m_DS.Tables(0).Rows(0)("Auswahl") = 0
        m_DS.Tables(0).Rows(0)("Gesperrt") = 0
        m_DS.Tables(0).Rows(0)("Gesamtmenge") = 0

        'write DS into database
        m_project.Database.writeData(m_DS, "T_Lagerplatz")
        Me.Close()
    End Sub
End Class
