' Shows one database table, or the result of an SQL query, in a grid bound through a DataView, and
' writes cell edits and row deletions back through the project database. On Load, outside design
' mode, the helper runs first, then the columns are built and bound, the security settings show
' buttons and apply the filter, and only after that is the init flag cleared and the sort order
' applied. m_DS and m_DataView are shared by every method and are replaced on each refresh, so any
' filter or sort has to be set again afterwards. Subclasses add behaviour through the empty
' overridable hooks such as LogData, Calculate and RowPostPaint.
Imports Winscale_Utils
Imports Winscale_Connect
Imports Winscale_Report
Imports Winscale_CustomControls


Public Class template
    Inherits Background

    ''' <summary>
    ''' The helper gets a reference to this form, and the filter, copy, close and save actions are
    ''' passed on to it.
    ''' </summary>
    Dim m_call As New Template_Helper(Me)
    Private m_linkedTable As String = ""
    Private m_SqlString As String = ""
    Public m_project As Project
    Public m_DS As DataSet

    ''' <summary>
    ''' Stays True while the columns are built during Load, so the width-change handler does not
    ''' store widths produced by column generation.
    ''' </summary>
    Private m_initprocess As Boolean = True
    ''' <summary>
    ''' AddDatabinding replaces this view, and the new view has no RowFilter or Sort until
    ''' FilterChange and SetSortOrder run again.
    ''' </summary>
    Public m_DataView As DataView = New DataView

    Private m_addFilterSecurityString As String = ""
    Private m_SortString As String = ""
    Public m_HasCoundAndSumField As Boolean = False
    Private m_FilterFromForm As String = ""
    ''' <summary>
    ''' Only the Project constructor creates the log, so with the parameterless constructor it stays
    ''' Nothing.
    ''' </summary>
    Public m_log As DBlog = Nothing


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' m_project must be assigned before the form loads outside design mode, because
        ' InitControls and Security_AccessControls read it.
        m_project = Nothing
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal iProject As Project)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        m_project = iProject
        m_log = New DBlog(m_project.KonfigurationsDaten.Logfile)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.Description("Use ParameterControl as script selection")> _
    <System.ComponentModel.Category("TemplateControl")> _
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
        Get
            Return m_SortString
        End Get

        Set(ByVal value As String)
            m_SortString = value
        End Set
    End Property

    Public Property UserFormFilter() As String
        Get
            Return m_FilterFromForm
        End Get

        Set(ByVal value As String)
            m_FilterFromForm = value
            ' Setting this property applies the filter at once. If it is set before Load, the view
            ' it was applied to is replaced, but Security_AccessControls calls FilterChange again
            ' during Load.
            FilterChange()
        End Set
    End Property

    ''' <summary>
    ''' An empty SqlString means the columns come from the linked table. Otherwise they come from
    ''' the query, with the linked table still passed in. Binding follows once the columns exist.
    ''' </summary>
    Private Sub InitControls()
        Dim call_R_Controls As New Winscale_ControlBuilder.DynamicControls(m_project)

        If (SqlString = "") Then
            call_R_Controls.GenerateColumnsInGrid(m_DataGrid, m_linkedTable)
        Else
            call_R_Controls.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_linkedTable)
        End If

        AddDatabinding()
    End Sub

    ''' <summary>
    ''' In table mode the DataSet table is found by the linked table's name. In SQL mode the first
    ''' table is used.
    ''' </summary>
    Public Sub AddDatabinding()

        If (SqlString = "") Then
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            m_DataView = New DataView(m_DS.Tables(m_linkedTable))
        Else
            m_DS = m_project.Database.GetDatasetBySQLString(SqlString)
            m_DataView = New DataView(m_DS.Tables(0))
        End If

        m_DataGrid.DataSource = m_DataView
    End Sub

    Private Sub template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not (Me.DesignMode = True) Then 'just to see the controls in design mode
            m_call.FormLoad()

            InitControls()
            Security_AccessControls()

        End If

        ' Cleared even in design mode. After this point, column width changes are written to the
        ' database.
        m_initprocess = False
        SetSortOrder()
    End Sub

    ''' <summary>
    ''' Finds the DataSet row whose ID_GUID matches the edited grid row. Before that row is changed,
    ''' it is copied into a clone of the DataSet, and this copy of the old values goes to LogData
    ''' together with a change text. If value is passed, it is used instead of the grid cell. For
    ''' Int32 columns it goes through Val, so "12abc" is stored as 12.
    ''' </summary>
    Public Sub m_DataGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs, Optional ByVal value As Object = Nothing) Handles m_DataGrid.CellEndEdit

        Dim index As Integer
        Dim info As String = ""

        Dim ids As New DataSet()

        For index = 0 To m_DS.Tables(0).Rows.Count - 1

            If m_DS.Tables(0).Rows(index)("ID_GUID") = m_DataGrid.Item("ID_GUID", e.RowIndex).Value Then
                ids = m_DS.Clone
                ids.Tables(0).ImportRow(m_DS.Tables(0).Rows(index))
                m_DS.Tables(0).Rows(index).BeginEdit()
                If value Is Nothing Then
                    ' Edits to SelectFlag leave info empty, so LogData still runs but receives no
                    ' change text.
                    If m_DataGrid.Columns(e.ColumnIndex).Name <> "SelectFlag" Then
                        info = "Change : " & m_DataGrid.Columns(e.ColumnIndex).Name & " NEW: " & m_DataGrid.Item(e.ColumnIndex, e.RowIndex).Value
                    End If
                    m_DS.Tables(0).Rows(index).Item(m_DataGrid.Columns(e.ColumnIndex).Name) = m_DataGrid.Item(e.ColumnIndex, e.RowIndex).Value
                Else
                    If m_DataGrid.Columns(e.ColumnIndex).Name <> "SelectFlag" Then
                        info = "Change : " & m_DataGrid.Columns(e.ColumnIndex).Name & " NEW: " & value
                    End If
                    If m_DataGrid.Columns(e.ColumnIndex).ValueType.Name.ToString = "Int32" Then
                        m_DS.Tables(0).Rows(index).Item(m_DataGrid.Columns(e.ColumnIndex).Name) = Val(value)
                    Else
                        m_DS.Tables(0).Rows(index).Item(m_DataGrid.Columns(e.ColumnIndex).Name) = value
                    End If
                End If

                LogData(info, ids)
                m_DS.Tables(0).Rows(index).EndEdit()
                Exit For
            End If

        Next

        ' The whole DataSet is written after the loop, whether or not a row with a matching
        ' ID_GUID was found.
        m_project.Database.writeData(m_DS, LinkedTable)

    End Sub

    ''' <summary>
    ''' The hooks below do nothing in this class. Subclasses override them to log, print,
    ''' recalculate or paint.
    ''' </summary>
    Public Overridable Sub LogActionDeleteRow()
    End Sub

    Public Overridable Sub LogData(ByVal info As String, ByVal ids As DataSet)
    End Sub

    Public Overridable Sub OnClose()
        m_call.Close()
    End Sub

    Public Overridable Sub AddNewRow()
        m_call.AddNewRow()
    End Sub

    Public Overridable Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal TableName As String, ByVal iProject As Project)
        m_call.OpenFilterDialog(Filterbox, TableName, iProject, m_FilterBoxForSystem)
    End Sub

    Public Overridable Sub OpenPrintDialog()
    End Sub

    Public Overridable Sub Calculate()
    End Sub

    ''' <summary>
    ''' Hides the form rather than closing it, so the instance keeps its data and can be shown
    ''' again.
    ''' </summary>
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
        SetSortOrder()
    End Sub

    Private Sub m_btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCopy.Click
        m_call.CopyRow(sender, e)
    End Sub

    Public Sub m_btnRowDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnRowDelete.Click

        DeleteRow()

    End Sub

    Private Sub m_btnCallPrintOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCallPrintOptions.Click
        OpenPrintDialog()
    End Sub


    Private Sub m_FilterStr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_FilterStr.Click
        m_call.FilterStatusChange()
    End Sub

    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If (Not m_initprocess) Then
            m_project.Database.UpdateSizeInSystemField(e.Column.Width, e.Column.Name, m_linkedTable)
        End If
    End Sub

    Private Sub m_FilterStr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_FilterStr.TextChanged
        FilterChange()
    End Sub

    ''' <summary>
    ''' When the filter label is empty, only the form filter applies. Otherwise the system filter
    ''' box text is used, ANDed with the form filter in parentheses. For example, "Status = 1" and
    ''' "Typ = 'A'" give "Status = 1 AND (Typ = 'A')". A form filter one character long or shorter
    ''' is ignored. Calculate runs after every change so subclasses can update totals.
    ''' </summary>
    Public Sub FilterChange()
        If (m_FilterStr.Text = "") Then
            m_btnResetFilter.ImageKey = "Filter.bmp"
            If (m_FilterFromForm.Length > 1) Then
                m_DataView.RowFilter = m_FilterFromForm
            Else
                m_DataView.RowFilter = ""
            End If
        Else
            m_btnResetFilter.ImageKey = "FilterAktiv.bmp"
            If (m_FilterFromForm.Length > 1) Then
                m_DataView.RowFilter = m_FilterBoxForSystem.Text + " AND (" & m_FilterFromForm & ")"
            Else
                m_DataView.RowFilter = m_FilterBoxForSystem.Text
            End If
        End If

        Calculate()
    End Sub

    Public Sub SaveGrid()
        m_DataGrid.Refresh()
        m_call.Savegrid()

    End Sub

    ''' <summary>
    ''' Buttons are only ever made visible here, never hidden, so without the right a button keeps
    ''' whatever visibility it already had.
    ''' </summary>
    Public Overridable Sub Security_AccessControls()
        If m_project.SecurityList.Contains("ac_addnewrows") Then
            m_btnAddnewRow.Visible = True

        End If

        If m_project.SecurityList.Contains("ac_deleterows") Then
            m_btnRowDelete.Visible = True
        End If

        FilterChange()
    End Sub

    ''' <summary>
    ''' Compares names without regard to case. When nothing matches, the loop counter ends one past
    ''' the last column, so a grid with 5 columns returns 5.
    ''' </summary>
    Public Function GetColumnIndex(ByVal name As String) As Integer

        Dim foundID As Integer = 0
        Dim index As Integer = 0

        For index = 0 To m_DataGrid.Columns.Count - 1
            If (name.ToLower = m_DataGrid.Columns(index).Name.ToLower) Then
                Exit For
            End If

        Next
        GetColumnIndex = index
    End Function

    Public Overridable Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_refresh.Click
        refreshGrid()

    End Sub

    ''' <summary>
    ''' Always sorts ascending. An empty sort string leaves the view's current Sort as it is.
    ''' </summary>
    Public Sub SetSortOrder()
        If (m_SortString.Length > 0) Then
            m_DataView.Sort = m_SortString & " ASC"
        End If

    End Sub

    ''' <summary>
    ''' Detaches the grid before rebinding, then applies filter and sort again, because the new
    ''' DataView starts without them.
    ''' </summary>
    Public Overridable Sub refreshGrid()

        m_DS = New DataSet()
        m_DataGrid.DataSource = Nothing

        AddDatabinding()
        FilterChange()
        SetSortOrder()

    End Sub

    ''' <summary>
    ''' The confirmation text is in German. LogActionDeleteRow runs before the removal so an
    ''' override can still read the selected row. Removing a bound grid row deletes the matching row
    ''' in the DataView's table, and writeData then sends that deletion to the database. Only the
    ''' first selected row is removed.
    ''' </summary>
    Public Overridable Sub DeleteRow()

        Dim result As Integer = MsgBox("Ausgewählten Datensatz löschen ?", MsgBoxStyle.YesNo + _
            MsgBoxStyle.ApplicationModal, "Löschbestätigung")

        If result = vbYes AndAlso m_DataGrid.SelectedRows.Count > 0 Then
            LogActionDeleteRow()
            m_DataGrid.Rows.Remove(m_DataGrid.SelectedRows(0))
            m_project.Database.writeData(m_DS, LinkedTable)
        End If

    End Sub

    ''' <summary>
    ''' Passes the paint event to the overridable hook so subclasses can draw on rows.
    ''' </summary>
    Private Sub m_DataGrid_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles m_DataGrid.RowPostPaint
        RowPostPaint(e)
    End Sub

    Public Overridable Sub RowPostPaint(ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs)
    End Sub

End Class
