''' <summary>
''' Acts on the MisaRo.template form given to the constructor. The save, close and reset calls reach
''' that form through m_parent, so a Nothing parent fails on first use. Saving writes the form's
''' m_DS to its LinkedTable through the project's database. Closing only hides the form, so it can
''' be shown again. The filter dialog opens non-modally beside it.
''' </summary>
Public Class Template_Helper

    Private m_parent As MisaRo.template
    Public Sub New(ByVal parentForm As MisaRo.template)
        Me.m_parent = parentForm
    End Sub

    Public Sub FormLoad()


    End Sub
    Public Sub Savegrid()

        m_parent.m_project.Database.writeData(m_parent.m_DS, m_parent.LinkedTable)
    End Sub
    Public Sub Close()
        m_parent.Hide()
    End Sub
    Public Sub ResetFilter()
        m_parent.m_FilterStr.Text = ""
    End Sub
    Public Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal tableName As String, ByVal iproject As Winscale_Connect.Project, ByVal FilterBoxForSystem As Label)
        Dim filterForm As New Filter(Filterbox, tableName, iproject, FilterBoxForSystem)
        filterForm.Show()

    End Sub
    Public Sub AddNewRow()

    End Sub
    Public Sub CopyRow(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Public Sub FilterStatusChange()
    End Sub

End Class
