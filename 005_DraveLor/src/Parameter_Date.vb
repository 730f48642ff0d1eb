''' <summary>
''' Writes a picked date in single quotes into the first selected row of the parent Filter grid,
''' through the parent's BuildFieldString: once for cell 1 (with cell 0) and once for cell 6 (with
''' cell 5).
''' </summary>
Public Class Parameter_Date

    Private m_ParentForm As Filter

    Sub New(ByVal parentForm As Filter)

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ParentForm = parentForm
    End Sub

    Private Sub ui_takeValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ui_takeValue.Click
        ' Value.Date drops the time, so CStr gives only the current culture's date text.
        Dim dateValue As String = CStr(Me.ui_dp_parameter.Value.Date)

        m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(1).Value = m_ParentForm.BuildFieldString(CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(1).Value), CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(0).Value), "'" & dateValue & "'")
        m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(6).Value = m_ParentForm.BuildFieldString(CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(6).Value), CStr(m_ParentForm.ui_GridView.SelectedRows.Item(0).Cells(5).Value), "'" & dateValue & "'")
    End Sub
End Class
