''' <summary>
''' Carries a MaterialNr, a MaterialBezeichnung and an AVV_Nr as read-write properties over private
''' fields, with no validation or conversion. AVV_Nr is kept as a String, so leading zeros or
''' separators set on it come back unchanged. Unset fields read as 0 or Nothing.
''' </summary>
Public Class MaterialHelper

    Private m_MaterialNr As Integer
    Property MaterialNr() As Integer
        Get
            Return Me.m_MaterialNr
        End Get
        Set(ByVal Value As Integer)
            Me.m_MaterialNr = Value
        End Set
    End Property

    '*******************************************
    Private m_MaterialBezeichnung As String
    Property MaterialBezeichnung() As String
        Get
            Return Me.m_MaterialBezeichnung
        End Get
        Set(ByVal Value As String)
            Me.m_MaterialBezeichnung = Value
        End Set
    End Property

    '***************************
    Private m_AVV_Nr As String
    Property AVV_Nr() As String
        Get
            Return Me.m_AVV_Nr
        End Get
        Set(ByVal Value As String)
            Me.m_AVV_Nr = Value
        End Set
    End Property

End Class
