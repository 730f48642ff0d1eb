' Holds a date and time as six separate integer parts and builds a packed number and three text
' forms from them on demand. Each part setter recomputes the packed value, and reading
' DateTimeValue recomputes it again. Each formatted-string getter rebuilds its cached field just
' before returning it, so the cached fields never go stale. Packing replaces a zero year with the
' current year. A formatted string read before any setter or DateTimeValue read therefore still
' shows year 0.
Namespace Winscale_Items
Public Class eDateTime
    ''' <summary>
    ''' All parts start at zero. A zero year is treated as "use the current year" only when the
    ''' packed value is built.
    ''' </summary>
    Private m_sekunden As Integer = 0
    Private m_minuten As Integer = 0
    Private m_stunden As Integer = 0
    Private m_tag As Integer = 0
    Private m_monat As Integer = 0
    Private m_jahr As Integer = 0

    ''' <summary>
    ''' The packed form is digits in year, month, day, hour, minute, second order, two digits per
    ''' part after the year. Year 1234, month 3, day 5, 7 h 8 min 9 s gives 12340305070809.
    ''' </summary>
    Private m_DateTimevalue As Long = 0
    Private m_FormatedString As String = ""
    Private m_FormatedDateOnlyString As String = ""
    Private m_FormatedTimeOnlyString As String = ""

    ''' <summary>
    ''' The string is rebuilt from the current parts on every read, so it reflects any setter called
    ''' since the last read.
    ''' </summary>
    Public ReadOnly Property FormatedTimeOnlyString() As String
        Get
            SetFormatedTimeOnlyValue()
            Return (m_FormatedTimeOnlyString)
        End Get
    End Property

    Public ReadOnly Property FormatedDateString() As String
        Get
            SetFormatedDateValue()
            Return (m_FormatedString)
        End Get
    End Property

    Public ReadOnly Property FormatedDateOnlyString() As String
        Get
            SetFormatedDateOnlyValue()
            Return (m_FormatedDateOnlyString)
        End Get
    End Property

    ''' <summary>
    ''' Every part setter stores the raw value unchecked and then refreshes the packed value.
    ''' </summary>
    Public Property Sekunden() As Integer
        Get
            Return (m_sekunden)
        End Get
        Set(ByVal Value As Integer)
            m_sekunden = Value
            SetValueData()
        End Set
    End Property

    Public Property Minuten() As Integer
        Get
            Return (m_minuten)
        End Get
        Set(ByVal Value As Integer)
            m_minuten = Value
            SetValueData()
        End Set
    End Property

    Public Property Stunden() As Integer
        Get
            Return (m_stunden)
        End Get
        Set(ByVal Value As Integer)
            m_stunden = Value
            SetValueData()
        End Set
    End Property

    Public Property Tag() As Integer
        Get
            Return (m_tag)
        End Get
        Set(ByVal Value As Integer)
            m_tag = Value
            SetValueData()
        End Set
    End Property

    Public Property Monat() As Integer
        Get
            Return (m_monat)
        End Get
        Set(ByVal Value As Integer)
            m_monat = Value
            SetValueData()
        End Set
    End Property

    Public Property Jahr() As Integer
        Get
            Return (m_jahr)
        End Get
        Set(ByVal Value As Integer)
            m_jahr = Value
            SetValueData()
        End Set
    End Property

    Public ReadOnly Property DateTimeValue() As Long
        Get
            SetDateValue()
            Return (m_DateTimevalue)
        End Get
    End Property

    ''' <summary>
    ''' This is the single hook the setters call, so all of them share one recompute path.
    ''' </summary>
    Private Sub SetValueData()
        SetDateValue()
    End Sub

    Private Sub SetDateValue()
        Dim DateTimeString As String = ""
        ' This writes the field itself, so the substituted year persists and later appears in the
        ' formatted strings too.
        If (m_jahr = 0) Then m_jahr = CInt(Now.Year.ToString())

        DateTimeString = CStr(m_jahr)
        ' A leading zero is added only for values below 10. A part of 100 or more adds extra
        ' digits and shifts every later part in the packed number.
        If (m_monat >= 10) Then
            DateTimeString = m_jahr & m_monat
        Else
            DateTimeString = m_jahr & "0" & m_monat
        End If

        If (m_tag >= 10) Then
            DateTimeString &= m_tag
        Else
            DateTimeString += "0" & m_tag
        End If

        If (m_stunden >= 10) Then
            DateTimeString &= m_stunden
        Else
            DateTimeString += "0" & m_stunden
        End If

        If (m_minuten >= 10) Then
            DateTimeString &= m_minuten
        Else
            DateTimeString += "0" & m_minuten
        End If

        If (m_sekunden >= 10) Then
            DateTimeString &= m_sekunden
        Else
            DateTimeString += "0" & m_sekunden
        End If

        ' Val reads the concatenated digits as a number. A normal 14-digit result fits in a Long.
        m_DateTimevalue = CType(Val(DateTimeString), Long)

    End Sub

    ''' <summary>
    ''' The result has the shape year-MM-dd#HH:mm:ss, with '#' between date and time. The year is
    ''' used as stored, with no current-year substitution here.
    ''' </summary>
    Private Sub SetFormatedDateValue()
        Dim DateTimeString As String = ""
        DateTimeString = CStr(m_jahr)

        If (m_monat >= 10) Then
            DateTimeString = m_jahr & "-" & m_monat
        Else
            DateTimeString = m_jahr & "-0" & m_monat
        End If

        If (m_tag >= 10) Then
            DateTimeString += "-" & m_tag
        Else
            DateTimeString += "-0" & m_tag
        End If

        If (m_stunden >= 10) Then
            DateTimeString += "#" & m_stunden
        Else
            DateTimeString += "#0" & m_stunden
        End If

        If (m_minuten >= 10) Then
            DateTimeString += ":" & m_minuten
        Else
            DateTimeString += ":0" & m_minuten
        End If

        If (m_sekunden >= 10) Then
            DateTimeString += ":" & m_sekunden
        Else
            DateTimeString += ":0" & m_sekunden
        End If
        m_FormatedString = DateTimeString
    End Sub

    ''' <summary>
    ''' The result has the shape HH:mm:ss; hour 7, minute 8, second 9 gives "07:08:09".
    ''' </summary>
    Private Sub SetFormatedTimeOnlyValue()
        Dim DateTimeString As String = ""

        If (m_stunden >= 10) Then
            ' The integer hour is converted to its decimal text implicitly on assignment to the
            ' string.
            DateTimeString = m_stunden
        Else
            DateTimeString = "0" & m_stunden
        End If

        If (m_minuten >= 10) Then
            DateTimeString += ":" & m_minuten
        Else
            DateTimeString += ":0" & m_minuten
        End If

        If (m_sekunden >= 10) Then
            DateTimeString += ":" & m_sekunden
        Else
            DateTimeString += ":0" & m_sekunden
        End If
        m_FormatedTimeOnlyString = DateTimeString
    End Sub

    ''' <summary>
    ''' The result has the shape year-MM-dd, using the same padding rule as the full formatted
    ''' string.
    ''' </summary>
    Private Sub SetFormatedDateOnlyValue()
        Dim DateString As String = ""
        DateString = CStr(m_jahr)

        If (m_monat >= 10) Then
            DateString = m_jahr & "-" & m_monat
        Else
            DateString = m_jahr & "-0" & m_monat
        End If

        If (m_tag >= 10) Then
            DateString += "-" & m_tag
        Else
            DateString += "-0" & m_tag
        End If

        m_FormatedDateOnlyString = DateString
    End Sub

End Class
End Namespace
