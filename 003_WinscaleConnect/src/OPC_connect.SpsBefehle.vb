' Turns operator commands about tanks and the two scales into values held in shared fields of
' OPC_connect, such as G_Ziel_PTRB, the Bef_Behaelter_n fields, the G_* flags and
' m_Project.Register, where other code picks them up. ZielTank_PTRB_An_SPS checks a tank name
' against the Tanklager table and returns a numeric target code. TankStatus_An_SPS uses the same
' 26 tank names, in the same order, to pick one Bef_Behaelter_n field, then calls
' Sende_TankStatus. The scale methods write a weight and/or status code into the register for
' scale 1 or scale 2. Each method catches its own errors and shows Err.Description in a message
' box instead of passing the error on.
Imports Winscale_Items

Partial Public Class OPC_connect



    ''' <summary>
    ''' Returns the target code for a tank and also sets the index G_Ziel_PTRB as a side effect. A
    ''' caller must use the return value and the shared field together. The function gives 0
    ''' whenever the tank is unknown or an error occurs, because Ziel_Wert starts at 0 and is only
    ''' assigned in a matched Case.
    ''' </summary>
    Public Function ZielTank_PTRB_An_SPS(ByVal TankNr As String) As Int64
        Dim Ds As New DataSet
        Dim Ziel_Wert As Int64
        Try
            ' Single quotes in TankNr are doubled, so a name such as O'X becomes O''X and stays
            ' inside the quoted literal of the filter. Only the existence of a matching row is
            ' checked; no column of that row is read.
            Ds = m_Project.Database.getdata("Tanklager", "TankNr='" & Replace(TankNr, "'", "''") & "'")
            ' If no row matches, G_Ziel_PTRB is reset to 0, so no earlier target stays in place.
            If Ds.Tables(0).Rows.Count > 0 Then

                ' Each tank name maps to a code of AnlageInt * 10000 plus an offset from 1001. For
                ' example, AnlageInt 3 and tank P2 give 30000 + 1002 = 31002. A tank that is in
                ' the table but not listed here gives Ziel_Wert 0 and resets G_Ziel_PTRB to 0.
                Select Case TankNr
                    Case "P1"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1001
                        G_Ziel_PTRB = 1
                    Case "P2"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1002
                        G_Ziel_PTRB = 2
                    Case "P3"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1003
                        G_Ziel_PTRB = 3
                    Case "P4"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1004
                        G_Ziel_PTRB = 4
                    Case "S1"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1005
                        G_Ziel_PTRB = 5

                    Case "P7"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1006
                        G_Ziel_PTRB = 6
                    Case "T10"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1007
                        G_Ziel_PTRB = 7
                    Case "T11"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1008
                        G_Ziel_PTRB = 8
                    Case "T12"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1009
                        G_Ziel_PTRB = 9
                    Case "T13"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1010
                        G_Ziel_PTRB = 10
                    Case "T14"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1011
                        G_Ziel_PTRB = 11
                    Case "T15"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1012
                        G_Ziel_PTRB = 12
                    Case "T16"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1013
                        G_Ziel_PTRB = 13
                    Case "T17"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1014
                        G_Ziel_PTRB = 14
                    Case "T18"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1015
                        G_Ziel_PTRB = 15
                    Case "T19"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1016
                        G_Ziel_PTRB = 16
                    Case "T30"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1017
                        G_Ziel_PTRB = 17
                    Case "T31"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1018
                        G_Ziel_PTRB = 18
                    Case "T32"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1019
                        G_Ziel_PTRB = 19
                    Case "T33"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1020
                        G_Ziel_PTRB = 20
                    Case "T34"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1021
                        G_Ziel_PTRB = 21
                    Case "T35"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1022
                        G_Ziel_PTRB = 22
                    Case "T36"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1023
                        G_Ziel_PTRB = 23
                    Case "T37"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1024
                        G_Ziel_PTRB = 24
                    Case "T38"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1025
                        G_Ziel_PTRB = 25
                    Case "T39"
                        Ziel_Wert = m_Project.KonfigurationsDaten.AnlageInt * 10000 + 1026
                        G_Ziel_PTRB = 26
                    Case Else
                        G_Ziel_PTRB = 0
                End Select
            Else
                G_Ziel_PTRB = 0
                ' Ziel_Wert is never assigned on this path, so the function returns 0 after the
                ' operator has been told the tank is missing.
                MsgBox("Der Tank " & TankNr & " konnte nicht gefunden werden.", MsgBoxStyle.Exclamation, "Hinweis")
            End If

            Ds = Nothing
        Catch
            ' Exit Function returns the default 0. If the error came from getdata or Tables(0),
            ' the Select never ran and G_Ziel_PTRB keeps its earlier value, unlike the not-found
            ' path, which clears it.
            MsgBox(Err.Description)
            Exit Function
        End Try
        Return Ziel_Wert
    End Function


    ''' <summary>
    ''' Stores wert in the command field of one tank and then triggers sending. The order of tank
    ''' names matches ZielTank_PTRB_An_SPS, so Bef_Behaelter_n corresponds to G_Ziel_PTRB = n.
    ''' </summary>
    Public Sub TankStatus_An_SPS(ByVal TankNr As String, ByVal wert As Int64)

        Try
            ' For example, "T10" is the 7th name, writes Bef_Behaelter_7 and matches offset 1007
            ' and G_Ziel_PTRB 7 above. An unknown name has no Case Else, so no field changes, but
            ' the two lines after the Select still run.
            Select Case TankNr
                Case "P1"
                    Bef_Behaelter_1 = wert
                Case "P2"
                    Bef_Behaelter_2 = wert
                Case "P3"
                    Bef_Behaelter_3 = wert
                Case "P4"
                    Bef_Behaelter_4 = wert
                Case "S1"
                    Bef_Behaelter_5 = wert
                Case "P7"
                    Bef_Behaelter_6 = wert
                Case "T10"
                    Bef_Behaelter_7 = wert
                Case "T11"
                    Bef_Behaelter_8 = wert
                Case "T12"
                    Bef_Behaelter_9 = wert
                Case "T13"
                    Bef_Behaelter_10 = wert
                Case "T14"
                    Bef_Behaelter_11 = wert
                Case "T15"
                    Bef_Behaelter_12 = wert
                Case "T16"
                    Bef_Behaelter_13 = wert
                Case "T17"
                    Bef_Behaelter_14 = wert
                Case "T18"
                    Bef_Behaelter_15 = wert
                Case "T19"
                    Bef_Behaelter_16 = wert
                Case "T30"
                    Bef_Behaelter_17 = wert
                Case "T31"
                    Bef_Behaelter_18 = wert
                Case "T32"
                    Bef_Behaelter_19 = wert
                Case "T33"
                    Bef_Behaelter_20 = wert
                Case "T34"
                    Bef_Behaelter_21 = wert
                Case "T35"
                    Bef_Behaelter_22 = wert
                Case "T36"
                    Bef_Behaelter_23 = wert
                Case "T37"
                    Bef_Behaelter_24 = wert
                Case "T38"
                    Bef_Behaelter_25 = wert
                Case "T39"
                    Bef_Behaelter_26 = wert
            End Select
            ' G_OPC_TankNr is set before Sende_TankStatus is called, so it already holds this
            ' tank's name when that call runs, even for a name that matched no Case.
            G_OPC_TankNr = TankNr
            Sende_TankStatus()
        Catch
            ' An error here, in the assignment or in Sende_TankStatus, is shown but not passed on,
            ' so the caller cannot tell whether the status was sent.
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub


