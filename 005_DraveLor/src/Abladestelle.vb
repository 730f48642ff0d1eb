Imports MisaRo
Imports Winscale_Connect
Imports Winscale_Report
Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' This Form can view, detail, and edit details of Abladestellen
''' 
'''NOTES:   primary dataview is a page level object.  All procedures that tell "me" to do something
'''        will exist at the page level.  If "me" has an object within a procedure that acts upon 
'''        a formats table row, then "Me" will only execute that procedures logic.  However, procedures     
'''        that offer behavior to missing procedures could be called by "me" as needed in the logic   
'''        within this form
'''The use of page level procedures calling child form procedures will be held to a minimum
''' </summary>
''' <remarks></remarks>
Public Class Abladestelle
    Inherits template

    Public Sub New(ByVal iproject As Project)
        MyBase.New(iproject)
        m_project = iproject

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The input fields are enabled here only for users with the ac_modifyrows permission.
        If m_project.SecurityList.Contains("ac_modifyrows") Then
            m_InputField.Enabled = True
        End If

        ' Add any initialization after the InitializeComponent() call.
        
    End Sub

    Public Overrides Sub OpenPrintDialog()

        ' Print choice: 0 prints every row, 1 keeps the user's current filter, 2 prints only the
        ' selected row, and any other value returns without printing.
        Dim selection As New PrintSelection(m_printresult)
        selection.ShowDialog()
        selection.Dispose()
        Dim filter As String = ""
        ' The user's filter is saved here and put back after the report closes, so the grid shows
        ' the same rows as before printing.
        filter = m_DataView.RowFilter
        Select Case (m_printresult.Text)
            Case 0
                m_DataView.RowFilter = ""
            Case 1

            Case 2
                ' Needs a selected row; without one nothing is printed.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else

                Exit Sub
        End Select


        Dim crpt As ReportDocument
        crpt = New Rep_Abladestelle()
        Dim crptdt As New DataTable
        ' The report gets a snapshot of only the rows passing the filter set above.
        crptdt = m_DataView.ToTable()
        crpt.SetDataSource(crptdt)
        m_project.ReportViewer.Source = crpt
        m_project.ReportViewer.ShowDialog()
        crpt.Dispose()
        m_DataView.RowFilter = filter

    End Sub
    Public Overrides Sub AddNewRow()

        Dim InputDataset As New DataSet
        InputDataset = m_DS.Clone()
        ' Bindings are dropped while the dialog runs and rebuilt afterwards. Clone passes the
        ' dialog only the schema, not the rows.
        removeBindings()
        Dim myform As New New_Abladestelle(m_project, InputDataset)
        myform.ShowDialog()
        myform.Dispose()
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
    ''' Each call adds new bindings. A second call without removeBindings first throws, because a
    ''' property can only be bound once.
    ''' </summary>
    Private Sub initalizeBindings()

        m_nummer.DataBindings.Add("Text", m_DataView, "Nummer")
        m_name.DataBindings.Add("Text", m_DataView, "Name")
        m_Kundenbez.DataBindings.Add("Text", m_DataView, "Kundenname")
        m_Kundennr.DataBindings.Add("Text", m_DataView, "KundenNr")
        m_street.DataBindings.Add("Text", m_DataView, "Straße")
        m_plz.DataBindings.Add("Text", m_DataView, "Postleitzahl")
        m_ort.DataBindings.Add("Text", m_DataView, "Stadt")

    End Sub

    Private Sub removeBindings()
        Dim ctrl As Windows.Forms.Control
        For Each ctrl In m_InputField.Controls
            ctrl.DataBindings.Clear()
        Next
    End Sub


    Private Sub Produkt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initalizeBindings()
        SetSecurityPermissions()
    End Sub

    Private Sub SetSecurityPermissions()

    End Sub


    Private Sub m_nummer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_nummer.Validated
        ' Writes the edited text into the selected grid row through the grid's end-edit handler.
        ' This needs a selected row.
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Nummer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_name_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_name.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("name"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_ort_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_ort.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("stadt"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_plz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_plz.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("postleitzahl"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_street_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_street.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("straße"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

  
    Private Sub m_detail_entsorger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detail_kunden.Click
        Dim detail As New Detail_Kunde(m_project, m_Kundennr, m_Kundenbez)
        detail.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        detail.ShowDialog()
        detail.Dispose()
        ' Bindings are removed while the chosen customer number and name are written into the
        ' selected row, then rebuilt.
        Dim nr = m_Kundennr.Text, name = m_Kundenbez.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenNr"), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenName"), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub

End Class
