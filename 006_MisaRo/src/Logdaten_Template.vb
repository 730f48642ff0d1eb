' Shows log rows in a grid that can be filtered by a date range, a filter text held in labels
' passed to a separate Filter form, and per-column quick-filter boxes. On load, outside the
' designer, columns and quick-filter boxes are generated from either a linked (or alias) table or
' a SQL query. Their text changes are then hooked, and the data is bound through a DataView. Every
' filter change ends in SetNewFilter, which joins the parts with AND into the view's RowFilter.
' The m_initprocess flag stays True until Load finishes, so filtering and column-width saving are
' skipped while the grid is being built.
Imports Winscale_Connect
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Winscale_ControlBuilder
Public Class Logdaten_Template
    Private m_SQLStringForTable As String = ""

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.Category("TemplateControl")>
    <System.ComponentModel.Description("Use ParameterControl as script selection")>
    Public Property SQLStringForTable() As String

        Get
            Return m_SQLStringForTable
        End Get

        Set(ByVal value As String)
            m_SQLStringForTable = value
        End Set

    End Property

    Public m_project As Winscale_Connect.Project  '//die Projekt Instanz

    Public m_DS As DataSet
    ''' <summary>
    ''' True until Load completes; SetNewFilter and the column-width handler do nothing while it is
    ''' set, so width changes caused by column generation are not written back.
    ''' </summary>
    Private m_initprocess As Boolean = True
    ''' <summary>
    ''' Replaced by AddDatabinding on every rebind, which drops any RowFilter, so each rebind is
    ''' followed by SetNewFilter.
    ''' </summary>
    Public m_DataView As New DataView

    ''' <summary>
    ''' When longer than one character it takes the place of LinkedTable for column generation and
    ''' width storage; the filter dialog uses it as soon as it is non-empty.
    ''' </summary>
    Private m_aliasTableName As String = ""

    <System.ComponentModel.Browsable(True)>
    <System.ComponentModel.Category("TemplateControl")>
    <System.ComponentModel.Description("Use ParameterControl as script selection")>
    Public Property aliasTableName() As String

        Get
            Return m_aliasTableName
        End Get

        Set(ByVal value As String)
            m_aliasTableName = value
        End Set

    End Property
    Private m_linkedTable As String = ""

    Public Property LinkedTable() As String
        Get
            Return m_linkedTable
        End Get
        Set(ByVal value As String)
            m_linkedTable = value
        End Set
    End Property

    ''' <summary>
    ''' When non-empty, the grid is built and filled from this query instead of from LinkedTable.
    ''' </summary>
    Private m_SqlString As String = ""

    Public Property SqlString() As String
        Get
            Return m_SqlString
        End Get
        Set(ByVal value As String)
            m_SqlString = value
        End Set
    End Property
    Private m_FilterFromForm As String = ""  '//--> all Information, or zugewiesen Information
    Public m_log As DBlog = Nothing
    Private m_quickbarFilter As String = ""
    Public Property QuickBarFilter() As String
        Get
            Return m_quickbarFilter
        End Get
        Set(ByVal value As String)
            m_quickbarFilter = value
            ' Setting the property, even to its current value, reapplies the whole filter.
            SetNewFilter()
        End Set
    End Property
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Public Sub New(ByVal iProject As Winscale_Connect.Project)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iProject
    End Sub

    Private Sub InitControls()
        '//Bei einer bereits zugewiesenen Tabelle lösche alle Dynamischen Controls und baue es Neu auf

        Dim iDControls As DynamicControls = New DynamicControls(m_project)

        If SqlString = "" Then
            If aliasTableName.Length > 1 Then
                iDControls.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_aliasTableName, m_FilterButtonPanel)
            Else
                iDControls.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_FilterButtonPanel)
            End If

        Else
            If aliasTableName.Length > 1 Then
                iDControls.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_aliasTableName, m_FilterButtonPanel)
            Else
                ' Without an alias, LinkedTable is passed in the alias position for the query's
                ' columns.
                iDControls.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_linkedTable, m_FilterButtonPanel)
            End If

        End If


        Dim ctl As Control

        ' The loop runs after column generation, so it hooks whatever "_F_" controls the panel
        ' holds at that point.
        For Each ctl In m_FilterButtonPanel.Controls
            If ctl.Name.Contains("_F_") Then
                AddHandler ctl.TextChanged, AddressOf FiltersearchBar_TextChanged
            End If
        Next

        AddDatabinding()
    End Sub

    Private Sub AddDatabinding()
        ' Table mode looks the table up by LinkedTable's name in the returned DataSet; query mode
        ' takes the first table.
        If SqlString = "" Then
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            m_DataView = New DataView(m_DS.Tables(m_linkedTable))
        Else
            m_DS = m_project.Database.GetDatasetBySQLString(SqlString)
            m_DataView = New DataView(m_DS.Tables(0))
        End If


        ' Binding runs from InitControls while m_initprocess is still True, so the filter is
        ' applied only afterwards, by Load.
        m_DataGrid.DataSource = m_DataView
    End Sub

    ''' <summary>
    ''' Rebuilds the quick filter from every non-empty "_F_" box; the column name is the control
    ''' name minus its last four characters, so a box named MENGE_F_i filters column MENGE.
    ''' </summary>
    Private Sub FiltersearchBar_TextChanged(sender As Object, e As EventArgs)
        m_quickbarFilter = ""
        Dim ctl As Control

        For Each ctl In m_FilterButtonPanel.Controls
            If ctl.Name.Contains("_F_") Then
                If ctl.Text.Length > 0 Then
                    ' Any earlier term is longer than two characters, so AND is added only between
                    ' terms.
                    If m_quickbarFilter.Length > 2 Then
                        m_quickbarFilter = m_quickbarFilter + " AND "
                    End If

                    ' For "_F_i" boxes the column is converted to text so Like can prefix-match
                    ' it; typing 12 gives convert(MENGE, 'System.String') Like '12%'. Single
                    ' quotes are doubled so typed apostrophes stay inside the literal.
                    If ctl.Name.Contains("_F_i") Then
                        m_quickbarFilter = m_quickbarFilter + "convert(" + Mid(ctl.Name, 1, ctl.Name.Length - 4) + ", " + "'System.String') " + "Like " + "'" + ctl.Text.Replace("'", "''") + "%'"
                    Else
                        m_quickbarFilter = m_quickbarFilter + Mid(ctl.Name, 1, ctl.Name.Length - 4) + " Like " + "'" + ctl.Text.Replace("'", "''") + "%'"
                    End If
                End If
            End If
        Next

        ' Assigning through the property rather than the field is what triggers SetNewFilter.
        QuickBarFilter = m_quickbarFilter


    End Sub

    Private Sub Logdaten_Template_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '//Sonstige Einstellungen
        If Not DesignMode Then
            '//Wird nicht im Design Mode ausgeführt, da sonst alle Buttons und Filter zum Layout hinzugefügt werden
            InitControls()
        End If

        ' Cleared only after InitControls, so the first filter comes from the SetNewFilter call
        ' below rather than during binding.
        m_initprocess = False

        setFormating()
        SetNewFilter()

    End Sub
    Private Sub setFormating()

    End Sub

    ''' <summary>
    ''' Overridable; detaches the grid before rebinding, then reapplies the filter, which a fresh
    ''' DataView does not keep.
    ''' </summary>
    Public Overridable Sub refreshGrid()
        m_DS = New DataSet
        m_DataGrid.DataSource = Nothing


        AddDatabinding()
        SetNewFilter()

    End Sub

    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If m_initprocess = False Then
            ' The width is stored under the alias when it is longer than one character, otherwise
            ' under LinkedTable, the same choice used when generating the columns.
            m_project.Database.UpdateSizeInSystemField(CLng(e.Column.Width), e.Column.Name, IIf(m_aliasTableName.Length > 1, m_aliasTableName, m_linkedTable))
        End If
    End Sub

    ''' <summary>
    ''' Both branches reapply the filter; only the reset button's image differs, showing whether
    ''' filter text is present.
    ''' </summary>
    Private Sub m_FilterStr_TextChanged(sender As System.Object, e As System.EventArgs) Handles m_FilterStr.TextChanged
        If m_FilterStr.Text = "" Then
            m_btnResetFilter.ImageKey = "Filter.bmp"
            SetNewFilter()
        Else
            m_btnResetFilter.ImageKey = "FilterAktiv.bmp"
            SetNewFilter()
        End If
        SetCalcualation()
    End Sub

    Private Sub m_btnClose_Click(sender As System.Object, e As System.EventArgs) Handles m_btnClose.Click
        Me.Hide()
    End Sub

    Private Sub SetCalcualation()

    End Sub

    ''' <summary>
    ''' DBNull and the empty string give 0; anything else goes through Val, which reads the leading
    ''' number, so "12 kg" gives 12.
    ''' </summary>
    Private Function checkNull(ByVal value As Object) As Double
        If value Is DBNull.Value Then
            Return 0
        ElseIf value Is "" Then
            Return 0
        Else
            Return Val(value)
        End If
    End Function

    ''' <summary>
    ''' Joins the date range, the system filter text when m_FilterStr shows text, and the quick
    ''' filter with AND; with a quick filter NAME Like 'A%' the RowFilter becomes the LOGDATUM range
    ''' AND NAME Like 'A%'.
    ''' </summary>
    Public Sub SetNewFilter()
        Dim iFilterstr As String = ""

        If m_initprocess = False Then
            iFilterstr = BuildFilterString()
            If m_FilterStr.Text <> "" Then
                iFilterstr = iFilterstr + " AND " + m_FilterBoxForSystem.Text
            End If

            If iFilterstr.Length > 1 Then
                If m_quickbarFilter.Length = 0 Then
                    m_DataView.RowFilter = iFilterstr
                Else
                    m_DataView.RowFilter = iFilterstr + " AND " + m_quickbarFilter
                End If
            Else
                ' Only the quick filter remains when the built string is shorter than two
                ' characters; an empty quick filter then clears the RowFilter.
                m_DataView.RowFilter = m_quickbarFilter
            End If

            SetCalcualation()
        End If
    End Sub

    ''' <summary>
    ''' The start day is included and the upper bound is the day after m_datum_bis, so every time on
    ''' the end day passes; for an end date on a month's last day, AddDays(1) rolls into the next
    ''' month. Parts are not zero-padded, so month three is written as 3.
    ''' </summary>
    Private Function BuildFilterString() As String
        Dim myFilterstr As String = ""

        If myFilterstr = "" Then
            '//Kein Neuer Filter hinzugefügt

            myFilterstr = "LOGDATUM >= '" + m_datum_von.Value.Year.ToString + "-" + m_datum_von.Value.Month.ToString + "-" + m_datum_von.Value.Day.ToString + "' AND " + "LOGDATUM < '" + m_datum_bis.Value.AddDays(1).Year.ToString + "-" + m_datum_bis.Value.AddDays(1).Month.ToString + "-" + m_datum_bis.Value.AddDays(1).Day.ToString + "'"
        Else
            '//Dieser Filter wird mit And anghangen
            myFilterstr = myFilterstr + " AND LOGDATUM >= '" + m_datum_von.Value.Year.ToString + "-" + m_datum_von.Value.Month.ToString + "-" + m_datum_von.Value.Day.ToString + "' AND " + "LOGDATUM <= '" + m_datum_bis.Value.Year.ToString + "-" + m_datum_bis.Value.Month.ToString + "-" + m_datum_bis.Value.Day.ToString + "'"
        End If

        Return myFilterstr

    End Function

    ''' <summary>
    ''' These four handlers only reapply the combined filter.
    ''' </summary>
    Private Sub m_select_Erzeuger_TextChanged(sender As System.Object, e As System.EventArgs)
        SetNewFilter()

    End Sub

    Private Sub m_select_Transportgut_TextChanged(sender As System.Object, e As System.EventArgs)
        SetNewFilter()
    End Sub

    Private Sub m_select_Spediteur_TextChanged(sender As System.Object, e As System.EventArgs)
        SetNewFilter()

    End Sub

    Private Sub m_select_Entsorger_TextChanged(sender As System.Object, e As System.EventArgs)
        SetNewFilter()

    End Sub

    ''' <summary>
    ''' Changing either date rebuilds the LOGDATUM range.
    ''' </summary>
    Private Sub m_datum_von_ValueChanged(sender As System.Object, e As System.EventArgs) Handles m_datum_von.ValueChanged
        SetNewFilter()
    End Sub
    Private Sub m_datum_bis_ValueChanged(sender As System.Object, e As System.EventArgs) Handles m_datum_bis.ValueChanged
        SetNewFilter()
    End Sub
    Private Sub m_btnCallPrintOptions_Click(sender As System.Object, e As System.EventArgs) Handles m_btnCallPrintOptions.Click
        OpenPrintDialog()

    End Sub

    ''' <summary>
    ''' Empty here; overridable so a derived control can supply printing.
    ''' </summary>
    Public Overridable Sub OpenPrintDialog()

    End Sub

    ''' <summary>
    ''' Rebinding creates a new DataView without a RowFilter, so the filter has to be applied again.
    ''' </summary>
    Private Sub m_refresh_Click(sender As System.Object, e As System.EventArgs) Handles m_refresh.Click
        AddDatabinding()
        SetNewFilter()
    End Sub

    ''' <summary>
    ''' Opens the Filter form without blocking, handing it both labels and the table name; text
    ''' changes on m_FilterStr drive the reset image and filter refresh.
    ''' </summary>
    Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal tableName As String, ByVal iproject As Project, ByVal FilterBoxForSystem As Label)

        Dim filterform As New Filter(Filterbox, tableName, iproject, FilterBoxForSystem)
        filterform.Show()

    End Sub

    Private Sub m_btnOpenFilterDialog_Click(sender As System.Object, e As System.EventArgs) Handles m_btnOpenFilterDialog.Click
        ' Here any non-empty alias wins, while column generation requires more than one character.
        If m_aliasTableName.Length > 0 Then
            OpenFilterDialog(m_FilterStr, m_aliasTableName, m_project, m_FilterBoxForSystem)
        Else
            OpenFilterDialog(m_FilterStr, m_linkedTable, m_project, m_FilterBoxForSystem)
        End If

    End Sub


    ''' <summary>
    ''' Clearing the label raises its TextChanged handler, which resets the image and the filter.
    ''' </summary>
    Private Sub m_btnResetFilter_Click(sender As System.Object, e As System.EventArgs) Handles m_btnResetFilter.Click
        m_FilterStr.Text = ""
    End Sub

    Private Sub m_quickfilterDelete_Click(sender As System.Object, e As System.EventArgs) Handles m_quickfilterDelete.Click
        Dim ctl As Control

        For Each ctl In m_FilterButtonPanel.Controls
            ' Clearing the "_F_" boxes raises TextChanged on each once; the assignment
            ' below applies the final empty state once more.
            If ctl.Name.Contains("_F_") Then
                ctl.Text = ""
            End If
        Next

        QuickBarFilter = ""

    End Sub

    Private Sub m_searchPic_Click(sender As Object, e As EventArgs) Handles m_searchPic.Click

    End Sub


End Class
