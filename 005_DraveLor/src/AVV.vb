' Form for the AVV data view that extends the shared template with a Crystal report print path, a
' dialog for adding rows, and two text boxes bound to the current row. The text-box bindings on
' m_DataView are cleared before the grid is refreshed or the new-row dialog runs, and are added
' again afterwards. Their Validated events are routed into the grid's CellEndEdit handling.
Imports DraveLor_Template
Imports Drasania_Connect

Public Class AVV
    Inherits DraveLor_Template.template

    Public Sub New(ByVal iproject As Project)
        MyBase.New(iproject)

        m_project = iproject
        InitializeComponent()
        
        m_project.SecurityList.Contains("ac_modifyrows")

    End Sub

    Public Overrides Sub OpenPrintDialog()
        Dim dia As New PrintSelection(m_printresult)
        dia.ShowDialog()
        dia.Dispose()

        Dim curfilter As String = ""
        curfilter = m_DataView.RowFilter

        ' Choice 0 prints all rows by clearing the filter, 1 prints whatever the current filter
        ' shows, and 2 prints only the selected row. Any other value cancels printing.
        Select Case m_printresult.Text
            Case 0
                m_DataView.RowFilter = ""
            Case 1
        

            Case 2
                ' This exit happens before the filter is touched, so the saved filter needs no
                ' restoring here.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' For example, a selected row with ID_GUID abc gives the filter ID_GUID = 'abc'.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
            Case Else
                Exit Sub
        End Select

      
        '1. Create a new instance of the ReportDocument class
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = New Drasania_Report.Rep_AVV()
          
        '2. Create a new DatTable and Fill it by the DataView
        Dim table As New DataTable


        ' ToTable copies only the rows that pass the filter set above.
        table = m_DataView.ToTable
               

        '3. Set the datasource of the Report to the new table
        Report.SetDataSource(table)
        m_project.ReportViewer.Source = Report
        '4. Show the Report
        m_project.ReportViewer.ShowDialog()
        Report.Dispose()


        ' Restores the filter saved before the switch, so the grid shows the same rows as before
        ' printing.
        m_DataView.RowFilter = curfilter


    End Sub

    'Füge eine neue Zeile hinzu
    Public Overrides Sub AddNewRow()

        Dim nds As New DataSet
        ' Clone copies the schema without data, so the dialog gets empty tables with the same
        ' structure.
        nds = m_DS.Clone

        removeBindings()

        Dim f As New New_AVV(m_project, nds)
        f.ShowDialog()
        f.Dispose()

        AddDatabinding()
        initalizeBindings()

        FilterChange()
       
    End Sub

    'Überschreiben der Refresh_Click des Templates: Bindings verlieren sonst ihre Funktion
    Overrides Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Bindings must be removed first, because adding the same Text binding a second time
        ' throws.
        removeBindings()
        refreshGrid()
        initalizeBindings()
    End Sub

    'Hinzufügen der Bindings um zu ändernden Daten zu synchronisieren
    Private Sub initalizeBindings()
       
        m_bezeichnung.DataBindings.Add("Text", m_DataView, "EAK_Bezeichnung")
        m_nummer.DataBindings.Add("Text", m_DataView, "EAK_Nummer")
               
    End Sub

    'entfernen von Bindings um Daten dritten zur verfügung zu stellen
    Private Sub removeBindings()

        ' Only direct children of m_InputField are cleared; nested controls keep their bindings.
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

    Private Sub m_nummer_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_nummer.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Passes the text-box edit through the grid's end-edit logic for the selected row's
        ' column, as if the cell itself had been edited.
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("EAK_Nummer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub m_bezeichnung_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_bezeichnung.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("EAK_Bezeichnung"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
End Class
