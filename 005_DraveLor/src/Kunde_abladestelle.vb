Public Class Kunde_abladestelle
    ''' <summary>
    ''' Konstruktor 
    ''' </summary>
    Public Sub New(ByVal iproject As Winscale_Connect.Project)
        MyBase.New(iproject)
        ' Dieser Aufruf ist für den Designer erforderlich.
        m_project = iproject
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project.SecurityList.Contains("ac_modifyrows")
    End Sub

    ''' <summary>
    ''' Der Benutzer kann seine Ausdrucksoptionen auswählen und dann wird der Ausdruck generiert
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub OpenPrintDialog()
        Dim _printSelection As New PrintSelection(m_printresult) 'Neue Print-Selection Box
        _printSelection.ShowDialog() 'Anzeigen
        Dim TempFilterMemory As String = "" 'Ja, wir brauchen noch eine Filtering-Memory;) Siehe erklärung unten!
        ' The grid's current filter is saved here because the print options overwrite it. It is
        ' restored only after the report viewer closes.
        TempFilterMemory = m_DataView.RowFilter 'Der sourceGridview kann momentan gefiltert sein, weshalb wir den Filter sichern
        Select Case m_printresult.Text 'je nach auswahl den filter setzen
            Case PrintSelection.PrintOptions.ganzeListe
                m_DataView.RowFilter = "" ' alle ausgeben
            Case PrintSelection.PrintOptions.aktuellSichtbareFelder ' nichts machen, den aktuellen Filter beibehalten
            Case PrintSelection.PrintOptions.aktuellsterDatensatz
                ' This needs a selected grid row. The view is narrowed to the one row whose
                ' ID_GUID matches the selection.
                If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
                m_DataView.RowFilter = "ID_GUID = '" & m_DataGrid.SelectedRows(0).Cells.Item("ID_GUID").Value.ToString & "'" 'sorge dafür das der gridview nur den einen datensatz enthält
            Case Else
                ' Any other text in m_printresult, for example when the selection box was closed
                ' without a choice, prints nothing. The filter has not been changed at that point,
                ' so there is nothing to restore.
                Exit Sub
        End Select
        Dim _crystalReport As New Winscale_Report.Rep_KundenAbladestelle()
        Dim _Data As New DataTable()
        ' ToTable copies only the rows the filter lets through, so the report shows exactly the
        ' chosen set.
        _Data = m_DataView.ToTable
        _crystalReport.SetDataSource(_Data)

        m_project.ReportViewer.Source = _crystalReport
        m_project.ReportViewer.ShowDialog()
        _crystalReport.Dispose()

        m_DataView.RowFilter = TempFilterMemory ' stelle den Filter wieder her

    End Sub


    ''' <summary>
    ''' Bei der abstrakten template klasse muss AddnewRow überschrieben werden. Ein neues Table muss hier hinzugefügt werden.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AddNewRow()
        Dim New_Ds As New DataSet
        ' Clone copies the schema only, so the new entry dialog works on an empty copy and does
        ' not touch the grid's data.
        New_Ds = m_DS.Clone()
        'Überprüfen und datenbindings entfernen!
        removeBindings()
        Dim dlg As New New_KundenAbladestelle(m_project, New_Ds)
        dlg.ShowDialog()
        dlg.Dispose()
        AddDatabinding()
        initalizeBindings()
        FilterChange()
    End Sub

    ''' <summary>
    ''' Die abstrakte funktion wird hier überschrieben um die Objekte korrekt binden zu können
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Overrides Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        removeBindings()
        ' Bindings are removed before the grid reloads and rebuilt after it.
        refreshGrid()
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Datenbindingshandling ist von Notwendigkeit! Die Objekte müssen verbunden werden, wo dann die daten angezeigt werden
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initalizeBindings()
        ' Alle Controls suchen, welche eine column binding haben.
        For Each _ctrl As Control In m_InputField.Controls
            ' Only TextBoxes get a binding, and each binds to the column named like the control
            ' minus its "m_" prefix, e.g. m_kundenNr binds to "kundenNr". Renaming a TextBox
            ' therefore changes its column, and the view must have a column of that name.
            If TypeOf _ctrl Is TextBox Then
                ' Binding neu hinzufügen und zwar folgendermassen.
                ' als Name wird der Name des Controls verwendet, wobei die ersten
                ' zwei Buchstaben = "m_" abgeschnitten werden
                _ctrl.DataBindings.Add("Text", m_DataView, Mid(_ctrl.Name, 3))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Datenbindingshandling ist von Notwendigkeit! Die Objekte müssen abgekoppelt werden, wenn Anpassungen vorgenommen werden müssen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub removeBindings()
        ' Alle Controls suchen, welche eine column binding haben.
        For Each _ctrl As Control In m_InputField.Controls
            ' die databindings für dieses Control entfernen.
            _ctrl.DataBindings.Clear()
        Next
    End Sub


    ''' <summary>
    ''' Hier geschieht die initialen Einstellungen, wie z.B. die Datenbindung und die Sicherheitseinstellungen.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Mitglieder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Daten binden
        initalizeBindings()
        'Sicherheitseinstellungen
        SetSecurityPermissions()


    End Sub


    ''' <summary>
    ''' Ob bestimmte Funktionen "verfügbar" sind, wird hier bestimmt.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetSecurityPermissions()

    End Sub

    ''' <summary>
    ''' Öffnet die Kundenauswahl. Die ausgewählte Kundennummer und der Name werden in die Felder m_kundenNr und m_kundenName eingetragen
    ''' und in die aktuell ausgewählte Zeile zurückgeschrieben.
    ''' </summary>
    ''' <param name="sender">Der geklickte Button</param>
    ''' <param name="e">Das eventargs des Click-Events</param>
    ''' <remarks></remarks>
    Private Sub m_kundeDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click

        Dim KundenDetail As New Detail_Kunde(m_project, m_kundenNr, m_kundenName)
        KundenDetail.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden" 'hier kann der anzeigeinhalt angepasst werden.. die Id wird dann vom Detailfeld zurückgegeben.
        KundenDetail.ShowDialog()
        KundenDetail.Dispose()
        ' Bindings are dropped before the chosen number and name are written into the selected
        ' row, and rebuilt afterwards. This needs a selected row, and the column is found by the
        ' control's name without its m_ prefix.
        Dim nr = m_kundenNr.Text, name = m_kundenName.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(m_kundenNr.Name, 3)), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(m_kundenName.Name, 3)), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Öffnet die Baustellenauswahl. Die ausgewählte Baustellennummer und der Name werden in die Felder m_BaustellenNr und m_Bauname eingetragen
    ''' und in die aktuell ausgewählte Zeile zurückgeschrieben.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_spediteurDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_bautelleDetail.Click


        Dim BaustellenDetail As New Detail_Baustelle(m_project, m_BaustellenNr, m_Bauname)
        BaustellenDetail.LinkedTable = "SELECT Nummer, Name from Baustellen" 'hier kann der anzeigeinhalt angepasst werden.. die Id wird dann vom Detailfeld zurückgegeben.
        BaustellenDetail.ShowDialog()
        BaustellenDetail.Dispose()
        ' Same write-back as for the customer, for the site number and name.
        Dim nr = m_BaustellenNr.Text, name = m_Bauname.Text
        removeBindings()
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(m_BaustellenNr.Name, 3)), m_DataGrid.SelectedRows(0).Index), nr)
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex(Mid(m_Bauname.Name, 3)), m_DataGrid.SelectedRows(0).Index), name)
        initalizeBindings()
    End Sub

    ''' <summary>
    ''' Nummer muss bei einer bestimmten Spalte zurückgeschrieben werden. Dies wird hier verbehandelt! Es wird bei validieren des Feldes die Spalte (Nummer) anhand
    ''' ihres Headersnamens gesucht und die aktuell ausgewählte Zeile zurückgeschrieben  Soll ein Spezifischer text geschrieben werden, wie das z.b. bei bool.
    ''' Felder verlangt wird, einfach entsprechendes Textfeld / Combo / Etc.. übergeben.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_Nummer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Nummer.Validated

        ' Nothing is passed as text; a specific text is only needed for fields like bool columns.
        If m_DataGrid.SelectedRows.Count = 0 Then Exit Sub
        m_DataGrid_CellEndEdit(Me, New DataGridViewCellEventArgs(GetColumnIndex("Nummer"), m_DataGrid.SelectedRows(0).Index), Nothing)
    End Sub
End Class
