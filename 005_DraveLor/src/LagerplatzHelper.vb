''' <summary>
''' Carries a LagerNr and a Bezeichnung as two read-write properties over private fields, with no
''' checks; an unset instance reads as 0 and Nothing.
''' </summary>
Public Class LagerplatzHelper
    Private m_LagerNr As Integer
    Property LagerNr() As Integer
        Get
            Return Me.m_LagerNr
        End Get
        Set(ByVal Value As Integer)
            Me.m_LagerNr = Value
        End Set
    End Property

    '----------
    Private m_Bezeichnung As String
    Property Bezeichnung() As String
        Get
            Return Me.m_Bezeichnung
        End Get
        Set(ByVal Value As String)
            Me.m_Bezeichnung = Value
        End Set
    End Property
End Class
