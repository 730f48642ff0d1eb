' Form that captures one record for the "Spediteure" table. On load it proposes a code one above
' the highest stored "KundenCode". On save it copies the text boxes into the first row of the
' supplied DataSet's first table, writes that table back through the project's database and
' closes.
Imports Winscale_Connect

Public Class New_Spediteure
#Region "declaration of variables"

    Private m_project As Project
    Private m_DS As DataSet
#End Region

#Region "declaration of public events"

    ''' <summary>
    ''' The DataSet must already hold a first table with every column that the save handler fills.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject
        m_DS = iDS

    End Sub

#End Region

#Region "declaration of private events"

    Private Sub New_Spediteur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' For example, a highest ID of 41 shows "42". The user can still edit this value before
        ' saving.
        m_KundenCode.Text = CStr(m_project.Database.GetHighestID("Spediteure", "KundenCode") + 1)
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click

        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        ' Only row 0 is filled, and each save gives it a new GUID, even if the row already
        ' existed.
        m_DS.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
        m_DS.Tables(0).Rows(0).Item("KundenCode") = m_KundenCode.Text
        m_DS.Tables(0).Rows(0).Item("straße") = m_strasse.Text
        m_DS.Tables(0).Rows(0).Item("nachname") = m_nachname.Text
        m_DS.Tables(0).Rows(0).Item("vorname") = m_vorname.Text
        m_DS.Tables(0).Rows(0).Item("stadt") = m_ort.Text
        m_DS.Tables(0).Rows(0).Item("firmenname") = m_firmenbezeichnung.Text
        m_DS.Tables(0).Rows(0).Item("postleitzahl") = m_plz.Text
        m_DS.Tables(0).Rows(0).Item("beförderernr") = m_befoerderernr.Text
        m_DS.Tables(0).Rows(0).Item("telefonnummer") = m_telefon.Text
        m_DS.Tables(0).Rows(0).Item("telefax") = m_telefax.Text
        m_project.Database.writeData(m_DS, "Spediteure")
        Me.Close()

    End Sub


#End Region


End Class
