' Maintains vehicle records shown in a grid, with a detail panel of text boxes bound to the shared
' data view, and prints them as a report. Bindings are added in initalizeBindings and cleared in
' removeBindings. Refresh, adding a row and the lookup dialogs clear the bindings first and
' restore them afterwards. Panel edits and values picked in the customer, carrier and product
' lookups are written back for the first selected row through the grid's cell-edit handler.
' Printing changes the view's row filter for a moment and restores it once the report viewer
' closes.
Imports Winscale_Connect
Imports DraveLor.Winscale_CustomControls
Imports DraveLor.Winscale_Utils
Imports MisaRo
Imports System.Windows.Forms
Imports DraveLor.Winscale_Report

Public Class Fahrzeuge : Inherits template

    Public Sub New(ByVal iproject As Project)
        MyBase.New(iproject)

        ' Dieser Aufruf ist für den Designer erforderlich.
        m_project = iproject
        InitializeComponent()

        Dim b As Boolean = m_project.SecurityList.Contains("ac_modifyrows")

    End Sub

    ''' <summary>
    ''' Lets the user choose what to print, narrows m_DataView to match, and feeds a snapshot of the
    ''' visible rows to the vehicle report. The current filter is saved first so that the grid's own
    ''' filtering survives the temporary change.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()
        Dim printdialog As New PrintSelection(m_printresult)
        printdialog.ShowDialog()
        printdialog.Dispose()
        Dim filterstring As String = ""
        filterstring = m_DataView.RowFilter
        Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' The dialog reports its choice through the text of m_printresult, which is compared with
        ' each enum value turned into a string. Any other text ends the method without printing.
        Select Case m_printresult.Text
            Case CStr(PrintSelection.printModus.showAll)
                m_DataView.RowFilter = ""
            Case CStr(PrintSelection.printModus.showFiltered)

            ' Only the first selected row is printed, matched by its ID_GUID. With no selection
            ' the method ends before the filter is touched.
            Case CStr(PrintSelection.printModus.showselectedRows)
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" + m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString + "'"
            Case Else
                Exit Sub
        End Select

        report = New Winscale_Report.Rep_Fahrzeuge()
        Dim nt As New DataTable
        ' ToTable copies only the rows that pass the current filter, so the report receives
        ' exactly the chosen set.
        nt = m_DataView.ToTable
        report.SetDataSource(nt)
        m_project.ReportViewer.Source = report
        m_project.ReportViewer.ShowDialog()
        report.Dispose()
        ' Restores the saved filter. Both early exits above happen before any change, so they need
        ' no restore.
        m_DataView.RowFilter = filterstring
    End Sub


    ''' <summary>
    ''' Opens the new-vehicle dialog on an empty copy of the dataset schema. Afterwards it restores
    ''' the base data binding and the panel bindings, then reapplies the filter.
    ''' </summary>
    Public Overrides Sub AddNewRow()
        Dim DS As New DataSet
        ' Clone copies the tables' structure but no rows, so the dialog starts from an empty
        ' dataset.
        DS = m_DS.Clone
        removeBindings()
        Dim newrecord As New New_Fahrzeuge(m_project, DS)
        newrecord.ShowDialog()
        newrecord.Dispose()
        MyBase.AddDatabinding()
        initalizeBindings()
        MyBase.FilterChange()

    End Sub

    ''' <summary>
    ''' Bindings are cleared before the grid reloads and added again afterwards. Adding a second
    ''' binding for the same Text property of a control raises an error.
    ''' </summary>
    Public Overrides Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removeBindings()
        MyBase.refreshGrid()
        initalizeBindings()
    End Sub
    ''' <summary>
    ''' Binds each panel text box's Text to a column of m_DataView, so the boxes follow the view's
    ''' current row. It must only run when these controls have no bindings.
    ''' </summary>
    Private Sub initalizeBindings()
        ' Tabelle m_DataList
        m_kennzeichen.DataBindings.Add("Text", Me.m_DataView, "Kennzeichen")
        m_kurzkennung.DataBindings.Add("Text", Me.m_DataView, "Kurzkennung")
        m_Taragewicht.DataBindings.Add("Text", Me.m_DataView, "Taragewicht")

        m_kundeNr.DataBindings.Add("Text", Me.m_DataView, "KundenNr")
        m_kundeName.DataBindings.Add("Text", Me.m_DataView, "Kunden")

        m_ProduktNr.DataBindings.Add("Text", Me.m_DataView, "ProduktNr")
        m_ProduktName.DataBindings.Add("Text", Me.m_DataView, "Produkt")

        m_SpediteurNr.DataBindings.Add("Text", Me.m_DataView, "SpediteurNr")
        m_SpediteurName.DataBindings.Add("Text", Me.m_DataView, "Spediteur")

        m_datum.DataBindings.Add("Text", Me.m_DataView, "Wiegedatum")
    End Sub
    ''' <summary>
    ''' Clears bindings only on the direct children of m_InputField; nested controls keep theirs.
    ''' </summary>
    Private Sub removeBindings()
        Dim ctl As Control
        For Each ctl In Me.m_InputField.Controls
            ctl.DataBindings.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Load is where bindings are first added, so every later rebinding has to be preceded by
    ''' removeBindings.
    ''' </summary>
    Private Sub Produkt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initalizeBindings()
        SetSecurityPermissions()
    End Sub

    ' Überprüft aufgrund des angemeldeten Benutzers welche Aktionen zulässig sind
    Private Sub SetSecurityPermissions()

    End Sub

    ' Updates
    Private Sub m_kennzeichen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_kennzeichen.Validated
        ' Without a selected row there is no target, so nothing is written. Otherwise the column
        ' is found by name and the handler is called with Nothing as the value, unlike the lookup
        ' handlers, which pass an explicit value.
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Kennzeichen"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_Taragewicht_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Taragewicht.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Taragewicht"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_kurzkennung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_kurzkennung.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Kurzkennung"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_datum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_datum.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Wiegedatum"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    ''' <summary>
    ''' The customer lookup receives the number and name text boxes and may change their text. After
    ''' it closes, both values are written into the KundenNr and Kunden columns of the first
    ''' selected row. Bindings are removed while writing and restored afterwards.
    ''' </summary>
    Private Sub m_kundeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click
        Dim detailForm As New Detail_Kunde(Me.m_project, Me.m_kundeNr, Me.m_kundeName) With {.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"}
        detailForm.ShowDialog()
        detailForm.Dispose()
        ' The values are captured before the bindings are cleared, so the text left by the dialog
        ' is what gets passed to the grid.
        Dim nr = m_kundeNr.Text, name = m_kundeName.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenNr"), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Kunden"), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub
    ''' <summary>
    ''' Carriers follow the same flow, writing SpediteurNr and Spediteur. The query reads the same
    ''' column names from the Spediteure table.
    ''' </summary>
    Private Sub m_spediteurDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_spediteurDetail.Click
        Dim detailForm As New Detail_Spediteur(Me.m_project, Me.m_SpediteurNr, Me.m_SpediteurName) With {.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from Spediteure"}
        detailForm.ShowDialog()
        detailForm.Dispose()
        Dim nr = m_SpediteurNr.Text, name = m_SpediteurName.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("SpediteurNr"), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Spediteur"), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub
    ''' <summary>
    ''' Products follow the same flow, writing ProduktNr and Produkt. The lookup lists the product
    ''' number, name and EAK number.
    ''' </summary>
    Private Sub m_ProduktDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_ProduktDetail.Click
        Dim detailForm As New Detail_Produkt(Me.m_project, Me.m_ProduktNr, Me.m_ProduktName) With {.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"}
        detailForm.ShowDialog()
        detailForm.Dispose()
        Dim nr = m_ProduktNr.Text, name = m_ProduktName.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("ProduktNr"), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Produkt"), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Opens the vehicle information view for the licence plate in the first selected row, and does
    ''' nothing when no row is selected.
    ''' </summary>
    Private Sub m_fahrzeuginfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_fahrzeuginfo.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            Dim Kennzeichen As New DraveLor.Ansicht_Fahrzeuginformtionen(Me.m_project, CStr(m_DataGrid.SelectedRows(0).Cells("Kennzeichen").Value))
            Kennzeichen.ShowDialog()
            Kennzeichen.Dispose()
        End If
    End Sub
End Class
