Imports System.Text
Imports MySqlConnector
Imports Winscale_Utils
Imports Winscale_Items


''' <summary>
''' base class for database this class will implement all common tasks of the database which can be used for the different database types
''' </summary>
''' <remarks></remarks>
Public MustInherit Class DatabaseBase
    Implements IDatabase


#Region "Properties"
    Private m_PermissionList As Dictionary(Of String, Integer)

    ''' <summary>
    ''' The Connection object for the Database connection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property Connection() As MySqlConnection Implements IDatabase.Connection
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The DataAdapter object for the Database connection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property DataAdapter() As MySqlDataAdapter Implements IDatabase.DataAdapter
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' The CommandBuilder is only filled with a select command which is not containing every column of the table
    ''' so the result of the statement will be decision, if the dataset can be updated or not. 
    ''' For the update of a dataset this statement should select all columns of the table.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property CommandBuilder() As MySqlCommandBuilder Implements IDatabase.CommandBuilder
        Get
            Return Nothing
        End Get
        Set(ByVal value As MySqlCommandBuilder)

        End Set
    End Property

#End Region

    ''' <summary>
    ''' Doubles the single quotes of a value which is placed inside a string literal of a sql statement.
    ''' </summary>
    ''' <param name="value">The value.</param>
    ''' <returns>The value as text with escaped quotes.</returns>
    ''' <remarks></remarks>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' create a string of columnames concatenated by comma from a table
    ''' </summary>
    ''' <param name="table"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetAllFieldsAsString(ByVal table As DataTable) As String Implements IDatabase.GetAllFieldsAsString
        Dim sb As StringBuilder = New StringBuilder()
        Dim col As DataColumn

        For Each col In table.Columns
            If sb.Length > 0 Then sb.Append(",")
            sb.Append(col.ColumnName)
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Gets the data of a dataset by the table name.
    ''' </summary>
    ''' <param name="tablename">The tablename.</param>
    ''' <param name="FilterString">The filter condition.</param>
    ''' <returns>Dataset with table content</returns>
    ''' <remarks></remarks>
    Public Function getdata(ByVal tablename As String, ByVal FilterString As String) As DataSet Implements IDatabase.getdata
        Dim OldCommand = New MySqlCommand()
        Dim DSTemp = New DataSet()
        Dim Result As DataSet = Nothing

        OldCommand.Connection = Connection
        Dim temp = FilterString.ToLower
        If temp.Contains("where") = True Then
        Else
            If FilterString <> "" Then
                FilterString = " WHERE " & FilterString
            End If

        End If

        OldCommand.CommandText = (String.Format("Select * from {0} {1}", tablename, FilterString))

        DataAdapter.SelectCommand = OldCommand

        DataAdapter.Fill(DSTemp, tablename)
        Result = DSTemp
        Return Result

    End Function

    ''' <summary>
    ''' Gets the data of a dataset by the table name.
    ''' </summary>
    ''' <param name="tablename">The tablename.</param>
    ''' <param name="Columnname">The Columnname.</param>
    ''' <returns>Dataset with table content</returns>
    ''' <remarks></remarks>
    Public Function getdataFromField(ByVal tablename As String, ByVal Columnname As String) As DataSet Implements IDatabase.getdataFromField
        Dim OldCommand = New MySqlCommand()
        Dim DSTemp = New DataSet()
        Dim Result As DataSet = Nothing

        OldCommand.Connection = Connection
        OldCommand.CommandText = String.Format("Select {0} from {1}", Columnname, tablename)

        DataAdapter.SelectCommand = OldCommand

        DataAdapter.Fill(DSTemp, tablename)
        Result = DSTemp
        Return Result

    End Function

    ''' <summary>
    ''' writes the data of the dataset back to the table
    ''' </summary>
    ''' <param name="DS"></param>
    ''' <param name="tablename"></param>
    ''' <remarks></remarks>
    Public Sub writeData(ByVal DS As DataSet, ByVal tablename As String) Implements IDatabase.writeData
        ' GetDatasetBySQLString names its one table "0"; it is written back under the table name.
        If DS.Tables(tablename) Is Nothing AndAlso DS.Tables.Contains("0") Then DS.Tables("0").TableName = tablename
        Dim Columnames As String = GetAllFieldsAsString(DS.Tables(tablename))
        Dim OldCommand As New MySqlCommand

        OldCommand.Connection = Connection
        OldCommand.CommandText = String.Format("Select {0} from {1}", Columnames, tablename)

        DataAdapter.SelectCommand = OldCommand

        ' The builder of an earlier write would still build the commands for its own table.
        If CommandBuilder IsNot Nothing Then CommandBuilder.DataAdapter = Nothing
        CommandBuilder = New MySqlCommandBuilder(DataAdapter)
        CommandBuilder.QuotePrefix = "["
        CommandBuilder.QuoteSuffix = "]"
        CommandBuilder.GetUpdateCommand()
        DataAdapter.Update(DS, tablename)


    End Sub

