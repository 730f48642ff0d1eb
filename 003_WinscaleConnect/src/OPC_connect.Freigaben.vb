' Answers, for a tank identifier string, whether a release is permitted by testing bit value 256
' of the matching status value RM_Behaelter_1 through RM_Behaelter_26. Both functions use the same
' identifier-to-status mapping and the same test, so their answers always agree for equal input.
' Each one reads shared class state: m_ISconnected gates the check, and the RM_Behaelter values
' supply the bits. The functions write nothing back, so they can be called in any order and as
' often as needed.
Imports OPCSiemensDAAutomation
Imports Winscale_Connect.DefaultValues
Imports Winscale_Utils.RezeptklasseVariablen
Imports Winscale_Utils.ClsEventLogger
Imports Winscale_Utils.Utils
Imports Winscale_Utils.ClsAlarmeliste

Partial Public Class OPC_connect


    ''' <summary>
    ''' Returns True only when connected, the identifier is listed, and bit 256 of the mapped status
    ''' is clear. The function name is the return variable and starts as False. So a disconnected
    ''' state or an unknown identifier such as "T20" quietly yields False rather than raising an
    ''' error.
    ''' </summary>
    Public Function Tankfreigabe_Erlaubt(ByVal TankNr As String) As Boolean

		' Any exception, for example a failing conversion of a status value in the And expression,
		' goes to the Catch block below. The result keeps whatever it held when the error
		' occurred.
		Try
			' Without a connection no branch runs, and the caller gets the default False, the same
			' answer as a blocked tank.
			If m_ISconnected Then
				' Identifiers map to status numbers in this order: P1 to P4 give 1 to 4, S1 gives
				' 5, P7 gives 6, T10 to T19 give 7 to 16, and T30 to T39 give 17 to 26. Adding a
				' tank means a new Case here and an identical Case in FreigabeErhitzung_Erlaubt.
				Select Case TankNr
					Case "P1"
						' The mask isolates a single bit, and a set bit blocks the release. Worked
						' example: a status of 260 gives 260 And 256 = 256, so the result is
						' False, while 255 gives 0, so the result is True.
						If (RM_Behaelter_1 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "P2"
						If (RM_Behaelter_2 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "P3"
						If (RM_Behaelter_3 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "P4"
						If (RM_Behaelter_4 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					' S1 sits between P4 and P7 and takes status slot 5, so the slot numbers do
					' not follow the identifier text.
					Case "S1"
						If (RM_Behaelter_5 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "P7"
						If (RM_Behaelter_6 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					' From T10 on, slot number equals identifier number minus 3, for example T15
					' gives 12.
					Case "T10"
						If (RM_Behaelter_7 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T11"
						If (RM_Behaelter_8 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T12"
						If (RM_Behaelter_9 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T13"
						If (RM_Behaelter_10 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T14"
						If (RM_Behaelter_11 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T15"
						If (RM_Behaelter_12 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T16"
						If (RM_Behaelter_13 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T17"
						If (RM_Behaelter_14 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T18"
						If (RM_Behaelter_15 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T19"
						If (RM_Behaelter_16 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					' The T30 series continues the numbering at 17, so here the slot number equals
					' identifier number minus 13, for example T35 gives 22.
					Case "T30"
						If (RM_Behaelter_17 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T31"
						If (RM_Behaelter_18 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T32"
						If (RM_Behaelter_19 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T33"
						If (RM_Behaelter_20 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T34"
						If (RM_Behaelter_21 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T35"
						If (RM_Behaelter_22 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T36"
						If (RM_Behaelter_23 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T37"
						If (RM_Behaelter_24 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					Case "T38"
						If (RM_Behaelter_25 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
					' T39 is the last listed identifier and uses the highest slot, 26. Every other
					' identifier falls through the Select with no match and leaves the result at
					' False.
					Case "T39"
						If (RM_Behaelter_26 And 256) = 256 Then
							Tankfreigabe_Erlaubt = False
						Else
							Tankfreigabe_Erlaubt = True
						End If
				End Select
			End If

		Catch
			' The error text goes to a modal message box, which halts the calling thread until the
			' user dismisses it. After that the function returns its current value, normally
			' False.
			MsgBox(Err.Description)
		End Try

	End Function

    ''' <summary>
    ''' Checks whether heating may be released for a tank. It repeats Tankfreigabe_Erlaubt exactly:
    ''' same mapping, same bit 256, same default False. A change to either function's logic must be
    ''' mirrored in the other to keep them consistent.
    ''' </summary>
    Public Function FreigabeErhitzung_Erlaubt(ByVal TankNr As String) As Boolean

		Try
			' A missing connection returns False, matching the behaviour of the other function.
			If m_ISconnected Then
				Select Case TankNr
					Case "P1"
						' Heating is refused when bit 256 is set. Example: a status of 256 gives
						' 256 And 256 = 256, so the result is False, while 0 gives True.
						If (RM_Behaelter_1 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "P2"
						If (RM_Behaelter_2 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "P3"
						If (RM_Behaelter_3 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "P4"
						If (RM_Behaelter_4 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					' S1 again maps to slot 5, the same irregular position as in the other
					' function.
					Case "S1"
						If (RM_Behaelter_5 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "P7"
						If (RM_Behaelter_6 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T10"
						If (RM_Behaelter_7 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T11"
						If (RM_Behaelter_8 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T12"
						If (RM_Behaelter_9 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T13"
						If (RM_Behaelter_10 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T14"
						If (RM_Behaelter_11 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T15"
						If (RM_Behaelter_12 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T16"
						If (RM_Behaelter_13 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T17"
						If (RM_Behaelter_14 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T18"
						If (RM_Behaelter_15 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T19"
						If (RM_Behaelter_16 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					' T30 maps to slot 17, in step with the mapping in Tankfreigabe_Erlaubt.
					Case "T30"
						If (RM_Behaelter_17 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T31"
						If (RM_Behaelter_18 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T32"
						If (RM_Behaelter_19 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T33"
						If (RM_Behaelter_20 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T34"
						If (RM_Behaelter_21 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T35"
						If (RM_Behaelter_22 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T36"
						If (RM_Behaelter_23 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T37"
						If (RM_Behaelter_24 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					Case "T38"
						If (RM_Behaelter_25 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
					' T39 uses slot 26. Identifiers beyond this list return the default False.
					Case "T39"
						If (RM_Behaelter_26 And 256) = 256 Then
							FreigabeErhitzung_Erlaubt = False
						Else
							FreigabeErhitzung_Erlaubt = True
						End If
				End Select
			End If

		Catch
			' As in the other function, the error is only shown to the user and not rethrown, so
			' callers cannot tell an error from a refusal.
			MsgBox(Err.Description)
		End Try

	End Function

End Class
