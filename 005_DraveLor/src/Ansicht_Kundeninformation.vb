' Shows one customer record, found by the GUID passed to the constructor, above a grid of price
' list rows whose KundenNr matches that customer's code. On load, the fields are filled first and
' the grid is bound after them, because the grid query reads the customer code from its text box.
' The new, edit and delete buttons all change price list rows and then rebuild the grid from a
' fresh query.
Imports Drasania_Items
Imports Drasania_Report
Imports Drasania_ControlBuilder
Imports Drasania_Utils
Imports DraveLor_Template
Imports Drasania_Connect

Public Class Ansicht_Kundeninformation
    Inherits NewInputDataTemplate

#Region "Properties"
    Private m_project As Project
    Private m_ds As New DataSet
    Private m_GUID As String = ""
    Private m_gridData As New DataSet
#End Region

#Region "Methoden"


   Public Sub New(ByVal iproject As Project, ByVal iGuid As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Properties kopieren
        m_project = iproject
        m_GUID = iGuid
    End Sub

    Private Sub Ansicht_Kundeninformation_container_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m_ds As New DataSet
        ' Single quotes are doubled so the GUID stays inside the SQL string literal; with no
        ' matching row, Rows(0) throws.
        m_ds = m_project.Database.getdata("kunden", "where ID_GUID = '" & Replace(m_GUID, "'", "''") & "'")
        m_KundenCode.Text = m_ds.Tables(0).Rows(0).Item("KundenCode")
        m_firmenbezeichnung.Text = m_ds.Tables(0).Rows(0).Item("Firmenname").ToString
        m_vorname.Text = m_ds.Tables(0).Rows(0).Item("vorname").ToString
        m_nachname.Text = m_ds.Tables(0).Rows(0).Item("nachname").ToString
        m_VENNummer.Text = m_ds.Tables(0).Rows(0).Item("VEN_Nummer").ToString
        ' The checkbox is only set when the value equals 1; any other value leaves it in its
        ' designer state.
        If m_ds.Tables(0).Rows(0).Item("Bonität") = 1 Then
            m_Bonität.Checked = True
        End If
        m_Tagemahnstufe1.Text = m_ds.Tables(0).Rows(0).Item("TageMahnstufe1")
        m_Tagemahnstufe2.Text = m_ds.Tables(0).Rows(0).Item("TageMahnstufe2")
        m_Tagemahnstufe3.Text = m_ds.Tables(0).Rows(0).Item("TageMahnstufe3")
        m_zahlungsvermerk.Text = m_ds.Tables(0).Rows(0).Item("Zahlungsvermerk").ToString
        m_anmerkung.Text = m_ds.Tables(0).Rows(0).Item("Anmerkung").ToString
        addDataBinding()
    End Sub

    Private Sub addDataBinding()
        ' The customer code is taken from the text box, so this must run after Load has filled it.
        m_gridData = m_project.Database.GetDatasetBySQLString("Select * from T_Preisliste where KundenNr = '" & Replace(m_KundenCode.Text, "'", "''") & "'")
        m_Grid.DataSource = m_gridData.Tables(0)
        m_Grid.Refresh()
    End Sub

    Private Sub refreshGrid()
        ' Clearing the source first makes the grid drop the old table before the new one is bound.
        m_Grid.DataSource = Nothing
        addDataBinding()
    End Sub
#End Region

#Region "Button Click"
    Private Sub m_row_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_row_new.Click
        ' Disposed by Using; the grid is reloaded whatever the dialog result was.
        Using frmkundeninformation As New New_Kundeninformation(m_project, m_KundenCode.Text)
            frmkundeninformation.ShowDialog()
        End Using
        refreshGrid()
    End Sub

    Private Sub m_refreshGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_refreshGrid.Click
        refreshGrid()
    End Sub

    Private Sub m_edit_row_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_edit_row.Click
        If m_Grid.SelectedRows.Count > 0 Then
            ' Only the first selected row is edited, identified by its ID_GUID cell.
            Using frmkundeninformation As New Edit_Kundeninformation(m_project, m_KundenCode.Text, m_Grid.SelectedRows(0).Cells("ID_GUID").Value)
                frmkundeninformation.ShowDialog()
            End Using
            refreshGrid()
        End If
    End Sub

    Private Sub m_row_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_row_delete.Click
        If m_Grid.SelectedRows.Count > 0 Then
            ' The row is deleted at once, with no confirmation, then the grid reloads.
            m_project.Database.ExecuteNonQuery("Delete From T_Preisliste where ID_GUID = '" & Replace(Convert.ToString(m_Grid.SelectedRows(0).Cells("ID_GUID").Value), "'", "''") & "'")
            refreshGrid()
        End If
    End Sub

#End Region

End Class
