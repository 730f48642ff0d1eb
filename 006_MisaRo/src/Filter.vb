Imports Drasania_Items
Imports Drasania_Connect

''' <summary>
''' A dialog that builds a filter expression for one linked table, one grid row per filterable
''' field. On load it fills the operator choices and reads the field definitions from the project
''' database into the grid. Whenever the selected row changes, it docks an editor chosen by that
''' row's type into the parameter panel. Each editor receives this form, and the form's public
''' BuildFieldString combines a value with the current operators. On accept, the per-row clauses are
''' joined with AND and written into the two labels the caller passed in: one for display and one
''' for the system.
''' </summary>
Public Class Filter

    ''' <summary>
    ''' These defaults apply until the user picks from the lists; the backing fields start without
    ''' updating the operator labels.
    ''' </summary>
    Dim m_actualOperator As String = "="
    Dim m_actuallinkedOperator As String = "AND"
    Dim m_FilterBox As Label
    Dim m_linkedTable As String
    Dim m_project As Drasania_Connect.Project
    ''' <summary>
    ''' Stays False until the grid is filled, so SelectionChanged events raised while rows are being
    ''' added do not dock editors.
    ''' </summary>
    Dim m_FormIsInit As Boolean = False
    Dim m_FilterForSystem As Label

    ''' <summary>
    ''' The two labels stay owned by the caller; this form writes them only in ui_accept_Click.
    ''' </summary>
    Public Sub New(ByVal filterBox As Label, ByVal linkedTable As String, ByVal iproject As Drasania_Connect.Project, ByVal filterBoxSystem As Label)
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_FilterBox = filterBox
        m_linkedTable = linkedTable
        m_project = iproject
        m_FilterForSystem = filterBoxSystem

    End Sub


#Region "Properties"
    ''' <summary>
    ''' Setting either operator property also updates its label, so the shown operator matches the
    ''' value BuildFieldString uses.
    ''' </summary>
    Private Property ActualLinkedOperator() As String
        Get
            Return m_actuallinkedOperator
        End Get
        Set(ByVal value As String)
            m_actuallinkedOperator = value
            lbactuallinkedOperator.Text = value
        End Set
    End Property
    Private Property ActualOperator() As String
        Get
            Return m_actualOperator
        End Get
        Set(ByVal value As String)
            m_actualOperator = value
            lbactualOperator.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Returns one clause, or appends one to an existing clause. For example, with Field "Name",
    ''' filter "5", operator "=" and an empty Cellvalue, the result is "Name = 5". With Cellvalue "A
    ''' = 1" and linked operator "OR", it becomes "(A = 1 ) OR ( Name = 5 )". Quoting of other
    ''' operators' filters is left to the caller.
    ''' </summary>
    Public Function BuildFieldString(ByVal Cellvalue As String, ByVal Field As String, ByVal filter As String) As String
        Dim fieldstring As String = ""
        ' Like removes every single quote, then wraps the value as a prefix match: 'Smith' becomes
        ' 'Smith%'.
        If (ActualOperator = "Like") Then
            filter = filter.Replace("'", "")
            filter = "'" & filter & "%'"
        End If
        If (Cellvalue = "") Then
            fieldstring = Field & " " + ActualOperator + " " + filter
        Else
            fieldstring = "(" & Cellvalue + " ) " + ActualLinkedOperator + " ( " + Field + " " + ActualOperator + " " + filter + " )"
        End If

        BuildFieldString = fieldstring
    End Function

#End Region