#Region "System_Fields"
    ''' <summary>
    ''' Adds a entry in the system_fields table.
    ''' </summary>
    ''' <param name="iSystemFieldRow">Column info.</param>
    ''' <remarks></remarks>
    Public Sub AddNewEntryInSystemFields(ByVal iSystemFieldRow As itemColumnDescription) Implements IDatabase.AddNewEntryInSystemFields

        Dim sqlBuilder As String = ""

        Dim TEMPLATE = "INSERT INTO SYSTEM_FIELDS (TABLENAME, NAME, TYPE, HEADER, SIZE, DATABIND, ISVISIBLE, ISREADONLY, ISLINKEDWITHTABLE, ISLINKEDWITHCOLUMN, SORTORDER, SHOWINFILTER, FILTERTABLE, FILTERCOLUMN, FILTERTYPE, ID_GUID) VALUES ('{0}','{1}','{2}','{3}',{4},'{5}','{6}','{7}','{8}','{9}', {10}, 'N','','','','{11}')"

        sqlBuilder = String.Format(TEMPLATE, SqlText(iSystemFieldRow.TableName), SqlText(iSystemFieldRow.Name), SqlText(iSystemFieldRow.Type), SqlText(iSystemFieldRow.Header), iSystemFieldRow.Size, SqlText(iSystemFieldRow.DataBind), SqlText(iSystemFieldRow.IsVisible), SqlText(iSystemFieldRow.IsReadonly), SqlText(iSystemFieldRow.IsLinkedWithTable), SqlText(iSystemFieldRow.IsLinkedWithColumn), iSystemFieldRow.SortOrder, Guid.NewGuid)
        ExecuteNonQuery(sqlBuilder)
    End Sub

    ''' <summary>
    ''' Updates Size in the system_fields table.
    ''' </summary>
    ''' <param name="size">The new size of the field.</param>
    ''' <param name="columnname">The columnname.</param>
    ''' <param name="tablename">The tablename.</param>
    ''' <remarks></remarks>
    Public Sub UpdateSizeInSystemField(ByVal size As Long, ByVal columnname As String, ByVal tablename As String) Implements IDatabase.UpdateSizeInSystemField
        Dim sqlBuilder As String = ""

        Dim TEMPLATE = "UPDATE SYSTEM_FIELDS SET SIZE = {0} WHERE ((NAME = '{1}') AND (TABLENAME = '{2}'))"

        sqlBuilder = String.Format(TEMPLATE, size, SqlText(columnname), SqlText(tablename))
        ExecuteNonQuery(sqlBuilder)
    End Sub

    ' Read column definitions from database table
    ''' <summary>
    ''' Reads the Columdefinitions from the systemfields table.
    ''' </summary>
    ''' <param name="Tablename">The tablename.</param>
    ''' <returns>Dictionary of columnname and description object.</returns>
    ''' <remarks></remarks>
    Public Function ReadColumDefinitionsFromSystemfield(ByVal Tablename As String) As Dictionary(Of String, itemColumnDescription) Implements IDatabase.ReadColumDefinitionsFromSystemfield
        Dim datareader As IDataReader = Nothing
        Dim itemcolumndescription As New itemColumnDescription()
        Dim List As New Dictionary(Of String, itemColumnDescription)


        datareader = ExecuteReader(String.Format("SELECT * FROM SYSTEM_FIELDS WHERE TABLENAME = '{0}' ORDER BY SORTORDER", SqlText(Tablename)))
        While datareader.Read()
            itemcolumndescription.TableName = CStr(datareader("TABLENAME"))
            itemcolumndescription.Name = CStr(datareader("NAME"))
            itemcolumndescription.Type = CStr(datareader("TYPE"))
            itemcolumndescription.Header = CStr(datareader("HEADER"))
            itemcolumndescription.Size = CLng(datareader("SIZE"))
            itemcolumndescription.DataBind = CStr(datareader("DATABIND"))
            itemcolumndescription.IsVisible = CChar(datareader("ISVISIBLE"))
            itemcolumndescription.IsReadonly = CChar(datareader("ISREADONLY"))
            itemcolumndescription.IsLinkedWithTable = CStr(datareader("ISLINKEDWITHTABLE"))
            itemcolumndescription.IsLinkedWithColumn = CStr(datareader("ISLINKEDWITHCOLUMN"))
            itemcolumndescription.SortOrder = CLng(datareader("SORTORDER"))
            itemcolumndescription.IsFilterElement = CChar(datareader("SHOWINFILTER"))
            itemcolumndescription.FilterColumn = CStr(datareader("FILTERCOLUMN"))
            itemcolumndescription.FilterTable = CStr(datareader("FILTERTABLE"))
            itemcolumndescription.FilterType = CStr(datareader("FILTERTYPE"))
            itemcolumndescription.ID_Guid = CStr(datareader("ID_GUID"))
            List.Add(itemcolumndescription.Name, itemcolumndescription)
            itemcolumndescription = New itemColumnDescription
        End While
        datareader.Close()
        datareader = Nothing
        Return List

    End Function

    ''' <summary>
    ''' Reads the Filter items from the systemfields table.
    ''' </summary>
    ''' <param name="Tablename">The tablename.</param>
    ''' <returns>List of filter items</returns>
    ''' <remarks></remarks>
    Public Function ReadFilterDefinitionsFromSystemFields(ByVal Tablename As String) As Dictionary(Of String, itemColumnDescription) Implements IDatabase.ReadFilterDefinitionsFromSystemFields
        Dim datareader As IDataReader = Nothing
        ' Read data 
        Dim itemcolumndescription As New itemColumnDescription()
        Dim List As New Dictionary(Of String, itemColumnDescription)

        datareader = ExecuteReader(String.Format("SELECT * FROM SYSTEM_FIELDS WHERE TABLENAME = '{0}' ORDER BY SORTORDER", SqlText(Tablename)))
        While datareader.Read()
            If datareader("ISVISIBLE") = "Y" And datareader("SHOWINFILTER") = "Y" Then
                itemcolumndescription = New itemColumnDescription
                itemcolumndescription.TableName = CStr(datareader("TABLENAME"))
                itemcolumndescription.Name = CStr(datareader("NAME"))
                itemcolumndescription.Type = CStr(datareader("TYPE"))
                itemcolumndescription.Header = CStr(datareader("HEADER"))
                itemcolumndescription.Size = CLng(datareader("SIZE"))
                itemcolumndescription.DataBind = CStr(datareader("DATABIND"))
                itemcolumndescription.IsVisible = CChar(datareader("ISVISIBLE"))
                itemcolumndescription.IsReadonly = CChar(datareader("ISREADONLY"))
                itemcolumndescription.IsLinkedWithTable = CStr(datareader("ISLINKEDWITHTABLE"))
                itemcolumndescription.IsLinkedWithColumn = CStr(datareader("ISLINKEDWITHCOLUMN"))
                itemcolumndescription.SortOrder = CLng(datareader("SORTORDER"))
                itemcolumndescription.IsFilterElement = CChar(datareader("SHOWINFILTER"))
                itemcolumndescription.FilterColumn = CStr(datareader("FILTERCOLUMN"))
                itemcolumndescription.FilterTable = CStr(datareader("FILTERTABLE"))
                itemcolumndescription.FilterType = CStr(datareader("FILTERTYPE"))
                itemcolumndescription.ID_Guid = CStr(datareader("ID_GUID"))
                List.Add(itemcolumndescription.Name, itemcolumndescription)

            End If
        End While
        datareader.Close()
        datareader = Nothing
        Return List
    End Function
