' Monthly statistics screen built on Statistic_template, which supplies the grid, data view, date
' pickers and print-result field used here. Construction stores the project and menu manager, then
' SetDate presets the range to the current calendar month and reapplies the filter.
' OpenPrintDialog lets the user pick a print mode, binds one of four Crystal reports to a snapshot
' of the view's rows, shows it in the project's report viewer and restores the previous row
' filter. PrepareMengenauswertungTransportgut rebuilds per-product incoming and outgoing counts
' and weight sums in T_PRODUKT from the view, and the post-edit button refuses locked records.
Imports System.Data.OleDb
Imports Winscale_Connect
Imports Winscale_Utils
Imports Winscale_Report
Imports Winscale_ControlBuilder.Builder
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports Winscale_Items


Public Class Monatsstatistik
    Inherits Statistic_template

    ''' <summary>
    ''' Menu control manager handed in by the caller and kept for the lifetime of the form.
    ''' </summary>
    Private m_mcm As MenuControlManager

    ''' <summary>
    ''' SetDate runs last, so the form is fully initialised before the date range and filter are
    ''' applied.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal imcm As MenuControlManager)

        MyBase.New(iproject)

        ' Dieser Aufruf ist für den Designer erforderlich.
        m_project = iproject

        InitializeComponent()
        m_mcm = imcm

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        SetDate()

    End Sub

    Public Overrides Sub OpenPrintDialog()
        ' PrintSelectionStatistic writes the user's choice into m_printresult; the extra
        ' Einzellagen, Qualitaet and Sorten options are switched on for this screen.
        Dim selection As New PrintSelectionStatistic(m_printresult)
        selection.m_printEinzellagen.Visible = True
        selection.m_printQualitaet.Visible = True
        selection.m_printSorten.Visible = True
        selection.ShowDialog()
        selection.Dispose()
        ' The grid's current filter is remembered so it can be put back after modes that change it
        ' for the report.
        Dim FilterString As String = ""
        FilterString = m_DataView.RowFilter

        Dim tmpTable As DataTable
        tmpTable = New DataTable

        Dim objRep As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The chosen mode arrives as text and is matched against numeric codes; code 4 and any
        ' other value end the method without printing.
        Select Case m_printresult.Text
            Case 0 ' Alle Produkte
                ' For all products the filter is dropped, so the snapshot holds every row of the
                ' view; the saved filter is restored at the end.
                m_DataView.RowFilter = ""
                objRep = New Rep_Jahrestatsistik
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("iHeaderText", "Monatsstatistik")
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
            Case 1 ' Gefilterte Produkte
                objRep = New Rep_Jahrestatsistik
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("iHeaderText", "Monatsstatistik")
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
            Case 2 ' ausgewähltes Produkt
                ' With no selected row there is nothing to print, so the method leaves before the
                ' filter is touched.
                If m_DataGrid.SelectedRows.Count = 0 Then
                    Exit Sub
                End If
                ' Narrows the view to the selected row by its GUID, so the report gets exactly
                ' that record.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"
                objRep = New Rep_Jahrestatsistik
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("iHeaderText", "Monatsstatistik")
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
            ' The layer, variety and quality reports use the current filter unchanged and take
            ' their header through pHeaderText rather than iHeaderText.
            Case 3
                'Einzellagen
                objRep = New Rep_Statistik_Einzellagen
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("pHeaderText", "Monatsstatistik Einzellagen")
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
            Case 6
                'Sorte
                objRep = New Rep_Statistik_Sorten
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("pHeaderText", "Monatsstatistik Sorten")
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
            Case 5
                'Qualitäten
                objRep = New Rep_Statistik_Qualitaet
                tmpTable = m_DataView.ToTable()
                objRep.SetDataSource(tmpTable)
                objRep.SetParameterValue("pHeaderText", "Monatsstatistik Qualitäten")
                objRep.SetParameterValue("pDatumVon", m_datum_von.Value)
                objRep.SetParameterValue("pDatumBis", m_datum_bis.Value)
            Case Else
                Exit Sub
        End Select

        ' The viewer is shown modally, so the report is disposed only after the user closes it.
        m_project.ReportViewer.Source = objRep
        m_project.ReportViewer.ShowDialog()
        objRep.Dispose()


        ' Puts back the filter saved before the switch, undoing the cleared or GUID filter of
        ' modes 0 and 2.
        m_DataView.RowFilter = FilterString

    End Sub
    ''' <summary>
    ''' Recomputes per-product counters in T_PRODUKT from the rows visible in the view; each row
    ''' adds one to the count and its Nettogewicht to the sum of its direction. Example: two
    ''' Wareneingang rows for one product weighing 100 and 250 give Anzahl_Eingang 2 and
    ''' Summe_Eingang 350.
    ''' </summary>
    Private Sub PrepareMengenauswertungTransportgut()
        ' All four counters are zeroed for every product first, so the loop starts from zero and
        ' repeated runs do not accumulate.
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Anzahl_Eingang = 0")
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Anzahl_Ausgang = 0")
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Summe_Eingang = 0")
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Summe_Ausgang = 0")


        Dim ds As New DataSet
        Dim dt As Data.DataTable


        ' Snapshot of the view, so only rows passing the current filter are counted.
        dt = m_DataView.ToTable


        Dim summe_eingang, anzahl_eingang, summe_ausgang, anzahl_ausgang As Integer

        ds = m_project.Database.getdata("T_Produkt", "")

        anzahl_eingang = 0
        summe_eingang = 0

        For Each row As DataRow In dt.Rows

            ' Any Lieferart other than Wareneingang counts as outgoing.
            If row("Lieferart").ToString = "Wareneingang" Then

                ' Read-modify-write per row: the current value is fetched, incremented and written
                ' back, keyed by the row's Produktnummer.
                anzahl_eingang = m_project.Database.ExecuteScalar(String.Format("SELECT Anzahl_Eingang From T_PRODUKT WHERE ProduktNr = {0}", row("Produktnummer")))
                summe_eingang = m_project.Database.ExecuteScalar(String.Format("SELECT Summe_Eingang From T_PRODUKT WHERE ProduktNr = {0}", row("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Anzahl_Eingang = {0} WHERE ProduktNr = {1}", anzahl_eingang + 1, row("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Summe_Eingang = {0} WHERE ProduktNr = {1}", summe_eingang + row("Nettogewicht"), row("Produktnummer")))

            Else
                anzahl_ausgang = m_project.Database.ExecuteScalar(String.Format("SELECT Anzahl_Ausgang From T_PRODUKT WHERE ProduktNr = {0}", row("Produktnummer")))
                summe_ausgang = m_project.Database.ExecuteScalar(String.Format("SELECT Summe_Ausgang From T_PRODUKT WHERE ProduktNr = {0}", row("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Anzahl_Ausgang = {0} WHERE ProduktNr = {1}", anzahl_ausgang + 1, row("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Summe_Ausgang = {0} WHERE ProduktNr = {1}", summe_ausgang + row("Nettogewicht"), row("Produktnummer")))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Sets the range from the first day of the current month to the first day of the next month;
    ''' in month 12 the end wraps to January 1 of the next year, since month 13 would be invalid.
    ''' </summary>
    Private Sub SetDate()
        m_datum_von.Value = New Date(Today.Year, Today.Month, 1)

        If Today.Month < 12 Then
            m_datum_bis.Value = New Date(Today.Year, Today.Month + 1, 1)
        Else
            m_datum_bis.Value = New Date(Today.Year + 1, 1, 1)
        End If

        ' Reapplies the grid filter so it matches the new range.
        SetNewFilter()
    End Sub

    ''' <summary>
    ''' Hides the form for post-editing the selected record unless its Systemlock value is 1, which
    ''' marks it as exported and locked; without a selection nothing happens.
    ''' </summary>
    Private Sub btn_nachbearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nachbearbeitung.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            If m_DataGrid.SelectedRows(0).Cells("Systemlock").Value = 1 Then
                MsgBox("Dieser Datensazu wurde Exportiert und gesperrt. Ein Nachbearbeiten ist nicht möglich.", MsgBoxStyle.OkOnly, "Hinweis")
            Else
                Me.Hide()
                Me.ResumeLayout()
            End If
        End If
    End Sub
End Class
