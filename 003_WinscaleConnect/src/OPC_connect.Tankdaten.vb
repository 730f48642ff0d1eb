' Moves tank data between the project database and the OPC items of this partial class, and each
' transfer only runs while m_ISconnected is True. Stored tank contents from the Tanklager table go
' out to per-tank weight items. The command fields Bef_Behaelter_1 to _30 are written out, and
' feedback items are read back into RM_Behaelter_1 to _30. Each of two scales has a reader and a
' writer for an Oechsle value. Every method swallows its failures through Try/Catch or On Error
' Resume Next, so no exception reaches a caller and nothing is retried within a call.
Imports System.Data.OleDb
Imports Winscale_Items
Imports Winscale_Report
Imports Winscale_Utils

Partial Public Class OPC_connect


#Region "Methoden"

    ''' <summary>
    ''' Sends the stored content of each known tank in one pass and does nothing when not connected.
    ''' Rows come from the "Tanklager" table, fetched with an empty second argument to getdata. Only
    ''' the first table of the returned DataSet is used.
    ''' </summary>
    Public Sub Sende_Alle_Tankdaten()
        Dim daten As New DataSet
        Dim gew As Integer
        Try
            If m_ISconnected = True Then

                daten = m_Project.Database.getdata("Tanklager", "")

                For i = 0 To daten.Tables(0).Rows.Count - 1
                  ' Each row has its own Try, and the size check runs before the Select Case. So
                  ' an exception in that check or the division skips only that row's write, and
                  ' the later rows are still sent.
                  Try

                    If daten.Tables(0).Rows(i).Item("Tankgröße") > 0 Then
                        gew = (daten.Tables(0).Rows(i).Item("Tankinhalt") / daten.Tables(0).Rows(i).Item("Tankgröße")) * 100
                    Else
                        gew = 0
                    End If

                    ' TankNr selects the target item, and the 26 codes map in a fixed order: P1 to
                    ' P4 go to items 1 to 4, S1 to 5, P7 to 6, T10 to T19 to 7 to 16, and T30 to
                    ' T39 to 17 to 26. A row whose TankNr is not listed writes nothing. A new tank
                    ' needs both a new Case and a matching OPC item.
                    Select Case daten.Tables(0).Rows(i).Item("TankNr")

                        Case "P1"
                            ' The row's Tankinhalt value is written unchanged, so a stored content
                            ' of 1500 is sent as 1500.
                            OPCGewicht_Behaelter1.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "P2"
                            OPCGewicht_Behaelter2.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "P3"
                            OPCGewicht_Behaelter3.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "P4"
                            OPCGewicht_Behaelter4.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "S1"
                            OPCGewicht_Behaelter5.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "P7"
                            OPCGewicht_Behaelter6.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T10"
                            OPCGewicht_Behaelter7.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T11"
                            OPCGewicht_Behaelter8.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T12"
                            OPCGewicht_Behaelter9.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T13"
                            OPCGewicht_Behaelter10.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T14"
                            OPCGewicht_Behaelter11.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T15"
                            OPCGewicht_Behaelter12.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T16"
                            OPCGewicht_Behaelter13.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T17"
                            OPCGewicht_Behaelter14.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T18"
                            OPCGewicht_Behaelter15.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T19"
                            OPCGewicht_Behaelter16.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T30"
                            OPCGewicht_Behaelter17.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T31"
                            OPCGewicht_Behaelter18.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T32"
                            OPCGewicht_Behaelter19.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T33"
                            OPCGewicht_Behaelter20.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T34"
                            OPCGewicht_Behaelter21.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T35"
                            OPCGewicht_Behaelter22.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T36"
                            OPCGewicht_Behaelter23.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T37"
                            OPCGewicht_Behaelter24.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T38"
                            OPCGewicht_Behaelter25.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                        Case "T39"
                            OPCGewicht_Behaelter26.Write(daten.Tables(0).Rows(i).Item("Tankinhalt"))
                    End Select

                  Catch
                    ' A row that cannot be processed is skipped; the remaining tanks are still sent.
                  End Try
                Next

                ' Drops the reference to the DataSet once all rows are handled. This line is
                ' skipped when the outer Catch is taken.
                daten = Nothing
            End If

        Catch ex As Exception
            ' An exception outside the row processing ends this pass, and the caller is not told.
            gew = 0
        End Try

    End Sub

    ''' <summary>
    ''' Writes Bef_Behaelter_1 to _30 to OPCBef_Behaelter1 to 30 in numeric order, and only when
    ''' connected. Because of On Error Resume Next, each write is independent: if item 5 fails,
    ''' items 6 to 30 are still written and the caller sees no error. The command items run to 30,
    ''' while the weight mapping above stops at 26.
    ''' </summary>
    Public Sub Sende_Alle_Tankbefehle()

        On Error Resume Next
        If m_ISconnected = True Then
            OPCBef_Behaelter1.Write(Bef_Behaelter_1)
            OPCBef_Behaelter2.Write(Bef_Behaelter_2)
            OPCBef_Behaelter3.Write(Bef_Behaelter_3)
            OPCBef_Behaelter4.Write(Bef_Behaelter_4)
            OPCBef_Behaelter5.Write(Bef_Behaelter_5)
            OPCBef_Behaelter6.Write(Bef_Behaelter_6)
            OPCBef_Behaelter7.Write(Bef_Behaelter_7)
            OPCBef_Behaelter8.Write(Bef_Behaelter_8)
            OPCBef_Behaelter9.Write(Bef_Behaelter_9)
            OPCBef_Behaelter10.Write(Bef_Behaelter_10)
            OPCBef_Behaelter11.Write(Bef_Behaelter_11)
            OPCBef_Behaelter12.Write(Bef_Behaelter_12)
            OPCBef_Behaelter13.Write(Bef_Behaelter_13)
            OPCBef_Behaelter14.Write(Bef_Behaelter_14)
            OPCBef_Behaelter15.Write(Bef_Behaelter_15)
            OPCBef_Behaelter16.Write(Bef_Behaelter_16)
            OPCBef_Behaelter17.Write(Bef_Behaelter_17)
            OPCBef_Behaelter18.Write(Bef_Behaelter_18)
            OPCBef_Behaelter19.Write(Bef_Behaelter_19)
            OPCBef_Behaelter20.Write(Bef_Behaelter_20)
            OPCBef_Behaelter21.Write(Bef_Behaelter_21)
            OPCBef_Behaelter22.Write(Bef_Behaelter_22)
            OPCBef_Behaelter23.Write(Bef_Behaelter_23)
            OPCBef_Behaelter24.Write(Bef_Behaelter_24)
            OPCBef_Behaelter25.Write(Bef_Behaelter_25)
            OPCBef_Behaelter26.Write(Bef_Behaelter_26)
            OPCBef_Behaelter27.Write(Bef_Behaelter_27)
            OPCBef_Behaelter28.Write(Bef_Behaelter_28)
            OPCBef_Behaelter29.Write(Bef_Behaelter_29)
            OPCBef_Behaelter30.Write(Bef_Behaelter_30)

        End If


    End Sub

    ''' <summary>
    ''' Returns the scale-1 Oechsle value as an untyped Object, or Nothing when not connected. A
    ''' caller must test for Nothing before converting the result, because both the disconnected
    ''' case and a failed read produce it.
    ''' </summary>
    Public Function Lese_Oechslewert_Waage1()
        On Error Resume Next
        If m_ISconnected = True Then
            ' If the Read fails, Nothing is returned instead of the item's current Value.
            OPCOechsle_Waage1.Read(1)
            ' This check works because On Error Resume Next lets execution continue past a failing
            ' Read with Err.Number set.
            If Err.Number <> 0 Then Return Nothing
            Return OPCOechsle_Waage1.Value
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Writes wert to the scale-1 Oechsle item when connected, with errors suppressed. It is
    ''' declared as a Function but never assigns a return value, so every call yields Nothing.
    ''' </summary>
    Public Function Schreibe_Oechslewert_Waage1(ByVal wert As Integer)
        On Error Resume Next
        If m_ISconnected = True Then
            OPCOechsle_Waage1.Write(wert)
        End If

    End Function

    ''' <summary>
    ''' Same rules as scale 1: Nothing when disconnected or when the Read fails.
    ''' </summary>
    Public Function Lese_Oechslewert_Waage2()
        On Error Resume Next
        If m_ISconnected = True Then
            OPCOechsle_Waage2.Read(1)
            If Err.Number <> 0 Then Return Nothing
            Return OPCOechsle_Waage2.Value
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Scale-2 counterpart of Schreibe_Oechslewert_Waage1, with the same suppressed errors and the
    ''' same Nothing result.
    ''' </summary>
    Public Function Schreibe_Oechslewert_Waage2(ByVal wert As Integer)
        On Error Resume Next
        If m_ISconnected = True Then
            OPCOechsle_Waage2.Write(wert)
        End If

    End Function

    ''' <summary>
    ''' Reads OPCRM_Behaelter1 to 30 into RM_Behaelter_1 to _30, and only when connected. Each item
    ''' is read immediately before its field is assigned, so every field reflects its own fresh
    ''' Read.
    ''' </summary>
    Public Sub Lese_Tankbefehle()

        On Error Resume Next

        If m_ISconnected = True Then
            ' No Err check follows these Reads, unlike the Oechsle readers. After a failed Read
            ' the field still takes whatever Value the item then reports, and the remaining reads
            ' continue through item 30.
            OPCRM_Behaelter1.Read(1)

            RM_Behaelter_1 = OPCRM_Behaelter1.Value
            OPCRM_Behaelter2.Read(1)
            RM_Behaelter_2 = OPCRM_Behaelter2.Value
            OPCRM_Behaelter3.Read(1)
            RM_Behaelter_3 = OPCRM_Behaelter3.Value
            OPCRM_Behaelter4.Read(1)
            RM_Behaelter_4 = OPCRM_Behaelter4.Value
            OPCRM_Behaelter5.Read(1)
            RM_Behaelter_5 = OPCRM_Behaelter5.Value
            OPCRM_Behaelter6.Read(1)
            RM_Behaelter_6 = OPCRM_Behaelter6.Value
            OPCRM_Behaelter7.Read(1)
            RM_Behaelter_7 = OPCRM_Behaelter7.Value
            OPCRM_Behaelter8.Read(1)
            RM_Behaelter_8 = OPCRM_Behaelter8.Value
            OPCRM_Behaelter9.Read(1)
            RM_Behaelter_9 = OPCRM_Behaelter9.Value
            OPCRM_Behaelter10.Read(1)
            RM_Behaelter_10 = OPCRM_Behaelter10.Value
            OPCRM_Behaelter11.Read(1)
            RM_Behaelter_11 = OPCRM_Behaelter11.Value
            OPCRM_Behaelter12.Read(1)
            RM_Behaelter_12 = OPCRM_Behaelter12.Value
            OPCRM_Behaelter13.Read(1)
            RM_Behaelter_13 = OPCRM_Behaelter13.Value
            OPCRM_Behaelter14.Read(1)
            RM_Behaelter_14 = OPCRM_Behaelter14.Value
            OPCRM_Behaelter15.Read(1)
            RM_Behaelter_15 = OPCRM_Behaelter15.Value
            OPCRM_Behaelter16.Read(1)
            RM_Behaelter_16 = OPCRM_Behaelter16.Value
            OPCRM_Behaelter17.Read(1)
            RM_Behaelter_17 = OPCRM_Behaelter17.Value
            OPCRM_Behaelter18.Read(1)
            RM_Behaelter_18 = OPCRM_Behaelter18.Value
            OPCRM_Behaelter19.Read(1)
            RM_Behaelter_19 = OPCRM_Behaelter19.Value
            OPCRM_Behaelter20.Read(1)
            RM_Behaelter_20 = OPCRM_Behaelter20.Value
            OPCRM_Behaelter21.Read(1)
            RM_Behaelter_21 = OPCRM_Behaelter21.Value
            OPCRM_Behaelter22.Read(1)
            RM_Behaelter_22 = OPCRM_Behaelter22.Value
            OPCRM_Behaelter23.Read(1)
            RM_Behaelter_23 = OPCRM_Behaelter23.Value
            OPCRM_Behaelter24.Read(1)
            RM_Behaelter_24 = OPCRM_Behaelter24.Value
            OPCRM_Behaelter25.Read(1)
            RM_Behaelter_25 = OPCRM_Behaelter25.Value
            OPCRM_Behaelter26.Read(1)
            RM_Behaelter_26 = OPCRM_Behaelter26.Value
            OPCRM_Behaelter27.Read(1)
            RM_Behaelter_27 = OPCRM_Behaelter27.Value
            OPCRM_Behaelter28.Read(1)
            RM_Behaelter_28 = OPCRM_Behaelter28.Value
            OPCRM_Behaelter29.Read(1)
            RM_Behaelter_29 = OPCRM_Behaelter29.Value
            OPCRM_Behaelter30.Read(1)
            RM_Behaelter_30 = OPCRM_Behaelter30.Value

        End If

    End Sub

#End Region


End Class
