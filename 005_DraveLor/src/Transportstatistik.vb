' Transport statistics form built on the transport template. OpenPrintDialog asks for a print mode
' and copies the matching rows of m_DataView into a table for Rep_Transportstatistik. It shows
' that table in the project's report viewer, then restores the grid's filter.
Imports Winscale_Connect
Imports Winscale_Utils
Imports Winscale_Report

Public Class Transportstatistik
    Inherits MisaRo.Transport_Template

    ''' <summary>
    ''' Stored from the constructor.
    ''' </summary>
    Private m_mcm As MenuControlManager

    Sub New(ByVal iproject As Project, ByVal imcm As MenuControlManager)
        MyBase.New(iproject)
        m_project = iproject

        Call InitializeComponent()

        m_mcm = imcm

    End Sub


    Public Overrides Sub OpenPrintDialog()
        Dim _printresult As New PrintSelection(m_printresult)
        _printresult.ShowDialog()
        _printresult.Dispose()

        ' Kept so the user's filter returns once the viewer closes; modes 0 and 2 replace it.
        Dim tempfilter As String = ""
        tempfilter = m_DataView.RowFilter

        Dim temp_tbl As New DataTable
        Dim tmp_von As String = CStr(m_datum_von.Value)
        ' Date part only, as the first ten characters of the value's string form.
        Dim iDatumVon As String = Mid(tmp_von, 1, 10)
        Dim tmp_bis As String = CStr(m_datum_bis.Value)
        Dim ibisVon As String = Mid(tmp_bis, 1, 10)

        Dim _report As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Mode 0 prints everything, 1 the filtered view, 2 the first selected row; other values
        ' print nothing.
        Select Case m_printresult.Text
            Case 0 'Komplette Tabelle
                m_DataView.RowFilter = ""
                _report = New Rep_Transportstatistik
                temp_tbl = m_DataView.ToTable()
                _report.SetDataSource(temp_tbl)

                _report.SetParameterValue("iHeaderText", "Transportstatistik")
                _report.SetParameterValue("pDatumVon", iDatumVon)
                _report.SetParameterValue("pDatumBis", ibisVon)

            Case 1 'Aktuelle Ansicht drucken
                _report = New Rep_Transportstatistik
                ' Copies the rows the current filter passes.
                temp_tbl = m_DataView.ToTable()
                _report.SetDataSource(temp_tbl)

                _report.SetParameterValue("iHeaderText", "Transportstatistik")
                _report.SetParameterValue("pDatumVon", iDatumVon)
                _report.SetParameterValue("pDatumBis", ibisVon)

            Case 2 'Nur markierten Eintrag drucken
                ' Exits before the filter changes, so nothing needs restoring.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' Narrows the view to the ID_GUID of the first selected row.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows.Item(0).Cells("ID_GUID").Value.ToString & "'"
                _report = New Rep_Transportstatistik
                temp_tbl = m_DataView.ToTable()
                _report.SetDataSource(temp_tbl)

                _report.SetParameterValue("iHeaderText", "Transportstatistik")
                _report.SetParameterValue("pDatumVon", iDatumVon)
                _report.SetParameterValue("pDatumBis", ibisVon)


            Case Else
                Exit Sub
        End Select

        m_project.ReportViewer.Source = _report
        ' Modal call; the report is disposed only after the viewer is closed.
        m_project.ReportViewer.ShowDialog()
        _report.Dispose()
        m_project.ReportViewer.Close()
        m_DataView.RowFilter = tempfilter

    End Sub

    Private Sub SetDate()
        Dim heute As Date = Today
        ' Same year, month and day as today, so both pickers start on today.
        Dim gestern As Date = New Date(heute.Year, Today.Month, Today.Day)

        m_datum_von.Value = Today
        m_datum_bis.Value = gestern
        Call SetNewFilter()


    End Sub

End Class
