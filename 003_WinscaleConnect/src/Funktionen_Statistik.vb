' Rebuilds per-product weighing totals from a table of deliveries, and replaces all customers and
' cards with the contents of a semicolon-separated text file. Both paths go through the database
' object of the project given to the constructor. The statistics run first zeroes every product's
' counters and then adds up the delivery rows one by one. The import fills the staging table
' T_ImportFremddaten from the file. A second pass then creates customers and cards from the staged
' rows.
Option Explicit On

Imports Winscale_Items
Imports Winscale_Report


Public Class Funktionen_Statistik

    ''' <summary>
    ''' Set once in the constructor and used by every database call in both public methods, so New
    ''' must receive a non-null project.
    ''' </summary>
    Dim m_Project As Project = Nothing

    Public Sub New(ByVal iproject As Project)
        MyBase.New()
        m_Project = iproject

    End Sub

    Public Function Berechne_Statistik_Sorten(ByVal dsSorten As DataTable) As Long
        Dim dsTemp As New DataSet

        ' The five counters are reset for all products before the loop, so the totals come only
        ' from the rows in dsSorten. If the loop stops early, products not yet reached stay at
        ' zero.
        m_Project.Database.ExecuteNonQuery("Update T_Produkt set Anzahl_Eingang = 0 ")
        m_Project.Database.ExecuteNonQuery("Update T_Produkt set Anzahl_Ausgang = 0 ")
        m_Project.Database.ExecuteNonQuery("Update T_Produkt set Summe_Eingang = 0 ")
        m_Project.Database.ExecuteNonQuery("Update T_Produkt set Summe_Ausgang = 0 ")
        m_Project.Database.ExecuteNonQuery("Update T_Produkt set Bestand = 0 ")


        Try

            For i As Integer = 0 To dsSorten.Rows.Count - 1
                ' The product is read fresh from the database for each delivery row, so earlier
                ' writes for the same product are included in the next addition.
                dsTemp = m_Project.Database.getdata("T_Produkt", "where ProduktNr=" & GanzzahlLiteral(dsSorten.Rows(i).Item("Produktnummer")))

                ' Rows whose product number has no match in T_Produkt are skipped silently, as are
                ' rows whose Lieferart is neither of the two values tested.
                If dsTemp.Tables(0).Rows.Count > 0 Then
                    If dsSorten.Rows(i).Item("Lieferart") = "Wareneingang" Then
                        dsTemp.Tables(0).Rows(0).Item("Anzahl_Eingang") = dsTemp.Tables(0).Rows(0).Item("Anzahl_Eingang") + 1
                        dsTemp.Tables(0).Rows(0).Item("Summe_Eingang") = dsTemp.Tables(0).Rows(0).Item("Summe_Eingang") + dsSorten.Rows(i).Item("Nettogewicht")
                        ' Bestand is recomputed as incoming minus outgoing weight after each row.
                        ' Example: an incoming 500 gives Summe_Eingang 500 and Bestand 500. A
                        ' later outgoing 200 then gives Bestand 300.
                        dsTemp.Tables(0).Rows(0).Item("Bestand") = dsTemp.Tables(0).Rows(0).Item("Summe_Eingang") - dsTemp.Tables(0).Rows(0).Item("Summe_Ausgang")
                        m_Project.Database.writeData(dsTemp, "T_Produkt")
                    End If
                    If dsSorten.Rows(i).Item("Lieferart") = "Warenausgang" Then
                        dsTemp.Tables(0).Rows(0).Item("Anzahl_Ausgang") = dsTemp.Tables(0).Rows(0).Item("Anzahl_Ausgang") + 1
                        dsTemp.Tables(0).Rows(0).Item("Summe_Ausgang") = dsTemp.Tables(0).Rows(0).Item("Summe_Ausgang") + dsSorten.Rows(i).Item("Nettogewicht")
                        dsTemp.Tables(0).Rows(0).Item("Bestand") = dsTemp.Tables(0).Rows(0).Item("Summe_Eingang") - dsTemp.Tables(0).Rows(0).Item("Summe_Ausgang")
                        m_Project.Database.writeData(dsTemp, "T_Produkt")
                    End If
                End If
                dsTemp = Nothing
            Next

        Catch
            ' One failing row ends the whole loop. Products written before the failure keep their
            ' new totals, and the rest stay zeroed.
            MsgBox(Err.Description)
        End Try

    End Function

    Public Sub Import_Kundendaten()
        Dim fnam As String
        Dim dsTemp As New DataSet
        Dim dsTempKunden As New DataSet
        Dim dsTempKarten As New DataSet
        Dim line As String
        Dim i As Integer
        Dim iretu As Boolean = True
        Dim array As Object
        Dim sTemp As String

        On Error GoTo Fehler

        fnam = ChooseExcelFile()
        If fnam = String.Empty Then
            Exit Sub
        End If

        ' The whole file is read first. All existing customers, cards and staging rows are removed
        ' only after that. A cancelled dialog or an unreadable file leaves them untouched.
        Dim objReader As New System.IO.StringReader(System.IO.File.ReadAllText(fnam, System.Text.Encoding.GetEncoding("ISO-8859-1")))
        ' iretu can only be False here if the error handler ran while the file was being read. In
        ' that case the sub exits before anything is deleted.
        If iretu = False Then
            Exit Sub
        End If

        m_Project.Database.ExecuteNonQuery("Delete from T_Kunden")
        m_Project.Database.ExecuteNonQuery("Delete from T_Karten")
        m_Project.Database.ExecuteNonQuery("Delete from T_ImportFremddaten")


        Do
            line = objReader.ReadLine()
            ' Reading past the end gives Nothing, whose Len is 0, so the last ReadLine adds no row
            ' and ends the loop.
            If Len(line) > 10 Then ' wir wollen das sinnlose Zeilen mit 10 und weniger zeichen nicht eingelesen werden
                array = Split(line, ";")
                ' A line whose first field is "KartenNr" counts as the header and is ignored even
                ' if it has fewer than ten fields.
                If array(0) <> "KartenNr" And UBound(array) < 9 Then
                    iretu = False
                ElseIf array(0) <> "KartenNr" Then
                    ' The query with this customer number serves to get an empty table with the
                    ' staging schema. Rows(0) is then the row added next, as long as no staged row
                    ' has that number.
                    dsTemp = m_Project.Database.getdata("T_ImportFremddaten", "where KundenNr=9999999999")
                    dsTemp.Tables(0).Rows.Add()
                    dsTemp.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid

                    ' Each line needs at least ten fields. Shorter lines are skipped and reported
                    ' through iretu.
                    dsTemp.Tables(0).Rows(0).Item("KartenNr") = array(0)
                    dsTemp.Tables(0).Rows(0).Item("KundenNr") = array(1)
                    dsTemp.Tables(0).Rows(0).Item("Zuordnungsnummer") = array(2)
                    dsTemp.Tables(0).Rows(0).Item("Vorname") = array(3)
                    dsTemp.Tables(0).Rows(0).Item("Nachname") = array(4)
                    dsTemp.Tables(0).Rows(0).Item("Straße") = array(5)
                    dsTemp.Tables(0).Rows(0).Item("PLZ") = array(6)
                    dsTemp.Tables(0).Rows(0).Item("Ort") = array(7)
                    dsTemp.Tables(0).Rows(0).Item("Partner1") = array(8)
                    dsTemp.Tables(0).Rows(0).Item("Telefon") = array(9)

                    m_Project.Database.writeData(dsTemp, "T_ImportFremddaten")

                End If
            End If
        Loop Until line Is Nothing

        objReader.Close()

        ' The second pass reads every staged row, including any that were staged before the delete
        ' above failed.
        dsTemp = m_Project.Database.getdata("T_ImportFremddaten", "")
        For i = 0 To dsTemp.Tables(0).Rows.Count - 1

            ' A customer is created only for the first staged row with a given KundenNr. Later
            ' rows with the same number still get their own card, which is linked to that one
            ' customer.
            dsTempKunden = m_Project.Database.getdata("T_Kunden", "where KundenNr=" & GanzzahlLiteral(dsTemp.Tables(0).Rows(i).Item("KundenNr")))
            If dsTempKunden.Tables(0).Rows.Count = 0 Then ' Kunde
                dsTempKunden.Tables(0).Rows.Add()
                dsTempKunden.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
                dsTempKunden.Tables(0).Rows(0).Item("KundenNr") = dsTemp.Tables(0).Rows(i).Item("KundenNr")
                ' Text fields are cut to 50 characters. The postal code is copied as text without
                ' being cut.
                dsTempKunden.Tables(0).Rows(0).Item("Vorname") = Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Vorname")), 50)
                dsTempKunden.Tables(0).Rows(0).Item("Nachname") = Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Nachname")), 50)
                dsTempKunden.Tables(0).Rows(0).Item("Straße") = Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Straße")), 50)
                dsTempKunden.Tables(0).Rows(0).Item("Postleitzahl") = dsTemp.Tables(0).Rows(i).Item("PLZ").ToString
                dsTempKunden.Tables(0).Rows(0).Item("Stadt") = Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Ort")), 50)
                dsTempKunden.Tables(0).Rows(0).Item("Telefonnummer") = Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Telefon")), 50)
                dsTempKunden.Tables(0).Rows(0).Item("Anrede") = ""
                dsTempKunden.Tables(0).Rows(0).Item("Firmenbezeichnung") = ""
                dsTempKunden.Tables(0).Rows(0).Item("Anmerkung") = ""
                dsTempKunden.Tables(0).Rows(0).Item("Telefax") = ""

                m_Project.Database.writeData(dsTempKunden, "T_Kunden")

            End If


            ' The same empty-table trick as above: Rows(0) is the new card row, provided no card
            ' is assigned to customer 9999999999.
            dsTempKarten = m_Project.Database.getdata("T_Karten", "where Kunden=9999999999")
            dsTempKarten.Tables(0).Rows.Add()

            dsTempKarten.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
            dsTempKarten.Tables(0).Rows(0).Item("KartenNr") = dsTemp.Tables(0).Rows(i).Item("KartenNr")
            dsTempKarten.Tables(0).Rows(0).Item("Kunden") = dsTemp.Tables(0).Rows(i).Item("KundenNr")
            dsTempKarten.Tables(0).Rows(0).Item("Produkt") = 0
            dsTempKarten.Tables(0).Rows(0).Item("Spediteur") = 0
            dsTempKarten.Tables(0).Rows(0).Item("Summe1") = 0
            dsTempKarten.Tables(0).Rows(0).Item("Summe2") = 0
            dsTempKarten.Tables(0).Rows(0).Item("Fahrzeug") = ""
            dsTempKarten.Tables(0).Rows(0).Item("Bemerkung") = ""
            dsTempKarten.Tables(0).Rows(0).Item("Gesperrt") = 0
            dsTempKarten.Tables(0).Rows(0).Item("Einfachwiegung") = 0

            ' A trailing "=" on the assignment number is removed before conversion. Example:
            ' "12345=" becomes Val("12345") = 12345, which is formatted as "0000012345". Text that
            ' is not numeric gives Val 0, so the result is "0000000000".
            sTemp = Microsoft.VisualBasic.Right(CStr(dsTemp.Tables(0).Rows(i).Item("Zuordnungsnummer")), 1)
            If sTemp = "=" Then
                dsTempKarten.Tables(0).Rows(0).Item("TransponderID") = Format(Val(Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Zuordnungsnummer")), Len(dsTemp.Tables(0).Rows(i).Item("Zuordnungsnummer")) - 1)), "0000000000")
            Else

                dsTempKarten.Tables(0).Rows(0).Item("TransponderID") = Format(Val(dsTemp.Tables(0).Rows(i).Item("Zuordnungsnummer")), "0000000000")

            End If

            dsTempKarten.Tables(0).Rows(0).Item("Kundenname") = Microsoft.VisualBasic.Left(CStr(dsTemp.Tables(0).Rows(i).Item("Nachname")), 50)
            dsTempKarten.Tables(0).Rows(0).Item("Produktname") = ""
            dsTempKarten.Tables(0).Rows(0).Item("Spediteurname") = ""

            m_Project.Database.writeData(dsTempKarten, "T_Karten")

        Next i


        ' iretu reports both lines with too few fields and any runtime error caught by the
        ' handler.
        If iretu = True Then
            MsgBox("Import der Kartendaten erfolgreich", MsgBoxStyle.Exclamation, "Import Kartendaten")
        Else
            MsgBox("Beim Import der Kartendaten sind Fehler aufgetreten." & _
            vbCrLf & "Bitte überprüfen Sie die Kartendaten.", MsgBoxStyle.Exclamation, "Import Kartendaten")
        End If
        Exit Sub

' Any runtime error in the import sets iretu to False and shows its text. Resume Next then
' continues with the statement after the failing one, so the rest of the file and the remaining
' staged rows are still processed.
Fehler:
        iretu = False
        MsgBox(Err.Description)
        Resume Next


    End Sub

    ''' <summary>
    ''' Converts through Int64 with the invariant culture, so the where clause receives only an
    ''' integer literal. Text that is not an integer makes Convert.ToInt64 throw instead of reaching
    ''' the SQL.
    ''' </summary>
    Private Shared Function GanzzahlLiteral(ByVal wert As Object) As String
        Return Convert.ToInt64(wert, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns the chosen path, or String.Empty when the dialog is closed without OK.
    ''' Import_Kundendaten treats String.Empty as a cancel and changes nothing.
    ''' </summary>
    Private Function ChooseExcelFile() As String

        Dim fd As New OpenFileDialog
        fd.Title = "Excelmappe auswählen"
        fd.DefaultExt = "txt"
        fd.Filter = "Excel Files (*.txt)|*.txt|All files (*.*)|*.*"



        If fd.ShowDialog = DialogResult.OK Then
            Return fd.FileName
        Else
            Return String.Empty
        End If

    End Function


End Class
