' Loads either a named table or a SQL query into a DataSet and shows it in m_DataGrid through a
' DataView, then writes cell edits, copied rows and deletions back through m_project.Database. On
' load, the helper runs first, then grid columns and filter boxes are built, data is bound,
' security is applied and the sort order is set. The view's RowFilter is rebuilt in FilterChange
' from the system filter box, the form-supplied filter and the quick-bar filter. Several
' Overridable hooks (LogData, LogActionDeleteRow, Calculate, OpenPrintDialog, RowPostPaint) are
' empty here, so subclasses can fill them in.
Imports System.Data.OleDb.OleDbConnection
Imports Drasania_Connect
Imports System.ComponentModel
Imports Drasania_ControlBuilder
Public Class template
    Inherits Background
    ''' <summary>
    ''' Helper that receives this form and carries out load, close, new-row, filter dialog, filter
    ''' reset and grid-save work.
    ''' </summary>
    Dim m_call As New Template_Helper(Me)
    Dim m_linkedTable As String = ""
    Dim m_SqlString As String = ""
    Public m_project As Project
    Public m_DS As DataSet
    ''' <summary>
    ''' Stays True until Load finishes, so column width changes made while columns are generated are
    ''' not saved as user sizes.
    ''' </summary>
    Dim m_initprocess As Boolean = True
    Public m_DataView As New DataView
    Dim m_addFilterSecurityString As String = ""
    Dim m_SortString As String = ""
    Public m_HasCoundAndSumField As Boolean = False
    Dim m_FilterFromForm As String = ""
    Public m_log As DBlog = Nothing

    Dim m_quickbarFilter As String = ""
    ''' <summary>
    ''' m_project and m_log stay Nothing here; Load skips the project-dependent setup only in design
    ''' mode.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        m_project = Nothing
    End Sub

    ''' <summary>
    ''' The log is opened on the log file named in the project's configuration, so iProject must not
    ''' be Nothing.
    ''' </summary>
    Public Sub New(ByVal iProject As Project)
        InitializeComponent()
        m_project = iProject
        m_log = New DBlog(m_project.KonfigurationsDaten.Logfile)
    End Sub
    <Browsable(True)> _
    <Category("TemplateControl")> _
    <Description("Use ParameterControl as script selection")> _
    Public Property LinkedTable() As String
        Get
            Return m_linkedTable
        End Get
        Set(ByVal value As String)
            m_linkedTable = value
        End Set
    End Property
    Public Property SqlString() As String
        Get
            Return m_SqlString
        End Get
        Set(ByVal value As String)
            m_SqlString = value
        End Set
    End Property
    Public Property SortOrderString() As String
        Set(ByVal value As String)
            m_SortString = value
        End Set
        Get
            Return m_SortString
        End Get
    End Property
    ''' <summary>
    ''' Setting this re-runs FilterChange, so the view updates at once.
    ''' </summary>
    Public Property UserFormFilter() As String
        Get
            Return m_FilterFromForm
        End Get
        Set(ByVal value As String)
            m_FilterFromForm = value
            FilterChange()
        End Set
    End Property
    Public Property QuickBarFilter() As String
        Get
            Return m_quickbarFilter
        End Get
        Set(ByVal value As String)
            m_quickbarFilter = value
            FilterChange()
        End Set
    End Property
    ''' <summary>
    ''' Columns come from the table schema when SqlString is empty, otherwise from the query. Every
    ''' panel control whose name contains "_F_" is then wired as a quick-filter box before data is
    ''' bound.
    ''' </summary>
    Private Sub InitControls()
        Dim helper As New DynamicControls(m_project)
        If SqlString = "" Then
            helper.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_FilterButtonPanel)
        Else
            helper.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_linkedTable, m_FilterButtonPanel)
        End If
        Dim ctl As Control
        For Each ctl In m_FilterButtonPanel.Controls()
            If ctl.Name.Contains("_F_") Then
                AddHandler ctl.TextChanged, AddressOf FiltersearchBar_TextChanged
            End If
        Next

        AddDatabinding()
    End Sub
    ''' <summary>
    ''' Replaces both m_DS and m_DataView, so any earlier RowFilter and Sort are lost; callers such
    ''' as refreshGrid reapply FilterChange and SetSortOrder afterwards. A table load binds the
    ''' DataSet table named m_linkedTable, while a query load binds its first table.
    ''' </summary>
    Public Sub AddDatabinding()
        If SqlString = "" Then
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            m_DataView = New DataView(m_DS.Tables(m_linkedTable))
        Else
            m_DS = m_project.Database.GetDatasetBySQLString(SqlString)
            m_DataView = New DataView(m_DS.Tables(0))
        End If
        m_DataGrid.DataSource = m_DataView
    End Sub
    ''' <summary>
    ''' Rebuilds the quick filter from all non-empty "_F_" boxes, joined with AND. The field name is
    ''' the control name minus its last four characters, and "_F_i" boxes compare their value as a
    ''' string. Example: "Kunde_F_s" with "Mu" and "Nr_F_i" with "12" give "Kunde Like 'Mu%' AND
    ''' convert(Nr, 'System.String') Like '12%'". Single quotes in the text are doubled.
    ''' </summary>
    Private Sub FiltersearchBar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        m_quickbarFilter = ""
        Dim ctl As Control
        For Each ctl In m_FilterButtonPanel.Controls()
            If ctl.Name.Contains("_F_") Then
                If ctl.Text.Length > 0 Then
                    ' Any clause already added makes the string longer than two characters, so
                    ' this only tests whether a separator is needed.
                    If m_quickbarFilter.Length > 2 Then
                        m_quickbarFilter &= " AND "
                    End If
                    If ctl.Name.Contains("_F_i") Then
                        m_quickbarFilter = m_quickbarFilter & "convert(" & Mid(ctl.Name, 1, ctl.Name.Length - 4) & ", 'System.String') Like '" & ctl.Text.Replace("'", "''") & "%'"
                    Else
                        m_quickbarFilter &= Mid(ctl.Name, 1, ctl.Name.Length - 4) & " Like '" & ctl.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If
        Next
        ' Assigning through the property, not the field, triggers FilterChange.
        QuickBarFilter = m_quickbarFilter
    End Sub
    ''' <summary>
    ''' Security_AccessControls must follow InitControls because it calls FilterChange on the
    ''' freshly bound view.
    ''' </summary>
    Private Sub template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            m_call.FormLoad()
            InitControls()
            Security_AccessControls()
        End If
        m_initprocess = False
        SetSortOrder()
    End Sub
    ''' <summary>
    ''' Finds the DataSet row whose ID_GUID matches the edited grid row. It snapshots that row for
    ''' LogData, writes either the grid cell or the explicit value into it, and then saves the whole
    ''' DataSet. Edits to SelectFlag are written but pass an empty info text.
    ''' </summary>
    Public Sub m_DataGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs, Optional ByVal value As Object = Nothing) Handles m_DataGrid.CellEndEdit
        Dim i As Integer
        Dim info As String = ""
        Dim OldData As New DataSet

        For i = 0 To m_DS.Tables(0).Rows.Count - 1
            If m_DS.Tables(0).Rows(i).Item("ID_GUID") = m_DataGrid.Item("ID_GUID", e.RowIndex).Value Then
                ' Clone copies only the schema, so OldData ends up holding just the pre-edit row.
                OldData = m_DS.Clone
                OldData.Tables(0).ImportRow(m_DS.Tables(0).Rows(i))

                m_DS.Tables(0).Rows(i).BeginEdit()

                If value Is Nothing Then
                    If Not m_DataGrid.Columns(e.ColumnIndex).Name = "SelectFlag" Then
                        info = "Change : " & m_DataGrid.Columns(e.ColumnIndex).Name & " NEW: " & m_DataGrid.Item(e.ColumnIndex, e.RowIndex).Value
                    End If
                    m_DS.Tables(0).Rows(i).Item(m_DataGrid.Columns(e.ColumnIndex).Name) = m_DataGrid.Item(e.ColumnIndex, e.RowIndex).Value
                Else

                    If Not m_DataGrid.Columns(e.ColumnIndex).Name = "SelectFlag" Then
                        info = "Change : " & m_DataGrid.Columns(e.ColumnIndex).Name & " NEW: " & value
                    End If
                    If m_DataGrid.Columns(e.ColumnIndex).ValueType.Name.ToString = "Int32" Then
                        ' Val keeps the leading number, so "12abc" is stored as 12.
                        m_DS.Tables(0).Rows(i).Item(m_DataGrid.Columns(e.ColumnIndex).Name) = Val(value)
                    Else
                        m_DS.Tables(0).Rows(i).Item(m_DataGrid.Columns(e.ColumnIndex).Name) = value
                    End If

                End If
                LogData(info, OldData)
                m_DS.Tables(0).Rows(i).EndEdit()
                Exit For
            End If
        Next
        ' The write runs even when no matching row was found.
        m_project.Database.writeData(m_DS, LinkedTable)
    End Sub
    Overridable Sub LogActionDeleteRow()

    End Sub
    Overridable Sub LogData(ByVal info As String, ByVal ids As DataSet)

    End Sub
    Overridable Sub OnClose()
        m_call.Close()
    End Sub
    Overridable Sub AddNewRow()
        m_call.AddNewRow()
    End Sub
    ''' <summary>
    ''' Needs at least one selected grid row. The found row gets a new GUID and is accepted, so it
    ''' is not sent as an update. ImportRow then appends an Unchanged copy, and SetAdded marks that
    ''' copy for insert by writeData. The in-memory original keeps the new GUID until the grid is
    ''' reloaded, which m_btnCopy_Click does.
    ''' </summary>
    Overridable Sub CopyRow()

        Dim SQLStr As String = m_DataGrid.SelectedRows(0).Cells.Item("ID_GUID").Value
        Dim copyData As New DataSet
        copyData = m_DS.Copy
        For Each row As DataRow In m_DS.Tables(0).Rows
            If row.Item("ID_GUID") = SQLStr Then

                row.BeginEdit()
                row.Item("ID_GUID") = Guid.NewGuid
                row.EndEdit()
                m_DS.AcceptChanges()
                m_DS.Tables(0).ImportRow(row)
                m_DS.Tables(0).Rows(m_DS.Tables(0).Rows.Count - 1).SetAdded()
                m_project.Database.writeData(m_DS, LinkedTable)
                Exit For
            End If
        Next

    End Sub
    Overridable Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal TableName As String, ByVal iProject As Project)
        m_call.OpenFilterDialog(Filterbox, TableName, iProject, m_FilterBoxForSystem)
    End Sub

    Overridable Sub OpenPrintDialog()

    End Sub
    Overridable Sub Calculate()

    End Sub
    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCancel.Click
        Me.Hide()
    End Sub
    Private Sub m_btnResetFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnResetFilter.Click
        m_call.ResetFilter()
    End Sub
    Private Sub m_btnOpenFilterDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnOpenFilterDialog.Click
        OpenFilterDialog(m_FilterStr, m_linkedTable, m_project)
    End Sub
    Private Sub m_btnAddnewRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnAddnewRow.Click
        AddNewRow()
    End Sub
    Public Sub m_btnRowDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnRowDelete.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            DeleteRow()
        End If
    End Sub
    ''' <summary>
    ''' Callers must ensure a row is selected; m_btnRowDelete_Click checks this. The grid is
    ''' refreshed whether or not the user confirms.
    ''' </summary>
    Public Overridable Sub DeleteRow()
        Dim result As MsgBoxResult
            result = MsgBox("Ausgewählten Datensatz löschen ?", MsgBoxStyle.YesNo, "Löschbestätigung")
            If result = MsgBoxResult.Yes Then
                LogActionDeleteRow()
                ' The grid row's DataRow is deleted (Mono's grid does not pass a removed bound row
                ' on to the data), and writeData then sends the deletion to the database.
                CType(m_DataGrid.SelectedRows(0).DataBoundItem, DataRowView).Delete()

                m_project.Database.writeData(m_DS, LinkedTable)

            End If
            m_DataGrid.Refresh()

    End Sub
    Private Sub m_btnCallPrintOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCallPrintOptions.Click
        OpenPrintDialog()
    End Sub
    Private Sub m_FilterStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_FilterStr.Click
        m_call.FilterStatusChange()
    End Sub
    ''' <summary>
    ''' Widths are stored per column name and table, but only after Load has finished.
    ''' </summary>
    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If Not m_initprocess Then
            m_project.Database.UpdateSizeInSystemField(e.Column.Width, e.Column.Name, m_linkedTable)
        End If
    End Sub
    Private Sub m_FilterStr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FilterStr.TextChanged

        FilterChange()

    End Sub
    ''' <summary>
    ''' An empty m_FilterStr uses only the form filter. Otherwise the system filter box text is
    ''' combined with the form filter; for example, "Ort = 'X'" and "Aktiv = 1" give "Ort = 'X' AND
    ''' (Aktiv = 1)". A quick filter longer than one character replaces the whole result instead of
    ''' being combined. Calculate runs last so subclasses see the filtered view.
    ''' </summary>
    Sub FilterChange()
        If m_FilterStr.Text = "" Then
            m_btnResetFilter.ImageKey = "Filter.bmp"
            If m_FilterFromForm.Length > 1 Then
                m_DataView.RowFilter = m_FilterFromForm
            Else
                m_DataView.RowFilter = ""
            End If
        Else
            m_btnResetFilter.ImageKey = "FilterAktiv.bmp"
            If m_FilterFromForm.Length > 1 Then
                m_DataView.RowFilter = m_FilterBoxForSystem.Text & " AND (" & m_FilterFromForm & ")"
            Else
                m_DataView.RowFilter = m_FilterBoxForSystem.Text
            End If
        End If
        If m_quickbarFilter.Length > 1 Then
            m_DataView.RowFilter = m_quickbarFilter
        End If
        Calculate()
    End Sub
    Sub SaveGrid()
        m_DataGrid.Refresh()
        m_call.Savegrid()
    End Sub
    Overridable Sub Security_AccessControls()
        ' Buttons are only made visible here, never hidden.
        If m_project.SecurityList.Contains("ac_addnewrows") Then m_btnAddnewRow.Visible = True
        If m_project.SecurityList.Contains("ac_deleterows") Then m_btnRowDelete.Visible = True
        FilterChange()
    End Sub
    ''' <summary>
    ''' Matching ignores case. If no name matches, the loop ends with i equal to Columns.Count,
    ''' which is returned.
    ''' </summary>
    Function GetColumnIndex(ByVal name As String) As Integer
        Dim i As Integer = 0
        For i = 0 To m_DataGrid.Columns.Count - 1
            If name.ToLower = m_DataGrid.Columns(i).Name.ToLower Then
                Exit For
            End If
        Next
        Return i
    End Function
    Overridable Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_refresh.Click
        refreshGrid()
    End Sub

    ''' <summary>
    ''' Always sorts ascending by appending " ASC": "Name" becomes "Name ASC". An empty string
    ''' leaves the view's current sort.
    ''' </summary>
    Sub SetSortOrder()
        If m_SortString.Length > 0 Then
            m_DataView.Sort = m_SortString & " ASC"
        End If
    End Sub
    ''' <summary>
    ''' Reloads from the database, then reapplies the filter and sort that the new DataView lost.
    ''' </summary>
    Overridable Sub refreshGrid()
        m_DS = New DataSet
        m_DataGrid.DataSource = Nothing
        AddDatabinding()
        FilterChange()
        SetSortOrder()
    End Sub
    Private Sub m_DataGrid_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles m_DataGrid.RowPostPaint

        RowPostPaint(e)

    End Sub
    Overridable Sub RowPostPaint(ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)

    End Sub
    ''' <summary>
    ''' Reloading after the copy shows the inserted row and restores the original row's GUID in
    ''' memory.
    ''' </summary>
    Private Sub m_btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCopy.Click
        CopyRow()
        refreshGrid()
    End Sub

    ''' <summary>
    ''' Clears every panel control, not only filter boxes. Each cleared "_F_" box fires
    ''' FiltersearchBar_TextChanged, and the final assignment clears the quick filter and refilters.
    ''' </summary>
    Private Sub m_quickfilterDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_quickfilterDelete.Click
        Dim ctl As Control
        For Each ctl In m_FilterButtonPanel.Controls()
            ctl.Text = ""
        Next
        QuickBarFilter = ""
    End Sub
End Class
