''' <summary>
''' Shows the values of a supplied dictionary in a list box. Double-clicking an entry writes it in
''' quotes into the parent Filter grid's first selected row through BuildFieldString, for cell 1
''' with cell 0 and for cell 6 with cell 5.
''' </summary>
Public Class Parameter_Listbox

    Private m_ParentForm As Filter
    Private m_Filterlist As New Dictionary(Of String, String)

    Sub New(ByVal parentForm As Filter, ByVal FilterList As Dictionary(Of String, String))

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ParentForm = parentForm
        m_Filterlist = FilterList
        LoadItemData()
    End Sub

    ''' <summary>
    ''' Only the dictionary's values are added, in its enumeration order, and the keys are never
    ''' shown.
    ''' </summary>
    Private Sub LoadItemData()
        For Each list As String In m_Filterlist.Values
            ui_lb_parameter.Items.Add(list)

        Next

    End Sub

    Private Sub ui_lb_parameter_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ui_lb_parameter.MouseDoubleClick
        If Me.ui_lb_parameter.SelectedItems.Count = 0 Then Exit Sub
        ' Single quotes are doubled before the value is wrapped, so O'Neil becomes 'O''Neil'.
        m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(1).Value = m_ParentForm.BuildFieldString(CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(1).Value), CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(0).Value), "'" & Replace(CStr(Me.ui_lb_parameter.SelectedItems(0)), "'", "''") & "'")
        m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(6).Value = m_ParentForm.BuildFieldString(CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(6).Value), CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(5).Value), "'" & Replace(CStr(Me.ui_lb_parameter.SelectedItems(0)), "'", "''") & "'")
    End Sub
End Class
