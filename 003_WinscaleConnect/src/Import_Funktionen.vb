' Imports fixed-width, ISO-8859-1 text files into the Sorten, Lagen, T_Projekte, Mitglieder,
' T_Rebsorten_Mengenbegrenzung and T_Flächen_In_Lagen tables, and from the last two builds
' T_Sorten_Pro_Mitglied. Check_Import_Dateien scans the configured import folder, picks an
' importer by the first letter of each file name and deletes the file when that importer returns
' True. Every importer first empties its target table, then reads line by line: column 1 holds a
' record type, where 4 deletes the row with the line's key and any other value inserts or updates
' that row. All database, configuration and flag access goes through the Project given to the
' constructor. Its Register flags make Berechne_Mengen run once both the quantity-limit file and
' the area file have been imported, in either order.
Imports Winscale_Items


Public Class Import_Funktionen

    ''' <summary>
    ''' Project that supplies Database, Register and KonfigurationsDaten to every method; only the
    ''' constructor sets it, so each method needs it to be not Nothing.
    ''' </summary>
    Dim m_Project As Project = Nothing

    Public Sub New(ByVal iproject As Project)
        m_Project = iproject
    End Sub

    ''' <summary>
    ''' Imports records into Sorten, keyed by SortenNr. Returns True once the whole file was read;
    ''' on any error it shows the message and returns the Boolean default False, which
    ''' Check_Import_Dateien uses to keep the file.
    ''' </summary>
    Public Function Import_Rebsorten(ByVal dateiname As String) As Boolean
        Dim sRebe As System.IO.StreamReader = Nothing
        Try
            ' The table is emptied before the first line is read, so the lookup below can only
            ' find rows written earlier from this same file: a repeated number overwrites the
            ' earlier row, and a type 4 line removes a row added above it.
            m_Project.Database.ExecuteNonQuery("Delete from Sorten")
            Dim typ As Integer
            Dim name As String
            Dim pzid As Integer
            Dim rebenArray As ArrayList

            ' ISO-8859-1 maps each byte to one character, so the column positions below are also
            ' byte positions in the file.
            sRebe = New System.IO.StreamReader(dateiname, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim rebenEintrag As String = ""

            rebenArray = New ArrayList


            Do
                rebenEintrag = sRebe.ReadLine()
                ' ReadLine returns Nothing at the end of the file, and Len(Nothing) is 0, so that
                ' last pass is skipped before Loop Until ends the loop; so is any line of ten
                ' characters or fewer.
                If Len(rebenEintrag) > 10 Then

                    ' Layout: type in column 1, columns 2 to 5 unused, number in 6 to 9, name from
                    ' column 10 to the end, not trimmed. For "1    0042Riesling" typ is 1, pzid is
                    ' 42 and name is "Riesling"; Val gives 0 for a non-numeric field.
                    typ = Val(Left(rebenEintrag, 1))
                    pzid = Val(Mid(rebenEintrag, 6, 4))
                    name = Right(rebenEintrag, Len(rebenEintrag) - 9)

                    ' Only type 4 deletes; every other type, including 0 from a non-digit, inserts
                    ' or updates.
                    If typ = 4 Then
                        m_Project.Database.ExecuteNonQuery("Delete from Sorten where SortenNr=" & pzid)
                    Else

                        Dim tmp As New System.Data.DataSet
                        tmp = m_Project.Database.getdata("Sorten", "where SortenNr=" & pzid)

                        ' When no row has this number, an empty row is added so that Rows(0) below
                        ' always exists; when rows do exist, only the first one is updated.
                        If tmp.Tables(0).Rows.Count = 0 Then
                            tmp.Tables(0).Rows.Add()
                        End If

                        ' A new GUID is written on every pass, including when an existing row is
                        ' updated.
                        tmp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                        tmp.Tables(0).Rows(0)("SortenNr") = pzid
                        tmp.Tables(0).Rows(0)("Sortenname") = name
                        ' Columns that have no field in the file get fixed start values; EGNr
                        ' repeats the number from the file.
                        tmp.Tables(0).Rows(0)("Gesamtlieferung") = 0
                        tmp.Tables(0).Rows(0)("Weinart") = ""
                        tmp.Tables(0).Rows(0)("Anmerkung") = ""
                        tmp.Tables(0).Rows(0)("Ertragsfaktor") = 0
                        tmp.Tables(0).Rows(0)("EGNr") = pzid
                        tmp.Tables(0).Rows(0)("ErtragsfaktorSL") = 0
                        tmp.Tables(0).Rows(0)("MitAbbeermaschine") = 1
                        tmp.Tables(0).Rows(0)("MitDosage1") = 2
                        tmp.Tables(0).Rows(0)("MitDosage2") = 2
                        tmp.Tables(0).Rows(0)("MitLeseart") = 2
                        tmp.Tables(0).Rows(0)("SortenNr_Alt") = 0
                        m_Project.Database.writeData(tmp, "Sorten")
                    End If

                End If
            Loop Until rebenEintrag Is Nothing

            sRebe.Close()

            MsgBox("Die Sorten wurden erfolgreich importiert.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
            Return True
        Catch
            ' Any failure, such as an unreadable file or a database error, ends the import at that
            ' line. Rows written before it stay, and the function falls through and returns False.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        Finally
            ' Runs after both success and failure; on success the reader was already closed above,
            ' and this second Close has no further effect.
            If sRebe IsNot Nothing Then sRebe.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same flow as Import_Rebsorten for Lagen, keyed by LageNr, with a project number also taken
    ''' from each line.
    ''' </summary>
    Public Function Import_Lagen(ByVal dateiname As String) As Boolean
        Dim sLage As System.IO.StreamReader = Nothing
        Try
            m_Project.Database.ExecuteNonQuery("Delete from Lagen")
            Dim typ As Integer
            Dim name As String
            Dim pzid As Integer
            Dim projekt As String
            Dim lagenArray As ArrayList
            sLage = New System.IO.StreamReader(dateiname, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim lageEintrag As String = ""

            lagenArray = New ArrayList

            Do
                lageEintrag = sLage.ReadLine()
                If Len(lageEintrag) > 10 Then

                    ' Layout: type in column 1, project in 6 to 10, number in 11 to 14, name from
                    ' column 15 to the end. For "1    00012 007Südhang" projekt is "12", pzid is 7
                    ' and name is "Südhang".
                    typ = Val(Left(lageEintrag, 1))
                    ' projekt is a String, so the Double from Val is kept in its text form, which
                    ' drops leading zeros; that text goes into ProjektNr.
                    projekt = Val(Mid(lageEintrag, 6, 5))
                    pzid = Val(Mid(lageEintrag, 11, 4))
                    name = Right(lageEintrag, Len(lageEintrag) - 14)

                    If typ = 4 Then
                        m_Project.Database.ExecuteNonQuery("Delete from Lagen where LageNr=" & pzid)
                    Else

                        Dim tmp As New System.Data.DataSet
                        tmp = m_Project.Database.getdata("Lagen", "where LageNr=" & pzid)

                        If tmp.Tables(0).Rows.Count = 0 Then
                            tmp.Tables(0).Rows.Add()
                        End If

                        tmp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                        tmp.Tables(0).Rows(0)("LageNr") = pzid
                        tmp.Tables(0).Rows(0)("Lagename") = name
                        tmp.Tables(0).Rows(0)("Ort") = ""
                        tmp.Tables(0).Rows(0)("Anmerkung") = ""
                        tmp.Tables(0).Rows(0)("Gesamtlieferung") = 0
                        tmp.Tables(0).Rows(0)("Bodenklasse") = ""
                        tmp.Tables(0).Rows(0)("ProjektNr") = projekt
                        m_Project.Database.writeData(tmp, "Lagen")
                    End If

                End If
            Loop Until lageEintrag Is Nothing

            sLage.Close()

            MsgBox("Die Lagen wurden erfolgreich importiert.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
            Return True
        Catch

            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        Finally
            If sLage IsNot Nothing Then sLage.Close()
        End Try

    End Function
    ''' <summary>
    ''' Imports T_Projekte records keyed by ProjektNr, with the same clear-then-upsert flow as the
    ''' other importers.
    ''' </summary>
    Public Function Import_Projekte(ByVal dateiname As String) As Boolean
        Dim sRebe As System.IO.StreamReader = Nothing
        Try
            m_Project.Database.ExecuteNonQuery("Delete from T_Projekte")
            Dim typ As Integer
            Dim name As String
            Dim pzid As Integer
            Dim projekt As String
            Dim rebenArray As ArrayList
            sRebe = New System.IO.StreamReader(dateiname, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim rebenEintrag As String = ""

            Dim ZielProjekt As Integer
            Dim Mindestmostgewicht As Integer
            Dim maxErtrag As Double

            rebenArray = New ArrayList


            Do
                rebenEintrag = sRebe.ReadLine()
                If Len(rebenEintrag) > 10 Then

                    typ = Val(Left(rebenEintrag, 1))
                    ' The key in columns 6 to 10 goes through Val and is kept as text, so "00003"
                    ' becomes "3" in both the delete and the lookup filter.
                    projekt = Val(Mid(rebenEintrag, 6, 5))
                    ' Project layout: number 6 to 10, name 11 to 60, target project 61 to 65,
                    ' minimum must weight 66 to 68, maximum yield per hectare 69 to 73.
                    name = Trim(Mid(rebenEintrag, 11, 50))
                    ZielProjekt = Val(Mid(rebenEintrag, 61, 5))
                    Mindestmostgewicht = Val(Mid(rebenEintrag, 66, 3))
                    ' Val reads a decimal point, not a comma, whatever the culture: "012.5" gives
                    ' 12.5, while "012,5" stops at the comma and gives 12.
                    maxErtrag = Val(Mid(rebenEintrag, 69, 5))

                    If typ = 4 Then
                        m_Project.Database.ExecuteNonQuery("Delete from T_Projekte where ProjektNr=" & projekt)
                    Else

                        Dim tmp As New System.Data.DataSet
                        tmp = m_Project.Database.getdata("T_Projekte", "where ProjektNr=" & projekt)

                        If tmp.Tables(0).Rows.Count = 0 Then
                            tmp.Tables(0).Rows.Add()
                        End If

                        tmp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                        tmp.Tables(0).Rows(0)("ProjektNr") = projekt
                        tmp.Tables(0).Rows(0)("Bezeichnung") = Trim(name)
                        ' Berechne_Mengen later copies Bezeichnung, Mindestmostgewicht and
                        ' HektarMaxErtrag from here into each row it builds.
                        tmp.Tables(0).Rows(0)("ZielprojektNr") = ZielProjekt
                        tmp.Tables(0).Rows(0)("Mindestmostgewicht") = Mindestmostgewicht
                        tmp.Tables(0).Rows(0)("HektarMaxErtrag") = maxErtrag


                        m_Project.Database.writeData(tmp, "T_Projekte")
                    End If

                End If
            Loop Until rebenEintrag Is Nothing

            sRebe.Close()
            MsgBox("Die Projekte wurden erfolgreich importiert.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
            Return True
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        Finally
            If sRebe IsNot Nothing Then sRebe.Close()
        End Try
    End Function

    ''' <summary>
    ''' Imports records into Mitglieder keyed by KundenCode. Only the fields read below come from
    ''' the file; every other column is set to 0 or an empty string.
    ''' </summary>
    Public Function Import_Mitglieder(ByVal dateiname As String) As Boolean
        Dim sMitglied As System.IO.StreamReader = Nothing
        Try
            m_Project.Database.ExecuteNonQuery("Delete from Mitglieder")
            Dim typ As Integer
            Dim name As String
            Dim kundencode As Integer
            Dim matchcode As Integer
            Dim flaeche As Double
            Dim mitgliederArray As ArrayList

            Dim nachname As String
            Dim strasse As String
            Dim plz As String
            Dim ort As String
            Dim telefonnummmer As String
            Dim telefax As String
            Dim anmerkung As String
            Dim betriebsnummer As String
            Dim mobilNr As String

            sMitglied = New System.IO.StreamReader(dateiname, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim mitgliedEintrag As String = ""

            mitgliederArray = New ArrayList

            Do
                mitgliedEintrag = sMitglied.ReadLine()
                If Len(mitgliedEintrag) > 10 Then

                    ' Layout: KundenCode 6 to 11, Matchcode 12 to 15, Nachname 16 to 45, Straße 46
                    ' to 75, Postleitzahl 76 to 80, Ort 81 to 110, Fläche 111 to 119, then five
                    ' 50-character text fields starting at 120. Mid past the end of a short line
                    ' returns an empty string, so missing trailing fields become "" or 0.
                    typ = Val(Left(mitgliedEintrag, 1))
                    kundencode = Val(Mid(mitgliedEintrag, 6, 6))
                    matchcode = Val(Mid(mitgliedEintrag, 12, 4))
                    nachname = Trim(Mid(mitgliedEintrag, 16, 30))
                    strasse = Trim(Mid(mitgliedEintrag, 46, 30))
                    ' The postcode stays trimmed text rather than going through Val, so leading
                    ' zeros are kept.
                    plz = Trim(Mid(mitgliedEintrag, 76, 5))
                    ort = Trim(Mid(mitgliedEintrag, 81, 30))
                    flaeche = Val(Mid(mitgliedEintrag, 111, 9))
                    telefonnummmer = Trim(Mid(mitgliedEintrag, 120, 50))
                    telefax = Trim(Mid(mitgliedEintrag, 170, 50))
                    mobilNr = Trim(Mid(mitgliedEintrag, 220, 50))
                    anmerkung = Trim(Mid(mitgliedEintrag, 270, 50))
                    betriebsnummer = Trim(Mid(mitgliedEintrag, 320, 50))

                    If typ = 4 Then
                        m_Project.Database.ExecuteNonQuery("Delete from Mitglieder where KundenCode=" & kundencode)
                    Else

                        Dim tmp As New System.Data.DataSet
                        tmp = m_Project.Database.getdata("Mitglieder", "where KundenCode=" & kundencode)

                        If tmp.Tables(0).Rows.Count = 0 Then
                            tmp.Tables(0).Rows.Add()
                        End If

                        ' Eintragen eines neuen Mitglieds

                        tmp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                        tmp.Tables(0).Rows(0)("KundenCode") = kundencode
                        ' Columns with no field in the file get fixed empty values; the date
                        ' columns get an empty string, not a date.
                        tmp.Tables(0).Rows(0)("Anrede") = ""
                        tmp.Tables(0).Rows(0)("Nachname") = nachname
                        tmp.Tables(0).Rows(0)("Vorname") = ""
                        tmp.Tables(0).Rows(0)("Straße") = strasse
                        tmp.Tables(0).Rows(0)("Postleitzahl") = plz
                        tmp.Tables(0).Rows(0)("Ort") = ort
                        tmp.Tables(0).Rows(0)("Telefonnummer") = telefonnummmer
                        tmp.Tables(0).Rows(0)("Telefax") = telefax
                        tmp.Tables(0).Rows(0)("Anmerkung") = anmerkung
                        tmp.Tables(0).Rows(0)("Gesamtgewicht") = 0
                        tmp.Tables(0).Rows(0)("Betriebsnummer") = betriebsnummer
                        tmp.Tables(0).Rows(0)("Beitrittsdatum") = ""
                        tmp.Tables(0).Rows(0)("Antragsnummer") = 0
                        tmp.Tables(0).Rows(0)("Lieferzähler") = 0
                        tmp.Tables(0).Rows(0)("Antragsteller") = 0
                        tmp.Tables(0).Rows(0)("SollmengeNL") = 0
                        tmp.Tables(0).Rows(0)("IstmengeNL") = 0
                        tmp.Tables(0).Rows(0)("SollmengeSL") = 0
                        tmp.Tables(0).Rows(0)("IstmengeSL") = 0
                        tmp.Tables(0).Rows(0)("Tagesgewicht") = 0
                        tmp.Tables(0).Rows(0)("Mitglied") = 0
                        tmp.Tables(0).Rows(0)("Status") = 0
                        tmp.Tables(0).Rows(0)("Statusmeldung") = ""
                        tmp.Tables(0).Rows(0)("Geburtsdatum") = ""
                        tmp.Tables(0).Rows(0)("Bankkonto") = ""
                        tmp.Tables(0).Rows(0)("Bankleitzahl") = ""
                        tmp.Tables(0).Rows(0)("Steuernummer") = ""
                        tmp.Tables(0).Rows(0)("VorgangNr") = 0
                        tmp.Tables(0).Rows(0)("VorgangText") = ""
                        tmp.Tables(0).Rows(0)("VorgangDatum") = ""
                        tmp.Tables(0).Rows(0)("Matchcode") = matchcode
                        tmp.Tables(0).Rows(0)("Fläche") = flaeche
                        tmp.Tables(0).Rows(0)("MobilNr") = mobilNr
                        m_Project.Database.writeData(tmp, "Mitglieder")
                    End If

                End If
            Loop Until mitgliedEintrag Is Nothing

            sMitglied.Close()

            MsgBox("Die Mitglieder wurden erfolgreich importiert.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis")
            Return True
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        Finally
            If sMitglied IsNot Nothing Then sMitglied.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports T_Rebsorten_Mengenbegrenzung rows keyed by MitgliedsNr, ProjektNr and SortenNr
    ''' together. It shows no success message, and it may start Berechne_Mengen once the file has
    ''' been read.
    ''' </summary>
    Public Function Import_Mengenbegrenzung(ByVal dateiname As String) As Boolean
        Dim sMengenbegrenzung As System.IO.StreamReader = Nothing
        Try
            m_Project.Database.ExecuteNonQuery("Delete from T_Rebsorten_Mengenbegrenzung")
            Dim typ As Integer
            Dim mengenbegrenzungArray As ArrayList
            Dim projektnummer As Integer
            Dim MitgliedsNr As Integer
            Dim SortenNr As Integer
            Dim Flaeche As Double
            Dim Sollmenge As Double
            Dim Istmenge As Double
            Dim Kelterstation As Integer
            Dim MaxAnlieferung As Double
            Dim MaxMaxAnlieferung As Double

            sMengenbegrenzung = New System.IO.StreamReader(dateiname, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim MengenbegrenzungEintrag As String = ""

            mengenbegrenzungArray = New ArrayList

            Do
                MengenbegrenzungEintrag = sMengenbegrenzung.ReadLine()
                If Len(MengenbegrenzungEintrag) > 10 Then

                    typ = Val(Left(MengenbegrenzungEintrag, 1))
                    ' Layout: member 6 to 11, project 12 to 16, variety 17 to 20, then
                    ' nine-character numbers for Fläche at 21, Sollmenge at 30 and Istmenge at 39.
                    ' Columns 48 to 50 are not read. Kelterstation is 51 to 53, MaxAnlieferung 54
                    ' to 62 and MaxMaxAnlieferung 63 to 71.
                    MitgliedsNr = Val(Mid(MengenbegrenzungEintrag, 6, 6))
                    projektnummer = Val(Mid(MengenbegrenzungEintrag, 12, 5))
                    SortenNr = Val(Mid(MengenbegrenzungEintrag, 17, 4))

                    Flaeche = Val(Mid(MengenbegrenzungEintrag, 21, 9))
                    Sollmenge = Val(Mid(MengenbegrenzungEintrag, 30, 9))
                    Istmenge = Val(Mid(MengenbegrenzungEintrag, 39, 9))
                    Kelterstation = Val(Mid(MengenbegrenzungEintrag, 51, 3))
                    MaxAnlieferung = Val(Mid(MengenbegrenzungEintrag, 54, 9))
                    MaxMaxAnlieferung = Val(Mid(MengenbegrenzungEintrag, 63, 9))

                    If typ = 4 Then
                        m_Project.Database.ExecuteNonQuery("Delete from T_Rebsorten_Mengenbegrenzung where MitgliedsNr=" & MitgliedsNr & " and ProjektNr=" & projektnummer & " and SortenNr=" & SortenNr)
                    Else
                        Dim tmp As New System.Data.DataSet
                        ' The three numbers are joined into one filter, so a row matches only when
                        ' all three agree.
                        tmp = m_Project.Database.getdata("T_Rebsorten_Mengenbegrenzung", "where MitgliedsNr=" & MitgliedsNr & " and ProjektNr=" & projektnummer & " and SortenNr=" & SortenNr)


                        If tmp.Tables(0).Rows.Count = 0 Then
                            tmp.Tables(0).Rows.Add()
                        End If

                        tmp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                        tmp.Tables(0).Rows(0)("MitgliedsNr") = MitgliedsNr
                        tmp.Tables(0).Rows(0)("ProjektNr") = projektnummer
                        tmp.Tables(0).Rows(0)("SortenNr") = SortenNr
                        tmp.Tables(0).Rows(0)("Fläche") = Flaeche
                        tmp.Tables(0).Rows(0)("Sollmenge") = Sollmenge
                        tmp.Tables(0).Rows(0)("Istmenge") = Istmenge
                        tmp.Tables(0).Rows(0)("Kelterstation") = Kelterstation
                        tmp.Tables(0).Rows(0)("MaxAnlieferung") = MaxAnlieferung
                        tmp.Tables(0).Rows(0)("MaxMaxAnlieferung") = MaxMaxAnlieferung
                        m_Project.Database.writeData(tmp, "T_Rebsorten_Mengenbegrenzung")
                    End If

                End If
            Loop Until MengenbegrenzungEintrag Is Nothing

            sMengenbegrenzung.Close()
            ' The flag records that this file was imported. If the T_Flächen_In_Lagen import has
            ' set its flag too, the per-member table is rebuilt now. Neither flag is set back to
            ' False here, so after both have run once, each later import of either file rebuilds
            ' it again.
            m_Project.Register.G_Import_Mengenbegrenzung = True
            If m_Project.Register.G_Import_Flächen_In_Lagen = True Then Berechne_Mengen()
            Return True
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        Finally
            If sMengenbegrenzung IsNot Nothing Then sMengenbegrenzung.Close()
        End Try
    End Function
    ''' <summary>
    ''' Imports T_Flächen_In_Lagen rows keyed by member, project, variety and Lage number. Each row
    ''' also stores the matching names copied from Mitglieder, T_Projekte, Sorten and Lagen.
    ''' </summary>
    Public Function Import_Flächen_In_Lagen(ByVal dateiname As String) As Boolean


        Dim typ As Integer
        Dim flaechenArray As ArrayList
        Dim projektnummer As Integer
        Dim MitgliedsNr As Integer
        Dim SortenNr As Integer
        Dim LagenNr As Integer

        Dim temp As New System.Data.DataSet
        Dim temp2 As New System.Data.DataSet
        Dim temp3 As New System.Data.DataSet
        Dim temp4 As New System.Data.DataSet

        Dim sFlaechen As System.IO.StreamReader = Nothing
        Try
            m_Project.Database.ExecuteNonQuery("Delete from T_Flächen_In_Lagen")
            sFlaechen = New System.IO.StreamReader(dateiname, System.Text.Encoding.GetEncoding("ISO-8859-1"))
            Dim FlaechenEintrag As String = ""

            flaechenArray = New ArrayList

            Do
                FlaechenEintrag = sFlaechen.ReadLine()
                If Len(FlaechenEintrag) > 10 Then

                    typ = Val(Left(FlaechenEintrag, 1))
                    ' Layout: member 6 to 11, project 12 to 16, variety 17 to 20, Lage 21 to 24;
                    ' anything after column 24 is ignored.
                    MitgliedsNr = Val(Mid(FlaechenEintrag, 6, 6))
                    projektnummer = Val(Mid(FlaechenEintrag, 12, 5))
                    SortenNr = Val(Mid(FlaechenEintrag, 17, 4))
                    LagenNr = Val(Mid(FlaechenEintrag, 21, 4))

                    If typ = 4 Then
                        m_Project.Database.ExecuteNonQuery("Delete from T_Flächen_In_Lagen where MitgliedsNr=" & MitgliedsNr & " and ProjektNr=" & projektnummer & " and SortenNr=" & SortenNr & " and LageNr=" & LagenNr)

                    Else
                        Dim tmp As New System.Data.DataSet
                        tmp = m_Project.Database.getdata("T_Flächen_In_Lagen", "where MitgliedsNr=" & MitgliedsNr & " and ProjektNr=" & projektnummer & " and SortenNr=" & SortenNr & " and LageNr=" & LagenNr)


                        If tmp.Tables(0).Rows.Count = 0 Then
                            tmp.Tables(0).Rows.Add()
                        End If

                        tmp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                        tmp.Tables(0).Rows(0)("MitgliedsNr") = MitgliedsNr
                        ' Names are looked up at import time, so they are filled only if the other
                        ' tables already hold the matching rows; a missing match writes an empty
                        ' string. Later re-imports of those tables do not change the names stored
                        ' here.
                        temp = m_Project.Database.getdata("Mitglieder", "where KundenCode=" & MitgliedsNr)
                        If temp.Tables(0).Rows.Count > 0 Then
                            tmp.Tables(0).Rows(0)("Mitgliedsname") = temp.Tables(0).Rows(0)("Nachname")
                        Else
                            tmp.Tables(0).Rows(0)("Mitgliedsname") = ""
                        End If
                        temp = Nothing

                        tmp.Tables(0).Rows(0)("ProjektNr") = projektnummer
                        temp2 = m_Project.Database.getdata("T_Projekte", "where ProjektNr=" & projektnummer)
                        If temp2.Tables(0).Rows.Count > 0 Then
                            tmp.Tables(0).Rows(0)("Projektname") = temp2.Tables(0).Rows(0)("Bezeichnung")
                        Else
                            tmp.Tables(0).Rows(0)("Projektname") = ""
                        End If
                        temp2 = Nothing

                        tmp.Tables(0).Rows(0)("SortenNr") = SortenNr
                        temp3 = m_Project.Database.getdata("Sorten", "where SortenNr=" & SortenNr)
                        If temp3.Tables(0).Rows.Count > 0 Then
                            tmp.Tables(0).Rows(0)("Sortenname") = temp3.Tables(0).Rows(0)("Sortenname")
                        Else
                            tmp.Tables(0).Rows(0)("Sortenname") = ""
                        End If
                        temp3 = Nothing

                        tmp.Tables(0).Rows(0)("LageNr") = LagenNr
                        temp4 = m_Project.Database.getdata("Lagen", "where LageNr=" & LagenNr)
                        If temp4.Tables(0).Rows.Count > 0 Then
                            tmp.Tables(0).Rows(0)("Lage") = temp4.Tables(0).Rows(0)("Lagename")
                        Else
                            tmp.Tables(0).Rows(0)("Lage") = ""
                        End If
                        temp4 = Nothing

                        m_Project.Database.writeData(tmp, "T_Flächen_In_Lagen")
                    End If

                End If
            Loop Until FlaechenEintrag Is Nothing

            sFlaechen.Close()

            ' Mirrors the flag logic in Import_Mengenbegrenzung: whichever of the two imports
            ' finishes second starts Berechne_Mengen.
            m_Project.Register.G_Import_Flächen_In_Lagen = True
            If m_Project.Register.G_Import_Mengenbegrenzung = True Then Berechne_Mengen()
            Return True

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        Finally
            If sFlaechen IsNot Nothing Then sFlaechen.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reloads the configuration on each call and scans ImportPfad. Every entry whose name ends
    ''' with the three characters in KA is imported, and its first letter (M, R, L, P, B or F)
    ''' selects the importer.
    ''' </summary>
    Public Sub Check_Import_Dateien()
        m_Project.KonfigurationsDaten.LoadData()
        Dim path As String
        path = m_Project.KonfigurationsDaten.ImportPfad
        Dim directory As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(path)

        Dim theFileInfos() As System.IO.FileSystemInfo = directory.GetFileSystemInfos()
        ' Entries are handled in the order GetFileSystemInfos returns them, not by prefix. An F
        ' file can therefore be imported before the M, P, R or L files its names are looked up
        ' from.
        For Each aFileInfo As System.IO.FileSystemInfo In theFileInfos
            If Right(aFileInfo.Name, 3) = m_Project.KonfigurationsDaten.KA Then
                If Left(aFileInfo.Name, 1) = "M" Then
                    ' The wait cursor is set and DoEvents lets the window repaint before the
                    ' import blocks this thread.
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    System.Windows.Forms.Application.DoEvents()
                    ' Path and name are joined without a separator, so ImportPfad has to end with
                    ' one.
                    ' Each import catches and shows its own errors and returns True only when it
                    ' ran through; only then is the file deleted, so a failed one can be imported again.
                    If Import_Mitglieder(path & aFileInfo.Name) Then aFileInfo.Delete()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If
                If Left(aFileInfo.Name, 1) = "R" Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    System.Windows.Forms.Application.DoEvents()
                    If Import_Rebsorten(path & aFileInfo.Name) Then aFileInfo.Delete()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If
                If Left(aFileInfo.Name, 1) = "L" Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    System.Windows.Forms.Application.DoEvents()
                    If Import_Lagen(path & aFileInfo.Name) Then aFileInfo.Delete()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If
                If Left(aFileInfo.Name, 1) = "P" Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    System.Windows.Forms.Application.DoEvents()
                    If Import_Projekte(path & aFileInfo.Name) Then aFileInfo.Delete()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If
                If Left(aFileInfo.Name, 1) = "B" Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    System.Windows.Forms.Application.DoEvents()
                    If Import_Mengenbegrenzung(path & aFileInfo.Name) Then aFileInfo.Delete()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If
                If Left(aFileInfo.Name, 1) = "F" Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    System.Windows.Forms.Application.DoEvents()
                    If Import_Flächen_In_Lagen(path & aFileInfo.Name) Then aFileInfo.Delete()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                End If

            End If
        Next


    End Sub

    ''' <summary>
    ''' Rebuilds T_Sorten_Pro_Mitglied from scratch with one row per T_Flächen_In_Lagen row. Each
    ''' row holds names and project values looked up by number, plus the quantities from
    ''' T_Rebsorten_Mengenbegrenzung for the same member, project and variety.
    ''' </summary>
    Public Sub Berechne_Mengen()
        Dim temp As New System.Data.DataSet
        Dim temp2 As New System.Data.DataSet
        Dim temp3 As New System.Data.DataSet
        Dim temp4 As New System.Data.DataSet
        Dim temp5 As New System.Data.DataSet
        Dim temp6 As New System.Data.DataSet
        Dim tempset As New System.Data.DataSet

        Try
            m_Project.Database.ExecuteNonQuery("Delete from T_Sorten_Pro_Mitglied")

            ' All source rows are read up front. A member with the same project and variety in two
            ' Lagen gets two output rows carrying the same quantities.
            tempset = m_Project.Database.GetDatasetBySQLString("Select * from T_Flächen_In_Lagen")

            Dim i As Integer

            For i = 0 To tempset.Tables(0).Rows.Count - 1
                ' In die Datenbank zurückschreiben 
                temp = m_Project.Database.getdata("T_Sorten_Pro_Mitglied", "where MitgliedNr=999999999")
                ' The filter on 999999999 is expected to match no row, so getdata returns an empty
                ' table with the right columns, and the row added here is Rows(0).
                temp.Tables(0).Rows.Add()
                temp.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
                ' Nummer is a running count: 1 for the first source row, 2 for the second, and so
                ' on.
                temp.Tables(0).Rows(0)("Nummer") = i + 1

                ' Mitgliedsnummer
                temp.Tables(0).Rows(0)("MitgliedNr") = tempset.Tables(0).Rows(i)("MitgliedsNr")
                temp2 = m_Project.Database.getdata("Mitglieder", "where KundenCode=" & tempset.Tables(0).Rows(i)("MitgliedsNr"))
                If temp2.Tables(0).Rows.Count > 0 Then
                    temp.Tables(0).Rows(0)("MitgliedName") = temp2.Tables(0).Rows(0)("Nachname")
                Else
                    temp.Tables(0).Rows(0)("MitgliedName") = ""
                End If
                temp2 = Nothing
                ' Sortenanteile 
                temp.Tables(0).Rows(0)("SortenNr") = tempset.Tables(0).Rows(i)("SortenNr")

                temp3 = m_Project.Database.getdata("Sorten", "where SortenNr=" & tempset.Tables(0).Rows(i)("SortenNr"))
                If temp3.Tables(0).Rows.Count > 0 Then
                    temp.Tables(0).Rows(0)("SortenName") = temp3.Tables(0).Rows(0)("Sortenname")
                Else
                    temp.Tables(0).Rows(0)("SortenName") = ""
                End If
                temp3 = Nothing

                ' The SL columns and the overall totals start at 0; only the NL columns are
                ' derived below.
                temp.Tables(0).Rows(0)("HöchstmengeSL") = 0
                temp.Tables(0).Rows(0)("IstmengeSL") = 0
                temp.Tables(0).Rows(0)("RestmengeSL") = 0
                temp.Tables(0).Rows(0)("ÜbermengeSL") = 0
                temp.Tables(0).Rows(0)("Gesamtmenge") = 0
                temp.Tables(0).Rows(0)("Istmenge") = 0
                temp.Tables(0).Rows(0)("Restmenge") = 0
                temp.Tables(0).Rows(0)("Übermenge") = 0
                ' Projektbezeichnung und Ertrag
                temp.Tables(0).Rows(0)("ProjektNr") = tempset.Tables(0).Rows(i)("ProjektNr")
                temp4 = m_Project.Database.getdata("T_Projekte", "where ProjektNr=" & tempset.Tables(0).Rows(i)("ProjektNr"))
                If temp4.Tables(0).Rows.Count > 0 Then

                    temp.Tables(0).Rows(0)("Projektbezeichnung") = temp4.Tables(0).Rows(0)("Bezeichnung")
                    temp.Tables(0).Rows(0)("Mindestmostgewicht") = temp4.Tables(0).Rows(0)("Mindestmostgewicht")
                    temp.Tables(0).Rows(0)("HektarMaxErtrag") = temp4.Tables(0).Rows(0)("HektarMaxErtrag")
                Else
                    ' If there is no project row, the description and both limits are set to 0.
                    temp.Tables(0).Rows(0)("Projektbezeichnung") = 0
                    temp.Tables(0).Rows(0)("Mindestmostgewicht") = 0
                    temp.Tables(0).Rows(0)("HektarMaxErtrag") = 0
                End If
                temp4 = Nothing

                ' Mengenangaben Nearlese
                temp5 = m_Project.Database.getdata("T_Rebsorten_Mengenbegrenzung", "where MitgliedsNr=" & tempset.Tables(0).Rows(i)("MitgliedsNr") & " and ProjektNr=" & tempset.Tables(0).Rows(i)("ProjektNr") & " and SortenNr=" & tempset.Tables(0).Rows(i)("SortenNr"))
                ' Quantities come from the limit row with the same member, project and variety;
                ' only the first match is used.
                If temp5.Tables(0).Rows.Count > 0 Then
                    temp.Tables(0).Rows(0)("Gesamtfläche") = temp5.Tables(0).Rows(0)("Fläche")
                    temp.Tables(0).Rows(0)("HöchstmengeNL") = temp5.Tables(0).Rows(0)("Sollmenge")
                    temp.Tables(0).Rows(0)("IstmengeNL") = temp5.Tables(0).Rows(0)("Istmenge")
                    ' The remainder is Sollmenge minus Istmenge, split into two non-negative
                    ' columns. With Soll 1000 and Ist 700, RestmengeNL is 300 and ÜbermengeNL is
                    ' 0. With Ist 1200 the difference is -200, which gives RestmengeNL 0 and
                    ' ÜbermengeNL 200.
                    Dim restmenge As Double = temp5.Tables(0).Rows(0)("Sollmenge") - temp5.Tables(0).Rows(0)("Istmenge")
                    If restmenge < 0 Then
                        temp.Tables(0).Rows(0)("RestmengeNL") = 0
                        temp.Tables(0).Rows(0)("ÜbermengeNL") = Math.Abs(restmenge)
                    Else
                        temp.Tables(0).Rows(0)("RestmengeNL") = restmenge
                        temp.Tables(0).Rows(0)("ÜbermengeNL") = 0
                    End If

                    temp.Tables(0).Rows(0)("Kelterstation") = temp5.Tables(0).Rows(0)("Kelterstation")
                    temp.Tables(0).Rows(0)("MaxAnlieferung") = temp5.Tables(0).Rows(0)("MaxAnlieferung")
                    temp.Tables(0).Rows(0)("MaxMaxAnlieferung") = temp5.Tables(0).Rows(0)("MaxMaxAnlieferung")
                Else
                    ' Without a limit row, every quantity column and Kelterstation is 0.
                    temp.Tables(0).Rows(0)("Gesamtfläche") = 0
                    temp.Tables(0).Rows(0)("HöchstmengeNL") = 0
                    temp.Tables(0).Rows(0)("IstmengeNL") = 0
                    temp.Tables(0).Rows(0)("RestmengeNL") = 0
                    temp.Tables(0).Rows(0)("ÜbermengeNL") = 0
                    temp.Tables(0).Rows(0)("Kelterstation") = 0
                    temp.Tables(0).Rows(0)("MaxAnlieferung") = 0
                    temp.Tables(0).Rows(0)("MaxMaxAnlieferung") = 0
                End If
                temp5 = Nothing
                ' Lage
                temp.Tables(0).Rows(0)("LagenNr") = tempset.Tables(0).Rows(i)("LageNr")
                temp6 = m_Project.Database.getdata("Lagen", "where LageNr=" & tempset.Tables(0).Rows(i)("LageNr"))
                ' Lagename is set only when the Lage exists; otherwise the new row keeps the
                ' column's default.
                If temp6.Tables(0).Rows.Count > 0 Then
                    temp.Tables(0).Rows(0)("Lagename") = temp6.Tables(0).Rows(0)("Lagename")
                End If
                temp6 = Nothing
                ' writeData is called once for each source row.
                m_Project.Database.writeData(temp, "T_Sorten_Pro_Mitglied")
            Next ' Tabellendurchlauf

        Catch
            ' An error stops the loop. Rows written so far remain in the already emptied table, so
            ' it is left partly filled. The calling importers still return True, because the error
            ' is handled here.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler beim Import")
        End Try
    End Sub
End Class
