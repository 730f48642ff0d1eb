' Lets the user pick a Baustelle row from a grid bound to the base form's data view and copies
' that row's first two cells into the caller's two text boxes. It also lets the user add an entry
' through a dialog and then shows the refreshed list. Load offers only "Name" as a column choice,
' Shown binds the grid, and a double-click or OnClose copies the selection and closes.
Option Explicit On
Public Class Detail_Baustelle
    Inherits MisaRo.ListAuswahl_template


    Dim m_linkedTable As String = ""
    Dim m_initprocess As Boolean = True
    Dim m_resGuid As System.Windows.Forms.TextBox

    Public Sub New(ByVal iProject As Winscale_Connect.Project, ByVal iResultBox As System.Windows.Forms.TextBox, ByVal iResultName As System.Windows.Forms.TextBox)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        m_project = iProject
        m_Resultbox = iResultBox
        m_ResultBoxString = iResultName

    End Sub

    Private Sub Detail_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.addItems()


    End Sub

    Private Sub Detail_Entsorger_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        m_DataGridView.DataSource = m_DataView

    End Sub

    Public Overrides Sub OnClose()

        ' With no selection the form closes and leaves the caller's boxes unchanged.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Me.Close()
            Exit Sub
        End If

        Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
        Me.Close()

    End Sub

    Private Sub LoadData()

        m_DataGridView.DataSource = m_DataView

    End Sub

    Private Sub addItems()

        Me.m_ColumnSelection.Items.Clear()
        Me.m_ColumnSelection.Items.Add("Name")
        Me.m_ColumnSelection.SelectedIndex = 0


    End Sub

    Private Sub m_DataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.DoubleClick

        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
        Me.Close()
    End Sub

    Private Sub m_addnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_addnew.Click

        ' The dialog gets the project and the result of querying the Baustellen table with this
        ' filter. ShowDialog blocks until the dialog closes, and the dialog is disposed explicitly
        ' because a form shown with ShowDialog is not disposed when it closes.
        Dim m_Abladestelle As New New_Abladestelle(m_project, m_project.Database.getdata("Baustellen", "where ID_GUID = 'dummy'"))
        m_Abladestelle.ShowDialog()
        m_Abladestelle.Dispose()
        refreshView()
        ' Clearing the binding first makes the next assignment a real change, so the grid rebuilds
        ' from the view that refreshView just updated.
        m_DataGridView.DataSource = Nothing
        LoadData()


    End Sub

End Class
