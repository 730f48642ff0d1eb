' Day statistics form built on the statistic template. It prints grid rows through
' Rep_Tagestatsistik. It can also hand the selected weighing to a new Waegung control docked in
' the main frame for post-processing.
Imports Winscale_Connect
Imports Winscale_Report

Public Class Tagesstatistik
    Inherits MisaRo.Statistic_template

    ''' <summary>
    ''' Supplies the weighing control, scale coupling and main frame used by the post-processing
    ''' button.
    ''' </summary>
    Private m_mcm As MenuControlManager

    Sub New(ByVal iproject As Project, ByVal imcm As MenuControlManager)
        MyBase.New(iproject)
        m_project = iproject

        Call InitializeComponent()

        ' Assigned after InitializeComponent, so it is still Nothing while designer code runs.
        m_mcm = imcm

    End Sub

    Public Overrides Sub OpenPrintDialog()
        Dim _printresult As New PrintSelectionStatistic(m_printresult)
        _printresult.ShowDialog()
        _printresult.Dispose()

        ' Saved here and restored only after the viewer closes, because modes 0 and 2 overwrite
        ' the filter.
        Dim tempfilter As String = ""
        tempfilter = m_DataView.RowFilter

        Dim temp_tbl As New DataTable
        Dim tmp_von As String = CStr(m_datum_von.Value)
        ' First ten characters of the value's string form, which is the date without its time when
        ' the short date format is ten characters long.
        Dim iDatumVon As String = Mid(tmp_von, 1, 10)
        Dim tmp_bis As String = CStr(m_datum_bis.Value)
        Dim ibisVon As String = Mid(tmp_bis, 1, 10)

        Dim _report As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Text is compared numerically; any value other than 0, 1 or 2 leaves before the filter is
        ' touched.
        Select Case m_printresult.Text
            Case 0 'Komplette Tabelle
                m_DataView.RowFilter = ""
                _report = New Rep_Tagestatsistik
                temp_tbl = m_DataView.ToTable()
                _report.SetDataSource(temp_tbl)

                _report.SetParameterValue("iHeaderText", "Tagesstatistik")
                _report.SetParameterValue("pDatumVon", iDatumVon)
                _report.SetParameterValue("pDatumBis", ibisVon)

            Case 1 'Aktuelle Ansicht drucken
                _report = New Rep_Tagestatsistik
                ' ToTable copies only the rows the current filter passes, so the report matches
                ' the grid.
                temp_tbl = m_DataView.ToTable()
                _report.SetDataSource(temp_tbl)

                _report.SetParameterValue("iHeaderText", "Tagesstatistik")
                _report.SetParameterValue("pDatumVon", iDatumVon)
                _report.SetParameterValue("pDatumBis", ibisVon)

            Case 2 'Nur markierten Eintrag drucken
                ' Leaving here skips the restore below, but the filter has not been changed yet.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows.Item(0).Cells("ID_GUID").Value.ToString & "'"
                _report = New Rep_Tagestatsistik
                temp_tbl = m_DataView.ToTable()
                _report.SetDataSource(temp_tbl)

                _report.SetParameterValue("iHeaderText", "Tagesstatistik")
                _report.SetParameterValue("pDatumVon", iDatumVon)
                _report.SetParameterValue("pDatumBis", ibisVon)


            Case Else
                Exit Sub
        End Select

        m_project.ReportViewer.Source = _report
        m_project.ReportViewer.ShowDialog()
        ' ShowDialog blocks until the viewer closes, so disposal waits until the user is done.
        _report.Dispose()
        m_project.ReportViewer.Close()
        m_DataView.RowFilter = tempfilter
    End Sub

    Private Sub SetDate()
        Dim heute As Date = Today
        ' Built from today's year, month and day, so both pickers start on today.
        Dim gestern As Date = New Date(heute.Year, Today.Month, Today.Day)

        m_datum_von.Value = Today
        m_datum_bis.Value = gestern
        Call SetNewFilter()

    End Sub

    Private Sub btn_nachbearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nachbearbeitung.Click

        If m_DataGrid.SelectedRows.Count > 0 Then
            m_project.SaveGuid = CStr(m_DataGrid.SelectedRows.Item(0).Cells("ID_GUID").Value)
            Hide()


            ' Both branches create a new Waegung, replacing any earlier one; only this branch
            ' shows it before docking.
            If m_mcm.WaegungControl Is Nothing Then
                m_mcm.WaegungControl = New Waegung(m_project, m_mcm.Waagenkopplung)
            Else
                m_mcm.WaegungControl = New Waegung(m_project, m_mcm.Waagenkopplung)
                m_mcm.WaegungControl.Show()
            End If

            SuspendLayout()
            'Daten holen und Steuerelemente zuweisen

            m_mcm.WaegungControl.Enabled = True
            m_mcm.WaegungControl.Show()
            m_mcm.WaegungControl.Dock = DockStyle.Fill
            m_mcm.MainFrame.Panel2.Controls.Add(m_mcm.WaegungControl)
            m_mcm.WaegungControl.LoadData()
            m_mcm.WaegungControl.NachbearbeitungActive()
            m_mcm.WaegungControl.btn_storno.Visible = True

            ResumeLayout()
        End If

    End Sub
End Class
