' Shows rows from a table or an SQL query in a grid bound to a DataView, and narrows them with a
' row filter built from several inputs. On load, outside design mode, the grid columns and
' quick-filter boxes are generated and the data is bound; only after that is the init flag
' cleared, so filtering and column-width saving start. SetNewFilter combines the select boxes, the
' date range, the dialog's system filter and the quick-bar filter into the DataView's RowFilter,
' then updates the row count and net-weight sum. The input handlers and both refresh paths go
' through it, and every rebinding must call it again because a new DataView starts unfiltered.
Imports Drasania_ControlBuilder
Imports Drasania_Connect

Public Class Statistic_template
    Inherits Background
    Public m_SQLStringForTable As String = ""

    Private m_aliasTableName As String = ""
    Private m_linkedTable As String = ""
    Private m_SqlString As String = ""
    Private m_FilterFromForm As String = ""
    Public m_project As Project
    Public m_DS As DataSet
    Public m_log As DBlog = Nothing
    Private m_quickbarFilter As String = ""


    ''' <summary>
    ''' True until Load has finished. While it is set, SetNewFilter does nothing and column widths
    ''' are not saved, so widths set during column generation are not stored.
    ''' </summary>
    Dim m_initprocess As Boolean = True
    ''' <summary>
    ''' Replaced by a new DataView on each AddDatabinding, which drops its RowFilter until
    ''' SetNewFilter runs again.
    ''' </summary>
    Public m_DataView As New System.Data.DataView

    ''' <summary>
    ''' Leaves m_project unset. Loading outside design mode reads data through m_project, so it must
    ''' be assigned before then; the field is public.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


    End Sub

    Public Sub New(ByVal iProject As Project)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_project = iProject


    End Sub

    <System.ComponentModel.Category("TemplateControl"), System.ComponentModel.BrowsableAttribute(True), System.ComponentModel.Description("Use ParameterControl as script selection")>
    Public Property SQLStringForTable() As String
        Get
            Return m_SQLStringForTable
        End Get
        Set(ByVal value As String)
            m_SQLStringForTable = value
        End Set
    End Property


    ''' <summary>
    ''' When longer than one character, this name is used instead of LinkedTable for column
    ''' generation and for storing column widths.
    ''' </summary>
    <System.ComponentModel.Category("TemplateControl"), System.ComponentModel.BrowsableAttribute(True), System.ComponentModel.Description("Use ParameterControl as script selection")>
    Public Property aliasTableName() As String
        Get
            Return m_aliasTableName
        End Get
        Set(ByVal value As String)
            m_aliasTableName = value
        End Set
    End Property

    Public Property LinkedTable As String
        Get
            Return m_linkedTable
        End Get
        Set(value As String)
            m_linkedTable = value
        End Set
    End Property

    ''' <summary>
    ''' A non-empty value switches the control from table mode to query mode, both when generating
    ''' columns and when loading data.
    ''' </summary>
    Public Property SqlString As String
        Get
            Return m_SqlString
        End Get
        Set(value As String)
            m_SqlString = value
        End Set
    End Property

    Public Property QuickBarFilter As String
        Get
            Return m_quickbarFilter
        End Get
        Set(value As String)
            ' Assigning the property applies the filter at once, but only after loading, because
            ' SetNewFilter checks m_initprocess.
            m_quickbarFilter = value
            SetNewFilter()
        End Set
    End Property

    Private Sub InitControls()


        Dim DBC As New DynamicControls(m_project)
        If SqlString = "" Then
            If aliasTableName.Length > 1 Then
                DBC.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_aliasTableName, m_FilterButtonPanel)
            Else
                DBC.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_FilterButtonPanel)
            End If
        Else
            If aliasTableName.Length > 1 Then
                DBC.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_aliasTableName, m_FilterButtonPanel)
            Else
                DBC.GenerateColumnsInGridForaQuery(m_DataGrid, SqlString, m_linkedTable, m_FilterButtonPanel)
            End If
        End If
        Dim ctrl = New Control
        ' Every generated box whose name contains "_F_" gets the quick-filter handler, so typing
        ' into any of them rebuilds the whole quick filter.
        For Each ctrl In m_FilterButtonPanel.Controls
            If ctrl.Name.Contains("_F_") Then
                AddHandler ctrl.TextChanged, AddressOf FiltersearchBar_TextChanged
            End If
        Next
        AddDatabinding()
    End Sub

    Private Sub AddDatabinding()
        If SqlString = "" Then
            ' In table mode the result table is looked up by the table's name; in query mode the
            ' first table of the result is used.
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            m_DataView = New DataView(m_DS.Tables(m_linkedTable))
        Else
            m_DS = m_project.Database.GetDatasetBySQLString(SqlString)
            m_DataView = New DataView(m_DS.Tables(0))
        End If
        m_DataGrid.DataSource = m_DataView


    End Sub

    Private Sub FiltersearchBar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Rebuilt from scratch on each keystroke, from the current text of every quick-filter box.
        m_quickbarFilter = ""
        Dim ctrl As Control
        For Each ctrl In m_FilterButtonPanel.Controls
            If ctrl.Name.Contains("_F_") Then
                If ctrl.Text.Length > 0 Then
                    ' Any clause already added is longer than two characters, so this only fails
                    ' for the first clause and adds AND between clauses.
                    If m_quickbarFilter.Length > 2 Then
                        m_quickbarFilter &= " AND "
                    End If
                    ' The column name is the control name with its last four characters cut off,
                    ' so "Abc_F_i" gives "Abc". Names with "_F_i" get Convert to System.String, so
                    ' a prefix Like also works on non-text columns. Single quotes are doubled and
                    ' a trailing % makes the match a prefix match.
                    If ctrl.Name.Contains("_F_i") Then
                        m_quickbarFilter &= "convert(" & Mid(ctrl.Name, 1, ctrl.Name.Length - 4) & ", 'System.String') Like" & " '" & ctrl.Text.Replace("'", "''") & "%'"
                    Else
                        m_quickbarFilter &= Mid(ctrl.Name, 1, ctrl.Name.Length - 4) & " Like" & " '" & ctrl.Text.Replace("'", "''") & "%'"
                    End If

                End If
            End If
        Next
        ' Goes through the property setter, so the new quick filter is applied right away.
        QuickBarFilter = m_quickbarFilter


    End Sub


    Private Sub Statistic_template_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If DesignMode = False Then
            InitControls()
        End If

        ' Cleared even in design mode, after columns and data exist, so the following SetNewFilter
        ' can run.
        m_initprocess = False
        setFormating()
        SetNewFilter()



    End Sub

    Private Sub setFormating()

    End Sub

    Public Overridable Sub refreshGrid()
        ' The data source is cleared before rebinding. SetNewFilter must follow because the new
        ' DataView has no filter.
        m_DS = New DataSet()

        m_DataGrid.DataSource = Nothing
        AddDatabinding()
        SetNewFilter()

    End Sub

    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If m_initprocess = False Then
            ' The width is stored under the alias when it is longer than one character, otherwise
            ' under the linked table.
            m_project.Database.UpdateSizeInSystemField(e.Column.Width, e.Column.Name, IIf(m_aliasTableName.Length > 1, m_aliasTableName, m_linkedTable))
        End If
    End Sub


    Private Sub m_FilterStr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FilterStr.TextChanged
        If m_FilterStr.Text = "" Then
            m_btnResetFilter.ImageKey = "Filter.bmp"
            SetNewFilter()
        Else
            m_btnResetFilter.ImageKey = "FilterAktiv.bmp"
            ' SetNewFilter combines the date range, the hidden system filter of the dialog (while
            ' a dialog filter is set) and the quick filter.
            SetNewFilter()
        End If
        ' Runs even during loading, when SetNewFilter returns without doing anything.
        SetCalcualation()

    End Sub

    Private Sub m_btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Hide()
    End Sub

    Private Sub SetCalcualation()
        ' Count and net weight of the rows the filter shows.
        m_RowCount.Text = m_DataView.Count
        If m_DataView.Count > 0 Then
            ' The sum uses the same RowFilter on the underlying table, so it matches the visible
            ' rows. "###,##0" rounds to whole units and groups thousands, so 12345.6 is shown as
            ' 12,346 with the culture's separator.
            m_sum_nettogewicht.Text = Format(checkNull(m_DataView.Table.Compute("SUM(Nettogewicht)", m_DataView.RowFilter)), "###,##0")
        Else
            m_sum_nettogewicht.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Turns DBNull (for example a SUM over rows whose weights are all null) into 0. Other values
    ''' go through Val.
    ''' </summary>
    Private Function checkNull(ByVal value) As Double
        If value Is DBNull.Value Then
            Return 0
        ElseIf value Is "" Then
            Return 0
        Else
            Return Val(value)
        End If


    End Function

    Sub SetNewFilter()
        If m_initprocess = False Then
            Dim Filter As String = BuildFilterString()
            ' The system filter from the dialog is added only while m_FilterStr shows a dialog
            ' filter. Resetting the dialog filter therefore drops it, even though its label keeps
            ' its text.
            If m_FilterStr.Text <> "" AndAlso m_FilterBoxForSystem.Text.Length > 0 Then
                Filter &= " AND " & m_FilterBoxForSystem.Text
            End If

            If Filter.Length > 1 Then
                If m_quickbarFilter.Length = 0 Then
                    m_DataView.RowFilter = Filter

                Else

                    m_DataView.RowFilter = Filter & " AND " & m_quickbarFilter
                End If
            Else
                m_DataView.RowFilter = m_quickbarFilter
            End If
            SetCalcualation()
        End If

    End Sub

    Private Function BuildFilterString() As String
        Dim Filter As String = ""
        ' Each box's Tag holds the column name, put in brackets. A non-empty box adds a prefix
        ' Like clause, with single quotes doubled.
        For Each box As TextBox In New TextBox() {m_select_Kunde, m_select_Produkt, m_select_Abladestelle, m_select_Fahrzeug}
            If box.Text <> "" Then Filter &= IIf(Filter = "", "", " AND ") & "[" & box.Tag & "] Like '" & box.Text.Replace("'", "''") & "%'"
        Next

        If Filter = "" Then
            ' The date range is always added, so the result is never empty. Month and day are not
            ' zero-padded: month 3 and day 5 give "-3-5", not "-03-05".
            Filter = "Datum >= '" & m_datum_von.Value.Year.ToString & "-" & m_datum_von.Value.Month.ToString & "-" & m_datum_von.Value.Day.ToString & "' AND Datum <= '" & m_datum_bis.Value.Year.ToString & "-" & m_datum_bis.Value.Month.ToString & "-" & m_datum_bis.Value.Day.ToString & "'"
        Else
            Filter &= " AND Datum >= '" & m_datum_von.Value.Year.ToString & "-" & m_datum_von.Value.Month.ToString & "-" & m_datum_von.Value.Day.ToString & "' AND Datum <= '" & m_datum_bis.Value.Year.ToString & "-" & m_datum_bis.Value.Month.ToString & "-" & m_datum_bis.Value.Day.ToString & "'"
        End If

        Return Filter
    End Function

    ''' <summary>
    ''' Shared by the four select boxes; each change rebuilds the full filter.
    ''' </summary>
    Private Sub m_select_Erzeuger_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_select_Kunde.TextChanged, m_select_Produkt.TextChanged, m_select_Abladestelle.TextChanged, m_select_Fahrzeug.TextChanged
        SetNewFilter()

    End Sub

    Private Sub m_select_Transportgut_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetNewFilter()

    End Sub


    Private Sub m_select_Spediteur_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetNewFilter()

    End Sub

    Private Sub m_select_Entsorger_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetNewFilter()

    End Sub

    Private Sub m_datum_von_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_datum_von.ValueChanged
        SetNewFilter()
    End Sub

    Private Sub m_datum_bis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_datum_bis.ValueChanged
        SetNewFilter()
    End Sub

    Private Sub m_btnCallPrintOptions_Click(sender As Object, e As EventArgs) Handles m_btnCallPrintOptions.Click
        OpenPrintDialog()

    End Sub

    ''' <summary>
    ''' Text of the checked radio button: "gesamt" unless another one is checked.
    ''' </summary>
    Function getLieferart() As String
        Dim tmp As String = "gesamt"
        If m_gebucht_geprueft.Checked = True Then
            tmp = "geprüft und verrechnet"
        End If
        ' Checked after the other button, so if both were checked, "ungeprüft" would be returned.
        If m_gebucht_ungeprueft.Checked = True Then
            tmp = "ungeprüft"
        End If
        Return tmp
    End Function

    ''' <summary>
    ''' Does nothing here. The print button only calls this method, so a derived class has to
    ''' override it to print.
    ''' </summary>
    Public Overridable Sub OpenPrintDialog()

    End Sub

    Private Sub m_refresh_Click(sender As Object, e As EventArgs) Handles m_refresh.Click
        ' Rebinds without clearing the grid's data source first, unlike refreshGrid; the filter is
        ' then applied again to the new DataView.
        AddDatabinding()

        SetNewFilter()

    End Sub

    Public Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal tableName As String, ByVal iproject As Project, ByVal FilterBoxForSystem As Label)
        ' Both labels are handed to the Filter form. Any change to m_FilterStr's text raises
        ' m_FilterStr_TextChanged here.
        Dim pF As New Filter(Filterbox, tableName, iproject, FilterBoxForSystem)
        pF.Show()
    End Sub

    Private Sub m_btnOpenFilterDialog_Click(sender As Object, e As EventArgs) Handles m_btnOpenFilterDialog.Click
        ' Here the alias is used as soon as it has one character, while the other places need more
        ' than one.
        If m_aliasTableName.Length > 0 Then
            OpenFilterDialog(m_FilterStr, m_aliasTableName, m_project, m_FilterBoxForSystem)

        Else
            OpenFilterDialog(m_FilterStr, m_linkedTable, m_project, m_FilterBoxForSystem)

        End If
    End Sub

    Private Sub m_btnResetFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnResetFilter.Click

        ' Clearing the text raises m_FilterStr_TextChanged, which resets the icon and filters
        ' again without the dialog and system filters.
        m_FilterStr.Text = ""

    End Sub

    Private Sub m_quickfilterDelete_Click(sender As Object, e As EventArgs) Handles m_quickfilterDelete.Click
        Dim ctrl As Control
        For Each ctrl In m_FilterButtonPanel.Controls

            ' Clearing each "_F_" box raises its TextChanged handler, so the quick filter is
            ' rebuilt once per box before the final assignment below applies an empty one.
            ctrl.Text = ""

        Next
        QuickBarFilter = ""
    End Sub

    Private Sub m_searchPic_Click(sender As Object, e As EventArgs) Handles m_searchPic.Click

    End Sub
End Class
