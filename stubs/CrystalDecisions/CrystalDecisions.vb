' Stand-in for the Crystal Reports runtime (CrystalDecisions.CrystalReports.Engine, .Shared,
' .ReportSource, .Windows.Forms), which is a report renderer. Only the members the program calls.
' No layout is rendered: a report keeps the DataTable and parameter values it is given, the viewer
' shows them (parameters above a grid), and PrintToPrinter writes them as plain text into the spool
' folder: the environment variable DRAVELOR_SPOOL, else "spool" beside the program.

Namespace CrystalDecisions.Shared
    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

    Public Interface IParameterField
    End Interface
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(2)
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class Section
    End Class

    Public Class Sections
        Private m_sections As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                While m_sections.Count <= index
                    m_sections.Add(New Section())
                End While
                Return m_sections(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections()
    End Class

    Public Class ParameterFieldDefinition
        Implements CrystalDecisions.Shared.IParameterField
    End Class

    Public Class ParameterFieldDefinitions
        Private m_fields As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(index As Integer) As ParameterFieldDefinition
            Get
                While m_fields.Count <= index
                    m_fields.Add(New ParameterFieldDefinition())
                End While
                Return m_fields(index)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions()
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Friend m_table As DataTable
        Friend m_parameter As New List(Of KeyValuePair(Of String, Object))

        Public ReadOnly Property ReportDefinition As New ReportDefinition()
        Public ReadOnly Property DataDefinition As New DataDefinition()

        Public Overridable Sub SetDataSource(dataTable As DataTable)
            m_table = dataTable
        End Sub

        ''' <summary>
        ''' Any name is accepted and stored here, while Crystal raises an error when the report has
        ''' no parameter of that name.
        ''' </summary>
        Public Overridable Sub SetParameterValue(name As String, val As Object)
            m_parameter.RemoveAll(Function(p) p.Key = name)
            m_parameter.Add(New KeyValuePair(Of String, Object)(name, val))
        End Sub

        ''' <summary>Writes the report as text (parameters, header row, rows; tab-separated) into the spool folder.</summary>
        Public Overridable Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim folder As String = Environment.GetEnvironmentVariable("DRAVELOR_SPOOL")
            If String.IsNullOrEmpty(folder) Then folder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "spool")
            IO.Directory.CreateDirectory(folder)
            Dim file As String = IO.Path.Combine(folder, Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & Me.GetType().Name & ".txt")
            Dim text As New System.Text.StringBuilder()
            ' collated, startPageN and endPageN are not used here, whereas Crystal prints only
            ' pages startPageN to endPageN; each copy repeats the parameters and the table.
            For i As Integer = 1 To nCopies
                text.Append(ParameterText()).AppendLine()
                text.Append(TableText())
            Next
            IO.File.WriteAllText(file, text.ToString())
        End Sub

        Friend Function ParameterText() As String
            Dim text As New System.Text.StringBuilder()
            For Each p In m_parameter
                text.AppendLine(p.Key & ": " & CStr(p.Value))
            Next
            Return text.ToString()
        End Function

        Private Function TableText() As String
            Dim text As New System.Text.StringBuilder()
            If m_table Is Nothing Then Return ""
            text.AppendLine(String.Join(vbTab, m_table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each row As DataRow In m_table.Rows
                text.AppendLine(String.Join(vbTab, row.ItemArray.Select(Function(v) Convert.ToString(v))))
            Next
            Return text.ToString()
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows a report's parameter values above a grid of its data table.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private m_grid As New DataGridView()
        Private m_parameter As New Label()
        Private m_source As Object

        Public Sub New()
            m_grid.Dock = DockStyle.Fill
            m_grid.ReadOnly = True
            m_grid.AllowUserToAddRows = False
            m_parameter.Dock = DockStyle.Top
            m_parameter.AutoSize = True
            Controls.Add(m_grid)
            Controls.Add(m_parameter)
        End Sub

        Public Property ActiveViewIndex As Integer
        ''' <summary>
        ''' SelectionFormula and ViewTimeSelectionFormula are only stored here and filter no rows,
        ''' unlike Crystal, where they limit the records the viewer shows.
        ''' </summary>
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Property ReportSource As Object
            Get
                Return m_source
            End Get
            Set(value As Object)
                m_source = value
                Dim report = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                m_parameter.Text = If(report Is Nothing, "", report.ParameterText())
                m_grid.DataSource = If(report Is Nothing, Nothing, report.m_table)
            End Set
        End Property
    End Class
End Namespace
