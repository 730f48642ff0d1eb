Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports Winscale_Excel

''' <summary>
''' Imports a workbook made here into T_EAK_Nummer through ImportBaseFormExcel's own handlers. The
''' form answers only by MsgBox (a modal dialog), so a timer notes each dialog's caption and closes it.
''' </summary>
Public Class ExcelImportTests
    Private ReadOnly m_project As Project = TestDb.OpenProject()
    Private m_form As ImportBaseFormExcel
    Private ReadOnly m_captions As New List(Of String)

    Private Function Ctl(Of T)(name As String) As T
        Return CType(GetType(ImportBaseFormExcel).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(m_form), T)
    End Function

    Private Sub Assign(column As Integer, field As String)
        Ctl(Of DataGridView)("ExcelSheetGrid").ClearSelection()
        Ctl(Of DataGridView)("ExcelSheetGrid").Columns(column).Selected = True
        Ctl(Of ListBox)("FieldListbox").SelectedItem = field
        Ctl(Of Button)("AssignButton").PerformClick()
    End Sub

    ''' <summary>Opens the form on the table and reads the workbook, with no sheet chosen yet.</summary>
    Private Sub Lade(table As String, file As String)
        m_form = New ImportBaseFormExcel(m_project)
        m_form.Show()
        Ctl(Of ComboBox)("m_cbTables").SelectedItem = table
        GetType(ImportBaseFormExcel).GetMethod("ReadWorkBook", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m_form, {file})
    End Sub

    ''' <summary>Opens the form on the table and reads the workbook's first sheet with one header row.</summary>
    Private Sub Oeffne(table As String, file As String)
        Lade(table, file)
        Ctl(Of CheckBox)("HeaderCheckbox").Checked = True
        Ctl(Of TextBox)("HeaderRowText").Text = "1"
        Ctl(Of ListBox)("SheetsListbox").SelectedIndex = 0
    End Sub

    Private Function Import() As String
        m_captions.Clear()
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot m_form).ToArray()
                                        m_captions.Add(f.Text)
                                        f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            Ctl(Of Button)("ImportButton").PerformClick()
        Finally
            closer.Dispose()
        End Try
        Application.DoEvents() ' takes up the quit message of the program's Application.Exit
        Return String.Join(",", m_captions)
    End Function

    <Fact>
    Public Sub SheetRowsLandInTableForTheAssignedColumns()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim file = Path.Combine(Path.GetTempPath(), tag & ".xlsx")
        WriteWorkbook(file, Nothing, {"Nummer", "Notiz", "Bezeichnung"}, {"170101", "x", tag}, {"170102", "y", tag})
        Oeffne("T_EAK_Nummer", file)
        Assign(0, "EAK_Nummer")
        Assign(2, "EAK_Bezeichnung")
        Assert.Equal("Hinweis", Import()) ' column B has no field and is left out

        Dim rows = m_project.Database.getdata("T_EAK_Nummer", "WHERE EAK_Bezeichnung = '" & tag & "'").Tables(0)
        Assert.Equal(2, rows.Rows.Count)
        Assert.Single(rows.Select("EAK_Nummer = '170101'"))
    End Sub

    <Fact>
    Public Sub SavedProfileLoadedIntoNewFormGivesSameAssignments()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim profile = Path.ChangeExtension(file, ".SET")
        WriteWorkbook(file, Nothing, {"Nummer", "Text", "Bezeichnung"}, {"170101", "x", "a"}, {"170102", "y", "b"}, {"170103", "z", "c"})
        Dim row0 = Function() Enumerable.Range(0, 3).Select(Function(c) CStr(Ctl(Of DataGridView)("ExcelSheetGrid")(c, 0).Value)).ToArray()
        Oeffne("T_EAK_Nummer", file)
        Assign(0, "EAK_Nummer")
        Assign(2, "EAK_Bezeichnung")
        GetType(ImportBaseFormExcel).GetMethod("CreateXMLProfile", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m_form, {profile})
        Dim saved = row0()
        m_form.Close()

        m_form = New ImportBaseFormExcel(m_project)
        m_form.Show()
        Ctl(Of ComboBox)("m_cbTables").SelectedItem = "T_EAK_Nummer"
        GetType(ImportBaseFormExcel).GetMethod("ReadXMLProfile", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m_form, {profile, True})
        Assert.Equal(saved, row0())
        Assert.DoesNotContain("EAK_Nummer", Ctl(Of ListBox)("FieldListbox").Items.Cast(Of String)())
        m_form.Close()
    End Sub

    ''' <summary>Kunden from a sheet without the columns a screen binds a CheckBox to (Sammelrechnung) or
    ''' compares as numbers (Bonität, Rabatt, Skonto_Prozent): the rows get 0 there, and the customer picked
    ''' in the Kunden list shows.</summary>
    <Fact>
    Public Sub CustomersWithoutFlagColumnsGetZeroAndOpenInKunden()
        Dim nr = CStr(New Random().Next(100000, 999999))
        Dim file = Path.Combine(Path.GetTempPath(), nr & ".xlsx")
        WriteWorkbook(file, Nothing, {"Nr", "Name"}, {nr, "XLTest"})
        Oeffne("Kunden", file)
        Assign(0, "KundenCode")
        Assign(1, "Nachname")
        Assert.Equal("Hinweis", Import())

        Dim s = MasterDataTests.Zeige(New DraveLor.Kunden(m_project), "Kunden")
        Try
            Assert.Equal("0|0|0|0|0", m_project.Database.ExecuteScalarString("select concat(Sammelrechnung, '|', Bonität, '|', Rabatt, '|', Skonto_Prozent, '|', Preisstufe) from Kunden where KundenCode = " & nr))
            s.m_DataGrid.CurrentCell = s.m_DataGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("KundenCode").Value) = nr).Cells("KundenCode")
            Assert.Equal("XLTest|False", Alle(s).First(Function(c) c.Name = "m_nachname").Text & "|" & CType(Alle(s).First(Function(c) c.Name = "m_sammelrechnung"), CheckBox).Checked)
            ' Both customer views read Bonität and the reminder days as numbers; they open on it.
            Quittiert(Sub() CType(s, DraveLor.Kunden).m_kundeninformation.PerformClick())
            Quittiert(Sub() CType(s, DraveLor.Kunden).m_KundeContainer.PerformClick())
        Finally
            m_project.Database.ExecuteNonQuery("delete from Kunden where KundenCode = " & nr)
            MasterDataTests.Schliesse(s)
        End Try
    End Sub

    ''' <summary>In manual mode a row count that ends inside the sheet's autofilter range reads the filter rows up
    ''' to it.</summary>
    <Fact>
    Public Sub ManualRowCountEndingInsideTheAutofilter()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        WriteWorkbook(file, "A2:B5", {"Liste"}, {"Nummer", "Bezeichnung"}, {"170101", "a"}, {"170102", "b"}, {"170103", "c"})
        Lade("T_EAK_Nummer", file)
        Ctl(Of CheckBox)("ManualCheckbox").Checked = True
        Ctl(Of TextBox)("RowCountText").Text = "4"
        Ctl(Of TextBox)("ColumnCountText").Text = "2"
        Ctl(Of TextBox)("HeaderRowText").Text = "0"
        Ctl(Of ListBox)("SheetsListbox").SelectedIndex = 0
        Dim grid = Ctl(Of DataGridView)("ExcelSheetGrid")
        Assert.Equal({"3", "170101", "4", "170102"}, {grid.Rows(1).HeaderCell.Value, grid(0, 1).Value, grid.Rows(2).HeaderCell.Value, grid(0, 2).Value})
        m_form.Close()
    End Sub

    ' The smallest .xlsx package ExcelDataReader reads: one sheet of text cells, with an autofilter range if given.
    Private Shared Sub WriteWorkbook(file As String, autoFilter As String, ParamArray rows As String()())
        Const main = "xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"""
        Const rels = "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/"
        Dim data = String.Concat(rows.Select(Function(r, i) "<row r=""" & (i + 1) & """>" &
            String.Concat(r.Select(Function(v, j) "<c r=""" & ChrW(65 + j) & (i + 1) & """ t=""inlineStr""><is><t>" & v & "</t></is></c>")) & "</row>"))
        Using zip = ZipFile.Open(file, ZipArchiveMode.Create)
            For Each part In {({"_rels/.rels", rels & "officeDocument"" Target=""xl/workbook.xml""/></Relationships>"}),
                              ({"xl/workbook.xml", "<workbook " & main & "><sheets><sheet name=""Tabelle1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"}),
                              ({"xl/_rels/workbook.xml.rels", rels & "worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"}),
                              ({"xl/worksheets/sheet1.xml", "<worksheet " & main & "><sheetData>" & data & "</sheetData>" & If(autoFilter Is Nothing, "", "<autoFilter ref=""" & autoFilter & """/>") & "</worksheet>"})}
                Using w As New StreamWriter(zip.CreateEntry(part(0)).Open())
                    w.Write(part(1))
                End Using
            Next
        End Using
    End Sub
End Class
