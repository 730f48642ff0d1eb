' Holds the shared runtime values for two scales and their plants as plain fields behind get/set
' properties, with no logic of its own. Waage_mini reaches an instance through m_project.Register,
' so code that works with the same Project reads and writes the same values, as SetScaleValues1
' does with G_WaegungsFormsAreBusy. Most values come in a Waage1/Waage2 or Anlage1/Anlage2 pair,
' while a few exist only for scale 1 or carry no number. No setter checks or converts its value,
' so the meaning of each number or flag is left to the code that writes and reads it.
Option Strict On
Option Explicit On

Public Class Register

#Region "Declarations"

    ''' <summary>
    ''' Integer fields start at 0 until a setter runs, so a reader cannot tell an unset weight or
    ''' status from a real zero.
    ''' </summary>
    Private m_Akt_Gewicht_Waage1 As Integer
    Private m_Akt_Gewicht_Waage2 As Integer
    Private m_G_SPS_Status_Waage1 As Integer
    Private m_G_SPS_Status_Waage2 As Integer 'Siehe Datenbasis
    Private m_G_Antwort_DV_ZU_SPS_Waage1 As Integer 'Siehe Datenbasis
    Private m_G_Antwort_DV_ZU_SPS_Waage2 As Integer 'Siehe Datenbasis
    Private m_G_Status_Waage1 As Integer 'Siehe Datenbasis
    Private m_G_Status_Waage2 As Integer 'Siehe Datenbasis
    ''' <summary>
    ''' Boolean flags start False and keep whatever was last written; nothing in this class resets
    ''' them between weighings.
    ''' </summary>
    Private m_G_Merker_Oechsle_Start_Waage1 As Boolean

    Private m_G_Merker_Oechsle_Start_Waage2 As Boolean
    Private m_G_Oechsle_Erfassen_Anlage1 As Integer
    Private m_G_Oechsle_Erfassen_Anlage2 As Integer
    Private m_G_Status_Anlage_Waage1 As Integer 'Siehe Datenbasis
    Private m_G_Status_Anlage_Waage2 As Integer
    ''' <summary>
    ''' Waage_mini.SetScaleValues1 writes True at its start and False at its end, so this reads True
    ''' only while a scale display update is running; the explicit False equals the default.
    ''' </summary>
    Private m_G_WaegungsFormsAreBusy As Boolean = False
    Private m_G_Merker_Wiegung_Gedruckt As Boolean 'Flächenwiegung-Waagenwert wird übernommen und darf nur einmal gedruckt werden
    Private m_G_Merker_Nullstellen_Waage1 As Boolean 'Nullstellen abfragen
    Private m_G_Merker_Nullstellen_Waage2 As Boolean 'Nullstellen abfragen

    Private m_G_Import_Mengenbegrenzung As Boolean
    Private m_G_Import_Flächen_In_Lagen As Boolean

#End Region


    '**************************************************************************************
