''' <summary>
''' Takes typed text and writes it in quotes into the parent Filter grid's first selected row
''' through BuildFieldString, for cell 1 with cell 0 and for cell 6 with cell 5.
''' </summary>
Public Class Parameter_String

    Private m_ParentForm As Filter

    Sub New(ByVal parentForm As Filter)

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ParentForm = parentForm
    End Sub


    Private Sub ui_takeValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_takeValue.Click
        ' Single quotes inside the text are doubled before it is wrapped in quotes, so it's
        ' becomes 'it''s'.
        m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(1).Value = m_ParentForm.BuildFieldString(CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(1).Value), CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(0).Value), "'" & Replace(Me.ui_tb_parameter.Text, "'", "''") & "'")
        m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(6).Value = m_ParentForm.BuildFieldString(CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(6).Value), CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(5).Value), "'" & Replace(Me.ui_tb_parameter.Text, "'", "''") & "'")
    End Sub
End Class
