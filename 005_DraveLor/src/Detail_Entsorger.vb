' Lets the user pick one row from a grid and copies it into two text boxes that the caller passes
' in. The constructor keeps the project and both boxes. Load fills the search-column list and
' Shown binds the grid to m_DataView. A double-click on a row, or OnClose, writes the first two
' cells of the first selected row into the boxes and closes the form.
Imports MisaRo
Imports Winscale_Connect
Imports Winscale_Items

Public Class Detail_Entsorger
    Inherits ListAuswahl_template

    Private m_linkedTable As String = ""
    Private m_initprocess As Boolean = True



    '################################################################
    ' Der eigentliche Code
    '################################################################
    Dim m_resGuid As TextBox

    '#################################################################
    ' Oberflaechenbereich
    '#################################################################


    Public Sub New(ByVal iProject As Project, ByVal iResultBox As TextBox, ByVal iResultName As TextBox)
        InitializeComponent()
        ' The caller's boxes are written only when a row is chosen: cell 0 goes to iResultBox and
        ' cell 1 to iResultName.
        Me.m_project = iProject
        Me.m_Resultbox = iResultBox
        Me.m_ResultBoxString = iResultName
    End Sub
    Private Sub Detail_Entsorger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        addItems()
    End Sub
    Private Sub Detail_Entsorger_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Me.m_DataGridView.DataSource = Me.m_DataView
    End Sub
    Public Overrides Sub OnClose()
        ' With no selected row the form closes and both result boxes keep their old text.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Me.Close()
        Else
            Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
            Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
            Me.Close()
        End If
    End Sub
    Private Sub LoadData()
        Me.m_DataGridView.DataSource = Me.m_DataView
    End Sub

    ' -------------------------------------------------------------------------------------------------
    ' Gibt nur die Spalten in der Auswahl an, die auch durchsucht werden
    ' -------------------------------------------------------------------------------------------------
    Private Sub addItems()
        ' Clearing first stops the list from doubling if addItems runs again. Index 0 makes
        ' Entsorgername the default search column.
        Me.m_ColumnSelection.Items.Clear()
        Me.m_ColumnSelection.Items.Add("Entsorgername")
        Me.m_ColumnSelection.SelectedIndex = 0

    End Sub
    Private Sub m_DataGridView_DoubleClick(sender As Object, e As EventArgs) Handles m_DataGridView.DoubleClick
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        Else
            Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
            Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
            Me.Close()
        End If

    End Sub

End Class
