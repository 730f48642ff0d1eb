' Tank statistics screen built on Statistic_template, following the monthly statistics but with a
' single report type. OpenPrintDialog asks through PrintSelection for all, filtered or selected
' rows. It then binds Rep_Tankstatistik to a snapshot of the view, together with the date range
' and the delivery type from getLieferart, shows the report and restores the saved row filter. The
' post-edit button hides the form for any selected row, with no lock check.
Imports System.Data.OleDb
Imports Winscale_Connect
Imports Winscale_Utils
Imports Winscale_Report
Imports Winscale_ControlBuilder.Builder
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports Winscale_Items


Public Class Tankstatistik
    Inherits Statistic_template

    Private m_mcm As MenuControlManager

    ''' <summary>
    ''' Unlike the monthly screen, the constructor applies no preset date range.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal imcm As MenuControlManager)

        MyBase.New(iproject)

        ' Dieser Aufruf ist für den Designer erforderlich.
        m_project = iproject

        InitializeComponent()
        m_mcm = imcm

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public Overrides Sub OpenPrintDialog()

        ' PrintSelection writes the user's choice into m_printresult; this dialog offers no extra
        ' report options.
        Dim selection As New PrintSelection(m_printresult)
        selection.ShowDialog()
        selection.Dispose()
        Dim FilterString As String = ""
        ' The current filter is saved so modes 0 and 2 can change it temporarily for the report.
        FilterString = m_DataView.RowFilter

        Dim tmpTable As DataTable
        tmpTable = New DataTable

        Dim objRep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Codes 0, 1 and 2 print all, filtered or the selected row; any other value leaves without
        ' a report or a filter change.
        Select Case m_printresult.Text
            Case 0 ' Alle Produkte
                m_DataView.RowFilter = ""
                objRep = New Rep_Tankstatistik
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
                objRep.SetParameterValue("pLieferart", getLieferart)
            Case 1 ' Gefilterte Produkte
                objRep = New Rep_Tankstatistik
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
                objRep.SetParameterValue("pLieferart", getLieferart)
            Case 2 ' ausgewähltes Produkt
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' Filters the view to the selected row's GUID; the saved filter is restored after
                ' viewing.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
                objRep = New Rep_Tankstatistik
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
                objRep.SetParameterValue("pLieferart", getLieferart)
            Case Else
                Exit Sub
        End Select

        ' The viewer is modal, so disposal and filter restore happen only after it is closed.
        m_project.ReportViewer.Source = objRep
        m_project.ReportViewer.ShowDialog()
        objRep.Dispose()


        m_DataView.RowFilter = FilterString

    End Sub

    ''' <summary>
    ''' Sets both ends of the range to today's date, so the filter covers one day, then reapplies
    ''' it.
    ''' </summary>
    Private Sub SetDate()
        m_datum_von.Value = Today
        m_datum_bis.Value = New Date(Today.Year, Today.Month, Today.Day)
        SetNewFilter()
    End Sub

    ''' <summary>
    ''' Hides the form for post-editing when a row is selected; locked records are not checked here.
    ''' </summary>
    Private Sub btn_nachbearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nachbearbeitung.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            Me.Hide()
            Me.ResumeLayout()
        End If
    End Sub
End Class
