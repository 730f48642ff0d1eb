''' <summary>
''' Panel for text values. Needs a selected grid row before the button is pressed.
''' </summary>
Public Class Parameter_String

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
        ' Wert mit Hochkommata einschließen
        ' In das grid wird der Filterstring eingetragen
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(1).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(0).Value, "'" & Replace(Me.ui_tb_parameter.Text, "'", "''") & "'")
        ' Embedded single quotes are doubled so the value stays one literal: it's becomes 'it''s',
        ' and an empty box gives ''.
        Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value = Me.m_ParentForm.BuildFieldString(Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(6).Value, Me.m_ParentForm.ui_GridView.SelectedRows(0).Cells(5).Value, "'" & Replace(Me.ui_tb_parameter.Text, "'", "''") & "'")
    End Sub
End Class
