Imports Winscale_Connect
Imports Winscale_Utils
Imports Winscale_Items
Imports Winscale_CustomControls
''' <summary>
''' Lets the user build a filter condition for each field of a linked table and hands the combined
''' result back through two labels that the caller supplies. On load, the project database's filter
''' definitions for the table fill the grid, one row per field. Each row holds the header, an empty
''' condition cell, the filter type, the source table and column, and the name. Selecting a row
''' docks a parameter control that matches the row's filter type, and each control is given this
''' form. BuildFieldString applies the operator and linking operator currently chosen in the two
''' lists, and Accept joins every non-empty condition with AND before closing.
''' </summary>
Public Class Filter

    ''' <summary>
    ''' Comparison operator used by BuildFieldString; it starts as "=" until the user picks another
    ''' from OperatorList.
    ''' </summary>
    Private m_actualOperator As String = "="
    ''' <summary>
    ''' Joins a new comparison to an existing condition; it starts as "AND" until the user picks
    ''' from lblinkedOperator.
    ''' </summary>
    Private m_actuallinkedOperator As String = "AND"

    Private m_FilterBox As Label
    Private m_linkedTable As String
    Private m_project As Project
    ''' <summary>
    ''' Stays False until Load has filled the grid, so SelectionChanged does not dock a parameter
    ''' control while GetFilterData adds rows.
    ''' </summary>
    Private m_FormIsInit As Boolean = False
    Private m_FilterForSystem As Label

    Public Sub New(ByVal filterBox As Label, ByVal linkedTable As String, ByVal iproject As Project, ByVal filterBoxSystem As Label)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_FilterBox = filterBox
        m_linkedTable = linkedTable
        m_project = iproject
        m_FilterForSystem = filterBoxSystem
    End Sub

#Region "Properties"
    ''' <summary>
    ''' The setter also updates the label, so the form shows the linking operator that
    ''' BuildFieldString will use.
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

    ''' <summary>
    ''' The setter keeps lbactualOperator in step with the operator that BuildFieldString applies.
    ''' </summary>
    Private Property ActualOperator() As String
        Get
            Return m_actualOperator
        End Get
        Set(ByVal value As String)
            m_actualOperator = value
            lbactualOperator.Text = value
        End Set
    End Property
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Builds one condition as text; the filter value is used unchanged unless the operator is
    ''' Like, so callers must quote other values themselves. Example: with Like, field Name and
    ''' filter O'Neil, the result is Name Like 'ONeil%'. If Cellvalue is A = 1 and the linking
    ''' operator is AND, the result is (A = 1 ) AND ( Name Like 'ONeil%' ).
    ''' </summary>
    Public Function BuildFieldString(ByVal Cellvalue As String, ByVal Field As String, ByVal filter As String) As String
        Dim result As String = ""

        If ActualOperator = "Like" Then
            ' Removes single quotes before wrapping, so the value cannot end the literal early;
            ' the trailing % makes it a prefix match.
            filter = filter.Replace("'", "")
            filter = "'" & filter & "%'"
        End If

        ' An empty cell means this is the field's first condition, so no linking operator is
        ' added.
        If Cellvalue = "" Then
            result = Field & " " & ActualOperator & " " & filter
        Else
            result = "(" & Cellvalue & " ) " & ActualLinkedOperator & " ( " & Field & " " & ActualOperator & " " & filter & " )"
        End If
        Return result
    End Function

    Private Sub FillOperatorList()
        OperatorList.Items.Clear()
        OperatorList.Items.Add("=")
        OperatorList.Items.Add("<")
        OperatorList.Items.Add(">")
        OperatorList.Items.Add("<>")
        OperatorList.Items.Add("Like")
        ' The linking operators share this method, so they are filled in the same Load call as the
        ' comparison operators.
        lblinkedOperator.Items.Add("AND")
        lblinkedOperator.Items.Add("OR")
    End Sub

    Private Sub GetFilterData()
        Dim Filterdefinitions As New Dictionary(Of String, Winscale_Items.itemColumnDescription)
        Filterdefinitions = m_project.Database.ReadFilterDefinitionsFromSystemFields(m_linkedTable)

        Dim singleField As New itemColumnDescription
        Dim row As New DataGridViewRow

        ' Cell order matters here: the selection handlers read the filter type from column 2 and
        ' the list source from columns 3 and 4, while column 1 holds the condition text that
        ' Accept collects.
        For Each singleField In Filterdefinitions.Values
            row = New DataGridViewRow
            ui_GridView.Rows.Add(row)
            ui_GridView.Rows.Item(ui_GridView.Rows.Count - 1).Cells(0).Value = singleField.Header
            ui_GridView.Rows.Item(ui_GridView.Rows.Count - 1).Cells(1).Value = ""
            ui_GridView.Rows.Item(ui_GridView.Rows.Count - 1).Cells(2).Value = singleField.FilterType
            ui_GridView.Rows.Item(ui_GridView.Rows.Count - 1).Cells(3).Value = singleField.FilterTable
            ui_GridView.Rows.Item(ui_GridView.Rows.Count - 1).Cells(4).Value = singleField.FilterColumn
            ui_GridView.Rows.Item(ui_GridView.Rows.Count - 1).Cells(5).Value = singleField.Name

        Next

    End Sub

    ''' <summary>
    ''' The four Dock methods differ only in the control they create; each one clears the panel
    ''' first, so only one parameter control is shown at a time.
    ''' </summary>
    Private Sub DockParameterPanelString()
        m_Parameterpanel.Controls.Clear()
        Dim UserControl As New Parameter_String(Me)
        UserControl.Enabled = True
        UserControl.Show()
        UserControl.Dock = System.Windows.Forms.DockStyle.Fill
        m_Parameterpanel.Controls.Add(UserControl)
        Me.ResumeLayout()
    End Sub

    Private Sub DockParameterPanelInteger()
        m_Parameterpanel.Controls.Clear()
        Dim UserControl As New Parameter_Number(Me)
        UserControl.Enabled = True
        UserControl.Show()
        UserControl.Dock = System.Windows.Forms.DockStyle.Fill
        m_Parameterpanel.Controls.Add(UserControl)
        Me.ResumeLayout()
    End Sub

    Private Sub DockParameterListBox(ByVal Filterlist As Dictionary(Of String, String))
        m_Parameterpanel.Controls.Clear()
        Dim UserControl As New Parameter_Listbox(Me, Filterlist)
        UserControl.Enabled = True
        UserControl.Show()
        UserControl.Dock = System.Windows.Forms.DockStyle.Fill
        m_Parameterpanel.Controls.Add(UserControl)
        Me.ResumeLayout()
    End Sub

    Private Sub DockParameterDate()
        m_Parameterpanel.Controls.Clear()
        Dim UserControl As New Parameter_Date(Me)
        UserControl.Enabled = True
        UserControl.Show()
        UserControl.Dock = System.Windows.Forms.DockStyle.Fill
        m_Parameterpanel.Controls.Add(UserControl)
        Me.ResumeLayout()
    End Sub
#End Region

#Region "Eventhandler"
    Private Sub ui_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_close.Click
        Me.Close()
    End Sub

    Private Sub Filter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillOperatorList()
        GetFilterData()
        m_FormIsInit = True

        If ui_GridView.RowCount > 0 Then
            ' Chooses the parameter control from the filter type in column 2; any type other than
            ' Int, Text, Date or List falls back to the string control.
            Select Case ui_GridView.SelectedRows(0).Cells(2).Value
                Case "Int"
                    DockParameterPanelInteger()
                Case "Text"
                    DockParameterPanelString()
                Case "Date"
                    DockParameterDate()
                Case "List"
                    Dim TableList As New Dictionary(Of String, String)
                    ' For List fields, the choices are read from the table and column stored in
                    ' cells 3 and 4 of the selected row.
                    TableList = m_project.Database.GetFilterListDataFromTableColumn(ui_GridView.SelectedRows(0).Cells(3).Value, ui_GridView.SelectedRows(0).Cells(4).Value)
                    DockParameterListBox(TableList)
                Case Else
                    DockParameterPanelString()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Clears only the condition cells; the rows and their definitions stay, so the grid can be
    ''' refilled without reloading.
    ''' </summary>
    Private Sub ui_delete_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_delete_all.Click
        Dim RowCount As Integer = ui_GridView.RowCount
        Dim i As Integer

        For i = 0 To RowCount - 1
            ui_GridView.Rows(i).Cells(1).Value = ""
        Next

    End Sub

    Private Sub ui_deleteSelectedRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_deleteSelectedRow.Click
        If ui_GridView.SelectedRows.Count > 0 Then
            ui_GridView.SelectedRows(0).Cells(1).Value = ""
        End If
    End Sub

    ''' <summary>
    ''' Follows the same type-to-control mapping as Load, once m_FormIsInit is set.
    ''' </summary>
    Private Sub ui_GridView_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_GridView.SelectionChanged
        If m_FormIsInit AndAlso ui_GridView.SelectedRows.Count > 0 Then
            Select Case ui_GridView.SelectedRows(0).Cells(2).Value
                Case "Int"
                    DockParameterPanelInteger()
                Case "Text"
                    DockParameterPanelString()
                Case "Date"
                    DockParameterDate()
                Case "List"
                    Dim TableList As New Dictionary(Of String, String)
                    TableList = m_project.Database.GetFilterListDataFromTableColumn(ui_GridView.SelectedRows(0).Cells(3).Value, ui_GridView.SelectedRows(0).Cells(4).Value)
                    DockParameterListBox(TableList)
                Case Else
                    DockParameterPanelString()
            End Select
        End If
    End Sub

    Private Sub ui_accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_accept.Click
        Dim first As Boolean = False
        Dim row As DataGridViewRow
        Dim tableOutput As String = ""
        Dim actualOutput As String = ""

        ' Rows whose condition is empty or Nothing are skipped. Example: conditions x and y give (
        ' x ) first and then  ( x ) AND ( y ), with a leading space.
        For Each row In ui_GridView.Rows

            If row.Cells(1).Value <> "" AndAlso row.Cells(1).Value Is Nothing = False Then
                If first = True Then
                    tableOutput = (" " & tableOutput & " AND ( ") + row.Cells(6).Value + " )"
                    actualOutput = (" " & actualOutput & " AND ( ") + row.Cells(1).Value + " )"
                Else
                    tableOutput = "( " + row.Cells(6).Value + " )"
                    actualOutput = "( " + row.Cells(1).Value + " )"
                    first = True
                End If
            End If
        Next

        ' The condition built from column 6 goes to the caller's system label, and the text from
        ' column 1 goes to its display label.
        m_FilterForSystem.Text = tableOutput
        m_FilterBox.Text = actualOutput
        Me.Close()
    End Sub

    Private Sub OperatorList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperatorList.SelectedIndexChanged
        ActualOperator = OperatorList.Text
    End Sub

    Private Sub lblinkedOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblinkedOperator.SelectedIndexChanged
        ActualLinkedOperator = lblinkedOperator.Text
    End Sub
#End Region
End Class
