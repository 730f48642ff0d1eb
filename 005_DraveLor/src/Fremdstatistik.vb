' Shows a statistic view that prints its grid data as a report and opens a selected record for
' post-editing in a weighing control. The print path reads the user's choice from m_printresult
' and may narrow the shared m_DataView.RowFilter to build the report table. It restores the
' previous filter once the report is shown. Post-editing passes the selected row's ID_GUID through
' the project object to a new weighing control placed in the main frame.
Imports DraveLor_Template
Imports Drasania_Items
Imports Drasania_Connect
Imports CrystalDecisions.CrystalReports.Engine
Imports Drasania_Report
Imports Drasania_ControlBuilder
Imports System.Windows.Forms

Public Class Fremdstatistik
    Inherits Statistic_template
    ''' <summary>
    ''' Set after InitializeComponent; gives access to the main frame panel, the scale coupling and
    ''' the current weighing control.
    ''' </summary>
    Private m_mcm As MenuControlManager

    Public Sub New(iproject As Project, imcm As MenuControlManager)
        MyBase.New(iproject)
        Me.m_project = iproject
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.m_mcm = imcm

    End Sub
    ''' <summary>
    ''' Öffnet den Druckdialog
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub OpenPrintDialog()
        ' The dialog writes the user's choice into m_printresult, which the Select Case below
        ' reads as 0, 1 or 2.
        Dim pndDialog As New PrintSelectionStatistic(m_printresult)

        pndDialog.ShowDialog()
        pndDialog.Dispose()
        Dim iFilter As String = ""
        ' Saved so the filter changed by case 0 or 2 can be restored at the end.
        iFilter = m_DataView.RowFilter
        Dim DataTable As New DataTable
        Dim DatumVon As String = m_datum_von.Value
        ' Keeps only the first ten characters of the date's string form, the date part without the
        ' time.
        Dim pDatumVon As String = Mid(DatumVon, 1, 10)
        Dim DatumBis As String = m_datum_bis.Value
        Dim pDatumBis As String = Mid(DatumBis, 1, 10)
        Dim iReport As ReportDocument

        Select Case m_printresult.Text
            ' Case 0 clears the filter and prints every row, case 1 prints the rows the current
            ' filter shows, and case 2 prints only the selected row.
            Case 0
                m_DataView.RowFilter = ""
                iReport = New Rep_Tagestatsistik
                DataTable = m_DataView.ToTable
                iReport.SetDataSource(DataTable)
                iReport.SetParameterValue("iHeaderText", "Fremdstatistik")
                iReport.SetParameterValue("pDatumVon", pDatumVon)
                iReport.SetParameterValue("pDatumBis", pDatumBis)
            Case 1
                iReport = New Rep_Tagestatsistik
                DataTable = m_DataView.ToTable
                iReport.SetDataSource(DataTable)
                iReport.SetParameterValue("iHeaderText", "Fremdstatistik")
                iReport.SetParameterValue("pDatumVon", pDatumVon)
                iReport.SetParameterValue("pDatumBis", pDatumBis)
            Case 2
                ' Leaves before the filter is touched, so nothing needs restoring.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
                iReport = New Rep_Tagestatsistik
                DataTable = m_DataView.ToTable
                iReport.SetDataSource(DataTable)
                iReport.SetParameterValue("iHeaderText", "Fremdstatistik")
                iReport.SetParameterValue("pDatumVon", pDatumVon)
                iReport.SetParameterValue("pDatumBis", pDatumBis)
            ' Any other choice, such as a cancelled dialog, prints nothing and keeps the filter.
            Case Else
                Exit Sub
        End Select
        ' The viewer runs modally, so the report is disposed and the filter restored only after
        ' the user closes it.
        m_project.ReportViewer.Source = iReport
        m_project.ReportViewer.ShowDialog()
        iReport.Dispose()
        m_project.ReportViewer.Close()
        m_DataView.RowFilter = iFilter
    End Sub
    ''' <summary>
    ''' setzt die Datumsfilter im Designer auf aktuellen Tag
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDate()
        Dim iAktuellerTag As Date = New Date(Today.Year, Today.Month, Today.Day)
        ' Both bounds come out as today's date at midnight, so the filter covers a single day.
        m_datum_von.Value = Today
        m_datum_bis.Value = iAktuellerTag
        SetNewFilter()
    End Sub
    Private Sub btn_nachbearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nachbearbeitung.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            ' The weighing control reads this GUID from the project to find the record to load.
            m_project.SaveGuid = m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value
            Me.Hide()
            ' Both branches replace the weighing control with a new instance, so no state from an
            ' earlier one carries over.
            If m_mcm.WaegungControl Is Nothing Then
                m_mcm.WaegungControl = New Waegung(m_project, m_mcm.Waagenkopplung)
            Else
                m_mcm.WaegungControl = New Waegung(m_project, m_mcm.Waagenkopplung)
                m_mcm.WaegungControl.Show()
            End If
            Me.SuspendLayout()
            m_mcm.WaegungControl.Enabled = True
            m_mcm.WaegungControl.Show()
            Me.m_mcm.WaegungControl.Dock = DockStyle.Fill
            m_mcm.MainFrame.Panel2.Controls.Add(m_mcm.WaegungControl)
            ' Data is loaded before post-edit mode is switched on.
            m_mcm.WaegungControl.LoadData()
            m_mcm.WaegungControl.NachbearbeitungActive()
            m_mcm.WaegungControl.btn_storno.Visible = True
            Me.ResumeLayout()


        End If
    End Sub

End Class
