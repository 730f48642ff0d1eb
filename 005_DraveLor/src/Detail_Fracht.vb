' Customer picker that searches by surname, company name or customer code. The constructor keeps
' the project and two caller text boxes. Load fills the search-column list, and Shown binds the
' grid to m_DataView. A double-click or OnClose copies the first two cells of the selected row
' into the boxes and closes the form.
Imports MisaRo
Imports Winscale_Connect
Imports Winscale_Items

Public Class Detail_Fracht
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
        ' The stored boxes receive the result. Nothing is written to them until a row is picked.
        Me.m_project = iProject
        Me.m_Resultbox = iResultBox
        Me.m_ResultBoxString = iResultName
    End Sub
    Private Sub Detail_Kunden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        addItems()
    End Sub
    Private Sub Detail_Kunden_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Me.m_DataGridView.DataSource = Me.m_DataView
    End Sub
    Public Overrides Sub OnClose()
        ' Closing with no selected row leaves both boxes unchanged.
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
        Me.m_ColumnSelection.Items.Clear()
        ' Three search columns are offered. Nachname, at index 0, is preselected below.
        Me.m_ColumnSelection.Items.Add("Nachname")
        Me.m_ColumnSelection.Items.Add("Firmenname")
        Me.m_ColumnSelection.Items.Add("Kunden-Code")

        Me.m_ColumnSelection.SelectedIndex = 0

    End Sub
    Private Sub m_DataGridView_DoubleClick(sender As Object, e As EventArgs) Handles m_DataGridView.DoubleClick
        ' A double-click that leaves no row selected does nothing and keeps the form open.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        Else
            ' The grid's column order decides what the caller gets. For example, if the first two
            ' columns swapped places, each box would receive the other's value.
            Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
            Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
            Me.Close()
        End If

    End Sub

End Class
