' Receives OPC group value changes and copies each reported value into one of 26 tank fields,
' RM_Behaelter_1 to RM_Behaelter_26, then passes it on through Update_Tankdaten_WinCC with a tank
' code. The client handle of each changed item picks both the field and the code. Nothing is
' stored until m_Project is set. Each item is handled in its own Try, so one bad item does not
' stop the rest of the batch.
Imports Winscale_Items
Imports Winscale_Utils
Imports Winscale_Connect.Data_Connect


Partial Public Class OPC_connect
    ''' <summary>
    ''' Runs once per DataChange batch. ClientHandles and ItemValues are parallel arrays, so entry
    ''' ItemNr in one belongs to entry ItemNr in the other.
    ''' </summary>
    Private Sub MyOPCGroup_DataChange(ByVal TransactionID As Integer, ByVal NumItems As Integer, ByRef ClientHandles As System.Array, ByRef ItemValues As System.Array, ByRef Qualities As System.Array, ByRef TimeStamps As System.Array) Handles MyOPCGroup.DataChange
        Dim ItemNr As Integer
        'einlesen des Strings der im Array Itemvalue per DDE (-Link) erscheint
        If m_Project Is Nothing Then
            Exit Sub
        End If
        ' Reads indices 1 through NumItems, so the event arrays are taken as 1-based. A 0-based
        ' array would have its first entry skipped, and its last index would fail into the Catch.
        For ItemNr = 1 To NumItems
            Try
                ' Handles outside 1 to 26 match no Case and are ignored without any message, so a
                ' new item must be given a new Case here.
                Select Case ClientHandles(ItemNr)
                    Case 1
                        ' Val reads only the leading number and always uses a period as the
                        ' decimal point. "12.5 kg" gives 12.5, and text with no leading number,
                        ' such as "abc", gives 0. The field is updated before the call that passes
                        ' it on.
                        RM_Behaelter_1 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("P1", RM_Behaelter_1)
                    Case 2
                        RM_Behaelter_2 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("P2", RM_Behaelter_2)
                    Case 3
                        RM_Behaelter_3 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("P3", RM_Behaelter_3)
                    Case 4
                        RM_Behaelter_4 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("P4", RM_Behaelter_4)
                    Case 5
                        RM_Behaelter_5 = Val(ItemValues(ItemNr))
                        ' The codes do not follow the handle numbers. Handle 5 maps to S1 and
                        ' handle 6 to P7.
                        Update_Tankdaten_WinCC("S1", RM_Behaelter_5)
                    Case 6
                        RM_Behaelter_6 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("P7", RM_Behaelter_6)
                    Case 7
                        RM_Behaelter_7 = Val(ItemValues(ItemNr))
                        ' From handle 7 on, the codes run T10 to T19 for handles 7 to 16, then T30
                        ' to T39 for handles 17 to 26.
                        Update_Tankdaten_WinCC("T10", RM_Behaelter_7)
                    Case 8
                        RM_Behaelter_8 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T11", RM_Behaelter_8)
                    Case 9
                        RM_Behaelter_9 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T12", RM_Behaelter_9)
                    Case 10
                        RM_Behaelter_10 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T13", RM_Behaelter_10)
                    Case 11
                        RM_Behaelter_11 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T14", RM_Behaelter_11)
                    Case 12
                        RM_Behaelter_12 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T15", RM_Behaelter_12)
                    Case 13
                        RM_Behaelter_13 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T16", RM_Behaelter_13)
                    Case 14
                        RM_Behaelter_14 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T17", RM_Behaelter_14)
                    Case 15
                        RM_Behaelter_15 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T18", RM_Behaelter_15)
                    Case 16
                        RM_Behaelter_16 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T19", RM_Behaelter_16)
                    Case 17
                        RM_Behaelter_17 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T30", RM_Behaelter_17)
                    Case 18
                        RM_Behaelter_18 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T31", RM_Behaelter_18)
                    Case 19
                        RM_Behaelter_19 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T32", RM_Behaelter_19)
                    Case 20
                        RM_Behaelter_20 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T33", RM_Behaelter_20)
                    Case 21
                        RM_Behaelter_21 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T34", RM_Behaelter_21)
                    Case 22
                        RM_Behaelter_22 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T35", RM_Behaelter_22)
                    Case 23
                        RM_Behaelter_23 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T36", RM_Behaelter_23)
                    Case 24
                        RM_Behaelter_24 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T37", RM_Behaelter_24)
                    Case 25
                        RM_Behaelter_25 = Val(ItemValues(ItemNr))
                        Update_Tankdaten_WinCC("T38", RM_Behaelter_25)
                    Case 26
                        RM_Behaelter_26 = Val(ItemValues(ItemNr))
                        ' The last mapped handle. Any handle added after 26 needs its own field
                        ' and its own tank code.
                        Update_Tankdaten_WinCC("T39", RM_Behaelter_26)
                End Select
            Catch
                ' An error skips only the failing item; the remaining items in this call are
                ' still passed on.
                MsgBox(Err.Description)
            End Try
        Next ItemNr
    End Sub
End Class
