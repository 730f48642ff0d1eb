' A form that lists the rows of a database table or of a SQL query in a grid, lets the user delete
' the selected row, and hands the ID_GUID of a picked row back to the project. On Load,
' InitControls has the dynamic control builder create the grid columns and filter buttons, then
' calls AddDatabinding to fill m_DS and bind a DataView to the grid. The refresh button repeats
' only the binding step. An empty SqlString selects table mode and any other value selects query
' mode.
Imports Winscale_Items
Imports Winscale_Connect
Public Class Hofliste
    Inherits MisaRo.BackgroundForm


    Private m_linkedTable As String = ""
    Private m_SqlString As String = ""
    Public m_project As Project
    Public m_DS As DataSet
    ''' <summary>
    ''' Stays True until Hofliste_Load has finished, so column widths set while the grid is being
    ''' built are not written back.
    ''' </summary>
    Private m_initprocess As Boolean = True
    Public m_DataView As DataView = New DataView
    Private m_addFilterSecurityString As String = ""

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = Nothing
    End Sub

    ''' <summary>
    ''' AddDatabinding dereferences m_project.Database, so outside design mode the form needs a
    ''' project from this constructor.
    ''' </summary>
    Public Sub New(ByVal iProject As Project)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iProject
    End Sub

    <System.ComponentModel.Category("TemplateControl"), _
    System.ComponentModel.Description("Use ParameterControl as script selection"), _
    System.ComponentModel.Browsable(True)> _
    Public Property LinkedTable() As String
        Get
            Return m_linkedTable
        End Get
        Set(ByVal value As String)
            m_linkedTable = value
        End Set
    End Property

    Public Property SqlString() As String
        Get
            Return m_SqlString
        End Get
        Set(ByVal value As String)
            m_SqlString = value
        End Set
    End Property
    Private m_aliasTableName As String = ""
    Public Property aliasTableName() As String
        Get
            Return m_aliasTableName
        End Get
        Set(ByVal value As String)
            m_aliasTableName = value
        End Set
    End Property

    Private Sub InitControls()

        Dim DynControls As New Winscale_ControlBuilder.DynamicControls(m_project)

        If SqlString = "" Then
            'Grid anzeigen für ganze Tabellen
            ' kein Sql übergeben

            If aliasTableName.Length > 1 Then
                DynControls.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_aliasTableName, m_FilterButtonPanel)
            Else
                DynControls.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_FilterButtonPanel)
            End If

        Else
            'sql string
            If aliasTableName.Length > 1 Then
                DynControls.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_aliasTableName, m_FilterButtonPanel)
            Else
                DynControls.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_linkedTable, m_FilterButtonPanel)
            End If
        End If

        AddDatabinding()


    End Sub
    ''' <summary>
    ''' Each call reloads from the database and replaces both m_DS and m_DataView before rebinding
    ''' the grid.
    ''' </summary>
    Private Sub AddDatabinding()

        If SqlString = "" Then
            ' Table mode looks up the result table by the m_linkedTable name, so getdata must
            ' return a table with exactly that name.
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            m_DataView = New DataView(m_DS.Tables(m_linkedTable))
        Else
            'Sql query
            m_DS = m_project.Database.GetDatasetBySQLString(SqlString)
            ' tabelle umsetzen
            m_DataView = New DataView(m_DS.Tables(0))
        End If
        m_DataGrid.DataSource = m_DataView


    End Sub
    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If Not m_initprocess Then
            ' The width is stored under the column name and m_aliasTableName, which is "" when no
            ' alias was set.
            m_project.Database.UpdateSizeInSystemField(e.Column.Width, e.Column.Name, m_aliasTableName)
        End If
    End Sub


    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Close()
    End Sub

    Private Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_refresh.Click
        AddDatabinding()
    End Sub

    Private Sub Hofliste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then

            InitControls()
        End If
        ' This is also cleared in design mode, where InitControls is skipped.
        m_initprocess = False
    End Sub

    Private Sub m_deleteRowEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_deleteRowEntry.Click
        ' Only the first selected row is deleted.
        If m_DataGrid.SelectedRows.Count > 0 Then
            Dim ergebnis As MsgBoxResult = MsgBox("Ausgewählten Datensatz löschen ?", MsgBoxStyle.YesNo, "Löschbestätigung")
            If ergebnis = MsgBoxResult.Yes Then
                ' With ReadOnly set and AllowUserToDeleteRows off, this is the only delete path.
                ' Removing the bound row marks it deleted in m_DS, so the removal must come before
                ' writeData.
                ' (Mono's grid does not pass the removal of a bound row on; the row is deleted in the view.)
                CType(m_DataGrid.SelectedRows(0).DataBoundItem, DataRowView).Delete()
                ' The whole m_DS is written back under LinkedTable, in query mode as well.
                m_project.Database.writeData(m_DS, LinkedTable)
            End If
            ' The refresh also runs when the user answers No.
            m_DataGrid.Refresh()
        End If
    End Sub

    Private Sub m_DataGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_DataGrid.CellDoubleClick
        If m_DataGrid.SelectedRows.Count > 0 Then
            ' The grid must have a column named ID_GUID; a DBNull cell yields an empty string.
            m_project.SaveGuid = m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString
            ' Closes after a pick, as the close button does.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the double-click; with no row selected, the form stays open and SaveGuid
    ''' keeps its old value.
    ''' </summary>
    Private Sub btn_bestaetigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_bestaetigen.Click
        If m_DataGrid.SelectedRows.Count > 0 Then
            m_project.SaveGuid = m_DataGrid.SelectedRows(0).Cells("ID_GUID").Value.ToString

            Me.Close()
        End If
    End Sub
End Class
