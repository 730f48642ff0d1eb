' Converts date-time values between System.DateTime, the eDateTime structure (Jahr, Monat, Tag,
' Stunden, Minuten, Sekunden) and two string layouts. One layout is a compact digit string read by
' position: year in characters 1–4, then two characters each for month, day, hour, minute and
' second. The other is "yyyy-MM-dd#HH:mm:ss". Every string parser treats "0" or an empty string as
' a missing value. GetTimeDiffFromDBDates goes back through System.DateTime, so it needs valid
' calendar fields.
Option Strict On
Option Explicit On 

Imports Winscale_Items
Public Class DateTime

    ''' <summary>
    ''' Fourteen zeros, so each positional CInt below yields 0 and gives an all-zero eDateTime.
    ''' </summary>
    Private Const DefaultDateString As String = "00000000000000"

    Public Function ConvertVBDateToDBFormat(ByVal iDate As System.DateTime) As Winscale_Items.eDateTime

        Dim tmpVar As New Winscale_Items.eDateTime
        tmpVar.Jahr = iDate.Year
        tmpVar.Monat = iDate.Month
        tmpVar.Tag = iDate.Day
        tmpVar.Stunden = iDate.Hour
        tmpVar.Minuten = iDate.Minute
        tmpVar.Sekunden = iDate.Second

        Return (tmpVar)

    End Function

    Public Function ConvertVBDateToDBString(ByVal iDate As System.DateTime) As String

        Dim tmpVar As New Winscale_Items.eDateTime
        tmpVar.Jahr = iDate.Year
        tmpVar.Monat = iDate.Month
        tmpVar.Tag = iDate.Day
        tmpVar.Stunden = iDate.Hour
        tmpVar.Minuten = iDate.Minute
        tmpVar.Sekunden = iDate.Second

        ConvertVBDateToDBString = CStr(tmpVar.DateTimeValue)

    End Function

    Public Function ConvertDBFormatToVBDate(ByVal Idate As Winscale_Items.eDateTime) As System.DateTime
        ' The DateTime constructor throws ArgumentOutOfRangeException for out-of-range fields, for
        ' example the all-zero eDateTime that ConvertDBStringToDBDate builds from "0".
        Return New System.DateTime(Idate.Jahr, Idate.Monat, Idate.Tag, Idate.Stunden, Idate.Minuten, Idate.Sekunden)

    End Function

    Public Function ConvertDBStringToVBDate(ByVal iDateString As String) As System.DateTime

        ' VB string equality treats Nothing as "", so Nothing also takes this path. An all-zero
        ' date has no System.DateTime, so the earliest one stands for it.
        If iDateString = "0" Or iDateString = "" Then
            Return System.DateTime.MinValue
        End If

        Dim tmpdatum As System.DateTime

        ' Mid is 1-based, and Val turns missing or non-numeric text into 0. So "20230715083005"
        ' gives 2023-07-15 08:30:05, and "20230715" gives midnight.
        tmpdatum = New System.DateTime(CInt(Val(Mid(iDateString, 1, 4))) _
                                       , CInt(Val(Mid(iDateString, 5, 2))) _
                                       , CInt(Val(Mid(iDateString, 7, 2))) _
                                       , CInt(Val(Mid(iDateString, 9, 2))) _
                                       , CInt(Val(Mid(iDateString, 11, 2))) _
                                       , CInt(Val(Mid(iDateString, 13, 2))))
        Return (tmpdatum)

    End Function

    Public Function ConvertDBStringToDBDate(ByVal idateString As String) As Winscale_Items.eDateTime

        If idateString = "0" Or idateString = "" Then
            idateString = DefaultDateString
        End If

        ConvertDBStringToDBDate = New eDateTime

        ' Plain CInt, unlike Val above, throws InvalidCastException on a short or non-numeric
        ' string.
        ConvertDBStringToDBDate.Jahr = CInt(Mid(idateString, 1, 4))
        ConvertDBStringToDBDate.Monat = CInt(Mid(idateString, 5, 2))

        ConvertDBStringToDBDate.Tag = CInt(Mid(idateString, 7, 2))
        ConvertDBStringToDBDate.Stunden = CInt(Mid(idateString, 9, 2))
        ConvertDBStringToDBDate.Minuten = CInt(Mid(idateString, 11, 2))
        ConvertDBStringToDBDate.Sekunden = CInt(Mid(idateString, 13, 2))

    End Function


    Public Function ConvertFormatedDBStringToDBDate(ByVal idateString As String) As Winscale_Items.eDateTime

        If idateString = "0" Or idateString = "" Then
            idateString = "0000-00-00" & "#" & "00:00:00"
        End If

        ConvertFormatedDBStringToDBDate = New eDateTime

        ' Nine characters or fewer is taken as a time only, so "08:30:05" becomes
        ' "0000-00-00#08:30:05".
        If idateString.Length <= 9 Then
            idateString = "0000-00-00" & "#" & idateString
        End If

        ' A length from 10 to 18 is taken as a date only, so "2023-07-15" becomes
        ' "2023-07-15#00:00:00".
        If idateString.Length >= 10 And idateString.Length <= 18 Then
            idateString = idateString & "#" & "00:00:00"
        End If

        ' Offsets 1, 6, 9, 12, 15 and 18 skip the dash, '#' and colon separators.
        ConvertFormatedDBStringToDBDate.Jahr = CInt(Mid(idateString, 1, 4))
        ConvertFormatedDBStringToDBDate.Monat = CInt(Mid(idateString, 6, 2))
        ConvertFormatedDBStringToDBDate.Tag = CInt(Mid(idateString, 9, 2))
        ConvertFormatedDBStringToDBDate.Stunden = CInt(Mid(idateString, 12, 2))
        ConvertFormatedDBStringToDBDate.Minuten = CInt(Mid(idateString, 15, 2))
        ConvertFormatedDBStringToDBDate.Sekunden = CInt(Mid(idateString, 18, 2))

    End Function

    Public Function GetTimeDiffFromDBDates(ByVal firstDate As Winscale_Items.eDateTime, ByVal secondDate As Winscale_Items.eDateTime) As String

        Dim diffTime As System.TimeSpan
        diffTime = ConvertDBFormatToVBDate(firstDate) - ConvertDBFormatToVBDate(secondDate)

        ' Whole days are dropped and fields are not zero-padded. A gap of 1 day 2:03:04 gives
        ' "2:3:4", and parts are negative when secondDate is later.
        Return diffTime.Hours & ":" & diffTime.Minutes & ":" & diffTime.Seconds
    End Function
End Class
