''' <summary>
''' Shows DQS user records from the base template's data view in six text fields and prints them
''' through a Crystal report. The fields are bound to columns of that view, so they follow the
''' view's current row. Whenever the grid is rebuilt, after a refresh or after adding a row, the
''' bindings are cleared first and added again afterwards. Leaving a field passes the change to the
''' base class's cell-edit handler for the matching column of the first selected grid row. Printing
''' asks for a scope, narrows the view's filter to that scope, copies the visible rows into the
''' report and then restores the original filter.
''' </summary>
Public Class DQS_Benutzer
    Inherits MisaRo.template

    Public Sub New(ByVal iproject As Winscale_Connect.Project)
        MyBase.New(iproject)
        m_project = iproject
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_project.SecurityList.Contains("ac_modifyrows")
    End Sub


    Public Overrides Sub OpenPrintDialog()

        ' PrintSelection Window aufrufen
        Dim temp_printselection As New PrintSelection(m_printresult)
        temp_printselection.ShowDialog()
        temp_printselection.Dispose()


        'initializiert variablen
        Dim sOrgFilter As String = ""
        Dim temp_Report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim temp_table As DataTable

        'Speichert den originalen Filter der DataView
        sOrgFilter = m_DataView.RowFilter

        ' The chosen scope comes back as text. 0 clears the filter so every row prints, 1 keeps
        ' the current filter, and 2 keeps only the first selected row. Any other value returns
        ' before the filter is touched, as does scope 2 when no row is selected.
        Select Case m_printresult.Text
            Case 0
                ' entfernt temporär den filter belassen nur Selecion Filter
                m_DataView.RowFilter = ""
            Case 1
            Case 2
                ' Nur Selected Filter auf DataView anwenden
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows.Item(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else
                Exit Sub
        End Select

        temp_Report = New Winscale_Report.Rep_DQSUser

        temp_table = New DataTable
        ' ToTable copies only the rows visible under the filter just set, so the report gets
        ' exactly that scope; with scope 2, for example, the table holds one row.
        temp_table = m_DataView.ToTable

        'Füllt den Report mit Daten
        temp_Report.SetDataSource(temp_table)
        ' Report im viewer anzeigen
        m_project.ReportViewer.Source = temp_Report
        m_project.ReportViewer.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so the report is disposed only after it has
        ' been shown. The saved filter is then put back so the grid shows the same rows as before
        ' printing.
        temp_Report.Dispose()


        ' Reset DataView Filter
        m_DataView.RowFilter = sOrgFilter

    End Sub

    Public Overrides Sub AddNewRow()
        Dim temp_Form As New_DQS_Benutzer
        Dim DSClone As New DataSet
        ' Clone copies only the schema, so the new-row form gets empty tables with the same
        ' columns as m_DS.
        DSClone = m_DS.Clone

        ' The bindings are dropped while the form runs and rebuilt afterwards. initalizeBindings
        ' adds new bindings, and adding a second binding to an already bound Text property throws.
        removeBindings()

        temp_Form = New New_DQS_Benutzer(m_project, DSClone)
        temp_Form.ShowDialog()
        temp_Form.Dispose()
        ' Bindings neu Aufbauen
        AddDatabinding()
        initalizeBindings()
        FilterChange()

    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This uses the same order as AddNewRow (clear, reload, rebind), so each field ends up
        ' with exactly one binding to the reloaded view.
        removeBindings()
        MyBase.refreshGrid()
        initalizeBindings()
    End Sub

#Region "Mitgliederbindings"
    ''' <summary>
    ''' Binds each field's Text to one column of m_DataView, so all six show the row at the view's
    ''' current position. Call it only on first load or after removeBindings.
    ''' </summary>
    Private Sub initalizeBindings()

        mf_Login_ID.DataBindings.Add("Text", m_DataView, "Login_ID")
        mf_vorname.DataBindings.Add("Text", m_DataView, "Vorname")
        mf_Nachname.DataBindings.Add("Text", m_DataView, "Name")
        mf_passwort.DataBindings.Add("Text", m_DataView, "Paszwort")
        mf_Berechtigungsstufe.DataBindings.Add("Text", m_DataView, "Berechtigungsstufe")
        mf_barcode.DataBindings.Add("Text", m_DataView, "Barcode")

    End Sub
    Private Sub removeBindings()
        mf_Login_ID.DataBindings.Clear()
        mf_vorname.DataBindings.Clear()
        mf_Nachname.DataBindings.Clear()
        mf_passwort.DataBindings.Clear()
        mf_Berechtigungsstufe.DataBindings.Clear()
        mf_barcode.DataBindings.Clear()
    End Sub

#End Region

    Private Sub Mitglieder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        initalizeBindings()
        SetSecurityPermissions()

    End Sub

    Private Sub SetSecurityPermissions()

    End Sub

#Region "MaskedFields"

    Private Sub mf_Login_ID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Login_ID.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Passes the edit to the grid's cell-edit handler for the Login_ID column of the first
        ' selected row, so a field edit takes the same path as editing that cell. The five
        ' handlers below do the same for their own columns, and none of them passes anything on
        ' when no row is selected.
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Login_ID"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_vorname_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_vorname.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Vorname"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_Nachname_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Nachname.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Name"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_passwort_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_passwort.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Paszwort"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_Berechtigungsstufe_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Berechtigungsstufe.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Berechtigungsstufe"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_barcode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_barcode.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Barcode"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
#End Region


End Class
