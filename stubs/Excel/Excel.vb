' Stand-in for Microsoft Excel, reached through its interop assembly Microsoft.Office.Interop.Excel
' (a host program that cannot run here). It holds only the members that 004 ImportBaseFormExcel
' calls and reads the workbook (.xls and .xlsx) through ExcelDataReader. No window is shown.
' Autofilters are read from .xlsx only (ExcelDataReader does not report them); a hidden row is one
' whose height ExcelDataReader gives as 0.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq
Imports ExcelDataReader

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlCellType
        xlCellTypeLastCell = 11
    End Enum

    Public Enum XlDirection
        xlToLeft = -4159
    End Enum

    Public Class Application
        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public Property DisplayAlerts As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
            For Each wb As Workbook In Workbooks.Open_.ToArray()
                wb.Close()
            Next
        End Sub
    End Class

    Public Class Workbooks
        Friend Open_ As New List(Of Workbook)

        Public Function Open(Filename As String) As Workbook
            Dim wb As New Workbook(Me)
            Dim isXlsx As Boolean
            Using stream = File.Open(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                isXlsx = stream.ReadByte() = AscW("P"c) AndAlso stream.ReadByte() = AscW("K"c)
                stream.Position = 0
                Using reader = ExcelReaderFactory.CreateReader(stream)
                    Do
                        Dim ws As New Worksheet(reader.Name, If(isXlsx, 1048576, 65536), If(isXlsx, 16384, 256))
                        Do While reader.Read()
                            Dim row(reader.FieldCount - 1) As Object
                            For c As Integer = 0 To reader.FieldCount - 1
                                row(c) = reader.GetValue(c)
                                ' Value2 gives dates as serial numbers and every number as Double.
                                If TypeOf row(c) Is DateTime Then row(c) = CDate(row(c)).ToOADate()
                                If TypeOf row(c) Is Integer Then row(c) = CDbl(row(c))
                            Next
                            ws.AddRow(row, reader.RowHeight = 0)
                        Loop
                        wb.Worksheets.Items.Add(ws)
                    Loop While reader.NextResult()
                End Using
            End Using
            If isXlsx Then ReadAutoFilters(Filename, wb)
            Open_.Add(wb)
            Return wb
        End Function

        ' Each sheet part of the package may carry <autoFilter ref="A1:D10"/>.
        Private Sub ReadAutoFilters(Filename As String, wb As Workbook)
            Dim ns As XNamespace = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
            Dim r As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            Using zip = ZipFile.OpenRead(Filename)
                Dim rels = XDocument.Load(zip.GetEntry("xl/_rels/workbook.xml.rels").Open()).Root.Elements()
                For Each s In XDocument.Load(zip.GetEntry("xl/workbook.xml").Open()).Descendants(ns + "sheet")
                    Dim target As String = rels.First(Function(x) x.Attribute("Id").Value = s.Attribute(r + "id").Value).Attribute("Target").Value
                    Dim part = zip.GetEntry(If(target.StartsWith("/"), target.Substring(1), "xl/" & target))
                    Dim filter = If(part Is Nothing, Nothing, XDocument.Load(part.Open()).Root.Element(ns + "autoFilter"))
                    Dim ws As Worksheet = wb.Worksheets(s.Attribute("name").Value)
                    If filter IsNot Nothing AndAlso ws IsNot Nothing Then
                        Dim refs = filter.Attribute("ref").Value.Split(":"c)
                        ws.AutoFilter = New AutoFilter With {.Range = ws.Range(refs(0), refs(refs.Length - 1))}
                    End If
                Next
            End Using
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly m_Workbooks As Workbooks
        Public ReadOnly Property Worksheets As New Sheets

        Friend Sub New(workbooks As Workbooks)
            m_Workbooks = workbooks
        End Sub

        ''' <summary>
        ''' Close takes no SaveChanges argument here and writes nothing back to the file, while
        ''' Excel's Close can save the workbook.
        ''' </summary>
        Public Sub Close()
            Worksheets.Items.Clear()
            m_Workbooks.Open_.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Friend Items As New List(Of Worksheet)

        ' A sheet by name or by its 1-based number; Nothing when there is none.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                ' Excel raises an error for a sheet name that no sheet has; this stub gives
                ' Nothing instead.
                If TypeOf Index Is String Then Return Items.Find(Function(w) String.Equals(w.Name, Index, StringComparison.OrdinalIgnoreCase))
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class AutoFilter
        Public Property Range As Range
    End Class

    Public Class Worksheet
        Public ReadOnly Property Name As String
        Public Property AutoFilter As AutoFilter
        Friend ReadOnly MaxRows, MaxColumns As Integer
        Friend LastRow As Integer = 1, LastColumn As Integer = 1
        Private ReadOnly m_Rows As New List(Of Object())
        Private ReadOnly m_Hidden As New HashSet(Of Integer)

        Friend Sub New(name As String, maxRows As Integer, maxColumns As Integer)
            Me.Name = name
            Me.MaxRows = maxRows
            Me.MaxColumns = maxColumns
        End Sub

        Friend Sub AddRow(values As Object(), hidden As Boolean)
            m_Rows.Add(values)
            If hidden Then m_Hidden.Add(m_Rows.Count)
            For c As Integer = values.Length To 1 Step -1
                If values(c - 1) IsNot Nothing Then
                    LastRow = m_Rows.Count
                    LastColumn = Math.Max(LastColumn, c)
                    Exit For
                End If
            Next
        End Sub

        Friend Function Cell(row As Integer, column As Integer) As Object
            If row > m_Rows.Count OrElse column > m_Rows(row - 1).Length Then Return Nothing
            Return m_Rows(row - 1)(column - 1)
        End Function

        Friend Function IsHidden(row As Integer) As Boolean
            Return m_Hidden.Contains(row)
        End Function

        Public ReadOnly Property AutoFilterMode As Boolean
            Get
                Return AutoFilter IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns)
            End Get
        End Property

        ' Cell1 and Cell2 are A1-style addresses; Range("A1", "D5") spans both corners.
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                ' Cell1 is read as a single cell address only, so a range string such as "A1:D5"
                ' or "A:A", which Excel accepts as Cell1, fails to convert here.
                Dim a = ParseAddress(CStr(Cell1))
                Dim b = If(Cell2 Is Nothing, a, ParseAddress(CStr(Cell2)))
                Return New Range(Me, Math.Min(a(0), b(0)), Math.Min(a(1), b(1)), Math.Max(a(0), b(0)), Math.Max(a(1), b(1)))
            End Get
        End Property

        Private Shared Function ParseAddress(address As String) As Integer()
            Dim col As Integer = 0, i As Integer = 0
            address = address.Replace("$", "").ToUpperInvariant()
            Do While i < address.Length AndAlso Char.IsLetter(address(i))
                col = col * 26 + AscW(address(i)) - 64
                i += 1
            Loop
            Return {CInt(address.Substring(i)), col}
        End Function

        ' The hidden instance has no window in which a sheet could be shown.
        Public Sub Activate()
        End Sub
    End Class

    Public Class Range
        Private ReadOnly m_Sheet As Worksheet
        Private ReadOnly m_Row1, m_Col1, m_Row2, m_Col2 As Integer
        Private ReadOnly m_Counts As Char ' "R" counts rows, "C" columns, else cells

        Friend Sub New(sheet As Worksheet, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer, Optional counts As Char = " "c)
            m_Sheet = sheet : m_Row1 = row1 : m_Col1 = col1 : m_Row2 = row2 : m_Col2 = col2 : m_Counts = counts
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return m_Row1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return m_Col1
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(m_Sheet, m_Row1, m_Col1, m_Row2, m_Col2, "R"c)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(m_Sheet, m_Row1, m_Col1, m_Row2, m_Col2, "C"c)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Select Case m_Counts
                    Case "R"c : Return m_Row2 - m_Row1 + 1
                    Case "C"c : Return m_Col2 - m_Col1 + 1
                    Case Else : Return (m_Row2 - m_Row1 + 1) * (m_Col2 - m_Col1 + 1)
                End Select
            End Get
        End Property

        ' The cell at RowIndex/ColumnIndex, counted from this range's top left cell (1, 1).
        Default Public ReadOnly Property Item(RowIndex As Object, ColumnIndex As Object) As Object
            Get
                ' ColumnIndex is required here, while Excel also accepts Item with a single index.
                Dim r As Integer = m_Row1 + CInt(RowIndex) - 1, c As Integer = m_Col1 + CInt(ColumnIndex) - 1
                Return New Range(m_Sheet, r, c, r, c)
            End Get
        End Property

        ' One cell gives its value; more cells give a 1-based (row, column) array.
        Public ReadOnly Property Value2 As Object
            Get
                If m_Row1 = m_Row2 AndAlso m_Col1 = m_Col2 Then Return m_Sheet.Cell(m_Row1, m_Col1)
                Dim values = Array.CreateInstance(GetType(Object), {m_Row2 - m_Row1 + 1, m_Col2 - m_Col1 + 1}, {1, 1})
                For r As Integer = m_Row1 To m_Row2
                    For c As Integer = m_Col1 To m_Col2
                        values.SetValue(m_Sheet.Cell(r, c), r - m_Row1 + 1, c - m_Col1 + 1)
                    Next
                Next
                Return values
            End Get
        End Property

        ' True when every row of the range is hidden.
        Public ReadOnly Property Hidden As Object
            Get
                ' Hidden columns are not read from the workbook, so here only the visibility of
                ' the rows counts, while Excel also reports hidden columns.
                For r As Integer = m_Row1 To m_Row2
                    If Not m_Sheet.IsHidden(r) Then Return False
                Next
                Return True
            End Get
        End Property

        ' Only xlCellTypeLastCell is called: the cell at the last used row and last used column.
        Public Function SpecialCells(Type As XlCellType) As Range
            ' Excel's last cell also counts cells that carry only formatting; here LastRow and
            ' LastColumn come from cell values alone, and the Type argument is not looked at.
            Return New Range(m_Sheet, m_Sheet.LastRow, m_Sheet.LastColumn, m_Sheet.LastRow, m_Sheet.LastColumn)
        End Function

        ' Only xlToLeft is called: like Ctrl+Left, to the start of a filled block or to the next
        ' filled cell on the left, else to column A.
        Public Function [End](Direction As XlDirection) As Range
            Dim c As Integer = m_Col1
            If c > 1 AndAlso m_Sheet.Cell(m_Row1, c) IsNot Nothing AndAlso m_Sheet.Cell(m_Row1, c - 1) IsNot Nothing Then
                Do While c > 1 AndAlso m_Sheet.Cell(m_Row1, c - 1) IsNot Nothing
                    c -= 1
                Loop
            Else
                Do
                    c -= 1
                Loop Until c <= 1 OrElse m_Sheet.Cell(m_Row1, c) IsNot Nothing
                c = Math.Max(c, 1)
            End If
            Return New Range(m_Sheet, m_Row1, c, m_Row1, c)
        End Function
    End Class

End Namespace
