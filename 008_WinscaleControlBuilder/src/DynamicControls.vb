Imports Winscale_Connect
Imports Winscale_Items

''' <summary>
''' Builds the columns of a template grid from the column definitions in SYSTEM_FIELDS, and the
''' quick-filter boxes above it. The caller binds the data afterwards (DataSource = its DataView).
''' </summary>
Public Class DynamicControls
    Private m_project As Project

    Public Sub New(ByVal iProject As Project)
        m_project = iProject
    End Sub

    Public Sub GenerateColumnsInGrid(ByVal grid As DataGridView, ByVal tableName As String)
        GenerateColumnsInGrid(grid, tableName, tableName, CType(Nothing, Panel))
    End Sub

    Public Sub GenerateColumnsInGrid(ByVal grid As DataGridView, ByVal tableName As String, ByVal aliasTableName As String)
        GenerateColumnsInGrid(grid, tableName, aliasTableName, CType(Nothing, Panel))
    End Sub

    Public Sub GenerateColumnsInGrid(ByVal grid As DataGridView, ByVal tableName As String, ByVal filterPanel As Panel)
        GenerateColumnsInGrid(grid, tableName, tableName, filterPanel)
    End Sub

    ''' <summary>
    ''' Columns for a whole table; the definitions are read under aliasTableName.
    ''' </summary>
    Public Sub GenerateColumnsInGrid(ByVal grid As DataGridView, ByVal tableName As String, ByVal aliasTableName As String, ByVal filterPanel As Panel)
        Dim ds As DataSet = m_project.Database.getdata(tableName, "1 = 0")
        GenerateColumns(grid, ds.Tables(0), aliasTableName, filterPanel)
    End Sub

    Public Sub GenerateColumnsInGridForaQuery(ByVal grid As DataGridView, ByVal sql As String, ByVal tableName As String)
        GenerateColumnsInGridForaQuery(grid, sql, tableName, Nothing)
    End Sub

    ''' <summary>
    ''' Columns for the result of a query; the definitions are read under tableName.
    ''' </summary>
    Public Sub GenerateColumnsInGridForaQuery(ByVal grid As DataGridView, ByVal sql As String, ByVal tableName As String, ByVal filterPanel As Panel)
        Dim ds As DataSet = m_project.Database.GetDatasetBySQLString(sql)
        GenerateColumns(grid, ds.Tables(0), tableName, filterPanel)
    End Sub

    Private Sub GenerateColumns(ByVal grid As DataGridView, ByVal data As DataTable, ByVal key As String, ByVal filterPanel As Panel)
        Dim definitions As Dictionary(Of String, itemColumnDescription) = m_project.Database.ReadColumDefinitionsFromSystemfield(key)
        Dim known As New Dictionary(Of String, itemColumnDescription)(StringComparer.OrdinalIgnoreCase)
        Dim sortOrder As Long = 0
        For Each item As itemColumnDescription In definitions.Values
            known(item.Name) = item
            sortOrder = Math.Max(sortOrder, item.SortOrder)
        Next

        ' A data column without a definition gets one, so that the table shows and the
        ' Systemfields screen can set it up.
        For Each dataColumn As DataColumn In data.Columns
            If Not known.ContainsKey(dataColumn.ColumnName) Then
                Dim item As New itemColumnDescription
                sortOrder += 1
                item.TableName = key
                item.Name = dataColumn.ColumnName
                item.Type = IIf(dataColumn.DataType Is GetType(Boolean), "CheckBox", "TextBox")
                item.Header = dataColumn.ColumnName
                item.Size = 100
                item.DataBind = dataColumn.ColumnName
                item.IsVisible = IIf(dataColumn.ColumnName.ToUpper = "ID_GUID", "N", "Y")
                item.IsReadonly = "N"
                item.IsLinkedWithTable = ""
                item.IsLinkedWithColumn = ""
                item.SortOrder = sortOrder
                m_project.Database.AddNewEntryInSystemFields(item)
                definitions.Add(item.Name, item)
                known(item.Name) = item
            End If
        Next

        grid.AutoGenerateColumns = False
        grid.Columns.Clear()
        Dim x As Integer = 41
        For Each item As itemColumnDescription In definitions.Values
            Dim bind As String = IIf(item.DataBind = "", item.Name, item.DataBind)
            ' Definitions of columns the data does not hold are left out.
            If Not data.Columns.Contains(bind) Then Continue For
            Dim dataColumn As DataColumn = data.Columns(bind)

            Dim column As DataGridViewColumn
            If item.Type = "CheckBox" And dataColumn.DataType Is GetType(Boolean) Then
                column = New DataGridViewCheckBoxColumn
            Else
                column = New DataGridViewTextBoxColumn
            End If
            column.Name = item.Name
            column.DataPropertyName = bind
            column.HeaderText = item.Header
            column.ValueType = dataColumn.DataType
            column.Width = Math.Max(CInt(item.Size), column.MinimumWidth)
            column.Visible = (item.IsVisible = "Y")
            column.ReadOnly = (item.IsReadonly = "Y")
            grid.Columns.Add(column)

            ' Quick-filter box: named <column>_F_<s|i>; the templates strip the 4-character suffix
            ' to get the column and compare "_F_i" columns converted to text.
            If filterPanel IsNot Nothing And column.Visible Then
                Dim box As New TextBox
                box.Name = item.Name & IIf(dataColumn.DataType Is GetType(String), "_F_s", "_F_i")
                box.Location = New Point(x, 4)
                box.Size = New Size(column.Width, 20)
                filterPanel.Controls.Add(box)
                x += column.Width
            End If
        Next
    End Sub
End Class
