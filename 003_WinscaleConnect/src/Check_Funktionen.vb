''' <summary>
''' Allgemeine Prüffunktionen, um temporär nach gewissen Problemen zu suchen. (Diese Überprüfungen gehören eigentlich ins Check_API. Sie sind aber gegenwärtig außer Kraft gesetzt worden,
''' da danach nicht mehr weitergearbeitet werden kann.
''' </summary>
Public Class Check_Funktionen
    Private m_Project As Project = Nothing 'Loginklasse des Projektservices
    Sub New(ByVal project As Project)
        m_Project = project
    End Sub


    ''' <summary>
    ''' Stellt fest, ob die Menge des Mitgliedes in der entsprechnden Sorte auf jeden Fall vohanden ist
    ''' </summary>
    ''' <param name="MitgliedsNr"></param>
    ''' <param name="SortenNr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Test_Ob_Menge_Vorhanden(ByVal MitgliedsNr As Integer, ByVal SortenNr As Integer, ByVal Nutzungsart As Integer) As Boolean
        Dim Ds = New DataSet 'Dataset
        Try
            ' The filter already limits rows to types 1 and 3, so a requested type outside these
            ' always ends in False.
            Ds = m_Project.Database.getdata("Rebfläche", "Mitglied_1_Nr=" & MitgliedsNr & " and SortenNr=" & SortenNr & " and (Nutzungsart = 1 or Nutzungsart = 3)")
            If Ds.Tables(0).Rows.Count = 0 Then
                Test_Ob_Menge_Vorhanden = False
            Else
                Test_Ob_Menge_Vorhanden = True
                For i = 0 To Ds.Tables(0).Rows.Count - 1
                    If Ds.Tables(0).Rows(i).Item("Nutzungsart") = Nutzungsart Then
                        Test_Ob_Menge_Vorhanden = True
                        Ds = Nothing
                        Exit Function
                    End If
                Next

                Test_Ob_Menge_Vorhanden = False
                If Nutzungsart = 1 Then MsgBox("Das Mitglied hat für die Sorte keine Fläche in der Normallage gemeldet.", MsgBoxStyle.Exclamation, "Flächenüberprüfung")
                If Nutzungsart = 3 Then MsgBox("Das Mitglied hat für die Sorte keine Fläche in der Steillage gemeldet.", MsgBoxStyle.Exclamation, "Flächenüberprüfung")
            End If
            Ds = Nothing
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Returns True and fills both ByRef values from the first matching row when a swap is
    ''' registered for SortenNr1. If there is no row, or on error, it returns False and leaves the
    ''' ByRef values unchanged.
    ''' </summary>
    Public Function Check_Sortentausch(ByVal SortenNr1 As Integer, ByRef SortenNr2 As Integer, ByRef Sortenname2 As String) As Boolean
        Dim Ds = New DataSet 'Dataset
        Try
            Ds = m_Project.Database.getdata("T_Sortentausch", "SortenNr1=" & SortenNr1)
            If Ds.Tables(0).Rows.Count = 0 Then
                Check_Sortentausch = False
            Else
                Dim Nr2 As Integer = Ds.Tables(0).Rows(0).Item("SortenNr2")
                Dim Name2 As String = Ds.Tables(0).Rows(0).Item("Sortenname2")
                SortenNr2 = Nr2
                Sortenname2 = Name2
                Check_Sortentausch = True
            End If
            Ds = Nothing
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Function

End Class
