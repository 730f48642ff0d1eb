' Polls a PLC over OPC on a timer and runs a handshake state machine for each of two scales. On
' each tick with a live connection, it writes the current weight if it changed and reads the PLC
' status word once. It then answers that word's bits through a response word and moves the scale's
' step number in m_Project.Register whenever the matching acknowledge bit is set. Steps, response
' words, parameter words, target tanks and option flags all live on m_Project.Register and
' m_Project.OPC.OPCConnection, and this handler never assigns steps 1, 2 or 3, only leaves them.
' The timer does not run until Starttimer is called, and Stoptimer shares a lock with the end of
' each tick.
Imports System.Timers

Public Class OPC_Handler

    ''' <summary>
    ''' Passed unchanged as the argument to both Read calls on the PLC status items.
    ''' </summary>
    Private Const OPCCache As Integer = 1
    ''' <summary>
    ''' Raises Elapsed for m_TimerHandler. It is not started by the constructor, so no tick runs
    ''' before Starttimer.
    ''' </summary>
    Private m_Timer As New System.Timers.Timer
    ''' <summary>
    ''' Taken by Stoptimer and by the restart block at the end of a tick, so a stop cannot fall
    ''' between the Enabled check and the Start call.
    ''' </summary>
    Private m_TimerLock As New Object
    ''' <summary>
    ''' Tick period in milliseconds, 500 by default. Changing it through TimerIntervall takes effect
    ''' only at the next Starttimer or at the end of the next completed tick.
    ''' </summary>
    Private m_Intervall As Long = 500
    ''' <summary>
    ''' Replaced in the constructor by an instance built for the project. The tick itself reads and
    ''' writes through m_Project.OPC.OPCConnection, not through this field.
    ''' </summary>
    Public OPCConnection As New OPC_connect(Nothing)
    Private m_Project As Project = Nothing
    ''' <summary>
    ''' Last weight sent for scale 1. Starting at -1000 means the first connected tick writes any
    ''' current weight unless it is exactly -1000.
    ''' </summary>
    Private gewicht_old1 As Double = -1000
    Private gewicht_old2 As Double = -1000
    Private G_Merker_Tarieren_Waage1 As Boolean
    ''' <summary>
    ''' Scratch value shared by both scales. It is set right before each write of the pre-juicing
    ''' amount, so no value carries over between scales or ticks.
    ''' </summary>
    Private Wert_Vorentsaftung As Double
    ''' <summary>
    ''' Records that scale 1 saw PLC bit 16384 in step 7, so the step can wait for that bit to drop
    ''' again.
    ''' </summary>
    Private Merker_Sende_ACK As Boolean
    Private Merker_Sende_ACK_Waage2 As Boolean
    Private Log As New Winscale_Utils.Logdatei()


    ''' <summary>
    ''' Keeps the project, then builds the connection and sets the timer period before attaching the
    ''' handler. The timer is left stopped.
    ''' </summary>
    Sub New(ByVal iproject As Project)
        m_Project = iproject
        OPCConnection = New OPC_connect(m_Project)
        m_Timer.Interval = m_Intervall

        AddHandler m_Timer.Elapsed, AddressOf m_TimerHandler
    End Sub

    ''' <summary>
    ''' Only stores the value; the running timer is not touched until Starttimer or the restart at
    ''' the end of a tick.
    ''' </summary>
    Public Property TimerIntervall() As Long
        Get
            Return m_Intervall
        End Get
        Set(ByVal value As Long)
            m_Intervall = value
        End Set
    End Property

    ''' <summary>
    ''' Holds m_TimerLock so a tick that is finishing cannot see Enabled as True and start the timer
    ''' again after this stop.
    ''' </summary>
    Public Sub Stoptimer()
        SyncLock m_TimerLock
            m_Timer.Stop()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Copies the stored interval into the timer before starting, so a value set through
    ''' TimerIntervall while the timer was stopped is used.
    ''' </summary>
    Public Sub Starttimer()
        m_Timer.Interval = m_Intervall
        m_Timer.Start()
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread for each Elapsed event. It handles scale 1 and then scale 2
    ''' with the same pattern: weight out, status in, bits 256 and 512 answered, then one step of
    ''' the state machine per scale per tick.
    ''' </summary>
    Private Sub m_TimerHandler(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' Static local, so it persists across calls for this instance. It is 1 while a tick is
        ' being handled and 0 otherwise.
        Static Handlingflag As Integer
        ' Sets the flag to 1 only if it was 0. A tick that fires while the previous one still runs
        ' gets 1 back and does nothing at all, so ticks never overlap.
        If System.Threading.Interlocked.CompareExchange(Handlingflag, 1, 0) <> 0 Then
        Else
            Try
            ' Without a connection nothing is sent or read. The flag is cleared in Finally so the
            ' next tick tries again, and the stored old weights stay as they were.
            If Not m_Project.OPC.OPCConnection.IsConnected() Then
                Exit Sub
            End If
            ' --------------------------------------------------------------------
            ' ------------ Waage 1 ---------------------------------------------
            ' --------------------------------------------------------------------


            ' ------------------------------------------------------------------
            ' --------------- akt_Gewicht --------------------------------------
            ' ------------------------------------------------------------------
            If Not m_Project.Register.Akt_Gewicht_Waage1 = gewicht_old1 Then
                ' Only a changed weight is sent, which keeps writes down while the scale is
                ' steady. For example, with the stored value at 1250 and a reading of 1250,
                ' nothing is written.
                gewicht_old1 = m_Project.Register.Akt_Gewicht_Waage1
                m_Project.OPC.OPCConnection.OPCGewicht_Waage1.Write(m_Project.Register.Akt_Gewicht_Waage1)
            End If

            ' The status is read once, and every bit test below for scale 1 uses this one
            ' snapshot. A bit that changes in the PLC during the tick is seen on the next tick.
            m_Project.OPC.OPCConnection.OPCSPS_Status_Waage1.Read(OPCCache)
            m_Project.Register.G_SPS_Status_Waage1 = m_Project.OPC.OPCConnection.OPCSPS_Status_Waage1.Value

            ' Meler setzen : SPS status "Weger lesbar"   
            If (m_Project.Register.G_SPS_Status_Waage1 And 256) = 256 Then
                ' The Select below may write the response word again in the same tick, so the PLC
                ' ends up with whichever value is written last.
                m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 256  ' DV Weger lesbar
                m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
            End If

            ' If bits 256 and 512 are both set, this write of 0 replaces the 256 written just
            ' above. The zeroing flag is left True here for other code to act on.
            If (m_Project.Register.G_SPS_Status_Waage1 And 512) = 512 Then
                m_Project.Register.G_Merker_Nullstellen_Waage1 = True
                m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 0  ' DV Weger nullstellen
                m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
            End If

            ' Steps move 1 to 7 to 4, or 1 straight to 4, then 4 to 6 to 0. Steps 3 and 2 each
            ' fall back to 0 once the PLC acknowledges. Any other value matches no case and only
            ' the weight and status handling runs.
            Select Case m_Project.Register.G_Status_Waage1

                Case Is = 1 'G_Status_Gewicht_Erfasst
                    Log.DatenInLogDatei("Meldung an SPS: Gewicht erfasst Waage 1")
                    ' Until the PLC acknowledges with bit 16, this block resends the pre-juicing
                    ' amount and parameter word on every tick and logs each time.
                    If m_Project.KonfigurationsDaten.Vorentsaftung Then
                        Wert_Vorentsaftung = m_Project.KonfigurationsDaten.Vorentsaftung_Prozent
                        m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A1.Write(Wert_Vorentsaftung)
                        Log.DatenInLogDatei("Sende Wert für die Vorentsaftung " & Wert_Vorentsaftung)
                        m_Project.Register.G_Status_Anlage_Waage1 = 0
                        ' Parameter word as a bit sum. With destemming on and pre-juicing on, it
                        ' is 256 + 4096 = 4352. With only pre-juicing on, it is 4096.
                        If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 256
                        m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 4096
                        m_Project.OPC.OPCConnection.OPCParameterwort_A1.Write(m_Project.Register.G_Status_Anlage_Waage1)
                        Log.DatenInLogDatei("Sende Anlagenstatus Waage 1 " & m_Project.Register.G_Status_Anlage_Waage1)
                    Else
                        Wert_Vorentsaftung = 0.0F
                        m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A1.Write(Wert_Vorentsaftung)
                        Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage 1 " & Wert_Vorentsaftung)
                        m_Project.Register.G_Status_Anlage_Waage1 = 0
                        If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 256

                        m_Project.OPC.OPCConnection.OPCParameterwort_A1.Write(m_Project.Register.G_Status_Anlage_Waage1)
                        Log.DatenInLogDatei("Sende Anlagenstatus Waage 1 " & m_Project.Register.G_Status_Anlage_Waage1)
                    End If
                    ' Written on every tick in step 1. When bit 16 is already set in the same
                    ' snapshot, this is overwritten with 0 a few lines below before the tick ends.
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 32768  ' DV : Wiege nicht gestartet
                    m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                    m_Project.Register.G_Merker_Oechsle_Start_Waage1 = False
                    ' On acknowledgment, the same amount and parameter word are sent once more,
                    ' then the step is chosen by the pre-juicing setting: 7 when it is on, 4 when
                    ' it is off.
                    If (m_Project.Register.G_SPS_Status_Waage1 And 16) = 16 Then
                        Log.DatenInLogDatei("SPS hat Meldung Gewicht erfasst Waage 1 quittiert")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 0
                        m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                        If m_Project.KonfigurationsDaten.Vorentsaftung Then
                            ' Cleared before entering step 7 so that step 7 waits for bit 16384 to
                            ' rise before it looks for the fall. Scale 2 has its own flag.
                            Merker_Sende_ACK = False
                            Wert_Vorentsaftung = m_Project.KonfigurationsDaten.Vorentsaftung_Prozent
                            m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A1.Write(Wert_Vorentsaftung)
                            Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage1 " & Wert_Vorentsaftung)
                            m_Project.Register.G_Status_Anlage_Waage1 = 0
                            If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 256
                            m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 4096
                            m_Project.OPC.OPCConnection.OPCParameterwort_A1.Write(m_Project.Register.G_Status_Anlage_Waage1)
                            Log.DatenInLogDatei("Sende Anlagenstatus Waage1 " & m_Project.Register.G_Status_Anlage_Waage1)
                            m_Project.Register.G_Status_Waage1 = 7

                        Else
                            Wert_Vorentsaftung = 0.0F
                            m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A1.Write(Wert_Vorentsaftung)
                            Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage 1" & Wert_Vorentsaftung)
                            m_Project.Register.G_Status_Anlage_Waage1 = 0
                            If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 256

                            m_Project.OPC.OPCConnection.OPCParameterwort_A1.Write(m_Project.Register.G_Status_Anlage_Waage1)
                            Log.DatenInLogDatei("Sende Anlagenstatus Waage 1" & m_Project.Register.G_Status_Anlage_Waage1)
                            m_Project.Register.G_Status_Waage1 = 4

                        End If

                    End If
                ' Two phases on PLC bit 16384. While it is set, 4096 is written and the flag is
                ' raised on every tick. Once the flag is up and the bit reads 0, the response is
                ' cleared and the step moves to 4.
                Case Is = 7
                    If (m_Project.Register.G_SPS_Status_Waage1 And 16384) = 16384 Then
                        Log.DatenInLogDatei("SPS hat Vorentstaftung Waage 1 fertig gemeldet")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 4096  '  Vorentsaftung fertig 
                        m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                        Merker_Sende_ACK = True
                    End If
                    ' Checked after the block above, so the step can only leave 7 on a later tick,
                    ' one that reads bit 16384 as 0.
                    If Merker_Sende_ACK = True Then
                        If (m_Project.Register.G_SPS_Status_Waage1 And 16384) = 0 Then
                            Log.DatenInLogDatei("SPS hat Vorentstaftung Waage 1 zurück genommen")
                            m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 0
                            m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                            Merker_Sende_ACK = False
                            m_Project.Register.G_Status_Waage1 = 4

                        End If
                    End If

                ' Writes 8192 and logs on every tick while waiting. Bit 32768 in the status clears
                ' the response and moves to step 6.
                Case Is = 4 'G_Status_Warten_auf_Anfahrt
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 8192  ' DV Warten auf Start 1
                    m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                    Log.DatenInLogDatei("Meldung an SPS: Oechsle messen Waage 1")
                    ' Without this bit the step stays at 4, and the write and both log lines
                    ' repeat every tick.
                    If (m_Project.Register.G_SPS_Status_Waage1 And 32768) = 32768 Then
                        Log.DatenInLogDatei("SPS hat Meldung Oechsle messen quittiert Waage 1")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 0
                        m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                        m_Project.Register.G_Status_Waage1 = 6
                    Else
                        Log.DatenInLogDatei("Warten auf Freigabe der Oechslepumpe Waage 1")
                    End If

                ' The step only leaves 6 when PLC bit 1 is set. Until then nothing is written for
                ' this scale.
                Case Is = 6 'G_Status_Wiege_gestartet
                    ' The start flag makes the request to measure fire once. Step 1 and the
                    ' acknowledgment in step 3 clear it again, so one pass through step 1 allows
                    ' one request.
                    If (((m_Project.Register.G_SPS_Status_Waage1 And 1) = 1) And (m_Project.Register.G_Merker_Oechsle_Start_Waage1 = False)) Then
                        Log.DatenInLogDatei("Meldung von SPS: Oechsle aktiv Waage 1")
                        m_Project.Register.G_Oechsle_Erfassen_Anlage1 = 1
                        m_Project.Register.G_Status_Waage1 = 0
                        m_Project.Register.G_Merker_Oechsle_Start_Waage1 = True
                    End If


                ' Idle step with no output. The scale stays here until its step number is changed
                ' from outside this handler.
                Case Is = 0 'G_Status_Wartet_auf_Oechslewert
                ' Writes 16384 on every tick until PLC bit 2 acknowledges it. Then the response is
                ' cleared, the step returns to 0 and the start flag is released for the next
                ' measurement.
                Case Is = 3 'G_Status_Oechsle_gemeldet   Mobiltank wird erkannt
                    Log.DatenInLogDatei("Meldung an SPS: Oechsle erfasst Waage 1")
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 16384  ' DV Oechlse ist gezogen
                    m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                    If (m_Project.Register.G_SPS_Status_Waage1 And 2) = 2 Then
                        Log.DatenInLogDatei("SPS hat Meldung Oechsle erfasst quittiert Waage 1")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 0
                        m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                        m_Project.Register.G_Status_Waage1 = 0
                        m_Project.Register.G_Merker_Oechsle_Start_Waage1 = False

                    End If

                ' The parameter word is rebuilt from the four option flags on every tick, so a
                ' flag changed before the acknowledgment is sent on the next tick. The tank and
                ' 2048 are resent each tick as well.
                Case Is = 2 'G_Status_Ziel_Tank_gelesen    Zieltank liegt vor
                    m_Project.Register.G_Status_Anlage_Waage1 = 0
                    If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 256
                    ' Example: destemming, sulphur and enzyme on, blow-out off, gives 256 + 512 +
                    ' 1024 = 1792. All four on gives 3840.
                    If m_Project.OPC.OPCConnection.G_Mit_Schwefel = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 512
                    If m_Project.OPC.OPCConnection.G_Mit_Enzym = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 1024
                    If m_Project.OPC.OPCConnection.G_Mit_Luftausblasung = True Then m_Project.Register.G_Status_Anlage_Waage1 = m_Project.Register.G_Status_Anlage_Waage1 + 2048
                    m_Project.OPC.OPCConnection.OPCParameterwort_A1.Write(m_Project.Register.G_Status_Anlage_Waage1)
                    Log.DatenInLogDatei("Status Anlage 1 = " & m_Project.Register.G_Status_Anlage_Waage1)
                    Log.DatenInLogDatei("Tank " & m_Project.OPC.OPCConnection.G_Ziel_Tank1 & " für Waage 1 an SPS gesendet")
                    m_Project.OPC.OPCConnection.OPCZielTank1.Write(m_Project.OPC.OPCConnection.G_Ziel_Tank1)
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 2048 'DV Bitte übernehmen 1 
                    m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                    ' On bit 8192, everything sent for this transfer is withdrawn. That covers the
                    ' response, the target tank and the parameter word, and the four option flags
                    ' are reset so the next tank starts with none set.
                    If (m_Project.Register.G_SPS_Status_Waage1 And 8192) = 8192 Then  ' Tank übernehmen quittiert 
                        Log.DatenInLogDatei("SPS hat Meldung Tank übernehmen Waage 1 quittiert")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1 = 0  ' Antwort löschen 
                        m_Project.OPC.OPCConnection.OPCStatusWaage1.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage1)
                        ' The zero is also written to the PLC item, so the PLC does not keep the
                        ' old tank number.
                        m_Project.OPC.OPCConnection.G_Ziel_Tank1 = 0 ' Zieltank 1 löschen 
                        m_Project.OPC.OPCConnection.OPCZielTank1.Write(m_Project.OPC.OPCConnection.G_Ziel_Tank1)
                        m_Project.Register.G_Status_Waage1 = 0 'G_Status_Wartet_auf_Wiegeergebnis
                        m_Project.Register.G_Status_Anlage_Waage1 = 0
                        m_Project.OPC.OPCConnection.OPCParameterwort_A1.Write(m_Project.Register.G_Status_Anlage_Waage1)
                        m_Project.OPC.OPCConnection.G_Mit_Schwefel = False
                        m_Project.OPC.OPCConnection.G_Mit_Enzym = False
                        m_Project.OPC.OPCConnection.G_Mit_Luftausblasung = False
                        m_Project.OPC.OPCConnection.G_Mit_Entrappen = False

                    End If

            End Select


            ' --------------------------------------------------------------------
            ' ------------ Waage 2 ---------------------------------------------
            ' --------------------------------------------------------------------


            ' ------------------------------------------------------------------
            ' --------------- akt_Gewicht --------------------------------------
            ' ------------------------------------------------------------------
            If Not m_Project.Register.Akt_Gewicht_Waage2 = gewicht_old2 Then
                ' Same change test as scale 1, against its own stored value, which also starts at
                ' -1000.
                gewicht_old2 = m_Project.Register.Akt_Gewicht_Waage2
                m_Project.OPC.OPCConnection.OPCGewicht_Waage2.Write(m_Project.Register.Akt_Gewicht_Waage2)
            End If

            ' Scale 2 gets its own status snapshot, read after all scale 1 writes of this tick.
            m_Project.OPC.OPCConnection.OPCSPS_Status_Waage2.Read(OPCCache)
            m_Project.Register.G_SPS_Status_Waage2 = m_Project.OPC.OPCConnection.OPCSPS_Status_Waage2.Value

            ' Meler setzen : SPS status "Weger lesbar"   
            If (m_Project.Register.G_SPS_Status_Waage2 And 256) = 256 Then
                m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 256  ' DV Weger lesbar
                m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
            End If
            ' For scale 2 this only clears the response word; no register flag is set.
            If (m_Project.Register.G_SPS_Status_Waage2 And 512) = 512 Then
                m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 0  ' DV Weger nullstellen
                m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
            End If


            ' Same steps, bits and transitions as scale 1, using the scale 2 register fields, OPC
            ' items and acknowledgment flag. The option flags and pre-juicing setting are shared
            ' with scale 1.
            Select Case m_Project.Register.G_Status_Waage2

                Case Is = 1 'G_Status_Gewicht_Erfasst
                    Log.DatenInLogDatei("Meldung an SPS: Gewicht erfasst Waage 2")
                    If m_Project.KonfigurationsDaten.Vorentsaftung Then
                        Wert_Vorentsaftung = m_Project.KonfigurationsDaten.Vorentsaftung_Prozent
                        m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A2.Write(Wert_Vorentsaftung)
                        Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage 2" & Wert_Vorentsaftung)
                        m_Project.Register.G_Status_Anlage_Waage2 = 0
                        If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 256
                        m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 4096
                        m_Project.OPC.OPCConnection.OPCParameterwort_A2.Write(m_Project.Register.G_Status_Anlage_Waage2)
                        Log.DatenInLogDatei("Sende Anlagenstatus Waage 2 " & m_Project.Register.G_Status_Anlage_Waage2)
                    Else
                        Wert_Vorentsaftung = 0.0F
                        m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A2.Write(Wert_Vorentsaftung)
                        Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage 2" & Wert_Vorentsaftung)
                        m_Project.Register.G_Status_Anlage_Waage2 = 0
                        If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 256
                        m_Project.OPC.OPCConnection.OPCParameterwort_A2.Write(m_Project.Register.G_Status_Anlage_Waage2)
                        Log.DatenInLogDatei("Sende Anlagenstatus Waage 2" & m_Project.Register.G_Status_Anlage_Waage2)
                    End If

                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 32768  ' DV : Wiege nicht gestartet
                    m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                    m_Project.Register.G_Merker_Oechsle_Start_Waage2 = False
                    If (m_Project.Register.G_SPS_Status_Waage2 And 16) = 16 Then
                        Log.DatenInLogDatei("SPS hat Meldung Gewicht erfasst Waage 2 quittiert")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 0
                        m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                        If m_Project.KonfigurationsDaten.Vorentsaftung Then
                            ' Cleared on entry to step 7, as for scale 1, so step 7 first waits
                            ' for bit 16384 to rise.
                            Merker_Sende_ACK_Waage2 = False
                            Wert_Vorentsaftung = m_Project.KonfigurationsDaten.Vorentsaftung_Prozent
                            m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A2.Write(Wert_Vorentsaftung)
                            Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage 2 " & Wert_Vorentsaftung)
                            m_Project.Register.G_Status_Anlage_Waage2 = 0
                            If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 256
                            m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 4096
                            m_Project.OPC.OPCConnection.OPCParameterwort_A2.Write(m_Project.Register.G_Status_Anlage_Waage2)
                            Log.DatenInLogDatei("Sende Anlagenstatus " & m_Project.Register.G_Status_Anlage_Waage2)
                            m_Project.Register.G_Status_Waage2 = 7
                        Else
                            Wert_Vorentsaftung = 0
                            m_Project.OPC.OPCConnection.OPCExtract_LiquidQty_A2.Write(Wert_Vorentsaftung)
                            Log.DatenInLogDatei("Sende Wert für die Vorentsaftung Waage 2" & Wert_Vorentsaftung)
                            m_Project.Register.G_Status_Anlage_Waage2 = 0
                            If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 256

                            m_Project.OPC.OPCConnection.OPCParameterwort_A2.Write(m_Project.Register.G_Status_Anlage_Waage2)
                            Log.DatenInLogDatei("Sende Anlagenstatus Waage 2" & m_Project.Register.G_Status_Anlage_Waage2)

                            m_Project.Register.G_Status_Waage2 = 4
                        End If

                    End If

                Case Is = 7
                    If (m_Project.Register.G_SPS_Status_Waage2 And 16384) = 16384 Then
                        Log.DatenInLogDatei("SPS hat Vorentstaftung Waage 2 fertig gemeldet")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 4096  '  Vorentsaftung fertig 
                        m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                        ' This flag belongs to scale 2 alone; only its steps 1 and 7 set and clear it.
                        Merker_Sende_ACK_Waage2 = True
                    End If
                    If Merker_Sende_ACK_Waage2 = True Then
                        If (m_Project.Register.G_SPS_Status_Waage2 And 16384) = 0 Then
                            Log.DatenInLogDatei("SPS hat Vorentstaftung Waage 2 zurück genommen")
                            m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 0
                            m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                            Merker_Sende_ACK_Waage2 = False
                            m_Project.Register.G_Status_Waage2 = 4
                        End If
                    End If

                Case Is = 4 'G_Status_Warten_auf_Anfahrt
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 8192  ' DV Warten auf Start 1
                    m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                    Log.DatenInLogDatei("Meldung an SPS: Oechsle messen Waage 2")
                    If (m_Project.Register.G_SPS_Status_Waage2 And 32768) = 32768 Then
                        Log.DatenInLogDatei("SPS hat Meldung Oechsle messen quittiert Waage 2")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 0
                        m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                        m_Project.Register.G_Status_Waage2 = 6
                    Else
                        Log.DatenInLogDatei("Warten auf Freigabe der Oechslepumpe Waage2")
                    End If

                Case Is = 6 'G_Status_Wiege_gestartet
                    ' Sets the scale 2 measurement request and moves to step 0 on the first tick
                    ' with PLC bit 1, guarded by the scale 2 start flag.
                    If (((m_Project.Register.G_SPS_Status_Waage2 And 1) = 1) And (m_Project.Register.G_Merker_Oechsle_Start_Waage2 = False)) Then
                        Log.DatenInLogDatei("Meldung von SPS: Oechsle aktiv Waage 2")
                        m_Project.Register.G_Oechsle_Erfassen_Anlage2 = 1
                        m_Project.Register.G_Status_Waage2 = 0
                        m_Project.Register.G_Merker_Oechsle_Start_Waage2 = True
                    End If


                Case Is = 0 'G_Status_Wartet_auf_Oechslewert
                Case Is = 3 'G_Status_Oechsle_gemeldet   Mobiltank wird erkannt
                    Log.DatenInLogDatei("Meldung an SPS: Oechsle erfasst Waage 2")
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 16384  ' DV Oechlse ist gezogen
                    m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                    If (m_Project.Register.G_SPS_Status_Waage2 And 2) = 2 Then
                        Log.DatenInLogDatei("SPS hat Meldung Oechsle erfasst quittiert Waage 2")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 0
                        m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                        m_Project.Register.G_Status_Waage2 = 0
                        m_Project.Register.G_Merker_Oechsle_Start_Waage2 = False

                    End If

                ' The option flags read here are the same ones scale 1 reads and resets, so a
                ' scale 1 acknowledgment in step 2 also clears them for scale 2.
                Case Is = 2 'G_Status_Ziel_Tank_gelesen    Zieltank liegt vor
                    m_Project.Register.G_Status_Anlage_Waage2 = 0
                    If m_Project.OPC.OPCConnection.G_Mit_Entrappen = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 256
                    If m_Project.OPC.OPCConnection.G_Mit_Schwefel = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 512
                    If m_Project.OPC.OPCConnection.G_Mit_Enzym = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 1024
                    If m_Project.OPC.OPCConnection.G_Mit_Luftausblasung = True Then m_Project.Register.G_Status_Anlage_Waage2 = m_Project.Register.G_Status_Anlage_Waage2 + 2048
                    m_Project.OPC.OPCConnection.OPCParameterwort_A2.Write(m_Project.Register.G_Status_Anlage_Waage2)
                    Log.DatenInLogDatei("Status Anlage 2 = " & m_Project.Register.G_Status_Anlage_Waage2)
                    Log.DatenInLogDatei("Tank " & m_Project.OPC.OPCConnection.G_Ziel_Tank2 & " für Waage 2 an SPS gesendet")
                    m_Project.OPC.OPCConnection.OPCZielTank2.Write(m_Project.OPC.OPCConnection.G_Ziel_Tank2)
                    m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 2048 ' DV Bitte übernehmen 2
                    m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                    If (m_Project.Register.G_SPS_Status_Waage2 And 8192) = 8192 Then  ' Tank übernehmen quittiert 
                        Log.DatenInLogDatei("SPS hat Meldung Tank übernehmen Waage 2 quittiert")
                        m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2 = 0  ' Antwort löschen 
                        m_Project.OPC.OPCConnection.OPCStatusWaage2.Write(m_Project.Register.G_Antwort_DV_ZU_SPS_Waage2)
                        ' The cleared tank number is written out right away, as for scale 1.
                        m_Project.OPC.OPCConnection.G_Ziel_Tank2 = 0 ' Zieltank 2 löschen 
                        m_Project.OPC.OPCConnection.OPCZielTank2.Write(m_Project.OPC.OPCConnection.G_Ziel_Tank2)
                        m_Project.Register.G_Status_Waage2 = 0 'G_Status_Wartet_auf_Wiegeergebnis
                        m_Project.Register.G_Status_Anlage_Waage2 = 0
                        m_Project.OPC.OPCConnection.OPCParameterwort_A2.Write(m_Project.Register.G_Status_Anlage_Waage2)
                        m_Project.OPC.OPCConnection.G_Mit_Schwefel = False
                        m_Project.OPC.OPCConnection.G_Mit_Enzym = False
                        m_Project.OPC.OPCConnection.G_Mit_Luftausblasung = False
                        m_Project.OPC.OPCConnection.G_Mit_Entrappen = False

                    End If

            End Select

            ' -------------------------------------------------------------------------------------------


            SyncLock m_TimerLock
                ' A tick that ran while Stoptimer was called sees Enabled as False and leaves the
                ' timer stopped.
                If m_Timer.Enabled Then
                    m_Timer.Interval = m_Intervall
                    ' This applies the current interval at the end of every completed tick while
                    ' the timer runs. A tick that returned early because there was no connection
                    ' does not reach this line.
                    m_Timer.Start()
                End If
            End SyncLock
            Finally
            ' Runs on every path, including the early exit without a connection and any exception,
            ' so the next tick is never locked out.
            System.Threading.Interlocked.Exchange(Handlingflag, 0)
            End Try
        End If


    End Sub
End Class
