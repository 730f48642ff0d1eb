' Edits product records through a grid and an input panel whose controls are bound by name to the
' shared view m_DataView. Bindings are added on load, then cleared and added again around every
' step that reloads or extends the data (adding a row, refresh). Each panel control's Validated
' event replays its change through the grid's CellEndEdit handler for the selected row. Printing
' narrows the view's RowFilter, hands a copy of the visible rows to a report, and then restores
' the old filter.
Option Explicit On
Imports Winscale_Connect
Imports Winscale_Utils
Imports Winscale_Report
Imports System.Data
Imports System.Data.SqlClient

Public Class Produkt
    Inherits MisaRo.template

#Region "*** Konstrukoren ***"

    ''' <summary>
    ''' Keeps the project so later handlers can reach its database, security list and report viewer.
    ''' </summary>
    Public Sub New(ByVal iproject As Project)
        MyBase.New(iproject)
        m_project = iproject
        InitializeComponent()

        Dim canModifyRows As Boolean


        ' True only when the project's security list contains the exact entry "ac_modifyrows".
        canModifyRows = m_project.SecurityList.Contains("ac_modifyrows")


        ' The combo lists the Text column of t_preisbezug; initalizeBindings later binds its Text
        ' to the matching row column.
        m_preisbezug.DataSource = m_project.Database.GetListFromTableColumn("t_preisbezug", "Text")

    End Sub



#End Region

    ''' <summary>
    ''' PrintSelection writes the user's choice into m_printresult, whose Text selects the scope: 0
    ''' prints all rows, 1 keeps the current filter, 2 prints only the selected row, and any other
    ''' value prints nothing.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()
        Dim result As New PrintSelection(m_printresult)
        Dim old_filter As String = ""
        result.ShowDialog()
        result.Dispose()

        ' Every early Exit Sub below happens before RowFilter changes, so the restore at the end
        ' is only needed on the printing path.
        old_filter = m_DataView.RowFilter


        Select Case m_printresult.Text

            Case 0
                m_DataView.RowFilter = ""

            Case 1
                'do nothing - as filter is already set

            Case 2

                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' Matches the selected row by its ID_GUID text, so a GUID g gives the filter
                ' "ID_GUID = 'g'" and the report holds that one row.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"

            Case Else
                Exit Sub

        End Select

        Dim rptDoc = New Winscale_Report.Rep_Produkt
        Dim result_table As New DataTable

        ' ToTable copies only the rows visible under the current filter into a new table, so the
        ' report works on a snapshot.
        result_table = m_DataView.ToTable

        rptDoc.SetDataSource(result_table)
        m_project.ReportViewer.Source = rptDoc
        ' ShowDialog blocks until the viewer closes, so the report is disposed and the filter
        ' restored only after the user is done.
        m_project.ReportViewer.ShowDialog()
        rptDoc.Dispose()

        m_DataView.RowFilter = old_filter

    End Sub

    ''' <summary>
    ''' The dialog gets a schema-only clone of m_DS (DataSet.Clone copies structure without rows),
    ''' then the form rebinds and calls FilterChange so the grid reflects what the dialog stored.
    ''' </summary>
    Public Overrides Sub AddNewRow()
        Dim newrowdataset As New DataSet
        newrowdataset = m_DS.Clone

        ' DataBindings.Add throws when a property is already bound, so bindings must be cleared
        ' before initalizeBindings adds them again.
        removeBindings()

        Dim result As New New_Produkte(m_project, newrowdataset)

        result.ShowDialog()
        result.Dispose()

        AddDatabinding()
        initalizeBindings()

        FilterChange()

    End Sub

    ''' <summary>
    ''' Follows the same clear, reload, rebind order as AddNewRow, so no panel control stays bound
    ''' while the grid is reloaded.
    ''' </summary>
    Public Overrides Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        removeBindings()
        refreshGrid()
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Visits only the direct children of m_InputField, so controls nested inside another container
    ''' there are never bound; controls of other types are skipped.
    ''' </summary>
    Private Sub initalizeBindings()
        Dim ctrl As Control
        For Each ctrl In m_InputField.Controls
            ' The "m_" prefix is cut off, so every TextBox and CheckBox here must be named "m_"
            ' plus its column name (m_summe1 is named m_summe_eingang). ComboBoxes bind their Text.
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then ctrl.DataBindings.Add("Text", m_DataView, Mid(ctrl.Name, 3))
            ' A CheckBox binds Checked instead of Text, so its column's value is shown as a tick
            ' rather than as text.
            If TypeOf ctrl Is CheckBox Then ctrl.DataBindings.Add("Checked", m_DataView, Mid(ctrl.Name, 3))
        Next
    End Sub

    ''' <summary>
    ''' Clears bindings on every direct child, not just the TextBox, ComboBox and CheckBox types
    ''' that initalizeBindings binds.
    ''' </summary>
    Private Sub removeBindings()
        Dim ctrl As Control
        For Each ctrl In m_InputField.Controls
            ctrl.DataBindings.Clear()
        Next
    End Sub

    Private Sub Produkt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Bindings are added before permissions are applied.
        initalizeBindings()
        SetSecurityPermissions()

    End Sub

    Private Sub SetSecurityPermissions()

    End Sub


#Region "*** Validation des Tabindex ***"
    ''' <summary>
    ''' Each handler in this region replays the edit as a grid CellEndEdit on the selected row,
    ''' taking the column from the control name without its first two characters, e.g.
    ''' m_produktnummer gives "produktnummer"; with no selected row it does nothing.
    ''' </summary>
    Private Sub m_produktnummer_Validated_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_produktnummer.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_name_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_name.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)

    End Sub


    ''' <summary>
    ''' The control's Name is m_summe_eingang, as noted above, so the column looked up is
    ''' "summe_eingang".
    ''' </summary>
    Private Sub m_summe1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_summe1.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_summe2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_summe2.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub


    Private Sub m_bestand_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_bestand.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub


    ''' <summary>
    ''' The combo's Name yields the column "preisbezug", the same column its Text is bound to.
    ''' </summary>
    Private Sub m_preisbezug_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_preisbezug.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_abgabenpflichtig_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_abgabenpflichtig.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    ''' <summary>
    ''' Despite the TextChanged name, this and the other pg handlers are wired to Validated, so the
    ''' update runs when focus leaves the control, not on each keystroke.
    ''' </summary>
    Private Sub m_pg0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg0.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_pg1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg1.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_pg2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg2.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_pg3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg3.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_pg4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg4.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_pg5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg5.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
    Private Sub m_pg6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg6.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_pg7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg7.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_pg8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg8.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_pg9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pg9.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_lieferart_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_lieferart.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub


    ''' <summary>
    ''' Unlike the handlers above, this one passes the chosen values as the third argument, so both
    ''' the number and the description reach the grid even though only the number's column has its
    ''' own handler here.
    ''' </summary>
    Private Sub m_avv_detail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_avv_detail.Click
        Dim tnn_select As New Detail_VNN(m_project, m_EAK_Nummer, m_avv_bezeichnung)

        ' The query gives the lookup dialog two columns, the EAK number and its description, which
        ' it shows as its choices.
        tnn_select.LinkedTable = "SELECT EAK_Nummer, EAK_Bezeichnung from T_EAK_NUMMER"
        tnn_select.ShowDialog()
        tnn_select.Dispose()
        ' Both boxes are read only after the dialog closes, so their text at that point is what
        ' gets pushed to the EAK_Nummer and avv_bezeichnung columns.
        Dim nr = m_EAK_Nummer.Text, name = m_avv_bezeichnung.Text
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("EAK_Nummer"), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("avv_bezeichnung"), m_DataGrid.SelectedRows(0).Index), name)
    End Sub


    ''' <summary>
    ''' Like the pg handlers, this runs on Validated despite its name, with the column taken from
    ''' the control name as described above.
    ''' </summary>
    Private Sub m_festigkeit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_festigkeit.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    ''' <summary>
    ''' The same naming rule applies here, giving the column "anmerkung", and the handler also runs
    ''' on Validated, not on each keystroke.
    ''' </summary>
    Private Sub m_anmerkung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_anmerkung.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(sender.Name, 3)), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

#End Region



End Class
