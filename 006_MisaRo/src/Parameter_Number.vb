''' <summary>
''' Panel for numeric values. A row must be selected in the parent's grid before the button is
''' pressed.
''' </summary>
Public Class Parameter_Number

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
        ' In das grid wird der Filterstring eingetragen
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(0).Value, Me.ui_tb_parameter.Text)
        ' The text goes in as typed and without quotes, so it must already be valid in the
        ' condition. An empty box passes an empty string.
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(5).Value, Me.ui_tb_parameter.Text)
    End Sub
End Class
