' Drives the template form passed to the constructor: it saves that form's dataset through the
' project database, hides the form, clears its filter text and opens filter dialogs.
Imports Winscale_Connect
Public Class Template_Helper
    Private m_parent As template
    Public Sub New(ByVal parentForm As template)
        MyBase.New()
        m_parent = parentForm
    End Sub

    Public Sub FormLoad()
    End Sub

    Public Sub Savegrid()
        ' Writes the form's m_DS back into the table named by its LinkedTable.
        m_parent.m_project.Database.writeData(m_parent.m_DS, m_parent.LinkedTable)
    End Sub

    Public Sub Close()
        ' Hides the form instead of closing it, so the form is not disposed.
        m_parent.Hide()
    End Sub

    Public Sub ResetFilter()
        m_parent.m_FilterStr.Text = ""
    End Sub

    Public Sub OpenFilterDialog(ByVal Filterbox As Label, ByVal tableName As String, ByVal iproject As Project, ByVal FilterBoxForSystem As Label)
        Dim frm As New Filter(Filterbox, tableName, iproject, FilterBoxForSystem)
        frm.Show()
    End Sub

    Public Sub AddNewRow()

    End Sub

    Public Sub CopyRow()

    End Sub

    Public Sub FilterStatusChange()

    End Sub
End Class
