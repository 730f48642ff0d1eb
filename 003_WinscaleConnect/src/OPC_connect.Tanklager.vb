Imports Winscale_Items
Imports Winscale_Connect.OPCAutomation
Imports Winscale_Utils
Imports Winscale_Report

Partial Public Class OPC_connect

#Region "Datenfelder"

#End Region

#Region "Tankdaten_übertragen"

    ''' <summary>
    ''' Copies the lock bit and the heating-selection bit from the status words into the Tanklager
    ''' table and stores the table. Flags are only ever set to True and never reset to False, so a
    ''' bit that has cleared in the word does not unlock a tank.
    ''' </summary>
    Sub Tanklager_Sperrung()
        ' data starts as an empty DataSet and is then replaced by the set getdata returns. The
        ' loop edits that returned set in memory, and the same object goes to writeData at the
        ' end, so it carries every row change.
        Dim data As New DataSet
        ' Zaehler is the row index. The loop runs from 0 to Rows.Count - 1, so a table with no
        ' rows gives the range 0 To -1 and the body never runs.
        Dim Zaehler As Integer
        ' Tankname is declared As Object because Item returns Object. Each comparison with a
        ' string literal below is then resolved at run time, which Visual Basic permits only with
        ' Option Strict Off.
        Dim Tankname As Object

        ' One Try covers the status read, the table read, the loop and the final write, so a
        ' failure at any of these steps leaves through the same Catch.
        Try
            ' The comparison is made against True explicitly, and the body is skipped without
            ' notice while there is no connection.
            If m_ISconnected = True Then
                ' The bit tests below read the RM_Behaelter_* fields after this call returns, so
                ' any values it sets are the ones that get tested.
                Lese_Tankbefehle()
                ' The table is read fresh on each call. Flags that an earlier call stored as True
                ' come back as True here, and the loop only ever assigns True, so they stay True
                ' through every later run of this method.
                data = m_Project.Database.getdata("Tanklager", "")

                ' Rows are handled in the order getdata returns them, and that order has no effect
                ' on the result. Each row reads only its own status field and sets only its own
                ' two columns, and the fields do not change inside the loop.
                For Zaehler = 0 To data.Tables(0).Rows.Count - 1
                    ' The name is read per row, so if two rows carry the same TankNr, both take
                    ' their flags from the same status field. A name spelled differently, for
                    ' example with extra spaces, matches no branch, and its row is written back as
                    ' read.
                    Tankname = data.Tables(0).Rows(Zaehler).Item("TankNr")
                    ' Each tank name maps to one fixed status field. Tanks P1 to P4 use fields 1
                    ' to 4, S1 uses field 5 and P7 uses field 6. Tanks T10 to T19 use fields 7 to
                    ' 16 and T30 to T39 use fields 17 to 26. A name outside this list changes
                    ' nothing.
                    If Tankname = "P1" Then
                        ' Value 512 is bit 9 of the status word and drives Tank_Gesperrt. Example:
                        ' a word of 768 (512 + 256) sets both flags; a word of 513 sets only the
                        ' lock, because 513 And 256 = 0.
                        If (RM_Behaelter_1 And 512) = 512 Then
                            ' The assignment changes the row in memory only. Nothing reaches the
                            ' database until the writeData call after the loop.
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        ' Value 256 is bit 8 and drives AuswahlErhitzung independently of the lock
                        ' bit.
                        If (RM_Behaelter_1 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P2" Then
                        ' P2 uses field 2 with the same two masks. Each test isolates one bit, so
                        ' other bits in the word have no effect: a word of 1024 sets neither flag,
                        ' since 1024 And 512 = 0 and 1024 And 256 = 0.
                        If (RM_Behaelter_2 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_2 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P3" Then
                        ' P3 reads field 3. A word with all low sixteen bits set, 65535, passes
                        ' both tests, because 65535 And 512 = 512 and 65535 And 256 = 256.
                        If (RM_Behaelter_3 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_3 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P4" Then
                        ' P4 reads field 4, the last P tank whose field number equals its own
                        ' number.
                        If (RM_Behaelter_4 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_4 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "S1" Then
                        ' S1 sits between P4 and P7 in the field numbering and takes field 5.
                        If (RM_Behaelter_5 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_5 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P7" Then
                        ' P7 takes field 6, so there is no field for a P5 or P6 tank.
                        If (RM_Behaelter_6 And 512) = 512 Then
                            ' For P7, a word of 256 sets AuswahlErhitzung but leaves Tank_Gesperrt
                            ' at the value read from the table, because 256 And 512 = 0.
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_6 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T10" Then
                        ' The T tanks start at field 7. Their field number is the tank number
                        ' minus 3 for T10 to T19.
                        If (RM_Behaelter_7 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_7 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T11" Then
                        ' A worked case of the T10 to T19 rule: T11 gives 11 - 3 = 8, so this
                        ' branch tests field 8.
                        If (RM_Behaelter_8 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_8 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T12" Then
                        If (RM_Behaelter_9 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_9 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T13" Then
                        ' T13 gives 13 - 3 = 10, so field 10 decides both of its flags.
                        If (RM_Behaelter_10 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_10 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T14" Then
                        If (RM_Behaelter_11 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_11 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T15" Then
                        ' T15 gives 15 - 3 = 12.
                        If (RM_Behaelter_12 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_12 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T16" Then
                        If (RM_Behaelter_13 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_13 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T17" Then
                        If (RM_Behaelter_14 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_14 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T18" Then
                        If (RM_Behaelter_15 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_15 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T19" Then
                        ' T19 gives 19 - 3 = 16, the last field of this range. No branch exists
                        ' for T20 to T29, so rows with those names are left as read.
                        If (RM_Behaelter_16 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_16 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T30" Then
                        ' From T30 onward the field number is the tank number minus 13, so T30
                        ' uses field 17 and T39 uses field 26.
                        If (RM_Behaelter_17 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_17 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T31" Then
                        ' T31 gives 31 - 13 = 18.
                        If (RM_Behaelter_18 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_18 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T32" Then
                        If (RM_Behaelter_19 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_19 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T33" Then
                        ' T33 gives 33 - 13 = 20.
                        If (RM_Behaelter_20 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_20 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T34" Then
                        If (RM_Behaelter_21 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_21 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T35" Then
                        ' T35 gives 35 - 13 = 22.
                        If (RM_Behaelter_22 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_22 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T36" Then
                        If (RM_Behaelter_23 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_23 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T37" Then
                        If (RM_Behaelter_24 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_24 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T38" Then
                        If (RM_Behaelter_25 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_25 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T39" Then
                        ' T39 is the last branch and uses field 26. Any name not listed in the
                        ' chain falls through every ElseIf and its row is not changed.
                        If (RM_Behaelter_26 And 512) = 512 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_26 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    End If
                Next
                ' The whole DataSet goes back in a single call after the loop, including rows that
                ' no branch touched. The write also runs when no flag changed or when the table
                ' had no rows.
                m_Project.Database.writeData(data, "Tanklager")
            End If
        Catch
            ' Errors are reported only by a message box. The Tanklager write comes last, so an
            ' error raised earlier in the method means nothing is written.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Same structure as Tanklager_Sperrung, but both Tank_Gesperrt and AuswahlErhitzung here
    ''' follow bit 8 (value 256) only. Bit 9 (value 512) is not consulted. Example: a word of 256
    ''' sets both flags, while a word of 512 alone sets neither.
    ''' </summary>
    Sub Tanklager_Sperrung_Aus_Tanklager()
        ' The locals are laid out as in Tanklager_Sperrung: a DataSet that the getdata result
        ' replaces, a row index and a late-bound tank name. Between calls, state is carried only
        ' by the stored Tanklager rows and the RM_Behaelter_* fields.
        Dim data As New DataSet
        Dim Zaehler As Integer
        Dim Tankname As Object
        Try
            ' Without a connection the method ends at once, with no read, no write and no message.
            If m_ISconnected = True Then
                ' Lese_Tankbefehle is called again here instead of relying on an earlier call, so
                ' the tests below use the fields as they stand after this call.
                Lese_Tankbefehle()
                ' The rows come from the database again. Any flag that an earlier call stored as
                ' True is still True, and it stays so, because this method also only assigns True.
                data = m_Project.Database.getdata("Tanklager", "")

                ' An empty table gives zero iterations, and the writeData call after the loop
                ' still runs with the unchanged set.
                For Zaehler = 0 To data.Tables(0).Rows.Count - 1
                    ' Rows that share one TankNr all take their flags from the same field.
                    Tankname = data.Tables(0).Rows(Zaehler).Item("TankNr")
                    ' Only the masks differ from Tanklager_Sperrung. Each branch below reads the
                    ' same status field as the branch of the same name there.
                    If Tankname = "P1" Then
                        ' This test and the next one use the same mask, so the two flags are
                        ' always set together or not at all.
                        If (RM_Behaelter_1 And 256) = 256 Then
                            ' Here the lock flag follows bit 8, the bit that drives only
                            ' AuswahlErhitzung in Tanklager_Sperrung.
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_1 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P2" Then
                        ' For P2, a word of 768 sets both flags because 768 And 256 = 256, while
                        ' 512 sets neither. Tanklager_Sperrung would lock the tank for 512.
                        If (RM_Behaelter_2 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_2 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P3" Then
                        If (RM_Behaelter_3 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_3 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P4" Then
                        If (RM_Behaelter_4 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_4 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "S1" Then
                        ' S1 reads field 5 here, as in the lock method. A word of 257 sets both of
                        ' its flags.
                        If (RM_Behaelter_5 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_5 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "P7" Then
                        If (RM_Behaelter_6 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_6 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T10" Then
                        ' T10 reads field 7. A word of 1 passes no test here, since 1 And 256 = 0.
                        If (RM_Behaelter_7 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_7 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T11" Then
                        If (RM_Behaelter_8 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_8 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T12" Then
                        If (RM_Behaelter_9 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_9 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T13" Then
                        If (RM_Behaelter_10 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_10 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T14" Then
                        If (RM_Behaelter_11 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_11 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T15" Then
                        ' T15 reads field 12, following the rule of tank number minus 3.
                        If (RM_Behaelter_12 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_12 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T16" Then
                        If (RM_Behaelter_13 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_13 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T17" Then
                        If (RM_Behaelter_14 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_14 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T18" Then
                        If (RM_Behaelter_15 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_15 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T19" Then
                        If (RM_Behaelter_16 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_16 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T30" Then
                        ' T30 reads field 17, the first field of the second T range.
                        If (RM_Behaelter_17 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_17 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T31" Then
                        If (RM_Behaelter_18 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_18 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T32" Then
                        If (RM_Behaelter_19 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_19 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T33" Then
                        If (RM_Behaelter_20 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_20 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T34" Then
                        If (RM_Behaelter_21 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_21 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T35" Then
                        ' T35 reads field 22, following the rule of tank number minus 13.
                        If (RM_Behaelter_22 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_22 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T36" Then
                        If (RM_Behaelter_23 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_23 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T37" Then
                        If (RM_Behaelter_24 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_24 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T38" Then
                        If (RM_Behaelter_25 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_25 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    ElseIf Tankname = "T39" Then
                        ' T39 reads field 26, the highest field used in this method.
                        If (RM_Behaelter_26 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("Tank_Gesperrt") = True
                        End If
                        If (RM_Behaelter_26 And 256) = 256 Then
                            data.Tables(0).Rows(Zaehler).Item("AuswahlErhitzung") = True
                        End If
                    End If
                Next

                ' If both methods run in turn against the same status words, their effects add up,
                ' because neither clears a flag. Example: with a word of 512, Tanklager_Sperrung
                ' stores Tank_Gesperrt as True, this method then changes nothing, and the lock
                ' remains.
                m_Project.Database.writeData(data, "Tanklager")
            End If
        Catch
            ' In Visual Basic, entering a Catch block fills the Err object with the caught
            ' exception, so Err.Description holds its message even though this Catch names no
            ' variable.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Locks one tank in the Tanklager table when its status word has bit 8 set (value 256). It
    ''' only ever sets Tank_Gesperrt to True and never clears it. A word without that bit leaves the
    ''' table unchanged. Example: 257 And 256 = 256, so the tank is locked; 512 And 256 = 0, so
    ''' nothing is written.
    ''' </summary>
    Sub Update_Tankdaten_WinCC(ByVal TankNr As String, ByVal wert As Integer)
        ' data holds only the rows that the TankNr filter returns, not the whole table, and the
        ' same set is later passed to writeData.
        Dim data As New DataSet
        ' The Try covers the query, the flag check and the write.
        Try
            ' Single quotes in TankNr are doubled so the name stays inside the quoted filter
            ' literal. A name O'1 becomes the filter TankNr='O''1'.
            data = m_Project.Database.getdata("Tanklager", "TankNr='" & Replace(TankNr, "'", "''") & "'")
            ' A TankNr with no matching row finds zero rows, so nothing is checked or written. If
            ' several rows match, only the first one is looked at.
            If data.Tables(0).Rows.Count > 0 Then
                ' wert comes from the caller, not from an RM_Behaelter_* field. This method
                ' neither calls Lese_Tankbefehle nor checks m_ISconnected, so it acts on the value
                ' it is given even without a connection.
                If (wert And 256) = 256 Then
                    ' The table is written back only when the flag actually changes from False to
                    ' True. A tank that is already locked causes no database write at all.
                    If data.Tables(0).Rows(0).Item("Tank_Gesperrt") = False Then
                        ' The flag is set in memory on the first row before the write. If
                        ' writeData throws, the change exists only in this local DataSet, which is
                        ' dropped when the method ends.
                        data.Tables(0).Rows(0).Item("Tank_Gesperrt") = True
                        ' writeData receives only the filtered rows here, unlike the full-table
                        ' sets that the two methods above pass.
                        m_Project.Database.writeData(data, "Tanklager")
                    End If
                End If
                ' The reference is cleared only in the branch where a row was found. When no row
                ' matched, data simply goes out of scope as the method ends.
                data = Nothing
            End If
        Catch
            ' Any failure, whether in the query, the cast or the write, ends up here as a message
            ' box. The method returns without throwing, so the caller cannot tell that the lock
            ' was not stored.
            MsgBox(Err.Description)
        End Try
    End Sub
#End Region
End Class
