''' <summary>
''' Shows weighing statistics for a date range that starts today and ends on December 31 of the
''' current year, and offers printing, CSV export and opening one weighing for post-processing. All
''' three work on the rows currently held in m_DataView. Printing passes them to a
''' Rep_Tagestatsistik report, export writes them to a semicolon-separated file, and
''' PrepareMengenauswertungTransportgut adds per-product counts and net weights into T_PRODUKT.
''' SetDate must run after InitializeComponent, because it uses the date pickers and applies the
''' first filter.
''' </summary>
Public Class Jahresstatistik
    Inherits MisaRo.Statistic_template

    ''' <summary>
    ''' Menu control manager passed in by the caller. The post-processing button uses it to reach
    ''' the weighing control and the main frame panel that hosts it.
    ''' </summary>
    Dim m_mcm As MenuControlManager


    Public Sub New(ByVal iproject As Winscale_Connect.Project, ByVal imcm As MenuControlManager)
        MyBase.New(iproject)

        m_project = iproject
        InitializeComponent()
        m_mcm = imcm
        ' Must stay after InitializeComponent, because SetDate writes to the date controls and
        ' then filters the view.
        SetDate()

    End Sub
    ''' <summary>
    ''' Lets the user choose an output through PrintSelectionStatistic, which writes the choice into
    ''' m_printresult. It then builds a report from the view's rows and shows it in the project's
    ''' report viewer. The current row filter is saved first and restored at the end, because
    ''' choices 0 and 2 replace it.
    ''' </summary>
    Public Overrides Sub OpenPrintDialog()
        Dim psr As New PrintSelectionStatistic(m_printresult)
        psr.ShowDialog()
        psr.Dispose()

        Dim strFilterLast As String = ""
        strFilterLast = m_DataView.RowFilter

        ' Mid keeps the first ten characters of the date's string form. With a
        ' day.month.four-digit-year format, that is exactly the date, and the time of day is cut
        ' off.
        Dim PDatumVon As String = CStr(m_datum_von.Value)
        Dim PDatumBisBuffer As String = Mid(PDatumVon, 1, 10)
        Dim PDatumVonToSend As String = PDatumBisBuffer

        Dim _PDatumBis As String = CStr(m_datum_bis.Value)
        Dim _PDatumBisBuffer As String = Mid(_PDatumBis, 1, 10)
        Dim PDatumBisToSend As String = _PDatumBisBuffer

        Dim dt As New DataTable
        Dim rptdoc As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Choice 0 clears the filter and reports every row of the view. Choice 1 reports the rows
        ' as currently filtered. Choice 2 reports only the selected grid row. Any other value
        ' leaves without showing a report, and the filter is unchanged.
        Select Case m_printresult.Text
            Case 0 'Printing and displaying
                m_DataView.RowFilter = ""

                rptdoc = New Winscale_Report.Rep_Tagestatsistik
                dt = m_DataView.ToTable
                rptdoc.SetDataSource(dt)

                rptdoc.SetParameterValue("iHeaderText", "Jahresstatistik")
                rptdoc.SetParameterValue("pDatumVon", PDatumVonToSend)
                rptdoc.SetParameterValue("pDatumBis", PDatumBisToSend)

            Case 1 'Printing and displaying
                rptdoc = New Winscale_Report.Rep_Tagestatsistik
                dt = m_DataView.ToTable
                rptdoc.SetDataSource(dt)

                rptdoc.SetParameterValue("iHeaderText", "Jahresstatistik")
                rptdoc.SetParameterValue("pDatumVon", PDatumVonToSend)
                rptdoc.SetParameterValue("pDatumBis", PDatumBisToSend)

            Case 2 'Show Details
                ' Leaving here needs no restore, because the filter has not been touched yet.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                ' Filtering on the selected row's ID_GUID makes the table built next hold only
                ' that record.
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString & "'"

                rptdoc = New Winscale_Report.Rep_Tagestatsistik
                dt = m_DataView.ToTable
                rptdoc.SetDataSource(dt)

                rptdoc.SetParameterValue("iHeaderText", "Jahresstatistik")
                rptdoc.SetParameterValue("pDatumVon", PDatumVonToSend)
                rptdoc.SetParameterValue("pDatumBis", PDatumBisToSend)

            Case Else
                Exit Sub
        End Select

        m_project.ReportViewer.Source = rptdoc
        ' The viewer is shown modally, so the report document is disposed only after the user
        ' closes it.
        m_project.ReportViewer.ShowDialog()
        rptdoc.Dispose()


        m_DataView.RowFilter = strFilterLast
    End Sub

    ''' <summary>
    ''' Rebuilds per-product totals in T_PRODUKT from the rows of the current view. All four
    ''' counters are first zeroed for every product. Then each row adds one to the count and its net
    ''' weight to the sum of either the incoming or the outgoing columns of its product. Rows with
    ''' Lieferart Wareneingang count as incoming, and any other value as outgoing. Example: two
    ''' incoming rows of product 7 with net weights 100 and 250 end with Anzahl_Eingang 2 and
    ''' Summe_Eingang 350.
    ''' </summary>
    Private Sub PrepareMengenauswertungTransportgut()
        'Zuerst die Summenfelder auf Null zurücksetzen
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Anzahl_Eingang = 0")
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Anzahl_Ausgang = 0")
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Summe_Eingang = 0")
        m_project.Database.ExecuteNonQuery("UPDATE T_PRODUKT SET Summe_Ausgang = 0")

        'Werte holen und aufaddieren
        Dim _value As Integer
        Dim dt As DataTable = m_DataView.ToTable
        Dim _sum As Integer
        Dim ds As DataSet = New DataSet


        ds = m_project.Database.getdata("T_Produkt", "")

        _value = 0
        _sum = 0

        For Each dtr As DataRow In dt.Rows
            'Summieren der Gewichtswerte (Anzahl und Gesamtgewicht)
            'Für Eingang und Ausgang ist zu unterscheiden

            If dtr.Item("Lieferart").ToString = "Wareneingang" Then
                ' Each row reads the product's current count and sum back from the database and
                ' writes the increased values. That is how totals accumulate across several rows
                ' of the same product.
                _value = m_project.Database.ExecuteScalar(String.Format("SELECT Anzahl_Eingang From T_PRODUKT WHERE ProduktNr = {0}", dtr.Item("Produktnummer")))
                _sum = m_project.Database.ExecuteScalar(String.Format("SELECT Summe_Eingang From T_PRODUKT WHERE ProduktNr = {0}", dtr.Item("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Anzahl_Eingang = {0} WHERE ProduktNr = {1} ", _value + 1, dtr.Item("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Summe_Eingang = {0} WHERE ProduktNr = {1}", _sum + dtr.Item("Nettogewicht"), dtr.Item("Produktnummer")))
            Else
                _value = m_project.Database.ExecuteScalar(String.Format("SELECT Anzahl_Ausgang From T_PRODUKT WHERE ProduktNr = {0}", dtr.Item("Produktnummer")))
                _sum = m_project.Database.ExecuteScalar(String.Format("SELECT Summe_Ausgang From T_PRODUKT WHERE ProduktNr = {0}", dtr.Item("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Anzahl_Ausgang = {0} WHERE ProduktNr = {1}", _value + 1, dtr.Item("Produktnummer")))
                m_project.Database.ExecuteNonQuery(String.Format("UPDATE T_PRODUKT SET Summe_Ausgang = {0} WHERE ProduktNr = {1}", _sum + dtr.Item("Nettogewicht"), dtr.Item("Produktnummer")))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The range starts today, not on January 1. SetNewFilter is called afterwards so the view
    ''' matches the new range.
    ''' </summary>
    Private Sub SetDate()

        Dim dtDatumBis As Date = New Date(Today.Year, 12, 31)

        m_datum_von.Value = Today
        m_datum_bis.Value = dtDatumBis

        SetNewFilter()
    End Sub

    ''' <summary>
    ''' Opens the selected weighing for post-processing. Its ID_GUID is stored on the project and
    ''' this view is hidden. A new Waegung control is then docked into the main frame's second
    ''' panel, switched to post-processing mode and loaded. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub btn_nachbearbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nachbearbeitung.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            ' The GUID is stored on the project object, which the new control also receives,
            ' before that control is created and loaded.
            m_project.SaveGuid = m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value
            Me.Hide()

            If m_mcm.WaegungControl Is Nothing Then
                m_mcm.WaegungControl = New Waegung(m_project, m_mcm.Waagenkopplung)
            Else
                m_mcm.WaegungControl = New Waegung(m_project, m_mcm.Waagenkopplung)
                m_mcm.WaegungControl.Show()
            End If

            Me.SuspendLayout()
            m_mcm.WaegungControl.Enabled = True
            m_mcm.WaegungControl.Show()
            m_mcm.WaegungControl.Dock = DockStyle.Fill
            m_mcm.MainFrame.Panel2.Controls.Add(m_mcm.WaegungControl)

            m_mcm.WaegungControl.NachbearbeitungActive()
            m_mcm.WaegungControl.LoadData()
            m_mcm.WaegungControl.btn_storno.Visible = True
            Me.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Writes every row of the current view to a file chosen by the user. The file has one header
    ''' line followed by one line per row, written with the Visual Basic file-number functions. An
    ''' empty view writes no file, but the success message is still shown.
    ''' </summary>
    Private Sub BtnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExportExcel.Click
        On Error GoTo ErrorHandler
        'Daten exportieren (per CSV)
        Dim sfd As New SaveFileDialog()
        Dim sFile As String
        Dim n As Object
        Dim t As String
        Dim j As Integer
        Dim sAnmeldedaten As String
        Dim bshowmessagebox As Boolean = True

        'SaveFileDialog-Eigenschaften festlegen
        With sfd
            .Title = "Wiegedaten Dateien"
            .DefaultExt = "CSV"
            t = "CSV Dateien (*.csv)"
            t = t & "|*.csv"
            t = t & "|Alle Dateien"
            t = t & "|*.*"
            .Filter = t
            .InitialDirectory = "C:\DalnetroWaage\Export"
            .FileName = ""
        End With

        'Dialogfeld anzeigen
        sfd.ShowDialog()
        sFile = sfd.FileName

        ' An empty name means the dialog was cancelled or closed without a name, so the export
        ' stops before any file is opened.
        If sfd.FileName = "" Then Exit Sub
        If sFile = "" Then Exit Sub

        Dim DatenTabelle As New DataTable
        DatenTabelle = m_DataView.ToTable

        If DatenTabelle.Rows.Count > 0 Then
            ' FreeFile returns an unused file number. It is held in an Object that stays Nothing
            ' until this point, which lets the error handler check whether a number was taken.
            n = FreeFile()
            ' Output mode creates the file or overwrites an existing one with the same name.
            FileOpen(n, sFile, OpenMode.Output)

            ' The header has 16 fields and each data row has 16 values. The two lists must keep
            ' the same count and order.
            sAnmeldedaten = "Lieferscheinnummer;"
            sAnmeldedaten = sAnmeldedaten & "Datum;"
            sAnmeldedaten = sAnmeldedaten & "Zeit;"
            sAnmeldedaten = sAnmeldedaten & "KundenNr;"
            sAnmeldedaten = sAnmeldedaten & "Kundenname;"
            sAnmeldedaten = sAnmeldedaten & "MaterialNr;"
            sAnmeldedaten = sAnmeldedaten & "Materialbezeichnung;"
            sAnmeldedaten = sAnmeldedaten & "BehaelterNr;"
            sAnmeldedaten = sAnmeldedaten & "Behaelterbezeichnung;"
            sAnmeldedaten = sAnmeldedaten & "LagerNr;"
            sAnmeldedaten = sAnmeldedaten & "Lagerbezeichnung;"
            sAnmeldedaten = sAnmeldedaten & "Erstgewicht;"
            sAnmeldedaten = sAnmeldedaten & "Zweitgewicht;"
            sAnmeldedaten = sAnmeldedaten & "Nettogewicht;"
            sAnmeldedaten = sAnmeldedaten & "Bemerkung;"
            sAnmeldedaten = sAnmeldedaten & "Wieger"

            PrintLine(n, sAnmeldedaten)

            For j = 0 To DatenTabelle.Rows.Count - 1
                sAnmeldedaten = ""
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Lieferscheinnummer") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Datum") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Zeit") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("KundenNr") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Kundenname") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("MaterialNr") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Materialbezeichnung") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("BehaelterNr") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Behaelterbezeichnung") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("LagerNr") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Lagerbezeichnung") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Erstgewicht") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Zweitgewicht") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Nettogewicht") & ";"
                ' The header calls this field Bemerkung, but the value comes from the Bemerkung1
                ' column.
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Bemerkung1") & ";"
                sAnmeldedaten = sAnmeldedaten & DatenTabelle.Rows(j).Item("Wieger")

                PrintLine(n, sAnmeldedaten)
            Next j

            FileClose(n)
        End If

        If bshowmessagebox Then MsgBox("Die Daten wurden erfolgreicht exportiert.", MsgBoxStyle.Exclamation, "Hinweis")

        Exit Sub

' After an error, its text is shown and the success message is suppressed. The export then
' stops and an open export file is closed.
ErrorHandler:
        MsgBox(Err.Description)
        bshowmessagebox = False
        If n IsNot Nothing Then FileClose(n)
        Exit Sub
    End Sub
End Class
