' Declares the database access contract that callers use without knowing the implementing class.
' Members expose MySqlConnector connection, adapter and command builder objects alongside helpers
' that take raw SQL strings or table, column and filter names. Results come back as DataSets,
' readers, scalars, lists or dictionaries. Column and filter definitions are returned as
' itemColumnDescription values keyed by string.
Imports MySqlConnector
Imports Winscale_Items

''' <summary>
''' Contract for database access, bound to MySqlConnector types through the connection, adapter and command
''' builder properties.
''' </summary>
Public Interface IDatabase

    ReadOnly Property Connection() As MySqlConnection
    ReadOnly Property DataAdapter() As MySqlDataAdapter
    ''' <summary>
    ''' Unlike Connection and DataAdapter, this property has a setter, so callers may replace the
    ''' builder.
    ''' </summary>
    Property CommandBuilder() As MySqlCommandBuilder

    Function GetAllFieldsAsString(ByVal table As DataTable) As String
    Function getdata(ByVal tablename As String, ByVal FilterString As String) As DataSet
    Function getdataFromField(ByVal tablename As String, ByVal Columnname As String) As DataSet
    Function ExecuteNonQuery(ByVal SqlCommand As String) As Integer
    ''' <summary>
    ''' Returns Object rather than a typed number, so callers must convert the result themselves.
    ''' </summary>
    Function ExecuteNonQueryVar(ByVal SqlCommand As String) As Object
    Function ExecuteScalar(ByVal SqlCommand As String) As Integer
    Function ExecuteScalarString(ByVal sqlCommand As String) As String
    ''' <summary>
    ''' Also typed Object despite its name, so a caller cannot assume a Double without converting
    ''' it.
    ''' </summary>
    Function ExecuteScalarDouble(ByVal SqlCommand As String) As Object
    Function ExecuteReader(ByVal SQLCommand As String) As IDataReader
    ''' <summary>
    ''' Both definition readers key their dictionaries by string, so every key within one result
    ''' must be unique.
    ''' </summary>
    Function ReadColumDefinitionsFromSystemfield(ByVal Tablename As String) As Dictionary(Of String, itemColumnDescription)
    Function ReadFilterDefinitionsFromSystemFields(ByVal Tablename As String) As Dictionary(Of String, itemColumnDescription)
    Function GetListFromTableColumn(ByVal tablename As String, ByVal columnname As String) As List(Of String)
    Function GetFilterListDataFromTableColumn(ByVal tablename As String, ByVal columname As String) As Dictionary(Of String, String)
    Function GetNextFreeIdFromTable(ByVal tablename As String, ByVal IDColumnname As String) As Integer
    Function GetDatasetBySQLString(ByVal SQLString As String) As DataSet
    Function GetHighestID(ByVal Tabelname As String, ByVal Columname As String) As Integer
    Function GetHighestIDwithFilter(ByVal Tabelname As String, ByVal Columname As String, ByVal Filter As String) As Integer
    Function GetActionList() As List(Of String)
    Function GetGrantedActionList(ByVal userGroupGrantMask As String) As List(Of String)
    Function GetPermissionMask(ByVal permission As String) As Integer
    Function GetGroupList() As List(Of String)
    ''' <summary>
    ''' Besides the Integer result, the three ByRef strings hand the user's full name, group text
    ''' and security mask back to the caller.
    ''' </summary>
    Function GetUserPermissions(ByVal username As String, ByVal pwd As String, ByRef UserFullname As String, ByRef UserGroupText As String, ByRef secMask As String) As Integer
    Function GetTopValueFromOneColumn_Integer(ByVal tablename As String, ByVal columnname As String) As Integer
    Sub AddNewEntryInSystemFields(ByVal iSystemFieldRow As itemColumnDescription)
    Sub UpdateSizeInSystemField(ByVal size As Long, ByVal columnname As String, ByVal tablename As String)
    Sub Open()
    ''' <summary>
    ''' Takes the whole DataSet plus a table name, so changes are written back per table.
    ''' </summary>
    Sub writeData(ByVal DS As DataSet, ByVal tablename As String)


End Interface