#Region "Bediener Befehle Waage"

    ''' <summary>
    ''' Das angegebene Gewicht wird für die Sollgewichtsalegung verwendet.
    ''' </summary>
    Public Sub Set_Gewicht_Waage1(ByVal gewicht As Double, ByVal Status As Integer)
        Try

            ' CInt rounds to the nearest integer and sends .5 to the even value, so 12.5 gives 12
            ' and 13.5 gives 14. A weight outside the Integer range throws; the handler then runs
            ' and the status on the next line is not written.
            m_Project.Register.Akt_Gewicht_Waage1 = CInt(gewicht)
            ' The status code is written after the weight, so both values come from the same call.
            m_Project.Register.G_Status_Waage1 = Status

        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same as Set_Gewicht_Waage1, but writes the scale 2 register fields, with the same rounding
    ''' and overflow behaviour.
    ''' </summary>
    Public Sub Set_Gewicht_Waage2(ByVal gewicht As Double, ByVal Status As Integer)
        Try

            m_Project.Register.Akt_Gewicht_Waage2 = CInt(gewicht)
            m_Project.Register.G_Status_Waage2 = Status
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Der Akt.Wert der Gewichtswaage wird für Beladung verwendet
    ''' </summary>
    Public Sub Set_Gewicht_Registriert_Waage1(ByVal Status As Integer)
        Try

            ' Only the status is written. The weight last stored by Set_Gewicht_Waage1 stays
            ' unchanged, so the status code alone tells the register which action is meant.
            m_Project.Register.G_Status_Waage1 = Status

        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    Public Sub Set_Gewicht_Registriert_Waage2(ByVal Status As Integer)
        Try

            m_Project.Register.G_Status_Waage2 = Status

        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Das angegbene Gewicht wird als SOllgewicht abgespeichert. Dieses Gewicht wird bei der Oechslemessung verwendet.
    ''' </summary>
    Public Sub Set_Oechsle_Waage1(ByVal Status As Integer)
        Try

            ' Writes the same register field as Set_Gewicht_Registriert_Waage1. The two methods
            ' differ only in the Status value the caller passes.
            m_Project.Register.G_Status_Waage1 = Status
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    Public Sub Set_Oechsle_Waage2(ByVal Status As Integer)
        Try

            m_Project.Register.G_Status_Waage2 = Status
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Maueller Aktion in der Oechslemessung 100% wiegen.
    ''' </summary>
    Public Sub Set_Oechslemessung_Hand_Waage1(ByVal Status As Integer)
        Try
            ' Also writes G_Status_Waage1, as the other scale 1 status methods do. Whichever of
            ' these methods runs last decides the stored value.
            m_Project.Register.G_Status_Waage1 = Status

        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    Public Sub Set_Oechslemessung_Hand_Waage2(ByVal Status As Integer)
        Try
            m_Project.Register.G_Status_Waage2 = Status

        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub


