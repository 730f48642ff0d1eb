''' <summary>
''' Reads weights from an external scale interface, a COM object created by ProgID in the
''' constructor, by polling it on a System.Timers.Timer. Each poll sends the raw reading string to
''' the Waage_mini display and to the weighing control when one exists. It also parses the net
''' weight with ScaleValues into the project register. In simulation mode, random readings in the
''' same text layout replace the interface. Direct commands (zeroing, registration) are wrapped in
''' Stoptimer/Starttimer so that they do not interleave with a poll. A stop flag guarded by
''' m_timerLock keeps the pool-thread handler from restarting a timer that was stopped explicitly.
''' </summary>
Public Class Waagenkopplung

    Private m_wert1, m_wert2 As Double
    Private m_gueltig1, m_gueltig2, m_stillstand1, m_stillstand2 As Boolean

    Private m_simulationModus As Boolean = False
    Private m_Timer As New Timers.Timer()        ' intervall for reading data
    ''' <summary>
    ''' The interval is in milliseconds. It is applied only by Starttimer and after each real poll,
    ''' so a new TimerIntervall value takes effect on the next restart or poll.
    ''' </summary>
    Private m_Intervall As Long = 2000           ' 2 sec. kann nach start verändert werden
    Private m_waagemini As New Waage_mini(Nothing, Nothing)
    Private m_scaleocx As Object = Nothing
    Private m_project As New Winscale_Connect.Project(Nothing)
    Private m_mcm As MenuControlManager
    Private ret As Integer
    ''' <summary>
    ''' Stoptimer sets this and Starttimer clears it. The handler resumes only through
    ''' TimerFortsetzen, which checks it under the lock, so a stop made during a poll holds.
    ''' </summary>
    Private m_angehalten As Boolean = False
    Private m_timerLock As New Object()

    Public Sub New(ByVal iMiniMap As Waage_mini, ByVal iproject As Winscale_Connect.Project, ByVal imcm As MenuControlManager)
        m_waagemini = iMiniMap
        m_project = iproject
        m_mcm = imcm

        Try
            m_Timer.Interval = m_Intervall
            ' The handler is attached before CreateObject, so it is present even if CreateObject throws.
            AddHandler m_Timer.Elapsed, AddressOf m_TimerHandler
            m_scaleocx = CreateObject("Online.Applikation")

        Catch ex As Exception
            MsgBox("Verbindung zur Waagen Schnittstelle konnte nicht hergestellt werden. Bitte starten sie die Schnittstelle.", MsgBoxStyle.OkOnly, "Warnung")
        End Try
    End Sub

    Public Property SumilationMode() As Boolean
        Get
            Return m_simulationModus
        End Get
        Set(ByVal Value As Boolean)
            m_simulationModus = Value
            ' Setting True starts polling, but setting False does not stop it; the next tick then
            ' takes the interface path.
            If Value Then Starttimer()
        End Set

    End Property

    Public Property TimerIntervall() As Long

        Get
            Return m_Intervall
        End Get
        Set(ByVal Value As Long)
            m_Intervall = Value
        End Set
    End Property

    Public Property Wert1() As Double
        Get
            Return m_wert1
        End Get
        Set(ByVal Value As Double)
            m_wert1 = Value
        End Set
    End Property
    Public Property Wert2() As Double
        Get
            Return m_wert2
        End Get
        Set(ByVal Value As Double)
            m_wert2 = Value
        End Set
    End Property

    Public Sub Stoptimer()
        SyncLock m_timerLock
            m_angehalten = True
            m_Timer.Stop()
        End SyncLock
    End Sub

    Public Sub Starttimer()
        SyncLock m_timerLock
            m_angehalten = False
            m_Timer.Interval = m_Intervall
            m_Timer.Start()
        End SyncLock
    End Sub

    ''' <summary>
    ''' The handler calls this instead of Starttimer. It leaves m_angehalten unchanged and does not
    ''' reset the interval, so the 6000 ms simulation interval survives.
    ''' </summary>
    Private Sub TimerFortsetzen()
        SyncLock m_timerLock
            If Not m_angehalten Then m_Timer.Start()
        End SyncLock
    End Sub

    Public Sub Nullstellen(ByVal WaagenNr As Integer)
        ' Without the interface (its start failed) there is nothing to zero.
        If m_scaleocx Is Nothing Then Exit Sub
        ' The poll selects scale 1 on the same object, so polling is paused to keep that selection
        ' from landing between this select and "SZ".
        Stoptimer()
        m_scaleocx.select(WaagenNr)
        Dim ret As String = m_scaleocx.execute("SZ")    ' Wägezelle wird nullgestellt
        Starttimer()
    End Sub


    Public Sub Close()
        Stoptimer()
        Dim i As Integer
        ' Ten passes of 50 ms pump window messages for about half a second. This gives a poll
        ' already in progress time to finish before the interface is disconnected.
        For i = 1 To 10
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(50)
        Next
        If m_scaleocx IsNot Nothing Then m_scaleocx.Disconnect()
    End Sub

    Public Function Registierung(ByVal WaagenNr As Integer, ByRef alibidatum As String, ByRef alibinr As String) As Double
        ' Simulation returns the number shown in the mini display, the first 10 characters of the
        ' current date-time text, and a fixed alibi number.
        If m_simulationModus Then
            WaagenNr = 1
            alibidatum = Left(Now, 10)
            alibinr = "0001"
            Return Val(m_waagemini.m_waagenwert1.Text)

        Else
            Stoptimer()
            Dim scaleString As String = ""
            ' The interface fills scaleString through the last argument. ScaleValues then splits
            ' it into date, alibi number and weight, which are returned through the ByRef
            ' parameters.
            ret = m_scaleocx.Execute("RN", 1, 1000, scaleString)
            Dim scalevalues As New ScaleValues(scaleString)
            alibidatum = scalevalues.Datum
            alibinr = scalevalues.AlibiNr
            Registierung = scalevalues.Gewichtswert
            Starttimer()
        End If
    End Function

    Private Sub m_TimerHandler(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Dim scaleString As String = ""
        Dim gewichtsnettowert As Double = 0
        Dim simulation2 As Double = 0

        ' Stop first so a slow poll cannot overlap the next Elapsed event, which runs on a pool
        ' thread; every path below restarts the timer unless Stoptimer was called.
        m_Timer.Stop()
        ' While weighing forms are busy, the poll waits 500 ms before reading.
        If m_project.Register.G_WaegungsFormsAreBusy Then System.Threading.Thread.Sleep(500)

        If SumilationMode Then
            m_Timer.Interval = 6000
            ' Int(5000 * Rnd()) gives 0 to 4999. For example, with Rnd() = 0.5, 2500 is inserted
            ' twice into a fixed-layout reading, so the display parses it like a real one.
            Dim tempnetgewicht As Integer = Int(5000 * Rnd())
            gewichtsnettowert = tempnetgewicht
            Dim output As String = "000020.04.1322:55   01    " & tempnetgewicht & "       0    " & tempnetgewicht & "kg     1   28182"
            m_waagemini.SetScaleValues1(output)

            tempnetgewicht = Int(6000 * Rnd())
            simulation2 = tempnetgewicht
            If m_mcm.WaegungControl IsNot Nothing Then
                m_mcm.WaegungControl.WaegungWaageControl.SetScaleValues1(output)
            End If
            TimerFortsetzen()
        Else
            ' The Finally block restores the interval and resumes polling even if the interface
            ' throws. In that case the register update below is skipped.
            Try
                Dim result As String = m_scaleocx.select(1)      'select scale number
                scaleString = m_scaleocx.execute("RM")    ' "RM" = Read current scale parameter for scale num passing RM command
                If m_waagemini IsNot Nothing Then
                    m_waagemini.SetScaleValues1(scaleString)
                End If
                If m_mcm.WaegungControl IsNot Nothing Then
                    m_mcm.WaegungControl.WaegungWaageControl.SetScaleValues1(scaleString)
                End If

                Dim waagevalues As New ScaleValues(scaleString)
                gewichtsnettowert = waagevalues.Gewichtswert
            Finally
                m_Timer.Interval = m_Intervall
                TimerFortsetzen()
            End Try
        End If
        ' In simulation this stores the first random weight; otherwise it stores the parsed net
        ' weight.
        m_project.Register.Akt_Gewicht_Waage1 = gewichtsnettowert
    End Sub

    ''' <summary>
    ''' These are numeric result codes of scale commands; 13 to 15 are not listed.
    ''' </summary>
    Private Enum ScaleErrorCodeType
        ' Error codes returned from scale commands
        ecOk = 0
        ecBadCmdString = 1
        ecBadScaleNumber = 2
        ecTimeout = 3
        ecServerError = 4
        ecClientError = 5
        ecServerNotResponding = 6
        ecResetFromServer = 7
        ecBadMsgId = 8
        ecBadRetString = 9
        ecPortInUse = 10
        ecConnectionClosed = 11
        ecConnectionErr = 12
        ' ---- Internal errors except 16
        ecServerCmdBufferFull = 16
    End Enum

End Class
