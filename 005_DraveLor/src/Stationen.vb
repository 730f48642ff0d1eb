' Lists equipment types in a grid taken from the shared template base. Two text boxes, bound to
' m_DataView, mirror the current row's Bezeichnung and Nummer. Printing, adding a row and
' refreshing all follow the same order: change or drop the view's state, show the dialog or
' reload, then restore that state. Bindings are always cleared before they are added again,
' because a WinForms control refuses a second binding to the same property.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports Winscale_Report


Public Class Stationen
    Inherits template

    Public Sub New(ByVal iproject As Winscale_Connect.Project)
        MyBase.New(iproject)
        m_project = iproject

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        m_project.SecurityList.Contains("ac_modifyrows")
    End Sub

    Public Overrides Sub OpenPrintDialog()
        Dim m_printform As New PrintSelection(m_printresult)
        m_printform.ShowDialog()
        m_printform.Dispose()

        Dim lastfilter As String = ""
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument

        lastfilter = m_DataView.RowFilter

        ' The PrintSelection result sets the print scope: 0 prints every row, 1 keeps the current
        ' filter and 2 prints only the selected row. Any other value, such as a cancelled dialog,
        ' prints nothing.
        Select Case m_printresult.Text
            Case 0
                m_DataView.RowFilter = ""
            Case 1

            Case 2
                ' This exits before the filter is changed, so there is nothing to restore.
                If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & Me.m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else
                Exit Sub
        End Select


        report = New Winscale_Report.Rep_Stationen

        Dim m_table As New DataTable

        ' ToTable copies only the rows that pass the filter now in effect, so the report sees just
        ' the chosen scope.
        m_table = m_DataView.ToTable

        report.SetDataSource(m_table)

        m_project.ReportViewer.Source = report
        m_project.ReportViewer.ShowDialog()
        report.Dispose()

        ' Puts back the user's own filter, which the print scope may have replaced.
        m_DataView.RowFilter = lastfilter
    End Sub
    Public Overrides Sub AddNewRow()
        Dim clonedds As New DataSet
        ' Clone copies the schema without any rows, so the entry form works on empty tables shaped
        ' like the grid's.
        clonedds = m_DS.Clone
        removeBindings()

        Dim m_form As New New_Stationen(m_project, clonedds)
        m_form.ShowDialog()
        m_form.Dispose()

        ' The base binding comes back first, then the text boxes are bound again and the filter is
        ' reapplied.
        AddDatabinding()

        Me.initalizeBindings()
        Me.FilterChange()
    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clearing first and binding again afterwards keeps each text box to a single Text binding
        ' across the reload.
        Me.removeBindings()
        MyBase.refreshGrid()
        Me.initalizeBindings()
    End Sub


#Region "Databindings"
    Private Sub initalizeBindings()
        Me.mf_Bezeichnung.DataBindings.Add("Text", m_DataView, "Bezeichnung")
        Me.mf_Nummer.DataBindings.Add("Text", m_DataView, "Nummer")
    End Sub
    Private Sub removeBindings()
        Me.mf_Nummer.DataBindings.Clear()
        Me.mf_Bezeichnung.DataBindings.Clear()

    End Sub
#End Region

    Private Sub Mitglieder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.initalizeBindings()
        Me.SetSecurityPermissions()
    End Sub
    Private Sub SetSecurityPermissions()

    End Sub

    Private Sub mf_Nummer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Nummer.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Sends the text box edit through the grid's end-edit handler, using the Nummer column and
        ' the selected row, so it is handled the same way as a cell edit.
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Nummer"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub mf_Bezeichnung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Bezeichnung.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Bezeichnung"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

End Class
