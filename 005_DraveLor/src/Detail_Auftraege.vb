' Lets the user pick one row from a grid bound to the base form's data view and copies that row's
' first two cells into two text boxes the caller passes in. The constructor keeps the boxes, Load
' fills the column choice list, and Shown binds the grid. A double-click or OnClose then copies
' the selection and closes the form.
Option Explicit On
Public Class Detail_Auftraege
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

    Private Sub Detail_Spediteur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.addItems()


    End Sub

    Private Sub Detail_Spediteur_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        m_DataGridView.DataSource = m_DataView

    End Sub

    Public Overrides Sub OnClose()

        ' With no row selected the form closes and both caller boxes keep their previous text.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Me.Close()
            Exit Sub
        End If

        ' Cell 0 goes to the result box and cell 1 to the name box, so a row holding 17 and "A"
        ' leaves "17" and "A" in them.
        Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
        Me.Close()

    End Sub

    Private Sub LoadData()

        m_DataGridView.DataSource = m_DataView

    End Sub

    Private Sub addItems()

        Me.m_ColumnSelection.Items.Clear()
        Me.m_ColumnSelection.Items.Add("KundenNr")
        Me.m_ColumnSelection.Items.Add("VertragsNr")
        ' Preselecting the first entry means a column is already chosen before the user does
        ' anything.
        Me.m_ColumnSelection.SelectedIndex = 0


    End Sub

    Private Sub m_DataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_DataGridView.DoubleClick

        ' Unlike OnClose, a double-click with no row selected leaves the form open.
        If Me.m_DataGridView.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        Me.m_Resultbox.Text = Me.m_DataGridView.SelectedRows(0).Cells(0).Value.ToString
        Me.m_ResultBoxString.Text = Me.m_DataGridView.SelectedRows(0).Cells(1).Value.ToString
        Me.Close()
    End Sub

End Class
