' Shows one vehicle's plate and remark and a grid of its tare-weight rows, where rows can be
' added, edited and deleted. The string given to the constructor is matched against the plate
' column when the form loads. The grid query then reads the plate back from the text box. Each
' add, edit or delete reloads the grid.
Imports Winscale_Connect

Public Class Ansicht_Fahrzeuginformtionen

    Private m_project As Project
    Private m_ds As New DataSet
    Private m_GUID As String = ""
    Private m_gridData As New DataSet


    Public Sub New(ByVal iproject As Project,
                   ByVal iGuid As String)

        InitializeComponent()
        Me.m_project = iproject
        ' This value is compared with the Kennzeichen column on load, not with any GUID column.
        m_GUID = iGuid

    End Sub


    Private Sub Ansicht_Kundeninformation_container_Load(ByVal sender As System.Object,
                                                         ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iDs As New DataSet

        ' Doubling quotes turns a plate such as AB'1 into 'AB''1' inside the SQL literal. Rows(0)
        ' is read directly, so an error is raised if no vehicle row matches.
        iDs = m_project.Database.getdata("Fahrzeuge", "where Kennzeichen = '" & Replace(Me.m_GUID, "'", "''") & "'")
        m_Kennzeichen.Text = iDs.Tables(0).Rows(0)("Kennzeichen")
        m_anmerkung.Text = iDs.Tables(0).Rows(0)("anmerkung").ToString
        ' This must run after the plate text box is filled, because the grid query reads its text.
        Me.addDataBinding()

    End Sub

    ''' <summary>
    ''' Bindet die Daten an das Grid
    ''' </summary>
    Private Sub addDataBinding()
        m_gridData = m_project.Database.GetDatasetBySQLString("Select * from T_Wiegen_Leergewichte where Kennzeichen = '" & Replace(m_Kennzeichen.Text, "'", "''") & "'")
        m_Grid.DataSource = m_gridData.Tables(0)
        m_Grid.Refresh()
    End Sub

    Private Sub refreshGrid()
        ' Detaching first makes the grid drop the old table before a new query result is bound.
        m_Grid.DataSource = Nothing
        Me.addDataBinding()
    End Sub

    Private Sub m_row_new_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_row_new.Click

        Dim iForm As New New_Fahrzeuginformation(Me.m_project, m_Kennzeichen.Text)
        iForm.ShowDialog()
        iForm.Dispose()
        ' The grid is reloaded after the modal dialog closes, so rows it saved appear.
        Me.refreshGrid()

    End Sub

    Private Sub m_refreshGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_refreshGrid.Click
        Me.refreshGrid()
    End Sub

    Private Sub m_edit_row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_edit_row.Click
        If m_Grid.SelectedRows.Count > 0 Then

            ' Daten an das Edit Formular übergeben
            Dim iForm As New Edit_Fahrzeuginformation(Me.m_project, m_Grid.SelectedRows(0).Cells("ID_GUID").Value.ToString)
            iForm.ShowDialog()
            iForm.Dispose()
            Me.refreshGrid()
        End If
    End Sub


    Private Sub m_row_delete_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles m_row_delete.Click


        If m_Grid.SelectedRows.Count > 0 Then
            ' Only the first selected row is removed, matched by its ID_GUID cell.
            m_project.Database.ExecuteNonQuery("Delete From T_Wiegen_Leergewichte where ID_GUID = '" & Replace(Convert.ToString(m_Grid.SelectedRows(0).Cells("ID_GUID").Value), "'", "''") & "'")
            Me.refreshGrid()
        End If

    End Sub

End Class
