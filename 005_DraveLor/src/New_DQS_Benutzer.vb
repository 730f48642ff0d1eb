Imports Drasania_Connect

Public Class New_DQS_Benutzer
Private m_project As Drasania_Connect.Project
Private m_DS As DataSet

''' <summary>
''' The project and data set given here are kept for the save handler, which writes the form into
''' the data set's first table through the project's database.
''' </summary>
Public Sub New(ByVal iproject As Drasania_Connect.Project, ByVal iDS As DataSet)
' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    m_project = iproject
    m_DS = iDS
End Sub

Private Sub m_btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_btnSave.Click
' An empty table gets one new row, so the assignments below always have a row 0 to fill.
If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()

' A new GUID is set on every save, even when row 0 already existed.
m_DS.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
m_DS.Tables(0).Rows(0)("Login_ID") = mf_Login_ID.Text
m_DS.Tables(0).Rows(0)("Vorname") = mf_vorname.Text
m_DS.Tables(0).Rows(0)("Name") = mf_Nachname.Text
m_DS.Tables(0).Rows(0)("Paszwort") = mf_passwort.Text
m_DS.Tables(0).Rows(0)("Berechtigungsstufe") = mf_Berechtigungsstufe.Text
m_DS.Tables(0).Rows(0)("Barcode") = mf_barcode.Text

m_project.Database.writeData(m_DS, "T_Benutzer")
Me.Close()
End Sub
End Class
