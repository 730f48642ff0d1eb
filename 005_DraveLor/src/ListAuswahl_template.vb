' Loads a dataset from the SQL text in LinkedTable and lets the user filter it by a typed prefix.
' Outside design mode, the Load handler runs the query through the project's database and wraps
' the first table in m_DataView. Typing in m_QuickSelect then sets a RowFilter on the column named
' in m_ColumnSelection. A project and LinkedTable must be set before the form loads.
Imports Winscale_Connect
Imports System.Text.RegularExpressions
Public Class ListAuswahl_template
    Public m_project As Project
    Public m_DS As DataSet
    Private m_initprocess As Boolean = True
    Public m_DataView As New DataView
    Private m_linkedTable As String = ""
    Public m_Resultbox As TextBox
    Public m_ResultBoxString As TextBox
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = Nothing
    End Sub
    Public Sub New(ByVal iProject As Project, ByVal iResultbox As TextBox, ByVal iresultBoxString As TextBox)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iProject
        m_Resultbox = iResultbox
        m_ResultBoxString = iresultBoxString
    End Sub
    <System.ComponentModel.Browsable(True), _
      System.ComponentModel.Category("TemplateControl"), _
      System.ComponentModel.Description("Use ParameterControl as script selection")> _
    Public Property LinkedTable() As String
        Get
            Return Me.m_linkedTable
        End Get
        Set(ByVal Value As String)
            Me.m_linkedTable = Value
        End Set
    End Property
    Private Sub AddDatabinding()
        ' LinkedTable is passed as SQL to GetDatasetBySQLString, and only Tables(0) is used.
        m_DS = m_project.Database.GetDatasetBySQLString(m_linkedTable)
        m_DataView = New DataView(m_DS.Tables(0))
    End Sub
    Private Sub ListAuswahl_template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not (Me.DesignMode) Then
            AddDatabinding()
        End If
        m_initprocess = False
    End Sub
    Private Sub m_QuickSelect_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_QuickSelect.TextChanged
        ' Single quotes are doubled and [, ], * and % are bracketed, so typed text matches
        ' literally in the Like expression; for example "50%" becomes "50[%]".
        Dim searchText As String = Regex.Replace(m_QuickSelect.Text.Replace("'", "''"), "[\[\]\*%]", "[$0]")
        ' Without a selected column, no filter is applied.
        If m_ColumnSelection.Text = "" Then Return
        ' Both branches build the same filter.
        If Val(m_QuickSelect.Text) > 0 Then
            ' Converting to String lets numeric columns be prefix-matched, and the trailing %
            ' makes it a starts-with search.
            m_DataView.RowFilter = "convert(" & m_ColumnSelection.Text & ", 'System.String') Like '" & searchText & "%'"
        Else
            m_DataView.RowFilter = "convert(" & m_ColumnSelection.Text & ", 'System.String') Like '" & searchText & "%'"
        End If
    End Sub
    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Close()
    End Sub

    Private Sub m_btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btn_close.Click
        Me.OnClose()
    End Sub

    ''' <summary>
    ''' Overridable so that derived forms can change what m_btn_close does.
    ''' </summary>
    Public Overridable Sub OnClose()
        Me.Close()
    End Sub
End Class
