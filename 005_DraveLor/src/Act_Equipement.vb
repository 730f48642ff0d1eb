' Lists equipment records in the inherited grid, with three text boxes bound to the same data view
' for editing the selected row, and overrides the template's print, add, delete and refresh
' actions. Each action that reloads data removes the text box bindings first and adds them back
' afterwards, so the boxes never stay bound to an outdated view. Edits made in a text box are
' routed through the grid's cell-end-edit handler, so they take the same path as edits made in the
' grid.
Imports Winscale_Connect
Imports Winscale_Utils
Imports Winscale_Items
Imports Winscale_ControlBuilder
Imports Winscale_CustomControls
Imports Winscale_Report


Public Class Act_Equipement
    Inherits template
    Public Sub New(ByVal iproject As Project)
        ' This call is required by the Windows Form Designer.
        MyBase.New(iproject)
        m_project = iproject
        InitializeComponent()
        m_project.SecurityList.Contains("ac_modifyrows")

        
    End Sub

    ''' <summary>
    ''' The chosen print scope filters the shared view: 0 clears the filter, 1 keeps the current
    ''' filter, and 2 narrows it to the selected row's ID_GUID. The report is built from a copy of
    ''' the filtered rows, and the saved filter is put back afterwards.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()
        Dim p As New PrintSelection(m_printresult)
        p.ShowDialog()
        p.Dispose()
        Dim backup As String = ""
        backup = Me.m_DataView.RowFilter
        Select Case m_printresult.Text
            Case 0
                m_DataView.RowFilter = ""
            Case 1
            Case 2
                ' Leaves before the filter is changed, so nothing needs to be restored on this
                ' exit.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" + m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString + "'"
            Case Else
                Exit Sub
        End Select
        Dim report As New Winscale_Report.Rep_Act_Equipment
        Dim filtered As New DataTable
        filtered = m_DataView.ToTable
        report.SetDataSource(filtered)
        m_project.ReportViewer.Source = report
        m_project.ReportViewer.ShowDialog()
        report.Dispose()
        m_DataView.RowFilter = backup
    End Sub

    ''' <summary>
    ''' DataSet.Clone copies only the schema, so the new-record dialog starts from an empty set with
    ''' the same tables. The bindings are removed while the dialog is open and rebuilt once it
    ''' closes.
    ''' </summary>
    Public Overrides Sub AddNewRow()
        Dim form As Form
        Dim ds As New DataSet
        ds = m_DS.Clone
        removeBindings()
        form = New New_Equipement(m_project, ds)
        form.ShowDialog()
        form.Dispose()
        AddDatabinding()
        initalizeBindings()
        FilterChange()

    End Sub

    Public Overrides Sub DeleteRow()
        ' A SubSet value of 1 marks an element that has other parts assigned to it, so the user is
        ' asked before those parts are removed together with it.
        If m_DataGrid.SelectedRows(0).Cells("SubSet").Value = 1 Then
            Select Case MsgBox("Dem ausgewählten Element wurden weitere Teile zugewiesen ?" + Chr(13) + Chr(10) + "Wollen Sie diese Teile auch löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Löschbestätigung")
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    Exit Sub
            End Select
            ' The Nummer is formatted with the invariant culture, so the SQL gets plain digits.
            ' For example, Nummer 42 gives "SelectedTo = 42", which deletes every part pointing at
            ' this element.
            m_project.Database.ExecuteScalarString("Delete from T_Act_Equipment where SelectedTo = " & CInt(m_DataGrid.SelectedRows(0).Cells("Nummer").Value).ToString(System.Globalization.CultureInfo.InvariantCulture))
            LogActionDeleteRow()
            CType(m_DataGrid.SelectedRows(0).DataBoundItem, DataRowView).Delete()
            ' Pushes the row's deleted state in m_DS back to the database for LinkedTable.
            m_project.Database.writeData(m_DS, LinkedTable)
            ' The grid is reloaded here because the direct SQL delete bypassed the data set, and
            ' the bindings are reattached after the reload.
            removeBindings()
            MyBase.refreshGrid()
            initalizeBindings()
            Exit Sub
        End If

        Select Case MsgBox("Ausgewählten Datensatz löschen ?", MsgBoxStyle.YesNo, "Löschbestätigung")
            Case MsgBoxResult.Yes
                LogActionDeleteRow()
                CType(m_DataGrid.SelectedRows(0).DataBoundItem, DataRowView).Delete()
                m_project.Database.writeData(m_DS, LinkedTable)
        End Select

    End Sub

    Public Overrides Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removeBindings()
        MyBase.refreshGrid()
        initalizeBindings()
    End Sub


    ''' <summary>
    ''' Binds the text boxes to m_DataView, so they follow the grid's current row. It must not run
    ''' twice without removeBindings in between.
    ''' </summary>
    Private Sub initalizeBindings()
        Me.mf_Nummer.DataBindings.Add("Text", Me.m_DataView, "Nummer")
        Me.mf_Bezeichnung.DataBindings.Add("Text", Me.m_DataView, "Bezeichnung")
        Me.mf_barcode.DataBindings.Add("Text", Me.m_DataView, "Barcode")

    End Sub

    Private Sub removeBindings()
        Me.mf_Nummer.DataBindings.Clear()
        Me.mf_Bezeichnung.DataBindings.Clear()
        Me.mf_barcode.DataBindings.Clear()
    End Sub


    Private Sub Mitglieder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initalizeBindings()
        SetSecurityPermissions()
    End Sub

    Private Sub SetSecurityPermissions()
    End Sub

    ''' <summary>
    ''' Builds cell event arguments from the Barcode column index and the first selected row's
    ''' index, so the base edit handling runs as if that grid cell had been edited.
    ''' </summary>
    Private Sub mf_barcode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_barcode.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New System.Windows.Forms.DataGridViewCellEventArgs(GetColumnIndex("Barcode"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_Nummer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Nummer.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New System.Windows.Forms.DataGridViewCellEventArgs(GetColumnIndex("Nummer"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub

    Private Sub mf_Bezeichnung_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mf_Bezeichnung.Validated
        If Me.m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New System.Windows.Forms.DataGridViewCellEventArgs(GetColumnIndex("Bezeichnung"), Me.m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub




    Private Sub BtnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetail.Click
        Dim iHelper As New EquipmentDetailHelper
        iHelper.Nummer = CInt(Me.m_DataGrid.SelectedRows(0).Cells("Nummer").Value)
        iHelper.Bezeichnung = Me.m_DataGrid.SelectedRows(0).Cells("Bezeichnung").Value.ToString()
        iHelper.Barcode = Me.m_DataGrid.SelectedRows(0).Cells("Barcode").Value.ToString()
        iHelper.Station = Me.m_DataGrid.SelectedRows(0).Cells("Station").Value.ToString()
        iHelper.Login_ID = Me.m_DataGrid.SelectedRows(0).Cells("Login_ID").Value.ToString()
        ' Val reads only the leading number, so "3a" becomes 3 and an empty cell becomes 0 instead
        ' of raising an error.
        iHelper.Type = CInt(Val(Me.m_DataGrid.SelectedRows(0).Cells("Type").Value.ToString()))
        iHelper.Status = Me.m_DataGrid.SelectedRows(0).Cells("Status").Value.ToString()

        ' The detail dialog receives only the copied values in the helper, not the grid row
        ' itself.
        Dim iform As New Detail_Equipement(m_project, iHelper)
        iform.ShowDialog()
        iform.Dispose()
    End Sub
End  Class
