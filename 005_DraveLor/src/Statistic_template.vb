' A control that loads rows from a linked table or from an SQL query into a DataView bound to
' m_DataGrid, lets the user narrow them with prefix text boxes, a date range and a filter dialog,
' and shows the row count and the weight and Oechsle figures of the visible rows. Load builds the
' grid columns, binds the data and then clears m_initprocess; until then SetNewFilter and the
' column-width handler do nothing. Each filter change rebuilds the view's RowFilter through
' BuildFilterString, then SetCalcualation recomputes the totals with that same RowFilter.
' LinkedTable, aliasTableName and SqlString must be set before Load, because they pick the data
' source and the column layout.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports Winscale_ControlBuilder

Public Class Statistic_template
    Inherits Background

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Public Sub New(ByVal iProject As Winscale_Connect.Project)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' The project is needed by InitControls, AddDatabinding and the column-width handler, so
        ' controls made with the parameterless constructor must have m_project set before Load.
        m_project = iProject
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Dim m_SQLStringForTable As String = ""
    Public m_project As Winscale_Connect.Project 'current Project
    Public m_DS As DataSet
    ''' <summary>
    ''' Stays True until Load has bound the data, so filter and width handlers that fire while
    ''' columns and controls are being set up are ignored.
    ''' </summary>
    Private m_initprocess As Boolean = True
    ''' <summary>
    ''' Starts as an empty view so handlers have an object to work on; AddDatabinding replaces it
    ''' with a view over the loaded table.
    ''' </summary>
    Public m_DataView As New DataView

    Private m_aliasTableName As String
    Private m_linkedTable As String = ""
    Private m_SqlString As String = ""

    ''' <summary>
    ''' Browsable and Category make the property appear in the designer's property grid under
    ''' TemplateControl.
    ''' </summary>
    <Browsable(True), _
    Category("TemplateControl"), _
    Description("Use ParameterControl as script selection")> _
    Public Property SQLStringForTable() As String
        Get
            Return m_SQLStringForTable
        End Get
        Set(ByVal value As String)
            m_SQLStringForTable = value
        End Set
    End Property
    <Browsable(True), _
    Category("TemplateControl"), _
    Description("Use ParameterControl as script selection")> _
    Public Property aliasTableName() As String
        Get
            Return m_aliasTableName
        End Get
        Set(ByVal value As String)
            m_aliasTableName = value
        End Set
    End Property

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

    Private Sub InitControls()
        ' An alias of one character or less counts as no alias here, so the linked table name is
        ' used for the column setup instead.
        Dim DynamicControlBuilder As New DynamicControls(m_project)

        ' An empty SqlString means the grid shows the whole linked table; otherwise the columns
        ' come from the query's result.
        If Me.SqlString = "" Then
            If Me.aliasTableName.Length > 1 Then
                DynamicControlBuilder.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_aliasTableName)
            Else
                DynamicControlBuilder.GenerateColumnsInGrid(m_DataGrid, m_linkedTable)
            End If
        Else
            If Me.aliasTableName.Length > 1 Then
                DynamicControlBuilder.GenerateColumnsInGridForaQuery(m_DataGrid, Me.SqlString, m_aliasTableName)

            Else


                DynamicControlBuilder.GenerateColumnsInGridForaQuery(m_DataGrid, Me.SqlString, m_linkedTable)
            End If
        End If
        ' Columns are generated before binding, so the DataView's columns map onto the prepared
        ' grid columns.
        AddDatabinding()
    End Sub

    Private Sub AddDatabinding()
        If Me.SqlString = "" Then
            ' The table is then looked up by the linked table name, while a query result is read
            ' from its first table.
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            m_DataView = New DataView(m_DS.Tables(m_linkedTable))

        Else
            m_DS = m_project.Database.GetDatasetBySQLString(Me.SqlString)
            m_DataView = New DataView(m_DS.Tables(0))

        End If
        ' The new view has no RowFilter yet, so callers must run SetNewFilter afterwards to
        ' reapply the filters.
        m_DataGrid.DataSource = m_DataView

    End Sub

    Private Sub Statistic_template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            InitControls()
        End If
        ' Cleared even in design mode, so SetNewFilter runs once here and sets the initial date
        ' filter and totals.
        m_initprocess = False
        Me.SetNewFilter()
    End Sub

    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If Not m_initprocess Then
            ' Saves the new width under the column name and the alias table; skipped during setup
            ' because generating columns also raises this event.
            m_project.Database.UpdateSizeInSystemField(e.Column.Width, e.Column.Name, m_aliasTableName)
        End If
    End Sub

    ''' <summary>
    ''' The filter dialog writes both m_FilterStr and m_FilterBoxForSystem. The system text is
    ''' joined with AND to the text-box and date filter, which always has at least the date clause.
    ''' An empty text leaves only the text-box and date filter.
    ''' </summary>
    Private Sub m_FilterStr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FilterStr.TextChanged
        If m_FilterStr.Text = "" Then
            m_btnResetFilter.ImageKey = "Filter.bmp"

            m_DataView.RowFilter = BuildFilterString()

        Else
            m_btnResetFilter.ImageKey = "FilterAktiv.bmp"
            m_DataView.RowFilter = BuildFilterString() & " AND " & m_FilterBoxForSystem.Text

        End If
        SetCalcualation()
    End Sub

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Compute gets the view's RowFilter, so the totals cover only the visible rows. SUM over no
    ''' rows gives DBNull, which CLng cannot convert; the Count &gt; 0 guard avoids this. With no
    ''' rows, the weight and Oechsle boxes show zero.
    ''' </summary>
    Private Sub SetCalcualation()
        ' Count already reflects the RowFilter, so this is the number of visible rows.
        m_RowCount.Text = m_DataView.Count
        Dim nettogewicht, nettogewicht1, nettogewicht2 As Long
        nettogewicht = 0
        nettogewicht1 = 0
        nettogewicht2 = 0
        Dim qualitaet As Double
        qualitaet = 0
        Dim anzahl As Integer = 0
        Dim d As DataSet = New DataSet
        If m_DataView.Count > 0 Then
            ' Compute takes the view's own RowFilter as its filter, so the sum covers exactly the
            ' rows in the grid; CLng rounds any fraction half to even, so 2.5 kg becomes 2.
            nettogewicht1 = CLng(m_DataView.Table.Compute("SUM(Anteil_1_kg)", m_DataView.RowFilter))
            nettogewicht2 = CLng(m_DataView.Table.Compute("SUM(Anteil_2_kg)", m_DataView.RowFilter))
            nettogewicht = nettogewicht1 + nettogewicht2
        Else
            nettogewicht = 0
        End If
        qualitaet = 0

        If m_DataView.Count > 0 Then
            d = m_DataView.Table.DataSet
            Dim res As Long = CLng(m_DataView.Table.Compute("SUM(Oechsle)", m_DataView.RowFilter))
            qualitaet = (nettogewicht1 + nettogewicht2) * res
            If m_DataView.Count > 0 Then
                nettogewicht1 = CLng(m_DataView.Table.Compute("SUM(Anteil_1_kg)", m_DataView.RowFilter))
                nettogewicht2 = CLng(m_DataView.Table.Compute("SUM(Anteil_2_kg)", m_DataView.RowFilter))
                nettogewicht = nettogewicht1 + nettogewicht2
            Else
                nettogewicht = 0
            End If

            ' The pattern gives thousands separators and no decimals, so 12345 shows as 12,345
            ' with the current culture's separator.
            m_sum_nettogewicht.Text = Format(nettogewicht, "###,##0")
            If nettogewicht > 0 Then
                m_durchschnitt_oechsle.Text = Format(qualitaet / nettogewicht, "###,##0")

            Else

                m_durchschnitt_oechsle.Text = 0
            End If
        Else
            m_sum_nettogewicht.Text = Format(nettogewicht, "###,##0")
            m_durchschnitt_oechsle.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Sets the RowFilter to the text-box and date part only; the filter-dialog text is joined on
    ''' by m_FilterStr_TextChanged.
    ''' </summary>
    Public Sub SetNewFilter()
        If Not m_initprocess Then
            m_DataView.RowFilter = BuildFilterString()
            SetCalcualation()
        End If
    End Sub

    ''' <summary>
    ''' Each non-empty text box adds a prefix match, joined with AND, and the date range is always
    ''' appended at the end, so the result is never empty.
    ''' </summary>
    Private Function BuildFilterString() As String
        Dim RetStr As String = ""

        If Not m_select_qualitaet.Text = "" Then

            If RetStr = "" Then
                ' Single quotes are doubled so the text stays one literal, and the trailing %
                ' makes it a starts-with match: St'x becomes 'St''x%'.
                RetStr = "Qualitätsname  Like '" & m_select_qualitaet.Text.Replace("'", "''") & "%'"
            Else
                RetStr = RetStr & " AND Qualitätsname  Like '" & m_select_qualitaet.Text.Replace("'", "''") & "%'"
            End If
        End If

        If Not m_select_Einzellage.Text = "" Then

            If RetStr = "" Then
                RetStr = "Lagenname Like '" & m_select_Einzellage.Text.Replace("'", "''") & "%'"
            Else
                RetStr = RetStr & " AND Lagenname  Like '" & m_select_Einzellage.Text.Replace("'", "''") & "%'"
            End If
        End If

        If Not m_select_Sorte.Text = "" Then

            If RetStr = "" Then
                RetStr = "sortenname Like '" & m_select_Sorte.Text.Replace("'", "''") & "%'"
            Else
                RetStr = RetStr & " AND sortenname  Like '" & m_select_Sorte.Text.Replace("'", "''") & "%'"
            End If
        End If

        If Not m_select_Leseart.Text = "" Then

            If RetStr = "" Then
                RetStr = "Leseart Like '" & m_select_Leseart.Text.Replace("'", "''") & "%'"
            Else
                RetStr = RetStr & " AND Leseart  Like '" & m_select_Leseart.Text.Replace("'", "''") & "%'"
            End If

        End If


        If RetStr = "" Then

            ' Dates are written as year-month-day without zero padding (month 3 gives 3, not 03);
            ' the DataView expression converts the text when comparing it with the Datum column.
            RetStr = "Datum >= '" & m_datum_von.Value.Year.ToString & "-" & m_datum_von.Value.Month.ToString & "-" & m_datum_von.Value.Day.ToString & "' AND Datum <= '" & m_datum_bis.Value.Year.ToString & "-" & m_datum_bis.Value.Month.ToString & "-" & m_datum_bis.Value.Day.ToString & "'"

        Else

            RetStr = RetStr & " AND Datum >= '" & m_datum_von.Value.Year.ToString & "-" & m_datum_von.Value.Month.ToString & "-" & m_datum_von.Value.Day.ToString & "' AND Datum <= '" & m_datum_bis.Value.Year.ToString & "-" & m_datum_bis.Value.Month.ToString & "-" & m_datum_bis.Value.Day.ToString & "'"

        End If


        Return RetStr


    End Function

    Private Sub m_select_Erzeuger_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_select_qualitaet.TextChanged
        SetNewFilter()
    End Sub

    Private Sub m_select_Transportgut_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_select_Einzellage.TextChanged
        SetNewFilter()
    End Sub

    Private Sub m_select_Spediteur_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_select_Sorte.TextChanged
        SetNewFilter()
    End Sub

    Private Sub m_select_Entsorger_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_select_Leseart.TextChanged
        SetNewFilter()
    End Sub

    Private Sub m_gebucht_gesamt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_gebucht_gesamt.CheckedChanged
        ' Setting Checked on the other boxes raises their own CheckedChanged handlers, so
        ' SetNewFilter may run several times for one click.
        If m_gebucht_gesamt.Checked = True Then
            m_gebucht_geprueft.Checked = False
            m_gebucht_ungeprueft.Checked = False
        End If
        SetNewFilter()
    End Sub

    Private Sub m_gebucht_ungebrueft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_gebucht_ungeprueft.CheckedChanged
        ' The other two boxes are cleared only when the total box is checked, so checking one of
        ' them takes over from the total.
        If m_gebucht_gesamt.Checked = True Then
            m_gebucht_geprueft.Checked = False
            m_gebucht_gesamt.Checked = False
        End If
        SetNewFilter()
    End Sub

    Private Sub m_gebucht_geprueft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_gebucht_geprueft.CheckedChanged
        If m_gebucht_gesamt.Checked = True Then
            m_gebucht_gesamt.Checked = False
            m_gebucht_ungeprueft.Checked = False
        End If
        SetNewFilter()
    End Sub

    Private Sub m_datum_von_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_datum_von.ValueChanged
        SetNewFilter()

    End Sub

    Private Sub m_datum_bis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_datum_bis.ValueChanged
        SetNewFilter()

    End Sub

    Private Sub m_btnCallPrintOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnCallPrintOptions.Click
        OpenPrintDialog()

    End Sub

    ''' <summary>
    ''' Gives the text for the checked box; when both boxes are checked the later test wins and the
    ''' result is ungeprüft.
    ''' </summary>
    Function getLieferart() As String

        Dim tmp As String = "gesamt"
        If m_gebucht_geprueft.Checked = True Then
            tmp = "geprüft und verrechnet"
        End If
        If m_gebucht_ungeprueft.Checked = True Then
            tmp = "ungeprüft"
        End If
        Return tmp
    End Function

    ''' <summary>
    ''' Empty here; derived controls override it to supply the printing that the print-options
    ''' button starts.
    ''' </summary>
    Public Overridable Sub OpenPrintDialog()

    End Sub

    Private Sub m_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_refresh.Click
        ' Reloads the data into a new view, and SetNewFilter is called right after because the new
        ' view starts with no RowFilter.
        AddDatabinding()
        SetNewFilter()

    End Sub

    Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal tableName As String, ByVal iproject As Winscale_Connect.Project, ByVal FilterBoxForSystem As Label)


        ' The dialog is shown modeless, so this returns at once; its result arrives later through
        ' the TextChanged event of the label passed as Filterbox.
        Dim FDialog As New Filter(Filterbox, tableName, iproject, FilterBoxForSystem)
        FDialog.Show()
    End Sub
    Private Sub m_btnOpenFilterDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnOpenFilterDialog.Click
        ' Unlike InitControls, any non-empty alias is used here, even a single character.
        If m_aliasTableName.Length > 0 Then
            OpenFilterDialog(m_FilterStr, m_aliasTableName, m_project, m_FilterBoxForSystem)
        Else
            OpenFilterDialog(m_FilterStr, m_linkedTable, m_project, m_FilterBoxForSystem)
        End If
    End Sub

    Private Sub m_btnResetFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnResetFilter.Click
        ' Clearing the label raises m_FilterStr_TextChanged, which restores the plain icon and
        ' drops the dialog text from the RowFilter.
        m_FilterStr.Text = ""
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub
End Class