#End Region

#Region "Bediener Befehle PTR,Pumpe"
    ''' <summary>
    ''' Wegende (bei einer Fahrt) des PTR-AP wird nach der Fahrt im Tank entleert
    ''' </summary>
    ''' <remarks>12.05.2009</remarks>
    Public Sub Weg_Löschen_PTRA()
        Try
            ' The flag is only set to True here; none of these methods ever clears it, so repeated
            ' calls have the same effect as one.
            G_Weg_Loeschen_PTRA = True
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Wegende (bei einer Fahrt) des PTRB-BP wird nach der Fahrt im Tank entleert
    ''' </summary>
    ''' <remarks>12.05.2009</remarks>
    Public Sub Weg_Löschen_PTRB()
        Try
            ' Same pattern as Weg_Löschen_PTRA, for the PTRB flag.
            G_Weg_Loeschen_PTRB = True
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Mit Luftausblasung, nach der Beladung wird der Behälter mit Luft leergeblasen.
    ''' </summary>
    Public Sub Luftausblasung()
        Try
            ' Sets the flag to True only; this file has no counterpart that sets it back to False.
            G_Mit_Luftausblasung = True
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Mit Entrappe, Beim Entleeren wird mit dem Pummpspeicher auch entrappt,
    ''' (Enttrappt wird nur wenn die Pumpe system fertig und alle Schieber in Stellung sind)
    ''' </summary>
    Public Sub Mit_Entrappen()
        Try
            ' Only raises the flag. The conditions in the summary, pump system ready and all
            ' valves in position, are not checked here.
            G_Mit_Entrappen = True
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    Public Sub Mit_Schwefel()
        Try
            ' Raises G_Mit_Schwefel in the same one-way manner as the other option flags.
            G_Mit_Schwefel = True
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

    Public Sub Mit_Enzym()
        Try
            ' Raises G_Mit_Enzym in the same one-way manner as the other option flags.
            G_Mit_Enzym = True
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Tank Befehle Reset"

    ''' <summary>
    ''' Setzt alle Tank-Befehle zurück.
    ''' </summary>
    Public Sub Reset_Tank_Befehle()
        On Error Resume Next
        Return
        Bef_Behaelter_1 = 0
        Bef_Behaelter_2 = 0
        Bef_Behaelter_3 = 0
        Bef_Behaelter_4 = 0
        Bef_Behaelter_5 = 0
        Bef_Behaelter_6 = 0
        Bef_Behaelter_7 = 0
        Bef_Behaelter_8 = 0
        Bef_Behaelter_9 = 0
        Bef_Behaelter_10 = 0
        Bef_Behaelter_11 = 0
        Bef_Behaelter_12 = 0
        Bef_Behaelter_13 = 0
        Bef_Behaelter_14 = 0
        Bef_Behaelter_15 = 0
        Bef_Behaelter_16 = 0
        Bef_Behaelter_17 = 0
        Bef_Behaelter_18 = 0
        Bef_Behaelter_19 = 0
        Bef_Behaelter_20 = 0
        Bef_Behaelter_21 = 0
        Bef_Behaelter_22 = 0
        Bef_Behaelter_23 = 0
        Bef_Behaelter_24 = 0
        Bef_Behaelter_25 = 0
        Bef_Behaelter_26 = 0
        Bef_Behaelter_27 = 0
        Bef_Behaelter_28 = 0
        Bef_Behaelter_29 = 0
        Bef_Behaelter_30 = 0
        Bef_Behaelter_31 = 0
        Bef_Behaelter_32 = 0
        Bef_Behaelter_33 = 0
        Bef_Behaelter_34 = 0
        Bef_Behaelter_35 = 0
        Bef_Behaelter_36 = 0
        Bef_Behaelter_37 = 0
        Bef_Behaelter_38 = 0
        Bef_Behaelter_39 = 0
        Bef_Behaelter_40 = 0

        Sende_Alle_Tankbefehle()
    End Sub

#End Region

End Class
