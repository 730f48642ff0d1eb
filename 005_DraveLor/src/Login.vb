' Lets a user pick a login from the Users table and checks the entered password through the
' project's database. On success it copies the user's full name, group and permission string into
' the shared Project object and builds a list of security entries from that string. What Cancel
' does depends on the project's RelogProzess value: with 1 only this dialog closes, and with any
' other value the whole application exits.
Imports Winscale_Connect

Public Class Login
    Private m_project As Project
    Public Sub New(ByVal iproject As Project)
        InitializeComponent()
        m_project = iproject
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim returnvalue As Integer
        Dim permission, fullname, groupname As String
        Dim allSecurities As String()
        Dim grentries As List(Of String)
        Dim i As Integer
        permission = ""
        fullname = ""
        groupname = ""
        If permission = "config" Then Return


        ' Only a result of 0 is treated as success, and only then are fullname, groupname and
        ' permission read back. Results 1, 2 and 3 each show their own message, and any other
        ' value shows nothing and leaves the dialog open.
        returnvalue = m_project.Database.GetUserPermissions(m_login.Text, m_password.Text, fullname, groupname, permission)
        Select Case returnvalue

            Case 0
                m_project.LoginFullname = fullname
                m_project.SecMask = permission
                m_project.GroupName = groupname

                ' Empty pieces are dropped by the loop below, so "a;;b;" splits into a, "", b, ""
                ' and SecurityList ends up holding only a and b.
                allSecurities = permission.Split(";")
                grentries = New List(Of String)
                For i = 0 To allSecurities.Count - 1
                    If allSecurities(i) = "" Then
                    Else
                        grentries.Add(allSecurities(i))
                    End If
                Next
                m_project.SecurityList = grentries
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                m_project.RelogProzess = 2
            Case 1
                MsgBox("The user could not be found !", , "Error Login")
            Case 2
                MsgBox("The Password is wrong !", , "Error Login")
            Case 3
                MsgBox("The user could not be identified !", , "Error Login")
        End Select
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' With RelogProzess at 1, cancelling resets it to 0 and closes only this dialog.
        If m_project.RelogProzess = 1 Then
            m_project.RelogProzess = 0
            Me.Close()
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Application.Exit()
            Me.Close()
        End If
    End Sub

    Private Sub Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dataset As New DataSet

        m_login.Items.Clear()
        ' Rows come back ordered by Login, so the list shows the login names in that order.
        dataset = m_project.Database.GetDatasetBySQLString("Select * from Users order by Login")

        For i = 0 To dataset.Tables(0).Rows.Count - 1
            m_login.Items.Add(dataset.Tables(0).Rows(i).Item("Login").ToString)
        Next
    End Sub
End Class