#End Region

#Region "ExecuteStatements"

    ''' <summary>
    ''' Executes Non querys like insert update and delete.
    ''' </summary>
    ''' <param name="SqlCommand">The sql command.</param>
    ''' <returns>The number of affected rows.</returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQuery(ByVal SqlCommand As String) As Integer Implements IDatabase.ExecuteNonQuery
        Using command As MySqlCommand = Connection.CreateCommand()
            command.CommandText = SqlCommand
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Executes Non querys like insert update and delete with variable return.
    ''' </summary>
    ''' <param name="SqlCommand">The sql command.</param>
    ''' <returns>The number of affected rows as object.</returns>
    ''' <remarks></remarks>
    Public Function ExecuteNonQueryVar(ByVal SqlCommand As String) As Object Implements IDatabase.ExecuteNonQueryVar

        Using command As MySqlCommand = Connection.CreateCommand()
            command.CommandText = SqlCommand
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Runs a scalar command.
    ''' </summary>
    ''' <param name="SqlCommand">The sql command.</param>
    ''' <returns>scalar integer value of the function.</returns>
    ''' <remarks></remarks>
    Public Function ExecuteScalar(ByVal SqlCommand As String) As Integer Implements IDatabase.ExecuteScalar
        Using command As MySqlCommand = Connection.CreateCommand()
            command.CommandText = SqlCommand
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Runs a scalar command.
    ''' </summary>
    ''' <param name="SqlCommand">The sql command.</param>
    ''' <returns>scalar object value of the function.</returns>
    ''' <remarks></remarks>
    Public Function ExecuteScalarDouble(ByVal SqlCommand As String) As Object Implements IDatabase.ExecuteScalarDouble
        Using command As MySqlCommand = Connection.CreateCommand()
            command.CommandText = SqlCommand
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Runs a scalar command.
    ''' </summary>
    ''' <param name="sqlCommand">The sql command.</param>
    ''' <returns>scalar String value of the function.</returns>
    ''' <remarks></remarks>
    Public Function ExecuteScalarString(ByVal sqlCommand As String) As String Implements IDatabase.ExecuteScalarString
        Using command As MySqlCommand = Connection.CreateCommand()
            command.CommandText = sqlCommand
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Executes the Command via ExecuteReader
    ''' </summary>
    ''' <param name="SQLCommand">sql command string to execute.</param>
    ''' <returns>IDataReader filled with result table</returns>
    ''' <remarks>do not forget to close the reader and set it to nothing ofter finishing the operation.</remarks>
    Public Function ExecuteReader(ByVal SQLCommand As String) As IDataReader Implements IDatabase.ExecuteReader
        Dim myCommand As MySqlCommand
        Dim myReader As MySqlDataReader = Nothing

        ' create the Command
        myCommand = Connection.CreateCommand()
        myCommand.CommandText = SQLCommand
        myReader = myCommand.ExecuteReader()

        Return myReader
    End Function
#End Region

#Region "List&GUI"
    ''' <summary>
    ''' Gets a list of the column entries of a table just used for filter lists and combo boxes
    ''' </summary>
    ''' <param name="tablename">table to read from.</param>
    ''' <param name="columnname">Column of entries.</param>
    ''' <returns>List of entries from table column.</returns>
    ''' <remarks></remarks>
    Public Function GetListFromTableColumn(ByVal tablename As String, ByVal columnname As String) As List(Of String) Implements IDatabase.GetListFromTableColumn
        Dim myReader As MySqlDataReader
        Dim List As New List(Of String)
        Dim Key As String

        myReader = ExecuteReader(String.Format("SELECT {0} FROM {1}", columnname, tablename))

        While myReader.Read()
            Key = CStr(myReader(0))
            List.Add(Key)
        End While

        myReader.Close()

        myReader = Nothing

        Return List

    End Function

    ''' <summary>
    ''' returns the list of items in the table as dictionary of key and data
    ''' </summary>
    ''' <param name="tablename">table to get values from.</param>
    ''' <param name="columname">Column of the table which is shown in the filter list.</param>
    ''' <returns>Dictionary of Filter list of table</returns>
    ''' <remarks></remarks>
    Public Function GetFilterListDataFromTableColumn(ByVal tablename As String, ByVal columname As String) As Dictionary(Of String, String) Implements IDatabase.GetFilterListDataFromTableColumn
        Dim myReader As MySqlDataReader
        Dim List As New Dictionary(Of String, String)
        Dim Key As String

        myReader = ExecuteReader(String.Format("SELECT {0} FROM {1}", columname, tablename))

        While myReader.Read()
            Key = myReader(0).ToString
            If Not List.ContainsKey(Key) Then
                List.Add(Key, Key)
            End If
        End While

        myReader.Close()
        myReader = Nothing

        Return List
    End Function
#End Region

#Region "Get"
    ''' <summary>
    ''' returns the next not used id in the table
    ''' </summary>
    ''' <param name="tablename">The tablename.</param>
    ''' <param name="IDColumnname">The id columnname.</param>
    ''' <returns>The next not used id in the table</returns>
    ''' <remarks></remarks>
    Public Function GetNextFreeIdFromTable(ByVal tablename As String, ByVal IDColumnname As String) As Integer Implements IDatabase.GetNextFreeIdFromTable
        Dim Result As Integer
        Result = ExecuteScalar(String.Format("SELECT {0} FROM {1} ORDER BY {0} DESC LIMIT 1", IDColumnname, tablename))
        Result += 1
        Return Result
    End Function

    ''' <summary>
    ''' runs the sqlcommand and returns the dataset with the results
    ''' </summary>
    ''' <param name="SQLString">sql string to be executed.</param>
    ''' <returns>dataset of the execution of the sql string.</returns>
    ''' <remarks></remarks>
    Public Function GetDatasetBySQLString(ByVal SQLString As String) As DataSet Implements IDatabase.GetDatasetBySQLString
        Dim OldCommand = New MySqlCommand()
        Dim DSTemp = New DataSet()
        Dim Result As DataSet = Nothing

        OldCommand.Connection = Connection
        OldCommand.CommandText = SQLString

        DataAdapter.SelectCommand = OldCommand

        DataAdapter.Fill(DSTemp, 0)
        Result = DSTemp
        Return Result
    End Function

    ''' <summary>
    ''' gets the highest value of of the columnname of the table as integer value.
    ''' </summary>
    ''' <param name="Tabelname">The tabelname.</param>
    ''' <param name="Columname">The columname.</param>
    ''' <returns>highest value of the id column</returns>
    ''' <remarks></remarks>
    Public Function GetHighestID(ByVal Tabelname As String, ByVal Columname As String) As Integer Implements IDatabase.GetHighestID
        Dim Result As Integer = 0
        Result = ExecuteScalar(String.Format("SELECT {0} FROM {1} ORDER BY {0} DESC LIMIT 1", Columname, Tabelname))

        Return Result
    End Function

    ''' <summary>
    ''' gets the highest value of of the columnname of the table as integer value.
    ''' </summary>
    ''' <param name="Tabelname">The tabelname.</param>
    ''' <param name="Columname">The columname.</param>
    ''' <returns>highest value of the id column</returns>
    ''' <remarks></remarks>
    Public Function GetHighestIDwithFilter(ByVal Tabelname As String, ByVal Columname As String, ByVal Filter As String) As Integer Implements IDatabase.GetHighestIDwithFilter
        Dim Result As Integer = 0
        Result = ExecuteScalar(String.Format("SELECT {0} FROM {1} WHERE " + Filter + " ORDER BY {0} DESC LIMIT 1", Columname, Tabelname))

        Return Result
    End Function


