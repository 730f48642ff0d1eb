''' <summary>
''' This master form visualizes all fields of the customer and of all jobsides for this customer.
''' </summary>
Public Class Ansicht_Kundeninformation_container
    Private m_project As Winscale_Connect.Project
    Private m_ds As New DataSet
    Private m_GUID As String = ""
    Private m_gridData As New DataSet
    ''' <summary>
    ''' Stores the project and customer GUID for the Load handler, which does all the database
    ''' reads.
    ''' </summary>
    Public Sub New(iproject As Winscale_Connect.Project, iGuid As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_project = iproject
        m_GUID = iGuid
    End Sub

    Private Sub Ansicht_Kundeninformation_container_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim dc As New DataSet
        ' Single quotes in the GUID are doubled so it stays inside the SQL string literal, e.g.
        ' a'b becomes a''b.
        dc = m_project.Database.getdata("kunden", "where ID_GUID = '" & Replace(m_GUID, "'", "''") & "'")
        ' Only the first row is read, so at least one customer must match the GUID.
        m_KundenCode.Text = dc.Tables(0).Rows(0).Item("KundenCode")
        m_firmenbezeichnung.Text = dc.Tables(0).Rows(0).Item("Firmenname").ToString
        m_vorname.Text = dc.Tables(0).Rows(0).Item("vorname").ToString
        m_nachname.Text = dc.Tables(0).Rows(0).Item("nachname").ToString
        m_VENNummer.Text = dc.Tables(0).Rows(0).Item("VEN_Nummer").ToString
        ' The IsDBNull check runs first so a null rating leaves the box unchecked instead of being
        ' compared with 1.
        If Not IsDBNull(dc.Tables(0).Rows(0).Item("Bonität")) AndAlso dc.Tables(0).Rows(0).Item("Bonität") = 1 Then
            m_Bonität.Checked = True
        End If
        m_Tagemahnstufe1.Text = dc.Tables(0).Rows(0).Item("TageMahnstufe1")
        m_Tagemahnstufe2.Text = dc.Tables(0).Rows(0).Item("TageMahnstufe2")
        m_Tagemahnstufe3.Text = dc.Tables(0).Rows(0).Item("TageMahnstufe3")
        m_zahlungsvermerk.Text = dc.Tables(0).Rows(0).Item("Zahlungsvermerk").ToString
        m_anmerkung.Text = dc.Tables(0).Rows(0).Item("Anmerkung").ToString

        ' The job sites are found by the customer code that was just written to the text box, so
        ' this query must come after that assignment.
        m_gridData = m_project.Database.GetDatasetBySQLString("Select Name, Straße, Postleitzahl, Nummer from Baustellen where KundenNr = '" & Replace(m_KundenCode.Text, "'", "''") & "'")
        m_Grid.DataSource = m_gridData.Tables(0)
        m_Grid.Refresh()
    End Sub
End Class
