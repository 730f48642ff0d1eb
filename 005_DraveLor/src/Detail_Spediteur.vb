''' <summary>
''' Selection dialog for Spediteure records that writes the first two cells of the chosen row into
''' two text boxes owned by the caller. Load offers three column names, and Shown binds the grid to
''' the inherited data view. A double-click commits the selection, and OnClose also commits it if a
''' row is selected. The add button runs a Spediteure input dialog modally, disposes it, then
''' refreshes the view and rebinds the grid.
''' </summary>
Public Class Detail_Spediteur


    Public Sub New(ByVal iProject As Winscale_Connect.Project, ByVal iResultBox As TextBox, ByVal iResultName As TextBox)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iProject
        m_Resultbox = iResultBox
        m_ResultBoxString = iResultName
    End Sub

    Dim m_linkedTable As String = ""

    Dim m_initprocess As Boolean = True

    Dim m_resGuid As TextBox

    Private Sub Detail_Spediteur_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        addItems()

    End Sub

    Private Sub Detail_Spediteur_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        m_DataGridView.DataSource = m_DataView

    End Sub

    Public Overrides Sub OnClose()

        ' Closing with nothing selected writes nothing, so the caller's boxes keep their old text.
        If m_DataGridView.SelectedRows.Count = 0 Then

            Me.Close()
            Exit Sub
        End If

        m_Resultbox.Text = m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        m_ResultBoxString.Text = m_DataGridView.SelectedRows(0).Cells(1).Value.ToString

        Me.Close()


    End Sub

    Private Sub LoadData()

        m_DataGridView.DataSource = m_DataView

    End Sub

    Private Sub addItems()

        m_ColumnSelection.Items.Clear()
        m_ColumnSelection.Items.Add("KundenCode")
        m_ColumnSelection.Items.Add("Nachname")
        m_ColumnSelection.Items.Add("Firmenname")

        ' The first of the three entries, KundenCode, is the default.
        m_ColumnSelection.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Double-click commits like OnClose, but with no selection it just returns and leaves the
    ''' dialog open.
    ''' </summary>
    Private Sub m_DataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.DoubleClick
        If m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        m_Resultbox.Text = m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        m_ResultBoxString.Text = m_DataGridView.SelectedRows(0).Cells(1).Value.ToString

        Me.Close()
    End Sub

    Private Sub m_addnew_Click(sender As Object, e As EventArgs) Handles m_addnew.Click
        ' ShowDialog blocks until the input form closes, so the refresh below only runs after any
        ' new record has been entered.
        Dim inputform As New DraveLor.New_Spediteure(m_project, m_project.Database.getdata("Spediteure", "where ID_GUID = 'dummy'"))
        inputform.ShowDialog()
        inputform.Dispose()

        refreshView()
        ' Clearing DataSource forces the grid to rebuild its rows when LoadData assigns the view
        ' again.
        m_DataGridView.DataSource = Nothing
        LoadData()
    End Sub
End Class
