' Lets the user maintain the USERGROUPS table in a grid and edit each group's granted actions with
' two list boxes. On load, the table comes from the project database into m_Ds, and the grid is
' bound to it. Each group's actions are held in its Mask column as a semicolon-separated string,
' which the permission buttons rewrite in place. Selecting a row fills the granted list from that
' mask and the available list with every other action. Grid edits and permission changes all end
' in CellEndEdit, which writes the whole DataSet back.
Imports Winscale_CustomControls
Imports Winscale_Items
Imports Winscale_Connect
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data
Imports CrystalDecisions.Shared
Imports Winscale_CustomControls.Report
Imports System.ComponentModel

Public Class Usergroups
    Private m_project As Project
    Private m_Ds As New DataSet
    ''' <summary>
    ''' Stays False until the constructor has run, so SelectionChanged events raised while
    ''' InitializeComponent builds the grid are ignored.
    ''' </summary>
    Private m_InitFinished As Boolean = False

    Private m_grantMask As Integer

    Public Sub New(ByVal iproject As Project)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_project = iproject
        m_InitFinished = True
    End Sub


    Private Sub m_btnAddNewLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnAddNewLogin.Click
        m_Ds.Tables(0).Rows.Add()
        m_datagrid.ClearSelection()
        m_datagrid.Rows(m_datagrid.Rows.Count - 1).Selected = True
        ' The new ID is the highest ID stored in the database plus one, e.g. stored IDs up to 7
        ' give 8.
        m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1).Item("ID") = m_project.Database.GetHighestID("USERGROUPS", "ID") + 1
    End Sub

    Private Sub m_btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Hide()
    End Sub

    Private Sub m_deleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_deleteRow.Click
        Dim result As MsgBoxResult
        result = MsgBox("Delete selected dataset ?", MsgBoxStyle.YesNo, "Delete usergroup")
        If result = MsgBoxResult.Yes Then
            ' Only the first selected row is marked deleted in m_Ds; it is passed to the database
            ' the next time writeData is called from CellEndEdit.
            CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Delete()
        End If
    End Sub

    Private Sub Usergroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the empty DataSet created with the field, so the grid is bound to the loaded
        ' table.
        m_Ds = m_project.Database.getdata("USERGROUPS", "")
        m_datagrid.DataSource = m_Ds.Tables(0)
        m_datagrid.Refresh()
    End Sub

    Private Sub m_datagrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_datagrid.CellEndEdit
        ' Forcing Modified on an Unchanged row makes its state record the edit before the save.
        If CType(m_datagrid.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.RowState = DataRowState.Unchanged Then
            CType(m_datagrid.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.SetModified()
        End If
        ' A null mask is stored as an empty string before saving.
        If m_datagrid.SelectedRows(0).Cells("m_gridcolumn_mask").Value Is DBNull.Value Then
            m_datagrid.SelectedRows(0).Cells("m_gridcolumn_mask").Value = ""
        End If
        ' Passes the whole DataSet, not just the edited row.
        m_project.Database.writeData(m_Ds, "USERGROUPS")
    End Sub

    Private Sub m_datagrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_datagrid.SelectionChanged
        If m_InitFinished = False Or m_datagrid.SelectedRows.Count = 0 Then Exit Sub
        ' Assigning 0 to a String gives "0", the mask used when the row has none.
        Dim mask As String = 0
        Dim item As String

        If Not m_datagrid.SelectedRows(0).Cells("m_gridcolumn_mask").Value Is DBNull.Value Then
            mask = m_datagrid.SelectedRows(0).Cells("m_gridcolumn_mask").Value
        End If

        m_list_granted_Actions.Items.Clear()
        Dim Liste As New List(Of String)
        Liste = m_project.Database.GetGrantedActionList(mask)
        For Each item In Liste
            m_list_granted_Actions.Items.Add(item)
        Next

        ' Available actions are all actions not already in the granted list.
        m_list_actions.Items.Clear()
        Liste = New List(Of String)
        Liste = m_project.Database.GetActionList()
        For Each item In Liste
            If Not m_list_granted_Actions.Items.Contains(item) Then
                m_list_actions.Items.Add(item)
            End If
        Next
    End Sub

    Private Sub m_btnAddPermission_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnAddPermission.Click
        If Not m_list_actions.SelectedItem Is Nothing Then
            ' A null mask is first set to 0, so granting Print to a new group yields "Print;0".
            If CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Row.Item("Mask") Is DBNull.Value Then
                CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Row.Item("Mask") = 0
            End If
            m_list_granted_Actions.Items.Add(m_list_actions.SelectedItem)
            ' Prepends the action and a semicolon, e.g. mask "Edit;0" plus Print becomes
            ' "Print;Edit;0".
            CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Row.Item("Mask") = m_list_actions.SelectedItem & ";" & CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Row.Item("Mask")
            m_list_actions.Items.RemoveAt(m_list_actions.SelectedIndex)
            ' Reuses CellEndEdit on the selected row to mark it modified and save.
            m_datagrid_CellEndEdit(Me, New System.Windows.Forms.DataGridViewCellEventArgs(2, m_datagrid.SelectedRows(0).Index))
        End If
    End Sub

    Private Sub m_btnRemovePermission_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnRemovePermission.Click
        If Not m_list_granted_Actions.SelectedItem Is Nothing Then
            m_list_actions.Items.Add(m_list_granted_Actions.SelectedItem)
            ' The leading semicolon lets the first entry match ";item;" too, and is then dropped:
            ' removing Edit from "Print;Edit;0" goes ";Print;Edit;0" to ";Print;0" to "Print;0".
            CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Row.Item("Mask") = (";" & CType(m_datagrid.SelectedRows(0).DataBoundItem, DataRowView).Row.Item("Mask").ToString()).Replace(";" & m_list_granted_Actions.SelectedItem & ";", ";").Substring(1)
            m_list_granted_Actions.Items.RemoveAt(m_list_granted_Actions.SelectedIndex)
            m_datagrid_CellEndEdit(Me, New System.Windows.Forms.DataGridViewCellEventArgs(2, m_datagrid.SelectedRows(0).Index))
        End If
    End Sub
End Class
