' Connects to an OPC server through the Siemens OPC DA automation library, builds one active,
' subscribed group, and registers 110 items in it. The items are tank, command, weight, scale and
' parameter points, each with its own numeric client handle. OpenOPCConnection fills the shared
' server, group and item fields. Sende_TankStatus and CloseOPCConnection use those fields, so the
' connection must be opened first. Sende_TankStatus writes one command value to the container item
' chosen by G_OPC_TankNr. CloseOPCConnection removes the groups, disconnects and clears the
' references, and both later methods act only when m_ISconnected is True.
Partial Public Class OPC_connect

    ' ------------------------------------------------------
    ' Hier erfolgt die Kommunitkation mit der Visualsierung
    ' ------------------------------------------------------

    ' ------------------------ Einstellungen OPC SERVER -----------------------------------------
    '
    Sub OpenOPCConnection()
        ' Dieser Sub baut die Verbindung zu den Visu OPC DATENPUNKTEN auf

        ' Initialisieren Client Handles
        ' WaageP1 =1, P2=2,... WaageT19=18

        Dim i As Integer

        ' Any exception raised in the setup jumps to the Catch, from creating the server object to
        ' adding the last item. A partial setup is therefore reported as a failed connection.
        Try

            ' Only ClientHandles(1) is filled here, with the value 1. The items below get their
            ' handles as literal arguments, not from this array.
            For i = 1 To 1
                ClientHandles(i) = i
            Next

            ' Namen der OPC Gruppen festlegen

            GroupName = "MyGroup"
            ' NodeName is the remote machine passed to Connect together with ServerName, which is
            ' set elsewhere in the class.
            NodeName = "\\opc-host.example"

            ' A fresh server object is created on each call and stored in the shared field that
            ' the close and send methods also use.
            MyOPCServer = New OPCSiemensDAAutomation.OPCServer

            ' Wenn die OPC Verbindung aufgebaut ist, werden die OPC Objekte eingerichtet

            MyOPCServer.Connect(ServerName, NodeName)

            ' This is reached only if Connect returned without throwing, so the group collection
            ' always belongs to a connected server.
            MyOPCGroupColl = MyOPCServer.OPCGroups()
            ' This is set before Add so that the group created on the next line starts active.
            MyOPCGroupColl.DefaultGroupIsActive = True
            MyOPCGroup = MyOPCGroupColl.Add(GroupName)

            ' ----------------------------------------------------------
            ' OPC Gruppe Lanbelor in die Group übergeben 29.07.2013
            ' ----------------------------------------------------------

            MyOPCItemColl = MyOPCGroup.OPCItems  'Gruppe1

            ' The second AddItem argument is the client handle the server reports with this item's
            ' values. The handles run 1 to 110 without repeats: 1–30 for the RMTanks items, 31–60
            ' for the command items, 61–70 for scale A1, 71–100 for tank contents and 101–110 for
            ' scale A2. A new item needs an unused number.
            OPCRM_Behaelter1 = MyOPCGroup.OPCItems.AddItem("TankRM_1.RMTanks", 1)
            OPCRM_Behaelter2 = MyOPCGroup.OPCItems.AddItem("TankRM_2.RMTanks", 2)
            OPCRM_Behaelter3 = MyOPCGroup.OPCItems.AddItem("TankRM_3.RMTanks", 3)
            OPCRM_Behaelter4 = MyOPCGroup.OPCItems.AddItem("TankRM_4.RMTanks", 4)
            OPCRM_Behaelter5 = MyOPCGroup.OPCItems.AddItem("TankRM_5.RMTanks", 5)
            OPCRM_Behaelter6 = MyOPCGroup.OPCItems.AddItem("TankRM_6.RMTanks", 6)
            OPCRM_Behaelter7 = MyOPCGroup.OPCItems.AddItem("TankRM_7.RMTanks", 7)
            OPCRM_Behaelter8 = MyOPCGroup.OPCItems.AddItem("TankRM_8.RMTanks", 8)
            OPCRM_Behaelter9 = MyOPCGroup.OPCItems.AddItem("TankRM_9.RMTanks", 9)
            OPCRM_Behaelter10 = MyOPCGroup.OPCItems.AddItem("TankRM_10.RMTanks", 10)
            OPCRM_Behaelter11 = MyOPCGroup.OPCItems.AddItem("TankRM_11.RMTanks", 11)
            OPCRM_Behaelter12 = MyOPCGroup.OPCItems.AddItem("TankRM_12.RMTanks", 12)
            OPCRM_Behaelter13 = MyOPCGroup.OPCItems.AddItem("TankRM_13.RMTanks", 13)
            OPCRM_Behaelter14 = MyOPCGroup.OPCItems.AddItem("TankRM_14.RMTanks", 14)
            OPCRM_Behaelter15 = MyOPCGroup.OPCItems.AddItem("TankRM_15.RMTanks", 15)
            OPCRM_Behaelter16 = MyOPCGroup.OPCItems.AddItem("TankRM_16.RMTanks", 16)
            OPCRM_Behaelter17 = MyOPCGroup.OPCItems.AddItem("TankRM_17.RMTanks", 17)
            OPCRM_Behaelter18 = MyOPCGroup.OPCItems.AddItem("TankRM_18.RMTanks", 18)
            OPCRM_Behaelter19 = MyOPCGroup.OPCItems.AddItem("TankRM_19.RMTanks", 19)
            OPCRM_Behaelter20 = MyOPCGroup.OPCItems.AddItem("TankRM_20.RMTanks", 20)
            OPCRM_Behaelter21 = MyOPCGroup.OPCItems.AddItem("TankRM_21.RMTanks", 21)
            OPCRM_Behaelter22 = MyOPCGroup.OPCItems.AddItem("TankRM_22.RMTanks", 22)
            OPCRM_Behaelter23 = MyOPCGroup.OPCItems.AddItem("TankRM_23.RMTanks", 23)
            OPCRM_Behaelter24 = MyOPCGroup.OPCItems.AddItem("TankRM_24.RMTanks", 24)
            OPCRM_Behaelter25 = MyOPCGroup.OPCItems.AddItem("TankRM_25.RMTanks", 25)
            OPCRM_Behaelter26 = MyOPCGroup.OPCItems.AddItem("TankRM_26.RMTanks", 26)
            OPCRM_Behaelter27 = MyOPCGroup.OPCItems.AddItem("TankRM_27.RMTanks", 27)
            OPCRM_Behaelter28 = MyOPCGroup.OPCItems.AddItem("TankRM_28.RMTanks", 28)
            OPCRM_Behaelter29 = MyOPCGroup.OPCItems.AddItem("TankRM_29.RMTanks", 29)
            OPCRM_Behaelter30 = MyOPCGroup.OPCItems.AddItem("TankRM_30.RMTanks", 30)

            ' TankBef_n gets handle n + 30, so TankBef_9 is 39. These are the items that
            ' Sende_TankStatus writes to.
            OPCBef_Behaelter1 = MyOPCGroup.OPCItems.AddItem("TankBef_1", 31)
            OPCBef_Behaelter2 = MyOPCGroup.OPCItems.AddItem("TankBef_2", 32)
            OPCBef_Behaelter3 = MyOPCGroup.OPCItems.AddItem("TankBef_3", 33)
            OPCBef_Behaelter4 = MyOPCGroup.OPCItems.AddItem("TankBef_4", 34)
            OPCBef_Behaelter5 = MyOPCGroup.OPCItems.AddItem("TankBef_5", 35)
            OPCBef_Behaelter6 = MyOPCGroup.OPCItems.AddItem("TankBef_6", 36)
            OPCBef_Behaelter7 = MyOPCGroup.OPCItems.AddItem("TankBef_7", 37)
            OPCBef_Behaelter8 = MyOPCGroup.OPCItems.AddItem("TankBef_8", 38)
            OPCBef_Behaelter9 = MyOPCGroup.OPCItems.AddItem("TankBef_9", 39)
            OPCBef_Behaelter10 = MyOPCGroup.OPCItems.AddItem("TankBef_10", 40)
            OPCBef_Behaelter11 = MyOPCGroup.OPCItems.AddItem("TankBef_11", 41)
            OPCBef_Behaelter12 = MyOPCGroup.OPCItems.AddItem("TankBef_12", 42)
            OPCBef_Behaelter13 = MyOPCGroup.OPCItems.AddItem("TankBef_13", 43)
            OPCBef_Behaelter14 = MyOPCGroup.OPCItems.AddItem("TankBef_14", 44)
            OPCBef_Behaelter15 = MyOPCGroup.OPCItems.AddItem("TankBef_15", 45)
            OPCBef_Behaelter16 = MyOPCGroup.OPCItems.AddItem("TankBef_16", 46)
            OPCBef_Behaelter17 = MyOPCGroup.OPCItems.AddItem("TankBef_17", 47)
            OPCBef_Behaelter18 = MyOPCGroup.OPCItems.AddItem("TankBef_18", 48)
            OPCBef_Behaelter19 = MyOPCGroup.OPCItems.AddItem("TankBef_19", 49)
            OPCBef_Behaelter20 = MyOPCGroup.OPCItems.AddItem("TankBef_20", 50)
            OPCBef_Behaelter21 = MyOPCGroup.OPCItems.AddItem("TankBef_21", 51)
            OPCBef_Behaelter22 = MyOPCGroup.OPCItems.AddItem("TankBef_22", 52)
            OPCBef_Behaelter23 = MyOPCGroup.OPCItems.AddItem("TankBef_23", 53)
            OPCBef_Behaelter24 = MyOPCGroup.OPCItems.AddItem("TankBef_24", 54)
            OPCBef_Behaelter25 = MyOPCGroup.OPCItems.AddItem("TankBef_25", 55)
            OPCBef_Behaelter26 = MyOPCGroup.OPCItems.AddItem("TankBef_26", 56)
            OPCBef_Behaelter27 = MyOPCGroup.OPCItems.AddItem("TankBef_27", 57)
            OPCBef_Behaelter28 = MyOPCGroup.OPCItems.AddItem("TankBef_28", 58)
            OPCBef_Behaelter29 = MyOPCGroup.OPCItems.AddItem("TankBef_29", 59)
            OPCBef_Behaelter30 = MyOPCGroup.OPCItems.AddItem("TankBef_30", 60)

            ' Waage 1 ---------------------------------------------------------

            OPCGewicht_Waage1 = MyOPCGroup.OPCItems.AddItem("A1_ScaleWeight", 61)
            ' Scale A1 uses handles 61 to 70: the weight is 61, this item 62, the command word 63
            ' and the target 64. The five parameter items take 65 to 69 and the status word takes
            ' 70.
            OPCOechsle_Waage1 = MyOPCGroup.OPCItems.AddItem("IW_A1_Oe", 62)
            OPCStatusWaage1 = MyOPCGroup.OPCItems.AddItem("A1_Befehlswort", 63)
            OPCZielTank1 = MyOPCGroup.OPCItems.AddItem("A1_Ziel_Lanbelor", 64)


            ' Parameter A1
            OPCdzStiftWelle_A1 = MyOPCGroup.OPCItems.AddItem("A1_Parameter_dzStiftWelle", 65)
            OPCdzAnnahmeWanne_A1 = MyOPCGroup.OPCItems.AddItem("A1_Parameter_dzAnnahmeWanne", 66)
            OPCDosingTime_A1 = MyOPCGroup.OPCItems.AddItem("A1_Parameter_dosingTime", 67)
            OPCExtract_LiquidQty_A1 = MyOPCGroup.OPCItems.AddItem("A1_Parameter_extractLiquidQty", 68)
            OPCParameterwort_A1 = MyOPCGroup.OPCItems.AddItem("A1_Parameterwort", 69)

            ' Statuswort A1
            OPCSPS_Status_Waage1 = MyOPCGroup.OPCItems.AddItem("A1_Statuswort", 70)

            ' Gewicht Behälter

            OPCGewicht_Behaelter1 = MyOPCGroup.OPCItems.AddItem("Tank1.ContentSize", 71)
            ' The content items follow handle = tank number + 70. Tank1 above is 71, this one is
            ' 72, and Tank30 ends at 100.
            OPCGewicht_Behaelter2 = MyOPCGroup.OPCItems.AddItem("Tank2.ContentSize", 72)
            OPCGewicht_Behaelter3 = MyOPCGroup.OPCItems.AddItem("Tank3.ContentSize", 73)
            OPCGewicht_Behaelter4 = MyOPCGroup.OPCItems.AddItem("Tank4.ContentSize", 74)
            OPCGewicht_Behaelter5 = MyOPCGroup.OPCItems.AddItem("Tank5.ContentSize", 75)
            OPCGewicht_Behaelter6 = MyOPCGroup.OPCItems.AddItem("Tank6.ContentSize", 76)
            OPCGewicht_Behaelter7 = MyOPCGroup.OPCItems.AddItem("Tank7.ContentSize", 77)
            OPCGewicht_Behaelter8 = MyOPCGroup.OPCItems.AddItem("Tank8.ContentSize", 78)
            OPCGewicht_Behaelter9 = MyOPCGroup.OPCItems.AddItem("Tank9.ContentSize", 79)
            OPCGewicht_Behaelter10 = MyOPCGroup.OPCItems.AddItem("Tank10.ContentSize", 80)
            OPCGewicht_Behaelter11 = MyOPCGroup.OPCItems.AddItem("Tank11.ContentSize", 81)
            OPCGewicht_Behaelter12 = MyOPCGroup.OPCItems.AddItem("Tank12.ContentSize", 82)
            OPCGewicht_Behaelter13 = MyOPCGroup.OPCItems.AddItem("Tank13.ContentSize", 83)
            OPCGewicht_Behaelter14 = MyOPCGroup.OPCItems.AddItem("Tank14.ContentSize", 84)
            OPCGewicht_Behaelter15 = MyOPCGroup.OPCItems.AddItem("Tank15.ContentSize", 85)
            OPCGewicht_Behaelter16 = MyOPCGroup.OPCItems.AddItem("Tank16.ContentSize", 86)
            OPCGewicht_Behaelter17 = MyOPCGroup.OPCItems.AddItem("Tank17.ContentSize", 87)
            OPCGewicht_Behaelter18 = MyOPCGroup.OPCItems.AddItem("Tank18.ContentSize", 88)
            OPCGewicht_Behaelter19 = MyOPCGroup.OPCItems.AddItem("Tank19.ContentSize", 89)
            OPCGewicht_Behaelter20 = MyOPCGroup.OPCItems.AddItem("Tank20.ContentSize", 90)
            OPCGewicht_Behaelter21 = MyOPCGroup.OPCItems.AddItem("Tank21.ContentSize", 91)
            OPCGewicht_Behaelter22 = MyOPCGroup.OPCItems.AddItem("Tank22.ContentSize", 92)
            OPCGewicht_Behaelter23 = MyOPCGroup.OPCItems.AddItem("Tank23.ContentSize", 93)
            OPCGewicht_Behaelter24 = MyOPCGroup.OPCItems.AddItem("Tank24.ContentSize", 94)
            OPCGewicht_Behaelter25 = MyOPCGroup.OPCItems.AddItem("Tank25.ContentSize", 95)
            OPCGewicht_Behaelter26 = MyOPCGroup.OPCItems.AddItem("Tank26.ContentSize", 96)
            OPCGewicht_Behaelter27 = MyOPCGroup.OPCItems.AddItem("Tank27.ContentSize", 97)
            OPCGewicht_Behaelter28 = MyOPCGroup.OPCItems.AddItem("Tank28.ContentSize", 98)
            OPCGewicht_Behaelter29 = MyOPCGroup.OPCItems.AddItem("Tank29.ContentSize", 99)
            OPCGewicht_Behaelter30 = MyOPCGroup.OPCItems.AddItem("Tank30.ContentSize", 100)

            ' Waage 2 ---------------------------------------------------------

            OPCGewicht_Waage2 = MyOPCGroup.OPCItems.AddItem("A2_ScaleWeight", 101)
            ' Scale A2 repeats the A1 layout shifted by 40. Its weight is 101 against 61 and its
            ' status word is 110 against 70.
            OPCOechsle_Waage2 = MyOPCGroup.OPCItems.AddItem("IW_A2_Oe", 102)
            OPCStatusWaage2 = MyOPCGroup.OPCItems.AddItem("A2_Befehlswort", 103)
            OPCZielTank2 = MyOPCGroup.OPCItems.AddItem("A2_Ziel_Lanbelor", 104)

            ' Parameter A2
            OPCdzStiftWelle_A2 = MyOPCGroup.OPCItems.AddItem("A2_Parameter_dzStiftWelle", 105)
            OPCdzAnnahmeWanne_A2 = MyOPCGroup.OPCItems.AddItem("A2_Parameter_dzAnnahmeWanne", 106)
            OPCDosingTime_A2 = MyOPCGroup.OPCItems.AddItem("A2_Parameter_dosingTime", 107)
            OPCExtract_LiquidQty_A2 = MyOPCGroup.OPCItems.AddItem("A2_Parameter_extractLiquidQty", 108)
            OPCParameterwort_A2 = MyOPCGroup.OPCItems.AddItem("A2_Parameterwort", 109)

            ' Statuswort A2
            OPCSPS_Status_Waage2 = MyOPCGroup.OPCItems.AddItem("A2_Statuswort", 110)

            ' ---------------------------

            MyOPCGroup.IsSubscribed = True
            ' Subscribing and activating come after all items are added, so the group starts
            ' delivering data changes with its full item set.
            MyOPCGroup.IsActive = True
            ' This is set only once every step above has succeeded, so any earlier failure leaves
            ' it False through the Catch.
            IsConnected = True

            ' The message box is modal, so the method returns only after the user confirms it.
            MsgBox("OPC Verbindung hergestellt.", vbExclamation, "OPC Server")
        Catch
            ' This is reset before the cleanup, so the flag shows no connection even if the
            ' cleanup below fails.
            IsConnected = False
            ' If the failure happened before the server was created or connected, Disconnect may
            ' throw too. That error is dropped here so the user still gets the explanatory message
            ' below.
            Try
                MyOPCServer.Disconnect()
            Catch
            End Try
            MsgBox("Fehler beim Verbindungsaufbau." & vbCrLf & "Es konnte keine Verbindung zum OPC Server hergestellt werden." & vbCrLf & "Bitte überprüfen Sie, ob die Visualisierung gestartet ist.", MsgBoxStyle.Information, "OPC Server")
        End Try
    End Sub


    ''' <summary>
    ''' Nothing happens unless m_ISconnected is True. The groups are removed before Disconnect,
    ''' while the link to the server is still open. Any exception is swallowed without a message,
    ''' and the fields not yet cleared then keep their old references.
    ''' </summary>
    Sub CloseOPCConnection()
        Try
            If m_ISconnected = True Then

                MyOPCGroupColl.RemoveAll()
                MyOPCServer.Disconnect()

                'Dies sind die Objekte der Verbindung zum OPC Server
                MyOPCItemColl = Nothing
                ' Clearing the references after Disconnect means a later OpenOPCConnection builds
                ' the server, group and items from new objects.
                MyOPCGroup = Nothing
                MyOPCGroupColl = Nothing
                MyOPCServer = Nothing
                ' IsConnected is cleared only on this path. If the guard above is False or an
                ' earlier step throws, it is left as it was.
                IsConnected = False

            End If
        Catch
        End Try
    End Sub

    '------------------------------------------------------------------------

    Sub Sende_TankStatus()

        ' Step 7 ordnet die Tanknummer in Winscale einem Bolzen und einer Teigwanne zu
        ' es ist deshalb notwendig die Tanknr gegen die Behälternummer aus Step 7 zu tauschen


        ' Sende Status an Step 7
        Try

        ' ----------- Bef_Behaelter_1 ----------------------------------

        If m_ISconnected = True Then

            ' G_OPC_TankNr holds the Winscale tank name, and it is swapped here for the container
            ' number the controller uses. P1 to P4 go to containers 1 to 4, S1 to 5 and P7 to 6.
            ' T10 to T19 go to 7 to 16, and T30 to T39 go to 17 to 26. For example "T12" writes
            ' Bef_Behaelter_9 to item TankBef_9. Containers 27 to 30 are never written here, and
            ' any other name writes nothing. A failed Write is shown in a message box.
            Select Case G_OPC_TankNr

                Case Is = "P1"
                    ' Each branch sends the current value of the matching Bef_Behaelter field. For
                    ' example, P1 writes Bef_Behaelter_1 to TankBef_1, which was registered with
                    ' handle 31.
                    OPCBef_Behaelter1.Write(Bef_Behaelter_1)

                Case Is = "P2"
                    OPCBef_Behaelter2.Write(Bef_Behaelter_2)

                Case Is = "P3"
                    OPCBef_Behaelter3.Write(Bef_Behaelter_3)

                Case Is = "P4"
                    OPCBef_Behaelter4.Write(Bef_Behaelter_4)

                Case Is = "S1"
                    OPCBef_Behaelter5.Write(Bef_Behaelter_5)

                Case Is = "P7"
                    OPCBef_Behaelter6.Write(Bef_Behaelter_6)

                ' For the T10 to T19 names, the container number is the tank number minus 3. T10
                ' gives 7 and T19 gives 16.
                Case Is = "T10"
                    OPCBef_Behaelter7.Write(Bef_Behaelter_7)

                Case Is = "T11"
                    OPCBef_Behaelter8.Write(Bef_Behaelter_8)

                Case Is = "T12"
                    OPCBef_Behaelter9.Write(Bef_Behaelter_9)

                Case Is = "T13"
                    OPCBef_Behaelter10.Write(Bef_Behaelter_10)

                Case Is = "T14"
                    OPCBef_Behaelter11.Write(Bef_Behaelter_11)

                Case Is = "T15"
                    OPCBef_Behaelter12.Write(Bef_Behaelter_12)

                Case Is = "T16"
                    OPCBef_Behaelter13.Write(Bef_Behaelter_13)

                Case Is = "T17"
                    OPCBef_Behaelter14.Write(Bef_Behaelter_14)

                Case Is = "T18"
                    OPCBef_Behaelter15.Write(Bef_Behaelter_15)

                Case Is = "T19"
                    OPCBef_Behaelter16.Write(Bef_Behaelter_16)

                ' For the T30 to T39 names, the container number is the tank number minus 13. T30
                ' gives 17 and T39 gives 26.
                Case Is = "T30"
                    OPCBef_Behaelter17.Write(Bef_Behaelter_17)

                Case Is = "T31"
                    OPCBef_Behaelter18.Write(Bef_Behaelter_18)

                Case Is = "T32"
                    OPCBef_Behaelter19.Write(Bef_Behaelter_19)

                Case Is = "T33"
                    OPCBef_Behaelter20.Write(Bef_Behaelter_20)

                Case Is = "T34"
                    OPCBef_Behaelter21.Write(Bef_Behaelter_21)

                Case Is = "T35"
                    OPCBef_Behaelter22.Write(Bef_Behaelter_22)

                Case Is = "T36"
                    OPCBef_Behaelter23.Write(Bef_Behaelter_23)

                Case Is = "T37"
                    OPCBef_Behaelter24.Write(Bef_Behaelter_24)

                Case Is = "T38"
                    OPCBef_Behaelter25.Write(Bef_Behaelter_25)

                Case Is = "T39"
                    OPCBef_Behaelter26.Write(Bef_Behaelter_26)

            End Select

        End If
        Catch
            ' The bare Catch leaves the error text in Err.Description, for example when the server
            ' rejects a Write. The method then returns without retrying.
            MsgBox(Err.Description)
        End Try

    End Sub

End Class