#Region "Subs"
    ''' <summary>
    ''' The item texts are inserted verbatim into clauses through the operator properties, so they
    ''' must be valid in the filter syntax.
    ''' </summary>
    Private Sub FillOperatorList()
        OperatorList.Items.Clear()
        OperatorList.Items.Add("=")
        OperatorList.Items.Add("<")
        OperatorList.Items.Add(">")
        OperatorList.Items.Add("<>")
        OperatorList.Items.Add("Like")
        lblinkedOperator.Items.Add("AND")
        lblinkedOperator.Items.Add("OR")
    End Sub
    ''' <summary>
    ''' Column layout: 0 header, 1 the row's display clause (starts empty), 2 filter type that picks
    ''' the editor, 3 and 4 the table and column that supply list data, 5 field name.
    ''' </summary>
    Private Sub GetFilterData()
        Dim filterItems As New Dictionary(Of String, Drasania_Items.itemColumnDescription)

        filterItems = m_project.Database.ReadFilterDefinitionsFromSystemFields(m_linkedTable)

        Dim filterItem As New Drasania_Items.itemColumnDescription
        Dim NewRow As New DataGridViewRow
        For Each filterItem In filterItems.Values
            NewRow = New DataGridViewRow
            ui_GridView.Rows.Add(NewRow)
            ui_GridView.Rows(ui_GridView.Rows.Count - 1).Cells(0).Value = filterItem.Header
            ui_GridView.Rows(ui_GridView.Rows.Count - 1).Cells(1).Value = ""
            ui_GridView.Rows(ui_GridView.Rows.Count - 1).Cells(2).Value = filterItem.FilterType
            ui_GridView.Rows(ui_GridView.Rows.Count - 1).Cells(3).Value = filterItem.FilterTable
            ui_GridView.Rows(ui_GridView.Rows.Count - 1).Cells(4).Value = filterItem.FilterColumn
            ui_GridView.Rows(ui_GridView.Rows.Count - 1).Cells(5).Value = filterItem.Name
        Next
    End Sub
    ''' <summary>
    ''' Clearing the panel first keeps exactly one editor docked at a time.
    ''' </summary>
    Private Sub DockParameterPanelString()
        m_Parameterpanel.Controls.Clear()
        Dim uc_stringParameter As New Parameter_String(Me)
        uc_stringParameter.Enabled = True
        uc_stringParameter.Show()
        uc_stringParameter.Dock = DockStyle.Fill
        m_Parameterpanel.Controls.Add(uc_stringParameter)
        Me.ResumeLayout()
    End Sub
    Private Sub DockParameterPanelInteger()
        m_Parameterpanel.Controls.Clear()
        Dim uc_numberParameter As New Parameter_Number(Me)
        uc_numberParameter.Enabled = True
        uc_numberParameter.Show()
        uc_numberParameter.Dock = DockStyle.Fill
        m_Parameterpanel.Controls.Add(uc_numberParameter)
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' The list editor is given the key/value pairs read for the selected row's table and column.
    ''' </summary>
    Private Sub DockParameterListBox(ByVal Filterlist As Dictionary(Of String, String))
        m_Parameterpanel.Controls.Clear()
        Dim uc_listBoxParameter As New Parameter_Listbox(Me, Filterlist)
        uc_listBoxParameter.Enabled = True
        uc_listBoxParameter.Show()
        uc_listBoxParameter.Dock = DockStyle.Fill
        m_Parameterpanel.Controls.Add(uc_listBoxParameter)
        Me.ResumeLayout()
    End Sub
    Private Sub DockParameterDate()
        m_Parameterpanel.Controls.Clear()
        Dim uc_dateParameter As New Parameter_Date(Me)
        uc_dateParameter.Enabled = True
        uc_dateParameter.Show()
        uc_dateParameter.Dock = DockStyle.Fill
        m_Parameterpanel.Controls.Add(uc_dateParameter)
        Me.ResumeLayout()
    End Sub
#End Region