#End Region


#Region "PermissionMask"

    ''' <summary>
    ''' Get the granted actions from the actions table.
    ''' </summary>
    ''' <param name="userGroupGrantMask">Bit mask for the grants of the user.</param>
    ''' <returns>list of grants</returns>
    ''' <remarks></remarks>
    Public Function GetGrantedActionList(ByVal userGroupGrantMask As String) As List(Of String) Implements IDatabase.GetGrantedActionList
        Dim datareader As IDataReader = Nothing
        Dim ActionList As New List(Of String)
        datareader = ExecuteReader("SELECT * FROM ACTIONS")
        While datareader.Read()

            If (";" & userGroupGrantMask & ";").Contains(";" & datareader("name") & ";") Then
                ActionList.Add(datareader("Name"))
            End If

        End While
        datareader.Close()

        datareader = Nothing
        Return ActionList
    End Function

    ''' <summary>
    ''' Gets the permission list for the Mask.
    ''' </summary>
    ''' <returns>Returns the permission list of the system.</returns>
    ''' <remarks></remarks>
    Public Function GetActionList() As List(Of String) Implements IDatabase.GetActionList
        Dim datareader As IDataReader = Nothing
        Dim ActionList As New List(Of String)
        Dim Counter As Integer
        If m_PermissionList Is Nothing Then
            m_PermissionList = New Dictionary(Of String, Integer)
        End If
        m_PermissionList.Clear()


        Counter = 0
        datareader = ExecuteReader("SELECT * FROM ACTIONS ORDER BY ID ")

        While datareader.Read()
            Counter += 1
            ActionList.Add(datareader("Name"))
            m_PermissionList.Add(datareader("Name"), Counter)
        End While
        datareader.Close()
        datareader = Nothing
        Return ActionList
    End Function

    ''' <summary>
    ''' Returns the permission for the given permission string.
    ''' </summary>
    ''' <param name="permission">Name of the permission.</param>
    ''' <returns>Returns the mask of the permission.</returns>
    ''' <remarks></remarks>
    Public Function GetPermissionMask(ByVal permission As String) As Integer Implements IDatabase.GetPermissionMask
        Dim res As Integer
        If m_PermissionList Is Nothing Then
            GetActionList()
        End If

        res = m_PermissionList(permission)

        Return CInt(2 ^ res)
    End Function

    ''' <summary>
    ''' Gets the user group list.
    ''' </summary>
    ''' <returns>Returns the list of user groups in the system</returns>
    ''' <remarks></remarks>
    Public Function GetGroupList() As List(Of String) Implements IDatabase.GetGroupList
        Dim datareader As IDataReader = Nothing
        Dim UserGroupList As New List(Of String)
        Dim listItem As String

        Dim Counter = 0
        datareader = ExecuteReader("SELECT * FROM USERGROUPS")

        While datareader.Read()
            Counter += 1
            listItem = datareader("Name")
            UserGroupList.Add(listItem)
        End While
        datareader.Close()
        datareader = Nothing

        Return UserGroupList
    End Function

    ''' <summary>
    ''' Gets the permissions of the user who logs in.
    ''' </summary>
    ''' <param name="username">user login of the program.</param>
    ''' <param name="pwd">Clear password of the user who is logged in.</param>
    ''' <param name="UserFullname">Name and Firstname of the user who is logged in.</param>
    ''' <param name="UserGroupText">Name of group which the user is in.</param>
    ''' <param name="secMask">Users permission mask for the system.</param>
    ''' <returns>0 if valid login 1 if login unknown 2 if login name ok and password wrong.</returns>
    ''' <remarks></remarks>
    Public Function GetUserPermissions(ByVal username As String, ByVal pwd As String, ByRef UserFullname As String, ByRef UserGroupText As String, ByRef secMask As String) As Integer Implements IDatabase.GetUserPermissions
        Dim dbPwd As String

        Dim Count As Integer = 0
        Count = ExecuteScalar(String.Format("SELECT Count(Login) from USERS WHERE Login = '{0}'", SqlText(username)))
        Dim res As Integer = 1
        If Count > 0 Then

            dbPwd = ExecuteScalarString(String.Format("Select password from USERS WHERE Login = '{0}'", SqlText(username)))
            UserGroupText = ExecuteScalarString(String.Format("Select UsergruppeText from USERS WHERE Login = '{0}'", SqlText(username)))

            UserFullname = (ExecuteScalarString(String.Format("Select Nachname from USERS WHERE Login = '{0}'", SqlText(username)))) & ", " + (ExecuteScalarString(String.Format("Select Vorname from USERS WHERE Login = '{0}'", SqlText(username))))
            Dim crp = New crypt()
            If dbPwd = (crp.encryptString(pwd)) Then
                secMask = ExecuteScalarString(String.Format("Select Mask from USERGROUPS WHERE Name = '{0}'", SqlText(UserGroupText)))

                res = 0
            Else
                res = 2
            End If
        Else
            res = 1
        End If

        Return res

    End Function
