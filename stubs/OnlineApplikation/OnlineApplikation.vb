' Stand-in for the scale terminal's COM server "Online.Applikation" (the weighing terminal's online
' interface, created by Waagenkopplung with CreateObject). Only the members the program calls.
' The weight on the scale is read from a plain text file holding one number in kg: the file named by
' the environment variable DRAVELOR_WAAGE, else "Waage.txt" beside the program (no file = empty
' scale, 0 kg). Readings come in the fixed-width layout that ScaleValues parses (1-based):
'   1-2 status ("00", "12" = negative weight), 3 "0" = standstill / "1" = moving, 4 "0",
'   5-12 date dd.MM.yy, 13-17 time HH:mm, 18-21 alibi number, 23-30 weight right-aligned, then "kg".
' "Err" means the scale cannot be read (not connected, or the file holds no number).

Imports System.Globalization
Imports System.IO

Namespace OnlineApplikation

    <System.Runtime.InteropServices.ProgId("Online.Applikation")>
    Public Class Applikation

        Private m_waagenNr As Integer = 1
        Private m_verbunden As Boolean = True
        Private m_nullpunkt As New Dictionary(Of Integer, Double)
        Private m_letzterWert As New Dictionary(Of Integer, Double)
        Private m_alibiNr As Integer = 0

        Public Shared ReadOnly Property Gewichtsdatei() As String
            Get
                Dim pfad As String = Environment.GetEnvironmentVariable("DRAVELOR_WAAGE")
                If String.IsNullOrEmpty(pfad) Then pfad = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Waage.txt")
                Return pfad
            End Get
        End Property

        ''' <summary>Selects the scale the next commands go to; returns the error code as text.</summary>
        Public Function [Select](ByVal waagenNr As Integer) As String
            m_waagenNr = waagenNr
            Return "0"
        End Function

        ''' <summary>"RM" reads the current weight, "SZ" sets the scale to zero.</summary>
        Public Function Execute(ByVal befehl As String) As String
            Select Case befehl
                Case "RM"
                    Return Lesen(False)
                Case "SZ"
                    Dim brutto As Double
                    If Not m_verbunden OrElse Not Rohgewicht(brutto) Then Return "3"
                    m_nullpunkt(m_waagenNr) = brutto
                    Return "0"
                Case Else
                    Return "1"
            End Select
        End Function

        ''' <summary>"RN" registers a weighing in the alibi memory; antwort gets the reading with its
        ''' alibi number. Returns the error code (0 = ok, 1 = bad command, 3 = no valid reading).</summary>
        Public Function Execute(ByVal befehl As String, ByVal waagenNr As Integer, ByVal timeout As Integer, ByRef antwort As String) As Integer
            If befehl <> "RN" Then Return 1
            m_waagenNr = waagenNr
            antwort = Lesen(True)
            If antwort.StartsWith("Err") OrElse antwort.StartsWith("12") Then Return 3
            Return 0
        End Function

        Public Sub Disconnect()
            m_verbunden = False
        End Sub

        Private Function Rohgewicht(ByRef brutto As Double) As Boolean
            Dim pfad As String = Gewichtsdatei
            If Not File.Exists(pfad) Then
                brutto = 0
                Return True
            End If
            Dim text As String
            Try
                text = File.ReadAllText(pfad).Trim()
            Catch ex As IOException
                Return False
            End Try
            If text = "" Then
                brutto = 0
                Return True
            End If
            Return Double.TryParse(text.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, brutto)
        End Function

        Private Function Lesen(ByVal registrieren As Boolean) As String
            Dim brutto As Double
            If Not m_verbunden OrElse Not Rohgewicht(brutto) Then Return "Err"
            Dim nullpunkt As Double = 0
            m_nullpunkt.TryGetValue(m_waagenNr, nullpunkt)
            Dim gewicht As Double = Math.Round(brutto - nullpunkt)
            ' A weight that changed since the last reading is still moving; a registration waits
            ' for nothing and is taken as standing.
            Dim letzter As Double
            Dim stillstand As Boolean = registrieren OrElse (m_letzterWert.TryGetValue(m_waagenNr, letzter) AndAlso letzter = gewicht)
            m_letzterWert(m_waagenNr) = gewicht
            Dim alibi As String = "0000"
            If registrieren Then
                m_alibiNr += 1
                alibi = (m_alibiNr Mod 10000).ToString("0000")
            End If
            Dim status As String = If(gewicht < 0, "12", "00")
            Return status & If(stillstand, "0", "1") & "0" & Now.ToString("dd.MM.yy", CultureInfo.InvariantCulture) &
                Now.ToString("HH:mm", CultureInfo.InvariantCulture) & alibi & " " &
                gewicht.ToString("0", CultureInfo.InvariantCulture).PadLeft(8) & "kg"
        End Function

    End Class

End Namespace
