''' <summary>
''' Form whose only own behaviour is closing itself when its close button is clicked.
''' </summary>
Public Class OverviewDataTemplate

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Close()
    End Sub
End Class