#End Region

    ''' <summary>
    ''' Returns the top value of the id column of the selected table interpreted as an integer.
    ''' </summary>
    ''' <param name="tablename">The tablename of the table.</param>
    ''' <param name="columnname">The id columnname of the table.</param>
    ''' <returns>highest id in the table</returns>
    ''' <remarks>This will be used to build up the next free id for the table.</remarks>
    Public Function GetTopValueFromOneColumn_Integer(ByVal tablename As String, ByVal columnname As String) As Integer Implements IDatabase.GetTopValueFromOneColumn_Integer
        Return ExecuteScalar(String.Format("SELECT {1} FROM {0} LIMIT 1", tablename, columnname))
    End Function


    ''' <summary>
    ''' Opens the database.
    ''' </summary>
    ''' <remarks></remarks>
    Public MustOverride Sub Open() Implements IDatabase.Open
End Class

''' <summary>
''' Class DatabaseSql implements the database for microsoft server
''' </summary>
''' <remarks></remarks>
Public Class DatabaseSql
    Inherits DatabaseBase

#Region "Variables"
    Private m_dbconnection As New MySqlConnection()
    Private m_DataAdapter As New MySqlDataAdapter()
    Private m_CommandBuilder As New MySqlCommandBuilder()

    Private m_DatabasePath As String

    Private m_Project As Project = Nothing
#End Region

#Region "Properties"

    ''' <summary>
    ''' Gets the Connection object for the Database connection
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property Connection() As MySqlConnection
        Get
            Return m_dbconnection
        End Get
    End Property

    ''' <summary>
    ''' Gets The Data Adapter.
    ''' </summary>
    ''' <value>The DataAdapter object for the database.</value>
    ''' <returns>The Data Adapter</returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property DataAdapter() As MySqlDataAdapter
        Get
            Return m_DataAdapter
        End Get
    End Property

    ''' <summary>
    ''' Gets the Command Builder.
    ''' </summary>
    ''' <value>Gets or sets the Command Builder.</value>
    ''' <returns>the command builder to build commands</returns>
    ''' <remarks></remarks>
    Public Overrides Property CommandBuilder() As MySqlCommandBuilder
        Get
            Return m_CommandBuilder
        End Get
        Set(ByVal value As MySqlCommandBuilder)
            m_CommandBuilder = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Constructor of the database class.
    ''' </summary>
    ''' <param name="project">Project settings object.</param>
    ''' <remarks></remarks>
    Public Sub New(project As Project)
        MyBase.New()
        m_Project = project
    End Sub

    ''' <summary>
    ''' Opens the connection to the database
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Open()
        Try
            m_dbconnection.ConnectionString = m_Project.DatabaseConnection.Connectionstring
            m_dbconnection.Open()

            If m_dbconnection.State = System.Data.ConnectionState.Open Then
                m_Project.ConnectionState = Databasetype.ConnectionType.isConnected
            Else
                m_Project.ConnectionState = Databasetype.ConnectionType.notConnected
            End If

        Catch ex As Exception
            MsgBox("Es konnte keine Verbindung zum SQl Server Hergestellt werden", , "Hinweis")

        End Try
    End Sub

#End Region

End Class
