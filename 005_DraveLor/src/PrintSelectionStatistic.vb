Public Class PrintSelectionStatistic

    Private m_resultBox As TextBox

    Public Sub New(ByVal iresultbox As TextBox)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_resultBox = iresultbox
        ' 4 is the code left when the dialog closes without OK, whether by Cancel, Escape or the
        ' title bar.
        m_resultBox.Text = CStr(4)

    End Sub

    ' handle click on ok button
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        DialogResult = System.Windows.Forms.DialogResult.OK
        ' OK writes 1 for the current selection, 2 for the selected record and 0 for everything.
        If m_printSelection.Checked Then
            m_resultBox.Text = CStr(1)
        End If
        If m_printSingleRow.Checked Then
            m_resultBox.Text = CStr(2)
        End If
        If m_printAll.Checked Then
            m_resultBox.Text = CStr(0)
        End If
        ' 3, 5 and 6 are the grouped reports (Einzellagen, Qualitäten, Sorten), offered by Monatsstatistik.
        If m_printEinzellagen.Checked Then m_resultBox.Text = CStr(3)
        If m_printQualitaet.Checked Then m_resultBox.Text = CStr(5)
        If m_printSorten.Checked Then m_resultBox.Text = CStr(6)
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PrintSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' set default to current selection
        m_printSelection.Checked = True

    End Sub
End Class