#Region "public"

    ''' <summary>
    ''' These four flags exist only for scale 1; this class has no Waage2 counterpart for any of
    ''' them.
    ''' </summary>
    Private m_G_TubeReady_Waage1 As Boolean
    Private m_G_StartFilling_Waage1 As Boolean
    Private m_G_Oechsle_Aktiv_Waage1 As Boolean
    Private m_G_Wanne_Leer_Waage1 As Boolean
    ''' <summary>
    ''' Has no scale or plant suffix and is a single value for the whole instance.
    ''' </summary>
    Private m_G_Pumpentrichter_Kein_Ziel As Boolean

    Public Property G_Pumpentrichter_Kein_Ziel As Boolean
        Get
            Return Me.m_G_Pumpentrichter_Kein_Ziel
        End Get
        Set(value As Boolean)
            Me.m_G_Pumpentrichter_Kein_Ziel = value
        End Set
    End Property

    Public Property G_Wanne_Leer_Waage1() As Boolean
        Get
            Return m_G_Wanne_Leer_Waage1
        End Get
        Set(ByVal value As Boolean)
            m_G_Wanne_Leer_Waage1 = value
        End Set
    End Property

    Public Property G_TubeReady_Waage1() As Boolean

        Get
            Return m_G_TubeReady_Waage1
        End Get
        Set(ByVal value As Boolean)
            m_G_TubeReady_Waage1 = value
        End Set
    End Property

    Public Property G_StartFilling_Waage1() As Boolean
        Get
            Return m_G_StartFilling_Waage1
        End Get
        Set(ByVal value As Boolean)
            m_G_StartFilling_Waage1 = value
        End Set
    End Property

    Public Property G_Oechsle_Aktiv_Waage1() As Boolean
        Get
            Return m_G_Oechsle_Aktiv_Waage1
        End Get
        Set(ByVal value As Boolean)
            m_G_Oechsle_Aktiv_Waage1 = value
        End Set
    End Property

    'One entry per register on project file

    Public Property Akt_Gewicht_Waage1() As Integer
        Get
            ' Weights are stored as Integer; with Option Strict On, a Double such as
            ' ScaleValues.Gewichtswert must be converted explicitly before it can be assigned
            ' here.
            Return (m_Akt_Gewicht_Waage1)
        End Get
        Set(ByVal Value As Integer)
            m_Akt_Gewicht_Waage1 = Value
        End Set
    End Property

    Public Property Akt_Gewicht_Waage2() As Integer
        Get
            Return (m_Akt_Gewicht_Waage2)
        End Get
        Set(ByVal Value As Integer)
            m_Akt_Gewicht_Waage2 = Value
        End Set
    End Property


    ''' <summary>
    ''' Status codes are stored exactly as given, with no range check, so any Integer is accepted
    ''' and interpretation is up to the callers.
    ''' </summary>
    Public Property G_SPS_Status_Waage1() As Integer
        Get
            Return (m_G_SPS_Status_Waage1)
        End Get
        Set(ByVal Value As Integer)
            'Siehe Datenbasis
            m_G_SPS_Status_Waage1 = Value
        End Set
    End Property

    Public Property G_SPS_Status_Waage2() As Integer
        Get
            Return (m_G_SPS_Status_Waage2)
        End Get
        Set(ByVal Value As Integer)
            m_G_SPS_Status_Waage2 = Value
        End Set
    End Property

    ''' <summary>
    ''' As with the other pairs, scale 1 and scale 2 keep fully separate values; writing one never
    ''' touches the other.
    ''' </summary>
    Public Property G_Antwort_DV_ZU_SPS_Waage1() As Integer
        Get
            Return (m_G_Antwort_DV_ZU_SPS_Waage1)
        End Get
        Set(ByVal Value As Integer)
            m_G_Antwort_DV_ZU_SPS_Waage1 = Value
        End Set
    End Property

    Public Property G_Antwort_DV_ZU_SPS_Waage2() As Integer
        Get
            Return (m_G_Antwort_DV_ZU_SPS_Waage2)
        End Get
        Set(ByVal Value As Integer)
            m_G_Antwort_DV_ZU_SPS_Waage2 = Value
        End Set
    End Property

    Public Property G_Status_Waage1() As Integer
        Get
            Return (m_G_Status_Waage1)
        End Get
        Set(ByVal Value As Integer)
            m_G_Status_Waage1 = Value
        End Set
    End Property

    Public Property G_Status_Waage2() As Integer
        Get
            Return (m_G_Status_Waage2)
        End Get
        Set(ByVal Value As Integer)
            m_G_Status_Waage2 = Value
        End Set
    End Property

    ''' <summary>
    ''' The flag is cleared only when some caller writes False; a True left over from an earlier
    ''' cycle stays visible.
    ''' </summary>
    Public Property G_Merker_Oechsle_Start_Waage1() As Boolean
        Get
            Return (m_G_Merker_Oechsle_Start_Waage1)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Merker_Oechsle_Start_Waage1 = Value
        End Set
    End Property

    Public Property G_Merker_Oechsle_Start_Waage2() As Boolean
        Get
            Return (m_G_Merker_Oechsle_Start_Waage2)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Merker_Oechsle_Start_Waage2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed Integer rather than Boolean, so it can hold more than two states; 0 is its start
    ''' value.
    ''' </summary>
    Public Property G_Oechsle_Erfassen_Anlage1() As Integer
        Get
            Return (m_G_Oechsle_Erfassen_Anlage1)
        End Get
        Set(ByVal Value As Integer)
            m_G_Oechsle_Erfassen_Anlage1 = Value
        End Set
    End Property

    Public Property G_Oechsle_Erfassen_Anlage2() As Integer
        Get
            Return (m_G_Oechsle_Erfassen_Anlage2)
        End Get
        Set(ByVal Value As Integer)
            m_G_Oechsle_Erfassen_Anlage2 = Value
        End Set
    End Property

    Public Property G_Status_Anlage_Waage1() As Integer
        Get
            Return (m_G_Status_Anlage_Waage1)
        End Get
        Set(ByVal Value As Integer)
            '   Siehe Datenbasis
            m_G_Status_Anlage_Waage1 = Value
        End Set
    End Property

    Public Property G_Status_Anlage_Waage2() As Integer
        Get
            Return (m_G_Status_Anlage_Waage2)
        End Get
        Set(ByVal Value As Integer)
            m_G_Status_Anlage_Waage2 = Value
        End Set
    End Property

    Public Property G_WaegungsFormsAreBusy() As Boolean
        Get
            Return (m_G_WaegungsFormsAreBusy)
        End Get
        Set(ByVal Value As Boolean)
            m_G_WaegungsFormsAreBusy = Value
        End Set
    End Property

    ''' <summary>
    ''' The print-once rule in the field comment rests on callers reading and setting this flag; the
    ''' setter itself accepts any value at any time.
    ''' </summary>
    Public Property G_Merker_Wiegung_Gedruckt() As Boolean
        Get
            Return (m_G_Merker_Wiegung_Gedruckt)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Merker_Wiegung_Gedruckt = Value
        End Set
    End Property
    ''' <summary>
    ''' Each scale has its own flag, so a request for scale 1 does not set the one for scale 2.
    ''' </summary>
    Public Property G_Merker_Nullstellen_Waage1() As Boolean
        Get
            Return (m_G_Merker_Nullstellen_Waage1)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Merker_Nullstellen_Waage1 = Value
        End Set
    End Property

    Public Property G_Merker_Nullstellen_Waage2() As Boolean
        Get
            Return (m_G_Merker_Nullstellen_Waage2)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Merker_Nullstellen_Waage2 = Value
        End Set
    End Property

    ''' <summary>
    ''' These two import options carry no scale number and apply to the instance as a whole.
    ''' </summary>
    Public Property G_Import_Mengenbegrenzung() As Boolean
        Get
            Return (m_G_Import_Mengenbegrenzung)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Import_Mengenbegrenzung = Value
        End Set
    End Property
    Public Property G_Import_Flächen_In_Lagen() As Boolean
        Get
            Return (m_G_Import_Flächen_In_Lagen)
        End Get
        Set(ByVal Value As Boolean)
            m_G_Import_Flächen_In_Lagen = Value
        End Set
    End Property
#End Region

End Class
