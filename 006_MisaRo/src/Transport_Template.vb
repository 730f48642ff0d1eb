Imports Winscale_Connect

''' <summary>
''' Statistics view for external weighings. It binds a grid to a table or query and combines client,
''' forwarder, disposal company and date filters with dialog and quick bar filters. It also shows
''' the row count and the summed weight.
''' </summary>
Public Class Transport_Template
    
   Inherits MisaRo.Background

#Region "Globals"
    Private m_SQLStringForTable As String = ""
    Public m_project As Winscale_Connect.Project
    Public m_DS As DataSet
    ''' <summary>
    ''' Stays True until Load has finished. While it is True, column width changes are not saved and
    ''' SetNewFilter does nothing, so building the grid columns cannot write widths back or filter
    ''' an unbound view.
    ''' </summary>
    Private m_initprocess As Boolean = True
    Public m_DataView As New DataView
    Private m_aliasTableName As String = ""
    Private m_linkedTable As String = ""
    Private m_SqlString As String = ""
    Private m_quickbarFilter As String = ""
    Private m_FilterFromForm As String = ""

#End Region

#Region "Constructors"
    Public Sub New()
        
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Public Sub New(ByVal iProject As Winscale_Connect.Project)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iProject

    End Sub
#End Region

#Region "Properties"
    <System.ComponentModel.Category("TemplateControl"), System.ComponentModel.Description("Use ParameterControl as script selection"), System.ComponentModel.Browsable(True)> _
    Public Property SQLStringForTable() As String
        Get
            Return m_SQLStringForTable
        End Get
        Set(ByVal value As String)
            m_SQLStringForTable = value
        End Set
    End Property
    <System.ComponentModel.Category("TemplateControl"), System.ComponentModel.Description("Use ParameterControl as script selection"), System.ComponentModel.Browsable(True)> _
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
    Public Property QuickBarFilter() As String
        Get
            Return m_quickbarFilter
        End Get
        Set(ByVal value As String)
            m_quickbarFilter = value
            ' Setting this property reapplies the filter at once.
            FilterChange()

        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' initialisiert die Grid-Daten-Steuerelmente
    ''' Grid und Filtersteuerlemente
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControls()
        Dim dc As New Winscale_ControlBuilder.DynamicControls(m_project)
        ' With no query set, the whole linked table is loaded. Otherwise the query defines both
        ' the columns and the data.
        If SqlString = "" Then
            dc.GenerateColumnsInGrid(m_DataGrid, m_linkedTable, m_FilterButtonPanel)
        Else
            dc.GenerateColumnsInGridForaQuery(m_DataGrid, m_SqlString, m_linkedTable, m_FilterButtonPanel)
        End If
        Dim TextboxControl As Control
        ' Only controls whose name contains "_F_" are quick filter boxes. Each one rebuilds the
        ' whole quick filter when its text changes.
        For Each TextboxControl In m_FilterButtonPanel.Controls
            If (TextboxControl.Name).Contains("_F_") Then
                AddHandler TextboxControl.TextChanged, AddressOf FiltersearchBar_TextChanged
            End If
        Next
        AddDatabinding()
    End Sub
    ''' <summary>
    ''' erstellt den Delegaten zwischen Grid und Dataview
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddDatabinding()
        If SqlString = "" Then
            m_DS = m_project.Database.getdata(m_linkedTable, "")
            ' The linked table name must match the table name in the returned DataSet. A query
            ' result always uses the first table.
            m_DataView = New System.Data.DataView(m_DS.Tables(m_linkedTable))
        Else
            m_DS = m_project.Database.GetDatasetBySQLString(SqlString)
            m_DataView = New System.Data.DataView(m_DS.Tables(0))
        End If
        m_DataGrid.DataSource = m_DataView
    End Sub
    ''' <summary>
    ''' Quickbar Filter wird geprüft
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FiltersearchBar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        m_quickbarFilter = ""
        Dim TextboxControl As Control
        For Each TextboxControl In m_FilterButtonPanel.Controls
            If (TextboxControl.Name).Contains("_F_") Then
                If TextboxControl.Text.Length > 0 Then
                    ' A separator is added only once a condition already exists. Every condition
                    ' is longer than two characters, so this acts as a "not empty" check.
                    If m_quickbarFilter.Length > 2 Then
                        m_quickbarFilter = m_quickbarFilter & " AND "
                    End If

                    If TextboxControl.Name.Contains("_F_i") Then
                        ' The last four characters of the box name are dropped to get the column
                        ' name, e.g. "Menge_F_i" gives "Menge". Boxes marked "_F_i" convert the
                        ' column to text first so that Like can be used on it.
                        m_quickbarFilter = m_quickbarFilter & "convert(" & Mid(TextboxControl.Name, 1, TextboxControl.Name.Length - 4) & ", 'System.String') Like '" & TextboxControl.Text.Replace("'", "''") & "%'"
                    Else
                        ' Single quotes are doubled so the typed text stays inside the literal.
                        ' The trailing % makes this a prefix match.
                        m_quickbarFilter = m_quickbarFilter & Mid(TextboxControl.Name, 1, TextboxControl.Name.Length - 4) & " Like '" & TextboxControl.Text.Replace("'", "''") & "%'"
                    End If

                End If
            End If
        Next
        ' Assigning through the property, not the field, runs FilterChange.
        QuickBarFilter = m_quickbarFilter
    End Sub
    ''' <summary>
    ''' Trigger 
    ''' startet die Generierung der Gridcontrols
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Statistic_template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not MyBase.DesignMode Then
            InitControls()
        End If
        ' Cleared even in design mode, so the filter below runs once on every load.
        m_initprocess = False
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' Setzt die Formate der Summen Textboxen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setFormatBoxes()
        m_sum_nettogewicht.SetFormat = "kg"
        m_sum_endpreis.SetFormat = "€"
    End Sub
    ''' <summary>
    ''' Trigger für das Speichern der Headersize
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_DataGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles m_DataGrid.ColumnWidthChanged
        If Not m_initprocess Then
            ' Widths are stored per column name under the alias table name.
            m_project.Database.UpdateSizeInSystemField(e.Column.Width, e.Column.Name, IIf(m_aliasTableName.Length > 1, m_aliasTableName, m_linkedTable))
        End If
    End Sub
    ''' <summary>
    ''' trigger für Textchanged
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_FilterStr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_FilterStr.TextChanged
        FilterChange()
    End Sub
    ''' <summary>
    ''' triggert das Ändern des Filters
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FilterChange()
        If m_FilterStr.Text = "" Then
            m_btnResetFilter.ImageKey = "Filter.bmp"
            If m_FilterFromForm.Length > 1 Then
                m_DataView.RowFilter = m_FilterFromForm
            Else
                m_DataView.RowFilter = ""
            End If
        Else
            m_btnResetFilter.ImageKey = "FilterAktiv.bmp"
            If m_FilterFromForm.Length > 1 Then
                ' m_FilterStr only shows the dialog filter to the user. The expression actually
                ' applied is taken from m_FilterBoxForSystem.
                m_DataView.RowFilter = m_FilterBoxForSystem.Text & " AND (" & m_FilterFromForm & ")"
            Else
                m_DataView.RowFilter = m_FilterBoxForSystem.Text
            End If
        End If
        If m_quickbarFilter.Length > 1 Then
            ' A quick filter narrows whatever the branches above chose.
            m_DataView.RowFilter = IIf(m_DataView.RowFilter = "", "", m_DataView.RowFilter & " AND ") & m_quickbarFilter
        End If
        SetCalcualation()
    End Sub
    ''' <summary>
    ''' Trigger
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        ' Only hides the view, so its data and filters stay in place.
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Berechnung der Anzahl Zeilen und Summen
    ''' Als Filter wird hier der aktuelle Filter des Grids benutzt
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetCalcualation()
        m_RowCount.Text = m_DataView.Count
        Dim mengenumme As Long = 0
        Dim preissumme As Double = 0
        Dim Stückumme As Integer = 0
        Dim summeDS As New DataSet

        If m_DataView.Count > 0 Then
            ' Compute sums the underlying table with the view's own filter expression, so the
            ' total covers exactly the visible rows. It is skipped when no rows match and the
            ' total stays 0; so is a sum over empty values only (DBNull).
            Dim summe As Object = m_DataView.Table.Compute("SUM(Nettogewicht)", m_DataView.RowFilter)
            If Not IsDBNull(summe) Then mengenumme = summe
            summe = m_DataView.Table.Compute("SUM(Endpreis)", m_DataView.RowFilter)
            If Not IsDBNull(summe) Then preissumme = summe
        Else
            mengenumme = 0
        End If
        
        ' For example, 1234567 becomes "1,234,567". The group separator comes from the current
        ' culture.
        m_sum_nettogewicht.Text = Format(mengenumme, "###,##0")
        m_sum_endpreis.Text = Format(preissumme, "###,##0.00")
    End Sub
    ''' <summary>
    ''' Set a new Filter
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetNewFilter()
        If Not (m_initprocess) Then
            ' The client, forwarder, disposal company and date filter; FilterChange combines it with
            ' the dialog and quick bar filters.
            m_FilterFromForm = BuildFilterString()
            FilterChange()
        End If
    End Sub
    ''' <summary>
    ''' Aufbau des Filters der als SQL-Filter an die Datatable angehängt wird
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildFilterString() As String
        Dim newFilterString As String = ""
        If TxtMandant.Text <> "" Then
            If newFilterString = "" Then
                newFilterString = "Kundenname  Like '" & TxtMandant.Text.Replace("'", "''") & "%'"
            Else
                newFilterString = newFilterString & " AND Kundenname  Like '" & TxtMandant.Text.Replace("'", "''") & "%'"
            End If
        End If

        If TxtSpediteur.Text <> "" Then
            If newFilterString = "" Then
                newFilterString = "Spediteurname Like '" & TxtSpediteur.Text.Replace("'", "''") & "%'"
            Else
                newFilterString = newFilterString & " AND Spediteurname  Like '" & TxtSpediteur.Text.Replace("'", "''") & "%'"
            End If
        End If
        If TxtEntsorger.Text <> "" Then
            If newFilterString = "" Then
                newFilterString = "Entsorgername like '" & TxtEntsorger.Text.Replace("'", "''") & "%'"
            Else
                newFilterString = newFilterString & " AND Entsorgername like '" & TxtEntsorger.Text.Replace("'", "''") & "%'"
            End If
        End If
        If newFilterString = "" Then
            ' Month and day are not zero-padded. Both ends of the range are inclusive. The date
            ' condition is always added, so the result is never empty.
            newFilterString = "Datum >= '" & m_datum_von.Value.Year.ToString & "-" & m_datum_von.Value.Month.ToString & "-" & m_datum_von.Value.Day.ToString & "' AND Datum <= '" & m_datum_bis.Value.Year.ToString & "-" & m_datum_bis.Value.Month.ToString & "-" & m_datum_bis.Value.Day.ToString & "'"
        Else
            newFilterString = newFilterString & " AND Datum >= '" & m_datum_von.Value.Year.ToString & "-" & m_datum_von.Value.Month.ToString & "-" & m_datum_von.Value.Day.ToString & "' AND Datum <= '" & m_datum_bis.Value.Year.ToString & "-" & m_datum_bis.Value.Month.ToString & "-" & m_datum_bis.Value.Day.ToString & "'"
        End If
        BuildFilterString = newFilterString
    End Function
    ''' <summary>
    ''' Trigger Neuaufbau des Filters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_select_Erzeuger_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMandant.TextChanged
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' Trigger Neuaufbau des Filters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_datum_von_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_datum_von.ValueChanged
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' Trigger Neuaufbau des Filters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_datum_bis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_datum_bis.ValueChanged
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' Trigger öffnen PrintDialog des Grids
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_btnCallPrintOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnCallPrintOptions.Click
        OpenPrintDialog()
    End Sub
    ''' <summary>
    ''' Öffnen des Print Options Dialogs
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub OpenPrintDialog()

    End Sub
    ''' <summary>
    ''' Neuaufbau der Datenbindung und Anwenden des Filters
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub refreshGrid()
        m_DS = New DataSet
        ' The grid is unbound before the new view is attached. The refresh button rebinds without
        ' this step.
        m_DataGrid.DataSource = Nothing
        AddDatabinding()
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' Trigger neu einlesen der Daten aus dem DataView
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_refresh.Click
        AddDatabinding()
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' Öffnen und Bearbeitung des Filter Dialogs
    ''' </summary>
    ''' <param name="Filterbox"></param>
    ''' <param name="tableName"></param>
    ''' <param name="iproject"></param>
    ''' <param name="FilterBoxForSystem"></param>
    ''' <remarks></remarks>
    Public Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal tableName As String, ByVal iproject As Winscale_Connect.Project, ByVal FilterBoxForSystem As Label)
        Dim filterForm As Filter
        filterForm = New Filter(Filterbox, tableName, iproject, FilterBoxForSystem)
        ' Shown non-modal, so this returns at once. The result arrives later through the two
        ' labels passed in.
        filterForm.Show()
    End Sub
    ''' <summary>
    ''' Trigger Aufruf des Filter Dialogs
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_btnOpenFilterDialog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnOpenFilterDialog.Click
        ' The alias name is used for the dialog when it is set; otherwise the linked table name is
        ' used.
        If m_aliasTableName.Length > 0 Then
            OpenFilterDialog(m_FilterStr, m_aliasTableName, m_project, m_FilterBoxForSystem)
        Else
            OpenFilterDialog(m_FilterStr, m_linkedTable, m_project, m_FilterBoxForSystem)
        End If
    End Sub
    ''' <summary>
    ''' Trigger Löschen der Filterangabe
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_btnResetFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnResetFilter.Click
        ' Clearing the label fires its TextChanged handler, which reapplies the filter.
        m_FilterStr.Text = ""
    End Sub

    ''' <summary>
    ''' Trigger Neuaufbau des Filters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TxtSpediteur_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSpediteur.TextChanged
        SetNewFilter()
    End Sub

    ''' <summary>
    ''' Trigger Neuaufbau des Filters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TxtEntsorger_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEntsorger.TextChanged
        SetNewFilter()
    End Sub
    ''' <summary>
    ''' trigger Löschen der Quickbar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub m_quickfilterDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_quickfilterDelete.Click
        Dim TextBoxControl As Control
        ' Every control in the panel is cleared, not only the "_F_" boxes. Each cleared box runs
        ' its own handler before the final reset below.
        For Each TextBoxControl In m_FilterButtonPanel.Controls
            TextBoxControl.Text = ""
        Next
        QuickBarFilter = ""
    End Sub
#End Region


End Class
