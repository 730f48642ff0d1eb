' Maps the permission names held in a project's SecurityList to a user type number and its display
' text.
Imports Winscale_Items


Public Class Security

    Dim m_project As New Project(Nothing)

    Public Sub New(ByVal iproject As Project)
        m_project = iproject
    End Sub


    Public Function GetUserType() As ItemUserType


        Dim rv As New ItemUserType
        ' Checks run in sequence and each match overwrites the previous one, so Kraftwerk (1)
        ' beats Log (3) and AG (2) beats both.
        If m_project.SecurityList.Contains("ac_vw_log_benutzer") Or _
           m_project.SecurityList.Contains("ac_vw_log_hauptbenutzer") Or _
       m_project.SecurityList.Contains("ac_vw_log_admin") Then
            rv.Typ = 3
            rv.TypText = "MELLETOR Log"
        End If

        If m_project.SecurityList.Contains("ac_vw_kraft_benutzer") Or _
           m_project.SecurityList.Contains("ac_vw_kraft_hauptbenutzer") Or _
       m_project.SecurityList.Contains("ac_vw_kraft_admin") Then
            rv.Typ = 1
            rv.TypText = "MELLETOR Kraftwerk"
        End If


        If m_project.SecurityList.Contains("ac_vw_ag_benutzer") Or _
   m_project.SecurityList.Contains("ac_vw_ag_hauptbenutzer") Or _
m_project.SecurityList.Contains("ac_vw_ag_admin") Then
            rv.Typ = 2
            rv.TypText = "MELLETOR AG"
        End If


        ' If no listed permission matches, the returned item keeps its default Typ and TypText.
        Return rv
    End Function

End Class
