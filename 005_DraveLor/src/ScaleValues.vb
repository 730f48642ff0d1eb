' Parses one raw scale string into display text, a numeric weight and validity and stability
' flags, all fixed in the constructor and exposed read-only. Waage_mini builds one for each
' received string and colours its labels from Gueltig and Stillstand.
Imports System.Data.SqlClient
Imports crystaldecisions.crystalreports.engine


Public Class ScaleValues
    Private m_wert As String
    Private m_gueltig As Boolean
    Private m_stillstand As Boolean
    Private m_uhrzeit As String
    Private m_datum As String
    ''' <summary>
    ''' Stays 0.0 for error and negative readings, since only the valid branches assign it.
    ''' </summary>
    Private m_gewichtswert As Double = 0.0
    ''' <summary>
    ''' Remains Nothing except for stable readings, the only branch that sets it.
    ''' </summary>
    Private m_AlibiNr As String

    Public ReadOnly Property Gewichtswert() As Double
        Get
            Return (m_gewichtswert)
        End Get
    End Property
    Public ReadOnly Property Wert() As String
        Get
            Return (m_wert)
        End Get
    End Property
    Public ReadOnly Property Gueltig() As Boolean
        Get
            Return (m_gueltig)
        End Get
    End Property
    Public ReadOnly Property Stillstand() As Boolean
        Get
            Return (m_stillstand)
        End Get
    End Property
    Public ReadOnly Property Uhrzeit() As String
        Get
            Return (m_uhrzeit)
        End Get
    End Property
    Public ReadOnly Property Datum() As String
        Get
            Return (m_datum)
        End Get
    End Property
    Public ReadOnly Property AlibiNr() As String
        Get
            Return (m_AlibiNr)
        End Get
    End Property

    Public Sub New(ByVal ScaleString As String)
        ' Mid is 1-based and returns an empty string past the end, so even an empty input falls
        ' through to the valid, moving branch and yields Wert "~ kg" with weight 0.
        If Mid(ScaleString, 1, 3) = "Err" Then  'waagen nicht verbunden
            m_wert = "~ --------"
            m_gueltig = False
            m_stillstand = False
            m_datum = ""
            m_uhrzeit = ""
        ElseIf Mid(ScaleString, 1, 2) = "12" Then 'negatives Gewicht
            m_wert = "~ --------"
            m_gueltig = False
            m_stillstand = False
            m_datum = ""
            m_uhrzeit = ""
        Else
            m_gueltig = True
            ' A "0" at position 3 marks a stable reading. Only then are the date (positions 5-12),
            ' time (positions 13-17) and AlibiNr (positions 18-21) taken.
            If Mid(ScaleString, 3, 1) = "0" Then
                m_stillstand = True
                m_wert = " " + Trim(Mid(ScaleString, 23, 8)) + " kg" 'alibispeicher=0
                ' Val reads the leading number with "." as the decimal point and stops at the
                ' first other character; "  123.5" gives 123.5, and a field with no digits gives
                ' 0.
                m_gewichtswert = Val(Mid(ScaleString, 23, 8))
                m_datum = Mid(ScaleString, 5, 8)
                m_uhrzeit = Mid(ScaleString, 13, 5)
                m_AlibiNr = Mid(ScaleString, 18, 4)
            Else
                ' A leading "~" instead of a space marks a moving reading in the displayed text.
                m_wert = "~" + Trim(Mid(ScaleString, 23, 8)) + " kg"
                m_gewichtswert = Val(Mid(ScaleString, 23, 8))
                m_stillstand = False
                m_datum = ""
                m_uhrzeit = ""
            End If

        End If

    End Sub

End Class
