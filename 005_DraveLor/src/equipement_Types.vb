' Lists stations in a grid taken from the shared template base. Two text boxes, bound to
' m_DataView, mirror the current row's Bezeichnung and Nummer. Print, new-row and refresh actions
' each take the view's state or bindings apart, run a dialog or a reload, and then rebuild that
' state. Bindings must be removed before being added again, because WinForms throws when a control
' property is bound twice.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports Winscale_Report


Public Class Equipement_Types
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

        ' The print dialog's choice decides which rows reach the report: 0 clears the filter, 1
        ' leaves it as it is and 2 narrows it to the selected ID_GUID. Any other result ends the
        ' method without printing.
        Select Case m_printresult.Text
            Case 0
                m_DataView.RowFilter = ""
            Case 1

            Case 2
                ' With no row selected, the method returns while the original filter is still in
                ' place.
                If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & Me.m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else
                Exit Sub
        End Select


        report = New Winscale_Report.Rep_Equipement_Overview

        Dim m_table As New DataTable

        ' The table holds only the filtered rows at this moment, so it does not change along with
        ' the grid.
        m_table = m_DataView.ToTable

        report.SetDataSource(m_table)

        m_project.ReportViewer.Source = report
        m_project.ReportViewer.ShowDialog()
        report.Dispose()

        ' Restores the filter saved before the print scope was applied.
        m_DataView.RowFilter = lastfilter
    End Sub
    Public Overrides Sub AddNewRow()
        Dim clonedds As New DataSet
        ' The clone carries the table structure but no data, so the form that adds a new type
        ' starts empty.
        clonedds = m_DS.Clone
        removeBindings()

        Dim m_form As New New_Equipement_Type(m_project, clonedds)
        m_form.ShowDialog()
        m_form.Dispose()

        ' The template binding is restored before the text boxes, and FilterChange then reapplies
        ' the active filter.
        AddDatabinding()

        Me.initalizeBindings()
        Me.FilterChange()
    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The text box bindings are dropped during the reload and added back afterwards, so no
        ' property ends up bound twice.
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
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Nummer"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub mf_Bezeichnung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Bezeichnung.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Sends the Bezeichnung edit to the grid's end-edit handler for the selected row, so the
        ' text box goes through the same path as an in-grid edit.
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Bezeichnung"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

End Class
