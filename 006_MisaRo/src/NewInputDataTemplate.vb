''' <summary>
''' Closes this window when the m_btnClose button is clicked.
''' </summary>
Public Class NewInputDataTemplate

    Private Sub m_btnClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bound to m_btnClose's Click event through Handles, whatever the method name suggests.
    ''' </summary>
    Private Sub m_closeX_Click(sender As System.Object, e As System.EventArgs) Handles m_btnClose.Click
        Me.Close()
    End Sub
End Class
