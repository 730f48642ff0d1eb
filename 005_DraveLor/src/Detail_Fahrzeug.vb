' Vehicle picker. The constructor keeps the project and two caller text boxes, Load fills the
' search columns and Shown binds the grid to m_DataView. A double-click or OnClose copies the
' first two cells of the selected row into those boxes. A button opens a New_Fahrzeuge dialog and
' rebinds the grid after it closes, so the list is shown again.
Imports MisaRo
Imports Winscale_Connect
Imports Winscale_Items

Public Class Detail_Fahrzeug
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
        Me.m_project = iProject
        Me.m_Resultbox = iResultBox
        Me.m_ResultBoxString = iResultName
    End Sub
    Private Sub Detail_Spediteur_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        addItems()
    End Sub
    Private Sub Detail_Spediteur_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Me.m_DataGridView.DataSource = Me.m_DataView
    End Sub
    Public Overrides Sub OnClose()
        ' No selection closes the form without touching the result boxes.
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
        ' Two search columns are offered. Kennzeichen sits at index 0 and is preselected below,
        ' and Kurzkennung comes second.
        Me.m_ColumnSelection.Items.Add("Kennzeichen")
        Me.m_ColumnSelection.Items.Add("Kurzkennung")
        Me.m_ColumnSelection.SelectedIndex = 0

    End Sub
    Private Sub m_DataGridView_DoubleClick(sender As Object, e As EventArgs) Handles m_DataGridView.DoubleClick
        ' Unlike OnClose, a double-click with no selected row keeps the form open.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        Else
            Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
            Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
            Me.Close()
        End If

    End Sub

    Private Sub m_addnew_Click(sender As Object, e As EventArgs) Handles m_addnew.Click
        ' The dialog gets the project and the Fahrzeuge query result filtered on ID_GUID equal to
        ' the literal 'dummy'.
        Dim newFahrzeug As New New_Fahrzeuge(Me.m_project, Me.m_project.Database.getdata("Fahrzeuge", "where ID_GUID = 'dummy'"))
        ' ShowDialog blocks until the dialog is closed, so the dispose and refresh below run only
        ' after the user is done.
        newFahrzeug.ShowDialog()
        newFahrzeug.Dispose()
        refreshView()
        ' Setting DataSource to Nothing before LoadData makes the grid drop its old binding and
        ' rebuild from m_DataView. Assigning the same object again would leave the existing
        ' binding in place.
        Me.m_DataGridView.DataSource = Nothing
        LoadData()
    End Sub
End Class
