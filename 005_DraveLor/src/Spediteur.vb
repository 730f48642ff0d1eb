' A Windows Forms editor for Spediteur records, built on a template base form that supplies the
' grid, the shared DataView and the data set. Text boxes are bound to the current row of
' m_DataView. When a box loses focus, its Validated handler replays a grid cell-end-edit for that
' box's column on the selected row. Printing changes the view's RowFilter for the report and
' restores it afterwards. Refreshing and adding a row detach all bindings first and rebind
' afterwards.
Imports Winscale_Connect
Imports CrystalDecisions.CrystalReports.Engine
Public Class Spediteur
    Inherits MisaRo.template
    Public Sub New(ByVal iproject As Project)
        MyBase.New(iproject)

        ' This call is required by the Windows Form Designer.
        ' Add any initialization after the InitializeComponent() call.
        m_project = iproject

        InitializeComponent()
        Dim temp As Boolean
        temp = m_project.SecurityList.Contains("ac_modifyrows")
    End Sub

    Public Overrides Sub OpenPrintDialog()
        Dim temp As New PrintSelection(m_printresult)

        temp.ShowDialog()
        temp.Dispose()
        Dim Rief As String = ""
        ' The current filter is saved here so the report selection below cannot leave the grid
        ' showing a different set of rows.
        Rief = m_DataView.RowFilter
        ' The Text is compared with numbers: 0 prints all rows, 1 keeps the current filter, 2
        ' prints the selected row, and any other value returns before the filter is changed.
        Select Case m_printresult.Text
            Case 0
                m_DataView.RowFilter = ""
            Case 1
            Case 2
                If m_DataGrid.SelectedRows.Count = 0 Then Return
                ' Only the first selected row counts, so a row whose ID_GUID is g gives the filter
                ' ID_GUID = 'g', and the report table below holds just that row.
                m_DataView.RowFilter = "ID_GUID = '" + m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString + "'"
            Case Else
                Return
        End Select

        Dim rd As New Winscale_Report.Rep_Spediteure
        Dim temptable As New DataTable
        ' ToTable copies only the rows that pass the RowFilter in effect at this point.
        temptable = m_DataView.ToTable
        rd.SetDataSource(temptable)
        m_project.ReportViewer.Source = rd
        m_project.ReportViewer.ShowDialog()
        rd.Dispose()
        ' Restoring the saved filter runs only after the viewer dialog closes, which returns the
        ' grid to the rows it showed before printing.
        m_DataView.RowFilter = Rief
    End Sub
    Public Overrides Sub AddNewRow()

        Dim temp As DataSet = New DataSet
        ' Clone copies the schema without any rows, so the dialog starts from an empty data set
        ' with matching tables.
        temp = m_DS.Clone

        ' Bindings are dropped during the dialog and re-added below. WinForms throws if a second
        ' binding is added to the same property, so initalizeBindings must not run while the old
        ' bindings are still in place.
        Me.removeBindings()
        Dim frm As New New_Spediteure(m_project, temp)
        frm.ShowDialog()
        frm.Dispose()

        AddDatabinding()
        Me.initalizeBindings()
        FilterChange()
    End Sub
    Public Overrides Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.removeBindings()

        refreshGrid()
        Me.initalizeBindings()
    End Sub
    ''' <summary>
    ''' Each box's Text is bound to a DataView column by name, such as m_ort to stadt. A column name
    ''' that is missing from the view makes the Add call fail.
    ''' </summary>
    Private Sub initalizeBindings()
        m_KundenCode.DataBindings.Add("Text", m_DataView, "KundenCode")
        m_strasse.DataBindings.Add("Text", m_DataView, "straße")
        m_nachname.DataBindings.Add("Text", m_DataView, "nachname")
        m_vorname.DataBindings.Add("Text", m_DataView, "vorname")
        m_ort.DataBindings.Add("Text", m_DataView, "stadt")
        m_firmenbezeichnung.DataBindings.Add("Text", m_DataView, "firmenname")
        m_plz.DataBindings.Add("Text", m_DataView, "postleitzahl")
        m_befoerderernr.DataBindings.Add("Text", m_DataView, "beförderernr")
        m_telefon.DataBindings.Add("Text", m_DataView, "telefonnummer")
        m_telefax.DataBindings.Add("Text", m_DataView, "telefax")

    End Sub
    Private Sub removeBindings()
        ' Only direct children of m_InputField are cleared, so a bound box nested in another
        ' container keeps its binding.
        For Each cont As System.Windows.Forms.Control In m_InputField.Controls

            cont.DataBindings.Clear()
        Next
    End Sub
    Private Sub Produkt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Bindings are created before permissions are applied, so the input fields are already
        ' attached to the view at that point.
        Me.initalizeBindings()
        SetSecurityPermissions()
    End Sub

    Private Sub SetSecurityPermissions()

    End Sub
 
    ''' <summary>
    ''' Each Validated handler does nothing when no grid row is selected. Otherwise it calls the
    ''' grid's cell-end-edit handler with this form as sender and with the column index of its own
    ''' column, on the row index of the first selected row.
    ''' </summary>
    Private Sub m_KundenCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_KundenCode.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("KundenCode"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_nachname_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_nachname.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("nachname"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_strasse_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_strasse.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("straße"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_telefon_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_telefon.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("telefonnummer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_firmenbezeichnung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_firmenbezeichnung.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("firmenname"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_vorname_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_vorname.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("vorname"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_ort_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_ort.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("stadt"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_telefax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_telefax.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("telefax"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    Private Sub m_plz_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_plz.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("postleitzahl"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

    ''' <summary>
    ''' For example, leaving m_befoerderernr while the row at index 3 is selected raises
    ''' cell-end-edit for the beförderernr column at row 3.
    ''' </summary>
    Private Sub m_befoerderernr_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_befoerderernr.Validated
        If m_DataGrid.SelectedRows.Count = 0 Then Return
        Me.m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("beförderernr"), m_DataGrid.SelectedRows(0).Index), Nothing)
    
    End Sub

End Class
