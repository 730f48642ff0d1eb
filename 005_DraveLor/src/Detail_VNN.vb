''' <summary>
''' Selection dialog over the inherited data view that returns the first two cells of the chosen row
''' through two caller-owned text boxes. Its column list offers EAK_Nummer and EAK_Bezeichnung, with
''' EAK_Nummer preselected. Binding waits for Shown, and committing happens on double-click or on
''' OnClose when a row is selected.
''' </summary>
Public Class Detail_VNN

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

    ''' <summary>
    ''' Despite the Kunden names, these handlers are wired to this form's own Load and Shown events
    ''' through Handles MyBase.
    ''' </summary>
    Private Sub Detail_Kunden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        addItems()

    End Sub

    Private Sub Detail_Kunden_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        m_DataGridView.DataSource = m_DataView

    End Sub

    Public Overrides Sub OnClose()

        ' With no selection the form closes without writing to either result box.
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
        m_ColumnSelection.Items.Add("EAK_Nummer")
        m_ColumnSelection.Items.Add("EAK_Bezeichnung")

        m_ColumnSelection.SelectedIndex = 0


    End Sub

    Private Sub m_DataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.DoubleClick
        ' A double-click without a selected row does nothing, and the dialog stays open.
        If m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        m_Resultbox.Text = m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        m_ResultBoxString.Text = m_DataGridView.SelectedRows(0).Cells(1).Value.ToString

        Me.Close()
    End Sub


End Class
