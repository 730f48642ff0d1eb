' Turns a tank name into the numeric target code sent to the SPS, for three separate targets: tank
' 1, tank 2 and PTRA. Each function first checks that the name exists in the Tanklager table
' through m_Project.Database.getdata, then maps it with a fixed Select Case to AnlageInt * 10000
' plus a code from 1001 to 1026. Each also records a tank number in its own global: G_Ziel_Tank1,
' G_Ziel_Tank2 or G_Ziel_PTRA. Apart from reading m_Project, the three functions touch separate
' globals, so their call order does not matter. A returned 0 means no code was produced.
Imports Winscale_Utils.Global_Winscale_Utils
Imports Winscale_Utils.Message_Winscale_Utils
Imports System.Data.OleDb
Imports Winscale_Items


Partial Public Class OPC_connect


    ''' <summary>
    ''' Returns the SPS target code for the first target tank and sets G_Ziel_Tank1 to the number
    ''' taken from the tank name (P1 gives 1, T12 gives 12). The database row is only used as an
    ''' existence check; no column from it is read.
    ''' </summary>
    Public Function ZielTank1_An_SPS(ByVal TankNr As String) As Long

        ' The New DataSet is replaced by the result of getdata, so only the returned set is ever
        ' inspected.
        Dim dsTank As New DataSet
        ' SPSZiel is never given a value on the not-found, unknown-name or error paths, so the
        ' function returns the Long default of 0 there; callers must treat 0 as "no target".
        Dim SPSZiel As Long
        Try
            ' Single quotes in the tank name are doubled before being placed in the filter, so a
            ' name such as O'1 becomes TankNr='O''1' and the quote stays inside the string
            ' literal.
            dsTank = m_Project.Database.getdata("Tanklager", "TankNr='" & Replace(TankNr, "'", "''") & "'")
            ' An empty result table means the tank is unknown to the database; that case gets a
            ' warning dialog further down instead of a code.
            If dsTank.Tables(0).Rows.Count > 0 Then

                ' The codes come from this hard-coded list, not from the database. A tank that
                ' exists in Tanklager but is missing here falls to Case Else and returns 0 without
                ' any message. A new tank must be added to all three functions.
                Select Case TankNr
                    Case "P1"
                        ' Worked example: with AnlageInt = 3, P1 gives 3 * 10000 + 1001 = 31001.
                        ' The last four digits run from 1001 to 1026 in list order, and the
                        ' leading part carries the AnlageInt value.
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1001
                        G_Ziel_Tank1 = 1
                    Case "P2"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1002
                        G_Ziel_Tank1 = 2
                    Case "P3"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1003
                        G_Ziel_Tank1 = 3
                    Case "P4"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1004
                        G_Ziel_Tank1 = 4
                    Case "S1"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1005
                        G_Ziel_Tank1 = 5
                    ' The numbering in the global skips 6: P7 stores 7, while its SPS code 1006
                    ' stays consecutive after S1 (1005). S1 stores 5, not a value taken from its
                    ' name.
                    Case "P7"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1006
                        G_Ziel_Tank1 = 7
                    Case "T10"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1007
                        G_Ziel_Tank1 = 10
                    Case "T11"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1008
                        G_Ziel_Tank1 = 11
                    Case "T12"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1009
                        G_Ziel_Tank1 = 12
                    Case "T13"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1010
                        G_Ziel_Tank1 = 13
                    Case "T14"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1011
                        G_Ziel_Tank1 = 14
                    Case "T15"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1012
                        G_Ziel_Tank1 = 15
                    Case "T16"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1013
                        G_Ziel_Tank1 = 16
                    Case "T17"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1014
                        G_Ziel_Tank1 = 17
                    Case "T18"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1015
                        G_Ziel_Tank1 = 18
                    Case "T19"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1016
                        G_Ziel_Tank1 = 19
                    Case "T30"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1017
                        G_Ziel_Tank1 = 30
                    Case "T31"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1018
                        G_Ziel_Tank1 = 31
                    Case "T32"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1019
                        G_Ziel_Tank1 = 32
                    Case "T33"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1020
                        G_Ziel_Tank1 = 33
                    Case "T34"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1021
                        G_Ziel_Tank1 = 34
                    Case "T35"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1022
                        G_Ziel_Tank1 = 35
                    Case "T36"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1023
                        G_Ziel_Tank1 = 36
                    Case "T37"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1024
                        G_Ziel_Tank1 = 37
                    Case "T38"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1025
                        G_Ziel_Tank1 = 38
                    Case "T39"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1026
                        G_Ziel_Tank1 = 39
                    ' A known-to-database but unlisted name clears the global, and SPSZiel stays
                    ' 0.
                    Case Else
                        G_Ziel_Tank1 = 0
                End Select

            Else
                ' The global is cleared before the modal dialog so it no longer points at a
                ' previous tank while the user reads the message.
                G_Ziel_Tank1 = 0
                MsgBox("Der Tank " + TankNr + " konnte nicht gefunden werden.", MsgBoxStyle.Exclamation, "Hinweis")
            End If
            ' This line is skipped when an exception is thrown earlier, because control jumps
            ' straight to Catch.
            dsTank = Nothing
        Catch
            ' Only this function clears its global on an error; in the other two functions the
            ' global keeps its previous value when getdata or the table access fails.
            G_Ziel_Tank1 = 0
            ' Err.Description shows the message of the exception caught by this Catch, and the
            ' function then returns 0 unless a code had already been assigned.
            MsgBox(Err.Description)
        End Try


        ' Example return values: T39 with AnlageInt 2 gives 21026; an unknown name, a missing row
        ' or an early error gives 0.
        Return SPSZiel
    End Function

    ''' <summary>
    ''' Same lookup and codes as ZielTank1_An_SPS, but the result is recorded in G_Ziel_Tank2, so
    ''' tank 1 and tank 2 targets are kept apart.
    ''' </summary>
    Public Function ZielTank2_An_SPS(ByVal TankNr As String) As Long
        Dim dsTank As New DataSet
        Dim SPSZiel As Long
        Try
            ' The same quote-doubling filter as in the first function; an empty result leads to
            ' the not-found dialog.
            dsTank = m_Project.Database.getdata("Tanklager", "TankNr='" & Replace(TankNr, "'", "''") & "'")
            If dsTank.Tables(0).Rows.Count > 0 Then
                ' The mapping must stay identical to the other two lists, because the SPS code for
                ' a given name is the same in all three functions.
                Select Case TankNr
                    Case "P1"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1001
                        G_Ziel_Tank2 = 1
                    Case "P2"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1002
                        G_Ziel_Tank2 = 2

                    Case "P3"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1003
                        G_Ziel_Tank2 = 3
                    Case "P4"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1004
                        G_Ziel_Tank2 = 4
                    Case "S1"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1005
                        G_Ziel_Tank2 = 5
                    Case "P7"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1006
                        G_Ziel_Tank2 = 7
                    Case "T10"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1007
                        G_Ziel_Tank2 = 10
                    Case "T11"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1008
                        G_Ziel_Tank2 = 11
                    Case "T12"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1009
                        G_Ziel_Tank2 = 12
                    Case "T13"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1010
                        G_Ziel_Tank2 = 13
                    Case "T14"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1011
                        G_Ziel_Tank2 = 14
                    Case "T15"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1012
                        G_Ziel_Tank2 = 15
                    Case "T16"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1013
                        G_Ziel_Tank2 = 16
                    Case "T17"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1014
                        G_Ziel_Tank2 = 17
                    Case "T18"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1015
                        G_Ziel_Tank2 = 18
                    Case "T19"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1016
                        G_Ziel_Tank2 = 19
                    Case "T30"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1017
                        G_Ziel_Tank2 = 30
                    Case "T31"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1018
                        G_Ziel_Tank2 = 31
                    Case "T32"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1019
                        G_Ziel_Tank2 = 32
                    Case "T33"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1020
                        G_Ziel_Tank2 = 33
                    Case "T34"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1021
                        G_Ziel_Tank2 = 34
                    Case "T35"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1022
                        G_Ziel_Tank2 = 35
                    Case "T36"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1023
                        G_Ziel_Tank2 = 36
                    Case "T37"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1024
                        G_Ziel_Tank2 = 37
                    Case "T38"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1025
                        G_Ziel_Tank2 = 38
                    Case "T39"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1026
                        G_Ziel_Tank2 = 39
                    ' An unlisted name clears G_Ziel_Tank2 and returns 0 without a message.
                    Case Else
                        G_Ziel_Tank2 = 0
                End Select
            Else
                ' The not-found path clears the global and then warns the user with a modal
                ' dialog.
                G_Ziel_Tank2 = 0
                MsgBox("Der Tank " + TankNr + " konnte nicht gefunden werden.", MsgBoxStyle.Exclamation, "Hinweis")
            End If
            dsTank = Nothing
        Catch
            ' On an error G_Ziel_Tank2 is left unchanged, unlike the tank 1 function, so a caller
            ' reading it afterwards may see the previous tank.
            MsgBox(Err.Description)
        End Try

        ' Returns 0 unless one of the listed names matched.
        Return SPSZiel
    End Function


    ''' <summary>
    ''' Returns the same SPS codes as the tank functions but stores a running index in G_Ziel_PTRA
    ''' instead of the number from the name. Example: T12 returns AnlageInt * 10000 + 1009 and sets
    ''' G_Ziel_PTRA to 9.
    ''' </summary>
    Public Function ZielTank_PTRA_An_SPS(ByVal TankNr As String) As Long

        Dim dsTank As New DataSet
        Dim SPSZiel As Long
        Try
            dsTank = m_Project.Database.getdata("Tanklager", "TankNr='" & Replace(TankNr, "'", "''") & "'")
            If dsTank.Tables(0).Rows.Count > 0 Then

                ' Here the global equals the SPS code minus 1000 for every listed name, from P1 =
                ' 1 up to T39 = 26.
                Select Case TankNr
                    Case "P1"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1001
                        G_Ziel_PTRA = 1
                    Case "P2"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1002
                        G_Ziel_PTRA = 2
                    Case "P3"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1003
                        G_Ziel_PTRA = 3
                    Case "P4"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1004
                        G_Ziel_PTRA = 4
                    Case "S1"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1005
                        G_Ziel_PTRA = 5
                    Case "P7"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1006
                        ' P7 stores 6 here, while the tank functions store 7 for the same name;
                        ' the two kinds of globals therefore use different numberings.
                        G_Ziel_PTRA = 6
                    Case "T10"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1007
                        G_Ziel_PTRA = 7
                    Case "T11"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1008
                        G_Ziel_PTRA = 8
                    Case "T12"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1009
                        G_Ziel_PTRA = 9
                    Case "T13"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1010
                        G_Ziel_PTRA = 10
                    Case "T14"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1011
                        G_Ziel_PTRA = 11
                    Case "T15"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1012
                        G_Ziel_PTRA = 12
                    Case "T16"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1013
                        G_Ziel_PTRA = 13
                    Case "T17"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1014
                        G_Ziel_PTRA = 14
                    Case "T18"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1015
                        G_Ziel_PTRA = 15
                    Case "T19"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1016
                        G_Ziel_PTRA = 16
                    Case "T30"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1017
                        G_Ziel_PTRA = 17
                    Case "T31"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1018
                        G_Ziel_PTRA = 18
                    Case "T32"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1019
                        G_Ziel_PTRA = 19
                    Case "T33"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1020
                        G_Ziel_PTRA = 20
                    Case "T34"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1021
                        G_Ziel_PTRA = 21
                    Case "T35"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1022
                        G_Ziel_PTRA = 22
                    Case "T36"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1023
                        G_Ziel_PTRA = 23
                    Case "T37"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1024
                        G_Ziel_PTRA = 24
                    Case "T38"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1025
                        G_Ziel_PTRA = 25
                    Case "T39"
                        SPSZiel = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1026
                        G_Ziel_PTRA = 26
                    ' An unlisted name clears G_Ziel_PTRA and leaves the return value at 0.
                    Case Else
                        G_Ziel_PTRA = 0
                End Select
            Else
                ' The not-found path clears G_Ziel_PTRA and shows the same warning text as the
                ' tank functions.
                G_Ziel_PTRA = 0
                MsgBox("Der Tank " + TankNr + " konnte nicht gefunden werden.", MsgBoxStyle.Exclamation, "Hinweis")
            End If
            dsTank = Nothing
        Catch
            ' As in ZielTank2_An_SPS, an error only shows a message and leaves G_Ziel_PTRA
            ' unchanged.
            MsgBox(Err.Description)
        End Try

        ' Returns 0 when no listed name matched, when the tank was not found, or when an error
        ' occurred before a code was assigned.
        Return SPSZiel
    End Function


End Class
