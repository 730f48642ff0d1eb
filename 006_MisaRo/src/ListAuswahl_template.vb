Imports Drasania_Connect

Public Class ListAuswahl_template

    Public m_project As Project
    Public m_DS As DataSet
    Dim m_initprocess As Boolean = True

    Public m_DataView As DataView = New DataView
    Dim m_linkedTable As String = ""
    Public m_Resultbox As TextBox
    Public m_ResultBoxString As TextBox

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_project = Nothing

    End Sub

    Sub New(ByVal iProject As Project, ByVal iResultbox As TextBox, ByVal iresultBoxString As TextBox)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_project = iProject
        m_Resultbox = iResultbox
        m_ResultBoxString = iresultBoxString

    End Sub

    <System.ComponentModel.Category("TemplateControl"), _
System.ComponentModel.Browsable(True), _
System.ComponentModel.Description("Use ParameterControl as script selection")> _
    Public Property LinkedTable() As String
        Get
            Return m_linkedTable
        End Get
        Set(ByVal value As String)
            m_linkedTable = value
        End Set
    End Property
    Private Sub AddDatabinding()

        ' LinkedTable holds the SQL text; only the first result table is used.
        m_DS = m_project.Database.GetDatasetBySQLString(m_linkedTable)
        m_DataView = New DataView(m_DS.Tables(0))
    End Sub

    Private Sub ListAuswahl_template_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If (Not Me.DesignMode) Then

            AddDatabinding()

        End If

        m_initprocess = False
    End Sub

    Sub refreshView()
        ' The new view starts without the quick-select RowFilter.
        m_DataView = Nothing
        AddDatabinding()

    End Sub

    Private Sub m_QuickSelect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_QuickSelect.TextChanged
        ' The column is converted to string so Like also matches numeric columns, also for "0",
        ' "-5", plain text and an empty box. Doubling quotes keeps a typed apostrophe inside the
        ' filter literal, and [, ], * and % are bracketed so Like takes them as plain characters.
        m_DataView.RowFilter = "convert(" + m_ColumnSelection.Text + ", 'System.String') Like '" + System.Text.RegularExpressions.Regex.Replace(m_QuickSelect.Text.Replace("'", "''"), "[\[\]\*%]", "[$0]") + "%'"
    End Sub

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Close()
    End Sub

    Private Sub m_btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btn_close.Click

        ' The accept button goes through the overridable OnClose; the leave button closes
        ' directly.
        Me.OnClose()
    End Sub

    Public Overridable Sub OnClose()
        Me.Close()
    End Sub

End Class
