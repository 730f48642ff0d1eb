' Provides the edit screen for VEN records on top of the template form. Text fields in
' m_InputField are bound to the current row of m_DataView. Product and disposer lookup dialogs
' write their choice back through m_DataGrid_CellEndEdit. Bindings are removed before each
' refresh, new row and lookup write-back, and re-added afterwards. Printing changes the view's row
' filter to choose the report rows, then restores it.
Imports Winscale_Report
Imports Winscale_Connect
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports MisaRo
Imports Winscale_Utils
Imports Winscale_ControlBuilder
Imports Winscale_CustomControls

Public Class VEN
    Inherits template

    Public Sub New(ByVal iproject As Winscale_Connect.Project)
        MyBase.New(iproject)
        m_project = iproject
        InitializeComponent()

        If (Not m_project.SecurityList.Contains("ac_modifyrows")) Then
        End If
    End Sub

    ''' <summary>
    ''' Shows the print choice dialog and picks rows from its result. Choice 0 prints all rows, 1
    ''' prints the rows the current filter shows, and 2 prints the selected row. Any other value
    ''' prints nothing.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()
        Dim t_PrintDialog As New PrintSelection(m_printresult)
        t_PrintDialog.ShowDialog()
        t_PrintDialog.Dispose()

        Dim t_string As String = ""
        ' Saved so the user's filter comes back after the report closes. For example, with filter
        ' EntsorgerNr = '7' and choice 0, the report gets every row, and then the filter is set
        ' back to EntsorgerNr = '7'.
        t_string = m_DataView.RowFilter

        Select Case m_printresult.Text
            Case "0"
                m_DataView.RowFilter = ""
            Case "1"
            Case "2"
                ' Prints only the first selected row, picked by its ID_GUID.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else
                Exit Sub
        End Select

        Dim t_rep As New Rep_VEN

        Dim t_DT As New DataTable
        ' ToTable copies only the rows that pass the current filter, so the report sees the
        ' selection made above.
        t_DT = m_DataView.ToTable

        t_rep.SetDataSource(t_DT)
        m_project.ReportViewer.Source = t_rep
        m_project.ReportViewer.ShowDialog()
        ' ShowDialog is modal, so the report is disposed only after the viewer closes.
        t_rep.Dispose()
        m_DataView.RowFilter = t_string

    End Sub

    Public Overrides Sub AddNewRow()
        Dim t_DS As New DataSet
        ' Clone copies the schema but no rows, which gives the new-number dialog an empty set of
        ' the same shape.
        t_DS = m_DS.Clone

        ' Bindings are cleared first because initalizeBindings below would otherwise add a second
        ' binding to each Text property, which WinForms rejects.
        removeBindings()
        Dim t_AnnahmeNummer As New New_VENNummer(m_project, t_DS)
        t_AnnahmeNummer.ShowDialog()
        t_AnnahmeNummer.Dispose()
        AddDatabinding()
        initalizeBindings()
        FilterChange()
    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Uses the same remove, refresh and rebind order as AddNewRow. Skipping the removal would
        ' make the rebind fail on duplicate Text bindings.
        removeBindings()
        refreshGrid()
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Binds each field's Text to a column of m_DataView, so the fields follow the view's current
    ''' row. It must run only when those controls have no bindings yet.
    ''' </summary>
    Private Sub initalizeBindings()
        m_entsorgungsnachweisnummer.DataBindings.Add("Text", m_DataView, "VEN_Nummer")
        m_entsorgernr.DataBindings.Add("Text", m_DataView, "EntsorgerNr")
        m_entsorgername.DataBindings.Add("Text", m_DataView, "Entsorger")
        m_ProduktName.DataBindings.Add("Text", m_DataView, "Produkt")
        m_ProduktNr.DataBindings.Add("Text", m_DataView, "ProduktNr")
    End Sub
    Private Sub removeBindings()
        ' Clears only the direct children of m_InputField, so a bound control nested deeper would
        ' keep its binding.
        For Each c As Control In m_InputField.Controls
            c.DataBindings.Clear()
        Next
    End Sub

    Private Sub Produkt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initalizeBindings()
        SetSecurityPermissions()
    End Sub

    Private Sub SetSecurityPermissions()

    End Sub

    Private Sub m_ProduktDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_ProduktDetail.Click
        ' The dialog receives the number and name text boxes, and their text after it closes is
        ' taken as the chosen product.
        Dim DetailProdukt As New Detail_Produkt(m_project, m_ProduktNr, m_ProduktName)
        DetailProdukt.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
        DetailProdukt.ShowDialog()
        DetailProdukt.Dispose()

        ' The values are read before unbinding and then passed explicitly to
        ' m_DataGrid_CellEndEdit for the first selected row, one call per column. A selected row
        ' is assumed to exist here.
        Dim nr = m_ProduktNr.Text, name = m_ProduktName.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("ProduktNr"), m_DataGrid.SelectedRows(0).Index), nr)

        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Produkt"), m_DataGrid.SelectedRows(0).Index), name)

        initalizeBindings()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim detailKunde As New Detail_Kunde(m_project, m_entsorgernr, m_entsorgername)
        detailKunde.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        detailKunde.ShowDialog()
        detailKunde.Dispose()

        ' Uses the same write-back as the product lookup, here for the EntsorgerNr and Entsorger
        ' columns.
        Dim nr = m_entsorgernr.Text, name = m_entsorgername.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("EntsorgerNr"), m_DataGrid.SelectedRows(0).Index), nr)

        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Entsorger"), m_DataGrid.SelectedRows(0).Index), name)

        initalizeBindings()


    End Sub

    Private Sub m_entsorgungsnachweisnummer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_entsorgungsnachweisnummer.Validated
        ' Unlike the lookups, this checks for a selection and passes Nothing instead of a captured
        ' value.
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("VEN_Nummer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub


End Class