#Region "Events"

    Private Sub ui_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters: the grid must be filled before m_FormIsInit is set, and the initial
    ''' editor is docked only after that. This relies on the grid having a selected row whenever it
    ''' has rows.
    ''' </summary>
    Private Sub Filter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim filterList As Dictionary(Of String, String)

        FillOperatorList()
        GetFilterData()
        m_FormIsInit = True
        If (ui_GridView.RowCount > 0) Then
            ' Types other than Int, Text, Date and List fall back to the text editor.
            Select Case ui_GridView.SelectedRows(0).Cells(2).Value
                Case "Int"
                    DockParameterPanelInteger()
                Case "Text"
                    DockParameterPanelString()
                Case "Date"
                    DockParameterDate()
                Case "List"
                    filterList = New Dictionary(Of String, String)
                    filterList = m_project.Database.GetFilterListDataFromTableColumn(CType(ui_GridView.SelectedRows(0).Cells(3).Value, String), CType(ui_GridView.SelectedRows(0).Cells(4).Value, String))
                    DockParameterListBox(filterList)
                Case Else
                    DockParameterPanelString()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only column 1 is cleared. Accept skips rows whose column 1 is empty, so these rows drop out
    ''' of both results.
    ''' </summary>
    Private Sub ui_delete_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_delete_all.Click
        Dim rowMax As Integer

        rowMax = ui_GridView.RowCount
        For row As Integer = 0 To rowMax - 1
            ui_GridView.Rows(row).Cells(1).Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Clears the display clause of the selected row, which removes that row from the result on
    ''' accept.
    ''' </summary>
    Private Sub ui_deleteSelectedRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_deleteSelectedRow.Click
        If ui_GridView.SelectedRows.Count = 0 Then Exit Sub
        ui_GridView.SelectedRows(0).Cells(1).Value = ""
    End Sub

    Private Sub ui_GridView_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_GridView.SelectionChanged
        Dim filterList As Dictionary(Of String, String)

        ' Mono reports the change also while the old row is deselected and none is selected yet.
        If (m_FormIsInit = True) AndAlso ui_GridView.SelectedRows.Count > 0 Then
            ' Same type-to-editor mapping as in Filter_Load.
            Select Case ui_GridView.SelectedRows(0).Cells(2).Value
                Case "Int"
                    DockParameterPanelInteger()
                Case "Text"
                    DockParameterPanelString()
                Case "Date"
                    DockParameterDate()
                Case "List"
                    filterList = New Dictionary(Of String, String)
                    filterList = m_project.Database.GetFilterListDataFromTableColumn(CType(ui_GridView.SelectedRows(0).Cells(3).Value, String), CType(ui_GridView.SelectedRows(0).Cells(4).Value, String))
                    DockParameterListBox(filterList)
                Case Else
                    DockParameterPanelString()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Rows with a non-empty column 1 contribute column 6 to the system filter and column 1 to the
    ''' display filter, in grid order. For example, clauses "A" and "B" give "( A )", then " ( A )
    ''' AND ( B )". With no such rows, both labels are set to empty.
    ''' </summary>
    Private Sub ui_accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_accept.Click
        Dim FilterHasValues As Boolean = False
        Dim SystemFilter As String = ""
        Dim DisplayFilter As String = ""
        For Each Row As DataGridViewRow In ui_GridView.Rows
            If (Row.Cells(1).Value <> "") AndAlso Not (Row.Cells(1).Value Is Nothing) Then
                If (FilterHasValues = True) Then
                    SystemFilter = " " + SystemFilter + " AND ( " + Row.Cells(6).Value + " )"
                    DisplayFilter = " " + DisplayFilter + " AND ( " + Row.Cells(1).Value + " )"
                Else
                    SystemFilter = "( " + Row.Cells(6).Value + " )"
                    DisplayFilter = "( " + Row.Cells(1).Value + " )"
                    FilterHasValues = True
                End If
            End If
        Next
        m_FilterForSystem.Text = SystemFilter
        m_FilterBox.Text = DisplayFilter
        ' The form closes only after both caller labels have been written.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Assigning through the property keeps the label and the operator BuildFieldString uses in
    ''' sync.
    ''' </summary>
    Private Sub OperatorList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperatorList.SelectedIndexChanged
        ActualOperator = OperatorList.Text
    End Sub

    ''' <summary>
    ''' Same as above for the operator that links an existing clause to a new one.
    ''' </summary>
    Private Sub lblinkedOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblinkedOperator.SelectedIndexChanged
        ActualLinkedOperator = lblinkedOperator.Text
    End Sub

#End Region

End Class
