Public Class Parameter_Date

    Private m_ParentForm As Filter
    ''' <summary>
    ''' Constructor 
    ''' </summary>
    ''' <param name="parentForm">Reference auf den Aufrufer (Filter wird mit ShowDialog(Me aufgerufen))</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal parentForm As Filter)

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()
        ' Referenzobjekt übernehmen
        Me.m_ParentForm = parentForm
    End Sub
    ''' <summary>
    ''' Übernimmt den Wert der im Parameterfeld steht in den String der im Grid steht
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ui_takeValue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ui_takeValue.Click
        ' Value.Date has midnight as its time, so the string conversion gives only the date, in
        ' the current culture's short format, e.g. 12.01.2010 under a German culture.
        Dim l_ParamValue As String = Me.ui_dp_parameter.Value.Date
        ' Needs a selected grid row. Cell 1 takes the field named in cell 0, and cell 6 the one in
        ' cell 5.
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(0).Value, "'" & l_ParamValue & "'")
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(5).Value, "'" & l_ParamValue & "'")
    End Sub
End Class
