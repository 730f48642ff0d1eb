' Lets the user open an Excel workbook, view one sheet in a grid and map sheet columns to the
' columns of a chosen database table, then writes the mapped grid rows as new records of that
' table. Grid row 0 holds the field names assigned to each column, and grid rows 1 and up hold
' sheet data with the sheet row number in the row header. Excel runs as a hidden COM instance that
' OpenWorkbook starts and CloseWorkbook quits, and m_WorkBookIsOpen records which of the two
' happened last. A field assigned to a column is removed from the field list box, and RemoveButton
' returns it. GetReference and SetReference carry row-0 assignments across a re-read of the same
' sheet, and mappings can be saved to and restored from an XML profile file.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Winscale_Connect

Public Class ImportBaseFormExcel
    ''' <summary>
    ''' Both dictionaries are filled by FillFieldListbox with each table column name mapped to
    ''' itself, so saving through m_FieldNameList and loading through m_FieldKeyList give back the
    ''' same text. A name that is not a key makes the indexer lookup throw KeyNotFoundException. The
    ''' dictionaries are overwritten key by key and never cleared.
    ''' </summary>
    Protected m_FieldNameList As New Dictionary(Of String, String)
    Protected m_FieldKeyList As New Dictionary(Of String, String)

    ''' <summary>
    ''' Joins several field names in one row-0 cell, e.g. "A;B". AssignButton fills only an empty
    ''' cell, so a joined value reaches the grid only through a loaded profile.
    ''' </summary>
    Const Separator As Char = ";"c
    ''' <summary>
    ''' Sheet last read into the grid. GetReference and SetReference compare it with the selected
    ''' sheet to decide whether assignments are kept.
    ''' </summary>
    Dim m_CurrentSheet As String
    ''' <summary>
    ''' Column index to row-0 text, captured by GetReference before the grid is rebuilt.
    ''' </summary>
    Private m_ReferenceListe As IDictionary(Of Integer, String)
    ''' <summary>
    ''' Set to True by the option handlers and set back to False at the end of a complete ReadSheet.
    ''' </summary>
    Dim m_needRefresh As Boolean = False
    Private m_ElementType As String
    Dim m_Destination As String

    ''' <summary>
    ''' m_App and m_Workbook refer to a live Excel instance only while m_WorkBookIsOpen is True.
    ''' </summary>
    Private m_App As Excel.Application
    Private m_Workbook As Excel.Workbook
    Private m_WorkBookIsOpen As Boolean = False
    Private m_project As Winscale_Connect.Project
    Public Property ElementType() As String
        Get
            Return m_ElementType
        End Get
        Set(ByVal value As String)
            m_ElementType = value
        End Set
    End Property
    ''' <summary>
    ''' The project supplies the Database object used by every table read and write in this form.
    ''' </summary>
    Sub New(ByVal iproject As Winscale_Connect.Project)
        InitializeComponent()
        m_project = iproject
    End Sub

    ''' <summary>
    ''' Starts with only file selection and profile loading enabled. The field list is filled here
    ''' only if a table name is already set.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        FillFieldListbox()
        LoadProfileButton.Enabled = True
        SaveProfileButton.Enabled = False
        SelectFileButton.Enabled = True
        AssignButton.Enabled = False
        RemoveButton.Enabled = False
        ImportButton.Enabled = False
        ManualCheckbox.Enabled = False
        ColumnCountText.Enabled = False
        RowCountText.Enabled = False
        HeaderCheckbox.Enabled = False
        FilterIgnoreCheckbox.Enabled = False
        HeaderRowText.Enabled = False
        AutoFilterLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Quits the hidden Excel instance so it does not outlive the form.
    ''' </summary>
    Friend Sub Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        CloseWorkbook()
    End Sub
    Private Sub SelectFileButton_Click(sender As Object, e As EventArgs) Handles SelectFileButton.Click
        Dim selectedfile As String = Nothing
        Dim fd As OpenFileDialog = New OpenFileDialog()

        ' ChooseExcelFile returns an empty string on cancel, which leaves the open workbook
        ' untouched.
        selectedfile = ChooseExcelFile()

        If selectedfile = "" Then
        Else
            ReadWorkBook(selectedfile)

        End If

    End Sub
    ''' <summary>
    ''' Each time focus leaves a non-empty box, the workbook is closed and reopened, even when the
    ''' path is unchanged.
    ''' </summary>
    Private Sub ExcelWorkBookText_LostFocus(sender As Object, e As EventArgs) Handles ExcelWorkBookText.LostFocus
        If Not ExcelWorkBookText.Text = "" Then
            ReadWorkBook(ExcelWorkBookText.Text)
        End If
    End Sub

    ''' <summary>
    ''' The checkbox does not re-read the sheet itself. When it is unchecked, the next
    ''' SetSheetRowAndColumns overwrites the typed counts with the values from the sheet.
    ''' </summary>
    Private Sub ManualCheckBox_CheckStateChanged(sender As Object, e As EventArgs) Handles ManualCheckbox.CheckStateChanged
        If ManualCheckbox.Checked Then
            ColumnCountText.Enabled = True
            RowCountText.Enabled = True
            m_needRefresh = True
        Else
            ColumnCountText.Enabled = False
            RowCountText.Enabled = False
            m_needRefresh = True
        End If
    End Sub

    ''' <summary>
    ''' GetReference must run before ReadSheet clears the columns, and SetReference after ReadSheet
    ''' rebuilds them. m_CurrentSheet is updated last so that both compare against the previously
    ''' shown sheet. ReadXMLProfile also reaches this handler by setting SelectedItem.
    ''' </summary>
    Private Sub SheetsListbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SheetsListbox.SelectedIndexChanged
        Dim CurrSheet As String
        CurrSheet = SheetsListbox.SelectedItem
        If Not CurrSheet Is Nothing Then
            Me.Cursor = Cursors.WaitCursor
            GetReference()
            SetSheetRowAndColumns(CurrSheet)
            ReadSheet(CurrSheet)
            SetReference()
            m_CurrentSheet = CurrSheet
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub SaveProfileButton_Click(sender As Object, e As EventArgs) Handles SaveProfileButton.Click
        SaveProfile()
    End Sub

    ''' <summary>
    ''' When the box is checked, profile columns are matched by the names in sheet row 1 instead of
    ''' by their saved column index.
    ''' </summary>
    Private Sub LoadProfileButton_Click(sender As Object, e As EventArgs) Handles LoadProfileButton.Click
        LoadProfile(UseNameCheckBox.Checked)
    End Sub

    '''' <summary>
    '''' Double click on a element of the fieldlistbox add the element to the actual selected gridcell
    '''' </summary>
    '''' <param name="sender"></param>
    '''' <param name="e"></param>
    '''' <remarks></remarks>
    Private Sub FieldListbox_DoubleClick(sender As Object, e As EventArgs) Handles FieldListbox.DoubleClick
        AssignButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Add the element to the actual selected gridcell
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AssignButton_Click(sender As Object, e As EventArgs) Handles AssignButton.Click
        ' Only the column of the first selected cell is used. In VB, Nothing compares equal to "",
        ' so a cell that was never set counts as empty. An occupied cell is left unchanged, and
        ' its field stays in the list.
        If ExcelSheetGrid.SelectedCells.Count > 0 Then
            ImportButton.Enabled = True
            Dim s As String
            s = ExcelSheetGrid(ExcelSheetGrid.SelectedCells(0).ColumnIndex, 0).Value
            If s = "" Then
                ExcelSheetGrid(ExcelSheetGrid.SelectedCells(0).ColumnIndex, 0).Value = FieldListbox.SelectedItem
                ' Removing the field from the list keeps it from being assigned to a second
                ' column.
                FieldListbox.Items.Remove(FieldListbox.SelectedItem)
            End If
        End If

    End Sub
    '''' <summary>
    '''' Remove the element from the actual selected grid cell
    '''' </summary>
    '''' <param name="sender"></param>
    '''' <param name="e"></param>
    '''' <remarks></remarks>
    Private Sub RemoveButton_Click(sender As Object, e As EventArgs) Handles RemoveButton.Click
        Dim s As String
        ' Takes off the first field of the cell. For example, "A;B;C" splits to Liste(0) = "A",
        ' and replacing "A;" leaves "B;C", while "A" goes back to the list unless it is already
        ' there.
        s = ExcelSheetGrid(ExcelSheetGrid.SelectedCells(0).ColumnIndex, 0).Value
        If Not s = "" Then
            Dim Liste As String()
            If s.Contains(Separator) Then
                Liste = s.Split(Separator)
                ExcelSheetGrid(ExcelSheetGrid.SelectedCells(0).ColumnIndex, 0).Value = s.Replace(Liste(0) & Separator, "")
                If Not (FieldListbox.Items.Contains(Liste(0))) Then
                    FieldListbox.Items.Add(Liste(0))
                End If
            Else
                ExcelSheetGrid(ExcelSheetGrid.SelectedCells(0).ColumnIndex, 0).Value = ""
                If Not (FieldListbox.Items.Contains(s)) Then
                    FieldListbox.Items.Add(s)

                End If
            End If

        End If
    End Sub



    ''' <summary>
    ''' Does nothing until a table name of at least two characters is chosen.
    ''' </summary>
    Private Sub ImportButton_Click(sender As Object, e As EventArgs) Handles ImportButton.Click
        'Berechnungen
        If m_cbTables.Text.Length < 2 Then
            Exit Sub
        End If
        Dim dsData As New Data.DataSet

        Dim c As Integer = 0
        Dim r As Integer = 0
        Dim r2 As Integer = 0

        Try
            'Datensätze deklarieren
            dsData = m_project.Database.getdata(m_cbTables.Text, "WHERE ID_GUID = 'aaaaaa'")

            ' Grid rows 1 and up hold the rows ReadSheet filled, header and hidden rows already
            ' left out; the first row without a sheet row number ends them. r2 counts the rows
            ' appended to the DataSet from 0.
            For r = 1 To CInt(RowCountText.Text)
                If ExcelSheetGrid.Rows(r).HeaderCell.Value Is Nothing Then Exit For

                'neue Row erzeugen
                dsData.Tables(0).Rows.Add()
                ' Each new record gets a fresh Guid as ID_GUID before the mapped cells are copied
                ' into it.
                dsData.Tables(0).Rows(r2).Item("ID_GUID") = System.Guid.NewGuid

                ' The text minus 1 is converted implicitly, so a count of "5" reads grid columns 0
                ' to 4.
                For c = 0 To CInt(ColumnCountText.Text - 1)

                    ' The text in grid row 0 is used as the DataTable column name for every column
                    ' up to ColumnCountText; a column with no field assigned is left out.
                    If Not CStr(ExcelSheetGrid(c, 0).Value) = "" Then dsData.Tables(0).Rows(r2).Item(ExcelSheetGrid(c, 0).Value) = ExcelSheetGrid(c, r).Value

                Next

                r2 = r2 + 1
            Next


            ' All appended rows are written in one call. An exception in the loop or in the write
            ' lands in the Catch, which shows ex.Message after the fixed text.
            m_project.Database.writeData(dsData, m_cbTables.Text)

            MsgBox("Importieren beendet, bitte das Programm neu starten", vbOKOnly, "Hinweis")
            ' After a successful import the whole application exits. Closing the form raises
            ' FormClosing, which closes the workbook.
            Application.Exit()

        Catch ex As Exception
            MsgBox("Beim Importieren ist ein Fehler aufgetreten. Der Tabelle fehlen einige Pflichtfelder. " & Chr(13) & Chr(10) & ex.Message, vbOKOnly, "Warnung")

        End Try

        ' A repeated call does nothing because CloseWorkbook checks m_WorkBookIsOpen.
        CloseWorkbook()

    End Sub


    ''' <summary>
    ''' Only flags the change; the grid is not re-read here.
    ''' </summary>
    Private Sub HeaderCheckbox_CheckedChanged(sender As Object, e As EventArgs) Handles HeaderCheckbox.CheckedChanged
        m_needRefresh = True

    End Sub

    Private Sub FilterIgnoreCheckbox_CheckedChanged(sender As Object, e As EventArgs) Handles FilterIgnoreCheckbox.CheckedChanged
        m_needRefresh = True

    End Sub

    ''' <summary>
    ''' One handler for the three count boxes: any typed key other than a digit or Backspace is
    ''' swallowed.
    ''' </summary>
    Private Sub Check_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RowCountText.KeyPress, HeaderRowText.KeyPress, ColumnCountText.KeyPress
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub SelectDestinationButton_Click(sender As Object, e As EventArgs) Handles SelectDestinationButton.Click
    End Sub

    ''' <summary>
    ''' Needs a table name of at least two characters. The list box is cleared, but the dictionaries
    ''' are only added to.
    ''' </summary>
    Private Sub FillFieldListbox()
        If m_cbTables.Text.Length < 2 Then
            Exit Sub
        End If

        Dim dstmp As Data.DataSet
        Dim r As Integer
        FieldListbox.Items.Clear()

        ' Only the column names of the returned table are used, not its rows.
        dstmp = m_project.Database.getdata(m_cbTables.Text, "")

        For r = 0 To dstmp.Tables(0).Columns.Count - 1
            FieldListbox.Items.Add(dstmp.Tables(0).Columns(r).ColumnName)
            m_FieldNameList(dstmp.Tables(0).Columns(r).ColumnName) = dstmp.Tables(0).Columns(r).ColumnName
            m_FieldKeyList(dstmp.Tables(0).Columns(r).ColumnName) = dstmp.Tables(0).Columns(r).ColumnName
        Next

    End Sub

    ''' <summary>
    ''' Closes any previous workbook before opening the new one, because OpenWorkbook does nothing
    ''' while another workbook is open. Import is disabled because its assignments lived in the grid
    ''' columns cleared here, and no sheet is read until one is selected.
    ''' </summary>
    Private Sub ReadWorkBook(filename As String)
        CloseWorkbook()
        ExcelWorkBookText.Text = filename
        FillSheetsListbox(filename)
        ExcelSheetGrid.Columns.Clear()
        ImportButton.Enabled = False
        SaveProfileButton.Enabled = True
        AutoFilterLabel.Visible = False
        AssignButton.Enabled = False
        RemoveButton.Enabled = False

    End Sub

    ''' <summary>
    ''' The sheet list and the option controls are filled and enabled only if the workbook opened.
    ''' Manual mode is reset so that the counts come from the sheet.
    ''' </summary>
    Private Sub FillSheetsListbox(filename As String)
        SheetsListbox.Items.Clear()
        If OpenWorkbook(filename) Then
            Dim excWrksheet As Excel.Worksheet = Nothing
            For Each excWrksheet In m_Workbook.Worksheets
                SheetsListbox.Items.Add(excWrksheet.Name)
            Next
            ManualCheckbox.Enabled = True
            ManualCheckbox.Checked = False
            ColumnCountText.Enabled = False
            RowCountText.Enabled = False
            HeaderCheckbox.Enabled = True
            HeaderRowText.Enabled = True
            FilterIgnoreCheckbox.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Does nothing for an empty path or while a workbook is already open, and in both cases
    ''' returns the current flag. While a workbook is open, it therefore returns True for the old
    ''' workbook.
    ''' </summary>
    Private Function OpenWorkbook(workbookpath As String) As Boolean
        If Not workbookpath = String.Empty And Not m_WorkBookIsOpen Then
            'Excel öffnen 
            m_App = New Excel.Application()
            m_App.Visible = False
            m_App.UserControl = False 'Unsichtbarer Start 
            ' With DisplayAlerts off, the hidden instance shows no Excel prompts of its own.
            m_App.DisplayAlerts = False 'Alert deaktivieren 
            'Workbook öffnen 
            Try
                m_Workbook = m_App.Workbooks.Open(workbookpath)
                m_WorkBookIsOpen = True
            Catch
                MsgBox("Excelmappe konnte nicht geöffnet werden", vbOKOnly, "Abbruch")
                If m_WorkBookIsOpen Then
                    m_WorkBookIsOpen = False
                    m_Workbook.Close()
                End If
                m_Workbook = Nothing
                ' Quits the instance started above, so a failed open leaves no Excel running, and
                ' the function returns False.
                m_App.Quit()
            End Try
        End If
        Return m_WorkBookIsOpen
    End Function
    ''' <summary>
    ''' Guarded by the flag, so a second call does nothing.
    ''' </summary>
    Private Sub CloseWorkbook()
        If m_WorkBookIsOpen Then
            m_Workbook.Close()
            m_Workbook = Nothing
            m_App.Quit()
            m_WorkBookIsOpen = False
        End If
    End Sub
    ''' <summary>
    ''' Only in automatic mode. SpecialCells(xlCellTypeLastCell) returns the sheet's last used cell
    ''' whichever cell it is called on. For data ending at D12, this gives 12 rows and 4 columns.
    ''' </summary>
    Private Sub SetSheetRowAndColumns(sheetname As String)
        If Not ManualCheckbox.Checked Then
            Dim MaxRow As Integer = 0
            Dim MaxColum As Integer = 0
            Dim temp As Object
            Dim excWrksheet As Excel.Worksheet = CType(m_Workbook.Worksheets(sheetname), Excel.Worksheet)
            With excWrksheet
                With excWrksheet.Cells
                    temp = .Item(excWrksheet.Cells.Rows.Count, 1)
                    MaxRow = temp.SpecialCells(Excel.XlCellType.xlCellTypeLastCell).Row
                    temp = .Item(1, excWrksheet.Cells.Columns.Count)
                    MaxColum = temp.SpecialCells(Excel.XlCellType.xlCellTypeLastCell).Column
                End With
            End With
            ColumnCountText.Text = MaxColum
            RowCountText.Text = MaxRow
        End If
    End Sub


    ''' <summary>
    ''' Same steps as SheetsListbox_SelectedIndexChanged, applied to the currently selected sheet.
    ''' </summary>
    Private Sub ReadSheet()

        If Not SheetsListbox.SelectedItem Is Nothing Then
            Me.Cursor = Cursors.WaitCursor
            GetReference()
            SetSheetRowAndColumns(SheetsListbox.SelectedItem)
            ReadSheet(SheetsListbox.SelectedItem)
            SetReference()
            m_CurrentSheet = SheetsListbox.SelectedItem
            Me.Cursor = Cursors.Default
        End If


    End Sub
    ''' <summary>
    ''' Builds the grid with columns named A, B, … up to the column count, a gray row 0 for field
    ''' assignments, and one row per sheet row read. It exits without reading when a count box is
    ''' empty or a count is zero.
    ''' </summary>
    Private Sub ReadSheet(ByVal sheetname As String)
        If RowCountText.Text = "" Or ColumnCountText.Text = "" Or HeaderRowText.Text = "" Then
            Exit Sub
        End If
        Dim maxRows As Integer
        Dim maxColumns As Integer
        Dim Values As Array = Nothing
        Dim colIndex As Integer
        Dim rowIndex As Integer
        Dim startrowIndex As Integer


        maxRows = CInt(RowCountText.Text)
        maxColumns = ColumnCountText.Text
        If maxRows = 0 Or maxColumns = 0 Then
            Exit Sub
        End If

        ' Refills the field list so that SetReference or profile loading can remove the assigned
        ' names again.
        FillFieldListbox()
        FieldListbox.Refresh()


        ExcelSheetGrid.Columns.Clear()
        'Add excell columns
        Dim excWrksheet As Excel.Worksheet = Nothing
        For Each excWrksheet In m_Workbook.Worksheets
            If excWrksheet.Name = sheetname Then
                Exit For
            End If
        Next
        colIndex = 0
        ' DataGridView refuses FullColumnSelect while any column is sortable. The columns are
        ' therefore added in RowHeaderSelect, made NotSortable, and only then switched.
        ExcelSheetGrid.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        For colIndex = 1 To maxColumns
            ' Column 3, for example, gets the name "3" and the header "C".
            ExcelSheetGrid.Columns.Add(colIndex.ToString(), GetColumnName(colIndex))
            ExcelSheetGrid.Columns(colIndex - 1).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ExcelSheetGrid.SelectionMode = DataGridViewSelectionMode.FullColumnSelect
        ExcelSheetGrid.Refresh()
        'First row headers
        ExcelSheetGrid.Rows.Add((maxRows + 1))
        ExcelSheetGrid.Rows(0).DefaultCellStyle.BackColor = Color.LightGray
        If HeaderCheckbox.Checked Then
            ' HeaderRowText is the number of leading sheet rows to skip.
            startrowIndex = HeaderRowText.Text
        Else
            startrowIndex = 0
        End If

        Dim HandAutoFilter As Boolean = False


        ' An active AutoFilter is read through its filter range, skipping hidden rows, unless
        ' FilterIgnoreCheckbox is checked.
        If excWrksheet.AutoFilterMode Then
            AutoFilterLabel.Text = "Autofilter On"
            AutoFilterLabel.Visible = True
            If Not FilterIgnoreCheckbox.Checked Then
                HandAutoFilter = True
            End If
        Else
            AutoFilterLabel.Visible = False
        End If


        excWrksheet.Activate()
        ' Reads the whole block in one COM call. Value2 of a multi-cell range is a 1-based 2-D
        ' array, so Values(r, c) is sheet row r and column c. Four columns and 12 rows, for
        ' example, give "A1:D12".
        Dim range As Excel.Range = excWrksheet.Range("A1", GetColumnName(maxColumns) & maxRows.ToString())
        Values = CType(range.Value2, Array)
        If Values Is Nothing Then
            Exit Sub
        End If

        Dim autofilterStartRowIndex As Integer
        Dim lastAutofilterRow As Integer
        If HandAutoFilter Then
            ' The offset is the filter range's first row minus 1, and the row count is clamped so
            ' that offset + z never passes maxRows. The extra +2 skips the filter's own title row.
            ' For a filter range A3:D20 and 15 rows, the offset is 2 and the count of 18 is
            ' clamped to 13, so z runs from 2 to 13 and reads sheet rows 4 to 15.
            autofilterStartRowIndex = excWrksheet.AutoFilter.Range.Row - 1
            lastAutofilterRow = excWrksheet.AutoFilter.Range.Rows.Count
            If autofilterStartRowIndex + lastAutofilterRow > maxRows Then
                lastAutofilterRow = (maxRows - autofilterStartRowIndex)
            End If
            startrowIndex = startrowIndex + 2
        Else
            autofilterStartRowIndex = 0
            lastAutofilterRow = maxRows
            ' Without filter handling, z is the sheet row itself. With one header row, for
            ' example, it runs from 2 to maxRows.
            startrowIndex = startrowIndex + 1

        End If

        rowIndex = 1
        For z As Integer = startrowIndex To lastAutofilterRow
            Dim chkrange As String = "A" & (autofilterStartRowIndex + z).ToString()
            ' Rows.Hidden is true for any hidden row, filtered out or hidden by hand. In filter
            ' mode both kinds are skipped, and otherwise every row is read.
            If Not excWrksheet.Range(chkrange).Rows.Hidden Or Not (HandAutoFilter) Then
                Dim rowsrt As IList(Of String) = ConvertToStringArray(autofilterStartRowIndex + z, maxColumns, Values)
                ExcelSheetGrid.Rows(rowIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The sheet row number in the header cell is what ImportButton uses to detect the
                ' end of the data.
                ExcelSheetGrid.Rows(rowIndex).HeaderCell.Value = (autofilterStartRowIndex + z).ToString
                colIndex = 0
                For Each s As String In rowsrt
                    ExcelSheetGrid(colIndex, rowIndex).Value = s
                    colIndex += 1
                Next
                rowIndex += 1
                ' After the increment, rowIndex runs from 2 to 39 here, so only the first 38
                ' filled rows each trigger a repaint.
                If rowIndex < 40 Then
                    ExcelSheetGrid.Refresh()
                End If
                rowsrt = Nothing
            End If
        Next
        ' Assign and Remove are enabled only after a read that got past every early exit.
        AssignButton.Enabled = True
        RemoveButton.Enabled = True
        m_needRefresh = False


    End Sub


    ''' <summary>
    ''' On cancel, FileName is empty, so nothing is written, but ProfileText is still overwritten.
    ''' </summary>
    Private Sub SaveProfile()
        Dim SaveFD As New SaveFileDialog()
        Dim pfad As String = ""
        SaveFD.Filter = "Settingdata (*.SET)|*.SET"
        SaveFD.ShowDialog()
        pfad = SaveFD.FileName
        ProfileText.Text = pfad
        If Not pfad Is Nothing AndAlso Not pfad = "" Then
            CreateXMLProfile(pfad)
        End If

    End Sub

    ''' <summary>
    ''' If the selected sheet is still the one shown, as when options changed, the non-empty row-0
    ''' cells are captured by column index. If another sheet was chosen, the old list is cleared so
    ''' that assignments do not carry over.
    ''' </summary>
    Private Sub GetReference()
        Dim I As Integer
        If m_CurrentSheet = CStr(SheetsListbox.SelectedItem) Then
            If ExcelSheetGrid.Columns.Count > 0 Then
                m_ReferenceListe = New Dictionary(Of Integer, String)
                For I = 0 To ExcelSheetGrid.Columns.Count - 1
                    If Not CStr(ExcelSheetGrid(I, 0).Value) = "" Then
                        m_ReferenceListe.Add(I, ExcelSheetGrid(I, 0).Value)
                    End If
                Next
            End If
        Else
            If Not m_ReferenceListe Is Nothing Then
                m_ReferenceListe.Clear()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Puts captured fields back by column index after a re-read and removes them from the refilled
    ''' list. Captured columns past the new column count are dropped, and ListBox.Items.Remove
    ''' ignores a joined value that matches no item.
    ''' </summary>
    Private Sub SetReference()
        Dim I As Integer

        If m_CurrentSheet = CStr(SheetsListbox.SelectedItem) And Not m_ReferenceListe Is Nothing Then
            If ExcelSheetGrid.Columns.Count > 0 Then

                For I = 0 To ExcelSheetGrid.Columns.Count - 1
                    If m_ReferenceListe.Keys.Contains(I) Then
                        ExcelSheetGrid(I, 0).Value = m_ReferenceListe(I)
                        FieldListbox.Items.Remove(m_ReferenceListe(I))
                    End If
                Next
            End If
        End If

    End Sub


    ''' <summary>
    ''' Writes the settings as attributes of an EXCEL root element, with a COLUMNS child holding one
    ''' COL per assigned column. Each COL gives the grid index, the sheet row 1 title and the field
    ''' text.
    ''' </summary>
    Private Sub CreateXMLProfile(ByVal file As String)
        Dim oDocument As New System.Xml.XmlDocument()
        Dim oNewRootNode As System.Xml.XmlElement
        Dim oComment As System.Xml.XmlComment
        Dim oCurrentRootNode As System.Xml.XmlElement
        Dim oProcInstruction As System.Xml.XmlProcessingInstruction
        Dim CommentText As String
        CommentText = "Generated by: " & My.Application.Info.Title
        CommentText = CommentText & " " & My.Application.Info.Version.Major
        CommentText = CommentText & "." & My.Application.Info.Version.Minor
        CommentText = CommentText & "." & My.Application.Info.Version.Revision
        CommentText = CommentText & " Department: " & My.Application.Info.CompanyName
        oComment = oDocument.CreateComment(CommentText)
        'Schreiben der Kopfdaten
        oProcInstruction = oDocument.CreateProcessingInstruction("xml-stylesheet", "type=""text/xsl"" href=""""")
        oDocument.InsertBefore(oProcInstruction, oDocument.ChildNodes.Item(0))
        oProcInstruction = oDocument.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8""")
        ' Each insertion goes before the current first child, so the xml instruction ends up ahead
        ' of the stylesheet instruction.
        oDocument.InsertBefore(oProcInstruction, oDocument.ChildNodes.Item(0))
        'Root Node Excel data
        oNewRootNode = oDocument.CreateElement("EXCEL")
        oNewRootNode.SetAttribute("path", ExcelWorkBookText.Text)
        ' Booleans are stored by CStr as "True" or "False", which ReadXMLProfile turns back with
        ' CBool.
        oNewRootNode.SetAttribute("manual", CStr(ManualCheckbox.Checked))
        oNewRootNode.SetAttribute("rows", RowCountText.Text)
        oNewRootNode.SetAttribute("columns", ColumnCountText.Text)
        oNewRootNode.SetAttribute("header_show", CStr(HeaderCheckbox.Checked))
        oNewRootNode.SetAttribute("header_rows", HeaderRowText.Text)
        oNewRootNode.SetAttribute("filter_ignore", CStr(FilterIgnoreCheckbox.Checked))
        oNewRootNode.SetAttribute("sheet", SheetsListbox.SelectedItem)
        oDocument.AppendChild(oNewRootNode)
        oCurrentRootNode = oNewRootNode
        oNewRootNode = oDocument.CreateElement("COLUMNS")
        Dim nodeRecip As System.Xml.XmlElement = Nothing
        Dim headLine As IList(Of String)
        ' Sheet row 1 values are saved as each COL's name so that a name-based load can find the
        ' column even after columns move.
        headLine = GetHeadLine(SheetsListbox.SelectedItem)
        Dim colIndex As Integer
        Dim maxCols As Integer = CInt(ColumnCountText.Text) - 1
        Dim cellValue As String
        For colIndex = 0 To maxCols
            cellValue = ExcelSheetGrid(colIndex, 0).Value
            If Not cellValue = "" Then
                nodeRecip = oDocument.CreateElement("COL")
                nodeRecip.SetAttribute("index", colIndex.ToString())
                If cellValue.Contains(Separator) Then
                    nodeRecip.SetAttribute("name", headLine.Item(colIndex))
                    nodeRecip.SetAttribute("field", GetMultipleField(cellValue))
                Else
                    nodeRecip.SetAttribute("name", headLine.Item(colIndex))
                    nodeRecip.SetAttribute("field", m_FieldNameList(cellValue))
                End If

                oNewRootNode.AppendChild(nodeRecip)
            End If
        Next
        ' COLUMNS is added only if at least one COL was made; otherwise the profile has no column
        ' mappings.
        If Not nodeRecip Is Nothing Then
            oCurrentRootNode.InsertBefore(oNewRootNode, oCurrentRootNode.FirstChild)
        End If
        oDocument.Save(file)

    End Sub
    ''' <summary>
    ''' Maps each part through m_FieldNameList and rejoins the results, so "A;B" stays "A;B".
    ''' </summary>
    Private Function GetMultipleField(ByVal field As String) As String
        Dim multiString() As String
        Dim singleV As String
        Dim xString As String = String.Empty
        multiString = field.Split(Separator)
        For Each singleV In multiString
            If xString = String.Empty Then
                xString = m_FieldNameList(singleV)
            Else
                xString = xString & Separator & m_FieldNameList(singleV)
            End If
        Next
        Return xString

    End Function


    ''' <summary>
    ''' Import is enabled after any load, even when no column was matched.
    ''' </summary>
    Private Sub LoadProfile(ByVal useName As Boolean)
        Dim OpenFD As New OpenFileDialog()
        Dim pfad As String = ""
        OpenFD.Filter = "Profile (*.SET)|*.SET"
        OpenFD.ShowDialog()
        pfad = OpenFD.FileName
        ProfileText.Text = pfad
        If Not pfad Is Nothing AndAlso Not pfad = "" Then
            Me.Cursor = Cursors.WaitCursor

            ReadXMLProfile(pfad, useName)

            ImportButton.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        SaveProfileButton.Enabled = True

    End Sub
    ''' <summary>
    ''' Restores what CreateXMLProfile wrote: opens the workbook, reads the sheet with the saved
    ''' settings, then puts each COL's field into grid row 0 of its column (by index, or with useName
    ''' by the sheet row 1 name) and takes it out of the field list as SetReference does.
    ''' </summary>
    Private Sub ReadXMLProfile(ByVal file As String, ByVal useName As Boolean)
        Dim oDocument As New System.Xml.XmlDocument()
        oDocument.Load(file)
        Dim oRoot As System.Xml.XmlElement = oDocument.DocumentElement
        ReadWorkBook(oRoot.GetAttribute("path"))
        ' Manual mode is set before the counts. When it is False, the sheet selection below
        ' replaces the loaded counts with those read from the sheet.
        ManualCheckbox.Checked = CBool(oRoot.GetAttribute("manual"))
        RowCountText.Text = oRoot.GetAttribute("rows")
        ColumnCountText.Text = oRoot.GetAttribute("columns")
        HeaderCheckbox.Checked = CBool(oRoot.GetAttribute("header_show"))
        HeaderRowText.Text = oRoot.GetAttribute("header_rows")
        FilterIgnoreCheckbox.Checked = CBool(oRoot.GetAttribute("filter_ignore"))
        ' Reads the sheet through the sheet list's handler; in automatic mode it takes the counts from the sheet.
        SheetsListbox.SelectedItem = oRoot.GetAttribute("sheet")
        Dim headLine As IList(Of String) = Nothing
        ' ColumnAssignByName blanks each matched entry in this list, so two COLs with the same
        ' name land in different columns.
        If useName Then headLine = GetHeadLine(SheetsListbox.SelectedItem)
        Dim colIndex As Integer
        For Each oNode As System.Xml.XmlNode In oRoot.SelectNodes("COLUMNS/COL")
            If useName Then
                colIndex = ColumnAssignByName(oNode, headLine)
            Else
                colIndex = ColumnAssignByIndex(oNode)
            End If
            ' ColumnAssignByName gives -1 for a name missing from sheet row 1.
            If colIndex >= 0 Then
                ' SetMultipleField drops names that are not columns of the current table, so an
                ' unknown field gives an empty cell.
                ExcelSheetGrid(colIndex, 0).Value = SetMultipleField(oNode.Attributes("field").Value)
                FieldListbox.Items.Remove(ExcelSheetGrid(colIndex, 0).Value)
            End If
        Next
    End Sub
    Private Function ColumnAssignByIndex(ByVal currentNode As System.Xml.XmlNode) As Integer
        Return CInt(currentNode.Attributes("index").Value)
    End Function

    ''' <summary>
    ''' Linear search of the row 1 values. It returns -1 when there is no name attribute or no
    ''' match.
    ''' </summary>
    Private Function ColumnAssignByName(ByVal currentNode As System.Xml.XmlNode, ByVal HeadLineValues As IList(Of String)) As Integer
        Dim oIndex As Integer = -1
        Dim index As Integer = -1
        Dim s As String
        Dim h As String
        If Not currentNode.Attributes("name") Is Nothing Then
            s = currentNode.Attributes("name").Value
            For Each h In HeadLineValues
                index = index + 1
                If h = s Then
                    HeadLineValues(index) = ""
                    oIndex = index
                    Exit For
                End If
            Next
        End If
        Return oIndex
    End Function


    ''' <summary>
    ''' Reads sheet row 1, from column 1 to the current column count, in one Value2 call. It returns
    ''' Nothing when the range yields no array.
    ''' </summary>
    Private Function GetHeadLine(ByVal sheetName As String) As IList(Of String)
        Dim endColumnIndex As Integer
        Dim Values As Array = Nothing
        Dim excWrksheet As Excel.Worksheet = Nothing

        For Each excWrksheet In m_Workbook.Worksheets
            If excWrksheet.Name = sheetName Then
                Exit For
            End If
        Next

        endColumnIndex = ColumnCountText.Text
        Dim range As Excel.Range = excWrksheet.Range("A1", GetColumnName(endColumnIndex) & "1")
        Values = CType(range.Value2, Array)
        If Values Is Nothing Then
            Return Nothing
        Else
            Return ConvertToStringArray(1, endColumnIndex, Values)
        End If
    End Function

    ''' <summary>
    ''' Keeps only names found in m_FieldKeyList. With A and C known, "A;B;C" gives "A;C", and "B;A"
    ''' gives "A" because the first kept name starts the string.
    ''' </summary>
    Private Function SetMultipleField(ByVal field As String) As String
        Dim multiString() As String
        Dim singleV As String
        Dim xString As String = String.Empty
        multiString = field.Split(Separator)
        For Each singleV In multiString
            If xString = String.Empty Then
                If m_FieldKeyList.ContainsKey(singleV) Then
                    xString = m_FieldKeyList(singleV)
                End If
            Else
                If m_FieldKeyList.ContainsKey(singleV) Then
                    xString = xString & Separator & m_FieldKeyList(singleV)
                End If
            End If
        Next
        Return xString

    End Function



    Private Function ChooseExcelFile() As String
        Dim OpenFD As New OpenFileDialog
        OpenFD.Title = "Excelmappe auswählen"
        OpenFD.DefaultExt = "XLS"
        OpenFD.Filter = "Excel Files (*.xls)|*.xls|All files (*.*)|*.*"
        If OpenFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return OpenFD.FileName
        Else
            Return String.Empty
        End If

    End Function


    Private Function GetLastColum(ByVal sheetName As String) As Integer
        Dim MaxColum As Integer = 0
        Dim Values As Array = Nothing
        Dim excWrksheet As Excel.Worksheet = CType(m_Workbook.Worksheets(sheetName), Excel.Worksheet)
        Dim temp As Object
        With excWrksheet
            With excWrksheet.Cells
                temp = .Item(1, excWrksheet.Cells.Columns.Count)
                MaxColum = temp.End(Excel.XlDirection.xlToLeft).Column
                MaxColum = temp.SpecialCells(Excel.XlCellType.xlCellTypeLastCell).Column
            End With
        End With
    End Function

    ''' <summary>
    ''' col 3 gives 'C'. col 28 gives (27 \ 26) + 64 = 65 'A' and (27 Mod 26) + 65 = 66 'B', so
    ''' "AB". col 52 gives "AZ".
    ''' </summary>
    Private Function GetColumnName(ByVal col As Integer) As String
        Dim chThousands As Integer = ((col - 1) \ 26) + 65 - 1
        Dim chHundreds As Integer = ((col - 1) Mod 26) + 65
        If col <= 26 Then
            Return Convert.ToChar(chHundreds)
        Else
            Return Convert.ToChar(chThousands) & Convert.ToChar(chHundreds)
        End If
    End Function
    ''' <summary>
    ''' Reads one row of the 1-based Value2 array from column 1 to maxCol. An empty cell (Nothing)
    ''' becomes "", and any other value is converted to string implicitly.
    ''' </summary>
    Private Function ConvertToStringArray(ByVal row As Integer, ByVal maxCol As Integer, ByVal values As Array) As IList(Of String)
        Dim Rijen As New List(Of String)
        For f As Integer = 1 To maxCol
            If values.GetValue(row, f) Is Nothing Then
                Rijen.Add("")
            Else
                Rijen.Add(values.GetValue(row, f))
            End If
        Next
        Return Rijen
    End Function
    ''' <summary>
    ''' The table choices are the first column of every row returned for the Tablename field of
    ''' ImportTables.
    ''' </summary>
    Private Sub ImportBaseFormExcel_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim itable As Data.DataSet
        itable = m_project.Database.getdataFromField("ImportTables", "Tablename")
        m_cbTables.Items.Clear()


        For r = 0 To itable.Tables(0).Rows.Count - 1
            m_cbTables.Items.Add(itable.Tables(0).Rows(r).Item(0))
        Next

    End Sub

    ''' <summary>
    ''' Refills the field list for the new table. FillFieldListbox itself still ignores names
    ''' shorter than two characters.
    ''' </summary>
    Private Sub m_cbTables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles m_cbTables.SelectedIndexChanged
        If m_cbTables.Text.Length < 1 Then
            Exit Sub
        End If

        FillFieldListbox()
    End Sub


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub ExcelWorkBookText_TextChanged(sender As Object, e As EventArgs) Handles ExcelWorkBookText.TextChanged

    End Sub
End Class
