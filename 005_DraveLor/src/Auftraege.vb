' Hosts an order grid whose detail text boxes bind to m_DataView columns and write edits back into
' the selected grid row through m_DataGrid_CellEndEdit. Bindings are always cleared with
' removeBindings before rows or linked fields change, and rebuilt with initalizeBindings
' afterwards. Customer and product pickers fill linked text boxes. AddNewRow collects a new row in
' a separate dialog. Printing sends the currently filtered rows to a report.
Imports DraveLor_Template
Imports DraveLor_Template.template
Imports Drasania_Connect
Imports Drasania_CustomControls
Imports Drasania_Utils
Imports Drasania_Report
Imports Drasania_Items
Imports CrystalDecisions.CrystalReports.Engine


Public Class Auftraege
    Inherits template

    ''' <summary>
    ''' Becomes True only after the Load handler has bound the fields and applied permissions.
    ''' </summary>
    Private m_loadInit As Boolean = False

    ''' <summary>
    ''' m_project is assigned before InitializeComponent, so the designer code and later handlers
    ''' can rely on it.
    ''' </summary>
    Public Sub New(ByVal iproject As Project)
        MyBase.New(iproject)
        m_project = iproject
        InitializeComponent()

        If m_project.SecurityList.Contains("ac_modifyrows") Then
        End If
    End Sub

    ''' <summary>
    ''' The print choice is read after the dialog closes. The two early exits leave RowFilter
    ''' untouched because it is only changed after them.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()
        'Printing-Options
        Dim n_print = New PrintSelection(MyBase.m_printresult)
        n_print.ShowDialog()
        n_print.Dispose()
        ' The user's filter is saved so the grid view can be restored once the report closes.
        Dim oldFilter As String = ""
        oldFilter = m_DataView.RowFilter

        Select Case m_printresult.Text
            Case 0
                'ganze Unterlage
                m_DataView.RowFilter = ""
            Case 1
                'nur markierte Zellen:
            Case 2
                'nur gewählten datensatz drucken
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' Narrows the view to one row, e.g. a selected ID_GUID of abc gives the filter
                ' ID_GUID = 'abc'.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else
                Exit Sub
        End Select
        Dim db_report As ReportDocument
        db_report = New Rep_Aufträge

        'Create New Table to Print
        Dim dataToPrint As New DataTable
        ' ToTable copies only the rows visible under the temporary filter, so the report shows
        ' exactly the chosen selection.
        dataToPrint = m_DataView.ToTable()
        db_report.SetDataSource(dataToPrint)

        m_project.ReportViewer.Source = db_report
        m_project.ReportViewer.ShowDialog()
        db_report.Dispose()

        m_DataView.RowFilter = oldFilter
    End Sub

    Public Overrides Sub AddNewRow()
        ' Clone copies the schema without rows, so the input dialog gets an empty DataSet shaped
        ' like m_DS.
        Dim n_userInput As New DataSet 'neuer Dataset wird erstellt, ist eine kopie aber ohne Daten.
        n_userInput = m_DS.Clone()
        removeBindings()
        Dim n_AufträgeInput As New New_Auftraege(m_project, n_userInput)
        n_AufträgeInput.ShowDialog()
        n_AufträgeInput.Dispose()


        'hinzufügen von Sachen
        AddDatabinding()
        initalizeBindings()
        FilterChange()
    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removeBindings()
        refreshGrid()
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Mid(name, 3) drops the two-character prefix, so m_Sollmenge binds its Text to the Sollmenge
    ''' column. A second call without removeBindings would bind Text twice, so the calls must
    ''' alternate.
    ''' </summary>
    Private Sub initalizeBindings()
        For Each contr As Control In m_InputField.Controls
            If TypeOf (contr) Is TextBox Then
                contr.DataBindings.Add("Text", m_DataView, Mid(contr.Name, 3))
            End If
        Next
    End Sub

    Private Sub removeBindings()
        For Each contr As Control In m_InputField.Controls
            contr.DataBindings.Clear()
        Next
    End Sub

    Private Sub Produkt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        initalizeBindings()
        SetSecurityPermissions()
        m_loadInit = True
    End Sub

    Private Sub SetSecurityPermissions()
    End Sub
    ''' <summary>
    ''' The picker writes into m_KundenNr and m_KundenName. Their values are then pushed into the
    ''' selected row, so a row must be selected or SelectedRows(0) fails.
    ''' </summary>
    Private Sub m_kundeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click
        Dim n_kundeSelector As New Detail_Kunde(m_project, m_KundenNr, m_KundenName)
        n_kundeSelector.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"

        n_kundeSelector.ShowDialog()
        n_kundeSelector.Dispose()
        ' The values are read before the bindings are cleared, while the boxes still hold the
        ' picker's result.
        Dim nr = m_KundenNr.Text, name = m_KundenName.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenNr"), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenName"), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub
    Private Sub m_ProduktDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_ProduktDetail.Click
        Dim n_ProduktSelector As New Detail_Produkt(m_project, m_SortenNr, m_SortenName)
        n_ProduktSelector.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
        n_ProduktSelector.ShowDialog()
        n_ProduktSelector.Dispose()
        Dim nr = m_SortenNr.Text, name = m_SortenName.Text
        removeBindings()
        ' Column names come from the control names with the prefix stripped, in the same way as
        ' initalizeBindings.
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(m_SortenNr.Name, 3)), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(m_SortenName.Name, 3)), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' The contract number is written to the grid on every keystroke, while the quantity boxes
    ''' write only after validation.
    ''' </summary>
    Private Sub m_VertragsNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_VertragsNr.TextChanged
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_Sollmenge_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Sollmenge.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_Istmenge_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Istmenge.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_Restmenge_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Restmenge.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    ''' <summary>
    ''' Although it is named TextChanged, this handler runs on Validated, so the remainder is
    ''' recomputed when focus leaves the box.
    ''' </summary>
    Private Sub m_Sollmenge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Sollmenge.Validated
        calculateRestmenge()
    End Sub
    Private Sub m_Istmenge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Istmenge.Validated
        calculateRestmenge()
    End Sub
    Private Sub calculateRestmenge()
        ' Val reads only a leading number and yields 0 otherwise. Soll 100 and Ist 35 give 65, Ist
        ' abc gives 100, and 12,5 reads as 12.
        m_Restmenge.Text = Val(m_Sollmenge.Text) - Val(m_Istmenge.Text)
    End Sub
End Class
