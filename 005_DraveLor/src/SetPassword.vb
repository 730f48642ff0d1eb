''' <summary>
''' Sets the m_password field of the User that owns this dialog. Setting stores the password
''' encrypted with Winscale_Utils.crypt, but only when both entry boxes match, while closing sets
''' the field to an empty string.
''' </summary>
Public Class SetPassword
    Private m_parent As User
    Public Sub New(ByVal parent As User)
        Me.InitializeComponent()
        m_parent = parent
    End Sub
    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click
        m_parent.m_password = ""
        Me.Close()
    End Sub

    Private Sub m_setpassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_setpassword.Click
        Dim cryptobject As Winscale_Utils.crypt

        If m_password.Text <> m_passwordcheck.Text Then
            MsgBox("Passwords are different!", , "Password")
            Exit Sub
        End If
        cryptobject = New Winscale_Utils.crypt
        m_parent.m_password = cryptobject.encryptString(m_password.Text)
        Me.Close()
    End Sub
End Class
