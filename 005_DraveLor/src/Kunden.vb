' Customer maintenance screen built on the shared template form, combining the inherited grid with
' a panel of detail fields that all bind to the same m_DataView. The detail bindings are added on
' load and torn down and re-added around any step that reloads the data, such as refresh or adding
' a record. Each detail field's Validated handler sends the edit through the grid's CellEndEdit
' handler for the matching column of the selected row. Printing briefly changes the view's
' RowFilter, passes the filtered rows to a Crystal report, then restores the previous filter.
Imports MisaRo
Imports Winscale_Connect
Imports CrystalDecisions.CrystalReports.Engine
Imports Winscale_Report
Imports Winscale_Utils

Public Class Kunden
    Inherits template
   
    ''' <summary>
    ''' The project goes to the base constructor and is also kept in m_project, which the print, add
    ''' and detail dialogs below use. InitializeComponent runs after the base constructor, so the
    ''' designer controls exist before any binding is added in Load.
    ''' </summary>
    Sub New(ByVal iproject As Project)
        MyBase.new(iproject)
        m_project = iproject
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_project.SecurityList.Contains("ac_modifyrows")
    End Sub


    ''' <summary>
    ''' PrintSelection writes the user's choice into m_printresult, and its Text is matched against
    ''' 0 (all rows), 1 (current filter) or 2 (selected row); any other value ends the method
    ''' without printing.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()

        Dim frm As New PrintSelection(m_printresult)

        frm.ShowDialog()
        frm.Dispose()
        ' The user's filter is saved here so it can be put back after the report closes; each
        ' branch below that exits early does so before the filter changes.
        Dim draft As String = ""
        draft = m_DataView.RowFilter
        Select Case m_printresult.Text
            Case 0 'all

                ' An empty filter shows every row of the underlying table, so the report covers
                ' all customers.
                m_DataView.RowFilter = ""

            ' Nothing changes here: the report gets exactly the rows the current filter already
            ' shows.
            Case 1 'selected

            Case 2 ' single record
                ' With no selected row there is no GUID to filter on, so the method stops before
                ' touching the filter.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' Builds a filter on the selected row's ID_GUID, e.g. a GUID value g gives
                ' "ID_GUID = 'g'", which leaves at most the one matching row visible.
                m_DataView.RowFilter = "ID_GUID = '" + m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString + "'"

            Case Else
                Exit Sub

        End Select


        Dim rep As New Rep_Kunden
        Dim dataTable As New DataTable
        ' ToTable copies only the rows that pass the current RowFilter into a new table, so the
        ' report sees the chosen subset; the table created on the line above is replaced.
        dataTable = m_DataView.ToTable()
        rep.SetDataSource(dataTable)

        m_project.ReportViewer.Source = rep
        ' ShowDialog blocks until the viewer is closed, so the filter is restored and the report
        ' disposed only after the user is done with it.
        m_project.ReportViewer.ShowDialog()
        m_DataView.RowFilter = draft
        rep.Dispose()
    End Sub

    ''' <summary>
    ''' Clone copies the schema of m_DS without its rows, so the New_Kunden dialog gets an empty
    ''' dataset with the right columns to fill.
    ''' </summary>
    Public Overrides Sub AddNewRow()
        Dim tempDV As New DataSet
        tempDV = m_DS.Clone
        ' Bindings are removed before the dialog and added again afterwards, because WinForms
        ' throws when a second binding is added for a property that is already bound.
        removeBindings()
        Dim frm As New New_Kunden(m_project, tempDV)
        frm.ShowDialog()
        frm.Dispose()
        MyBase.AddDatabinding()

        ' The detail bindings are re-added only after the base has rebound, so they attach to the
        ' current m_DataView.
        initalizeBindings()
        MyBase.FilterChange()
    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same remove, reload, rebind order as in AddNewRow, so the detail fields follow the
        ' refreshed view and are never bound twice.
        removeBindings()
        MyBase.refreshGrid()
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Binds each detail control's Text to a column of m_DataView by name, so all fields show the
    ''' row at the view's current position. Called on load, after refresh and after adding a row,
    ''' each time following removeBindings.
    ''' </summary>
    Private Sub initalizeBindings()

        m_KundenCode.DataBindings.Add("Text", m_DataView, "KundenCode")
        m_strasse.DataBindings.Add("Text", m_DataView, "Straße")
        m_telefon.DataBindings.Add("Text", m_DataView, "telefonnummer")
        m_firmenbezeichnung.DataBindings.Add("Text", m_DataView, "firmenname")
        m_ort.DataBindings.Add("Text", m_DataView, "stadt")
        m_plz.DataBindings.Add("Text", m_DataView, "postleitzahl")
        m_nachname.DataBindings.Add("Text", m_DataView, "nachname")
        m_vorname.DataBindings.Add("Text", m_DataView, "vorname")
        m_telefax.DataBindings.Add("Text", m_DataView, "telefax")
        m_preisstufe.DataBindings.Add("Text", m_DataView, "preisstufe")
        m_rechnungsanschrift.DataBindings.Add("Text", m_DataView, "rechnungsanschrift")
        m_rabatt.DataBindings.Add("Text", m_DataView, "rabatt")
        m_skonto_prozent.DataBindings.Add("Text", m_DataView, "skonto_prozent")
        m_skonto_tage.DataBindings.Add("Text", m_DataView, "skonto_tage")
        m_netto_tage.DataBindings.Add("Text", m_DataView, "netto_tage")
        m_MWST.DataBindings.Add("Text", m_DataView, "MWST")
        m_freieTageContainer.DataBindings.Add("Text", m_DataView, "freieTageContainer")
        m_Tagemahnstufe1.DataBindings.Add("Text", m_DataView, "Tagemahnstufe1")
        m_Tagemahnstufe2.DataBindings.Add("Text", m_DataView, "Tagemahnstufe2")
        m_Tagemahnstufe3.DataBindings.Add("Text", m_DataView, "Tagemahnstufe3")
        m_KnotoNrLexware.DataBindings.Add("Text", m_DataView, "KontoNrLexware")
        m_anrede.DataBindings.Add("Text", m_DataView, "Anrede")

        ' The checkbox binds Checked rather than Text, so the sammelrechnung column must hold
        ' values that convert to Boolean.
        m_sammelrechnung.DataBindings.Add("Checked", m_DataView, "sammelrechnung")


    End Sub
    ''' <summary>
    ''' Clears bindings only on the direct children of m_InputField. A bound control placed inside a
    ''' nested container would keep its binding, and the next initalizeBindings would then add a
    ''' second one for the same property.
    ''' </summary>
    Private Sub removeBindings()
        Dim ctl As Control
        For Each ctl In m_InputField.Controls
            ctl.DataBindings.Clear()
        Next
    End Sub

    Private Sub Mitglieder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Bindings are set up in Load, after the constructor has built the controls and the base
        ' has set up m_DataView.
        initalizeBindings()

        SetSecurityPermissions()
    End Sub
    Private Sub SetSecurityPermissions()


    End Sub

    ''' <summary>
    ''' When a detail field loses focus after validation, the edit is handed to the grid's
    ''' CellEndEdit handler with the column index of its field and the selected row's index, so it
    ''' runs the same path as an edit made in the grid. Every handler below follows this pattern and
    ''' does nothing when no row is selected.
    ''' </summary>
    Private Sub m_KundenCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_KundenCode.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenCode"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_firmenbezeichnung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_firmenbezeichnung.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("firmenname"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_strasse_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_strasse.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Straße"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_ort_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_ort.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("stadt"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_plz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_plz.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("postleitzahl"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_nachname_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_nachname.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("nachname"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_vorname_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_vorname.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("vorname"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_preisstufe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_preisstufe.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("preisstufe"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_telefon_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_telefon.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("telefonnummer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_telefax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_telefax.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("telefax"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_Tagemahnstufe1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Tagemahnstufe1.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Tagemahnstufe1"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_rechnungsanschrift_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_rechnungsanschrift.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("rechnungsanschrift"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_Tagemahnstufe2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Tagemahnstufe2.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Tagemahnstufe2"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_rabatt_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_rabatt.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("rabatt"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_skonto_prozent_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_skonto_prozent.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("skonto_prozent"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_skonto_tage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_skonto_tage.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("skonto_tage"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_netto_tage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_netto_tage.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("netto_tage"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_MWST_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_MWST.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("MWST"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_Tagemahnstufe3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Tagemahnstufe3.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Tagemahnstufe3"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_freieTageContainer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_freieTageContainer.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("freieTageContainer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_KnotoNrLexware_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_KnotoNrLexware.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KontoNrLexware"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern for the checkbox, so a toggle runs the CellEndEdit path once focus leaves the
    ''' checkbox.
    ''' </summary>
    Private Sub m_sammelrechnung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sammelrechnung.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("sammelrechnung"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_anrede_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_anrede.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("anrede"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    ''' <summary>
    ''' Opens the container information dialog modally for the selected customer, identified by its
    ''' ID_GUID. The dialog is disposed as soon as it closes, and nothing happens without a
    ''' selection.
    ''' </summary>
    Private Sub m_KundeContainer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_KundeContainer.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            Dim frm As New Ansicht_Kundeninformation_container(m_project, CStr(m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value))
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same as the container button, but opens the general customer information dialog for the
    ''' selected row's ID_GUID.
    ''' </summary>
    Private Sub m_kundeninformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeninformation.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            Dim frm As New Ansicht_Kundeninformation(m_project, CStr(m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value))
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

End Class
