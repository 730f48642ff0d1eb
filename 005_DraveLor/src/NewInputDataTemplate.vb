''' <summary>
''' Form whose only handler closes it when m_btnClose is clicked.
''' </summary>
Public Class NewInputDataTemplate

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        Me.Close()
    End Sub
End Class
