' Lets the users be edited in a grid bound to the first table of the "Users" data loaded from the
' project's database. Loading fills the group drop-down column and binds the table. Each cell edit
' is copied into the data row with the same ID, and the whole data set is written back. Adding,
' deleting and setting a password all work on this one shared data set.
Imports Drasania_Connect
Imports Drasania_Report
Imports Drasania_Utils
Imports Drasania_Items
Imports Drasania_ControlBuilder

Public Class User
    Private m_project As Project
    ''' <summary>
    ''' Shared by all handlers. It is replaced on load and when a user is added, and the grid is
    ''' rebound to it each time.
    ''' </summary>
    Private m_Ds As New DataSet
    ''' <summary>
    ''' Cleared before the password dialog opens and read after it closes, so an empty value means
    ''' no new password was given.
    ''' </summary>
    Public m_password As String


    Public Sub New(ByVal iproject As Project)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject

    End Sub

    Private Sub User_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so that loading the form again does not add the group names twice.
        m_gridcolumn_UsergruppeText.Items.Clear()


        For Each item As String In m_project.Database.GetListFromTableColumn("USERGROUPS", "NAME")
            m_gridcolumn_UsergruppeText.Items.Add(item)
        Next

        m_Ds = m_project.Database.getdata("Users", "")

        m_DataGrid.DataSource = m_Ds.Tables(0)

        m_DataGrid.Refresh()

    End Sub

    Private Sub m_DataGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_DataGrid.CellEndEdit

        Dim zR As Integer = 0

        ' Rows are matched by ID, not by position. The grid's column index is also used as the
        ' table's column index, so the grid and the table must keep the same column order.
        For zR = 0 To m_Ds.Tables(0).Rows.Count - 1
            If m_Ds.Tables(0).Rows(zR)("ID") = m_DataGrid("m_gridcolumn_ID", e.RowIndex).Value Then
                m_Ds.Tables(0).Rows(zR).BeginEdit()
                m_Ds.Tables(0).Rows(zR)(e.ColumnIndex) = m_DataGrid(e.ColumnIndex, e.RowIndex).Value
                m_Ds.Tables(0).Rows(zR).EndEdit()
                Exit For
            End If
        Next

        ' The write happens even when no row matched the edited ID.
        m_project.Database.writeData(m_Ds, "Users")

    End Sub

    Private Sub m_btnAddNewLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnAddNewLogin.Click
        Try

            m_Ds = m_project.Database.getdata("Users", "")

            m_DataGrid.DataSource = m_Ds.Tables(0)

            m_DataGrid.Refresh()


            m_Ds.Tables(0).Rows.Add()
            m_DataGrid.ClearSelection()
            m_DataGrid.Rows(m_Ds.Tables(0).Rows.Count - 1).Selected = True

            ' The new ID is one above the highest stored ID, so a highest ID of 7 gives 8.
            m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1)("ID") = m_project.Database.GetHighestID("Users", "ID") + 1
            m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1)("Login") = "new"
            m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1)("Vorname") = "new"
            m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1)("Nachname") = "new"
            m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1)("UsergruppeText") = "Admin"

            Dim crypt As New crypt

            ' Nothing is saved here; the new row reaches the database with the next write from a
            ' cell edit, a delete or a password change.
            m_Ds.Tables(0).Rows(m_Ds.Tables(0).Rows.Count - 1)("password") = crypt.encryptString("1234")

        Catch
            MsgBox("An Error ocurred during this transaction, the user could not be added !", MsgBoxStyle.OkOnly, "Error")
        End Try

    End Sub

    Private Sub m_btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Hide()
    End Sub

    Private Sub m_deleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_deleteRow.Click
        Dim w As MsgBoxResult

        w = MsgBox("Delete selected dataset ?", MsgBoxStyle.YesNo, "Delete user")

        If w = MsgBoxResult.Yes Then
            ' Needs a selected row. The row is marked deleted in the bound table and is removed
            ' from the database by the write that follows.
            CType(m_DataGrid.SelectedRows(0).DataBoundItem, DataRowView).Delete()
            m_project.Database.writeData(m_Ds, "Users")
        End If


    End Sub

    Private Sub m_setpassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_setpassword.Click
        ' The dialog is given this form, through which it can set m_password.
        Dim password As SetPassword = New SetPassword(Me)

        m_password = ""
        password.ShowDialog()

        If m_password = "" Then Exit Sub

        CType(m_DataGrid.SelectedRows(0).DataBoundItem, DataRowView)("password") = m_password

        ' Reuses the cell edit handler so that the data set holding the new password is written to
        ' the Users table.
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(2, m_DataGrid.SelectedRows(0).Index))
    End Sub
End Class
