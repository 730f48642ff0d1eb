' A form that lists the SYSTEM_FIELDS table in a grid, writes each cell edit back to the database
' and narrows the rows with stacked filters. On load, AddDatabinding fetches the table through the
' project's database and binds a DataView over it to the grid. Edits are copied into the DataSet
' row with the same ID_GUID before the whole set is saved. Filter buttons add conditions to one
' filter string that drives the view. A project must be passed in before load, because the
' parameterless constructor leaves m_project as Nothing.
Option Explicit On
Imports DraveLor_Template
Imports Drasania_Connect
Imports Drasania_ControlBuilder.ControlBuilder
Imports Drasania_CustomControls

Public Class Systemfields
    Inherits DraveLor_Template.Background

    Private m_linkedTable As String = "SYSTEM_FIELDS"
    Private m_SqlString As String = ""

    Public m_project As Drasania_Connect.Project
    Public m_DS As DataSet

    Private m_initprocess As Boolean = True

    Public m_DataView As New DataView()
    Private m_addFilterSecurityString As String = ""
    Private m_FilterString As String = ""

    Sub New()
        InitializeComponent()
        m_project = Nothing
    End Sub

    Sub New(ByVal iProject As Drasania_Connect.Project)
        InitializeComponent()
        m_project = iProject
    End Sub

    ''' <summary>
    ''' Each assignment also sets the view's RowFilter, so the grid refilters at once, and an empty
    ''' string shows every row.
    ''' </summary>
    Private Property SetFilter() As String
        Get
            Return m_FilterString
        End Get
        Set(ByVal value As String)
            m_FilterString = value
            m_DataView.RowFilter = m_FilterString

        End Set
    End Property


    Public Sub AddDatabinding()
        m_DS = m_project.Database.getdata(m_linkedTable, "")
        ' The new view replaces the one created with the field and starts with no row filter.
        m_DataView = New DataView(m_DS.Tables(m_linkedTable))
        m_DataGrid.DataSource = m_DataView

    End Sub


    Private Sub Systemfields_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddDatabinding()
    End Sub


    Public Sub m_DataGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_DataGrid.CellEndEdit

        ' Rows without an ID_GUID get a new Guid during the scan, so a row added in the grid gains
        ' an ID on its first edit and can then match the grid's hidden m_ID_GUID cell.
        For i As Integer = 0 To m_DS.Tables(0).Rows.Count - 1
            If m_DS.Tables(0).Rows(i)("ID_GUID") Is System.DBNull.Value Then
                m_DS.Tables(0).Rows(i)("ID_GUID") = System.Guid.NewGuid()
            End If

            If Object.Equals(m_DS.Tables(0).Rows(i)("ID_GUID"), Me.m_DataGrid.Item("m_ID_GUID", e.RowIndex).Value) Then
                m_DS.Tables(0).Rows(i).BeginEdit()
                ' DataPropertyName gives the table column behind the edited grid column.
                m_DS.Tables(0).Rows(i)(m_DataGrid.Columns(e.ColumnIndex).DataPropertyName) = m_DataGrid.Item(e.ColumnIndex, e.RowIndex).Value
                m_DS.Tables(0).Rows(i).EndEdit()
                'assigned Datasource to define Propretyname(Arraycolumn)
                Exit For ' Pflicht*******************
            End If
        Next

        ' The whole DataSet is written after every cell edit, even when no row matched.
        m_project.Database.writeData(m_DS, m_linkedTable)
    End Sub

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        ' Hide keeps the form and its loaded data alive instead of closing it.
        Me.Hide()
    End Sub

    Private Sub ResetFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetFilter.Click
        SetFilter = ""
    End Sub

    Private Sub FilterTableName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterTableName.Click
        If Me.m_DataGrid.SelectedRows.Count > 0 Then
            ' With a filter of "ISVISIBLE  = 'Y'" and a selected row whose first cell is X, the
            ' result is "ISVISIBLE  = 'Y' AND TABLENAME = 'X'".
            If SetFilter.Length > 1 Then
                SetFilter = SetFilter + " AND " + "TABLENAME = '" + m_DataGrid.SelectedRows(0).Cells(0).Value + "'"
            Else
                SetFilter = "TABLENAME = '" + m_DataGrid.SelectedRows(0).Cells(0).Value + "'"
            End If
        End If
    End Sub

    Private Sub ShowAllVisibleColumns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowAllVisibleColumns.Click
        If SetFilter.Length > 1 Then
            ' This stacks the same way, so pressing it twice repeats the condition.
            SetFilter = SetFilter + " AND ISVISIBLE  = 'Y'"
        Else
            SetFilter = "ISVISIBLE  = 'Y'"
        End If
    End Sub

    Private Sub ShowAllFilteredColumns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowAllFilteredColumns.Click

        If SetFilter.Length > 1 Then
            SetFilter = SetFilter + " AND SHOWINFILTER  = 'Y'"
        Else
            SetFilter = "SHOWINFILTER  = 'Y'"
        End If
    End Sub
End Class
