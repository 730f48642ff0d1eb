''' <summary>
''' Lets the user pick a customer row from the grid and writes its first two cells into two text
''' boxes owned by the caller. Load fills the column choice and Shown binds the grid. OnClose or a
''' double-click copies the selection and closes the form, and a button adds a customer through
''' New_Kunden and then rebinds.
''' </summary>
Public Class Detail_Kunde
    Inherits MisaRo.ListAuswahl_template

    'Attributes
    Private m_linkedTable As String = ""
    Private m_initprocess As Boolean = True

    Private m_resGuid As TextBox

    Public Sub New(ByVal iProject As Winscale_Connect.Project, ByVal iResultBox As TextBox, ByVal iResultName As TextBox)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        m_project = iProject
        ' Kept by reference, so OnClose and the double-click write the chosen row straight into
        ' the caller's boxes.
        m_Resultbox = iResultBox
        m_ResultBoxString = iResultName

    End Sub

    Private Sub Detail_Kunden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        addItems()
    End Sub
    Private Sub Detail_Kunden_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        m_DataGridView.DataSource = m_DataView
    End Sub

    Public Overrides Sub OnClose()
        ' With no row selected the form just closes, and both caller boxes keep their text.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Me.Close()
            Return
        End If

        ' Cell 0 goes to the result box and cell 1 to the name box, so the grid's column order
        ' decides what the caller receives.
        Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString()
        Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString()

        Me.Close()
    End Sub
    Private Sub LoadData()
        m_DataGridView.DataSource = m_DataView
    End Sub
    Private Sub addItems()

        m_ColumnSelection.Items.Clear()
        m_ColumnSelection.Items.Add("Nachname")
        m_ColumnSelection.Items.Add("Firmenname")
        m_ColumnSelection.Items.Add("KundenCode")

        ' Preselects the first entry, Nachname.
        m_ColumnSelection.SelectedIndex = 0

    End Sub
    Private Sub m_DataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.DoubleClick
        ' Unlike OnClose, a double-click with no selected row leaves the form open.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Return
        End If

        Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString()
        Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString()

        Me.Close()
    End Sub

    Private Sub m_addnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_addnew.Click
        Using newKunde As New New_Kunden(m_project, m_project.Database.getdata("Kunden", "where ID_GUID = 'dummy'"))
            newKunde.ShowDialog()
        End Using

        refreshView()
        ' Clearing DataSource first makes the grid rebind when LoadData assigns the same
        ' m_DataView again.
        m_DataGridView.DataSource = Nothing
        LoadData()

    End Sub
End Class
