''' <summary>
''' Lets a user revise or cancel one stored weighing, found by its GUID, and books the net-weight
''' change into material, container and storage-location totals. On load, three child views are
''' docked into split-container panels, and LoadData fills them from the weighing row kept in m_ds.
''' The apply and cancel handlers later read the old material, container and net weight from that
''' row. Applying first subtracts the old net weight from the old targets, then copies the edits
''' into the row, adds the new net weight to the new targets and writes the row. Cancelling only
''' subtracts, flags the row and closes; both refresh a statistics grid chosen by the mode.
''' </summary>
Public Class Waegung_Nachbearbeitung
    Private m_Project As Winscale_Connect.Project
    ''' <summary>
    ''' Key of the weighing row; LoadData and the cancel update both put it into SQL text with
    ''' single quotes doubled.
    ''' </summary>
    Private m_guid As String
    ''' <summary>
    ''' The three public child views are created by ControlDocking and filled by LoadData; the
    ''' handlers read the user's edits straight from their text boxes.
    ''' </summary>
    Public WaegungStandartControl As Waegung_standart_NB = Nothing
    Public WaegungWaageControl As Waegung_waage = Nothing
    Public WaegungDetailsControl As Waegung_details_NB = Nothing
    Dim m_BenutzerRechte As Integer = 1         'Benutzerrechte von 1 bis 3
    Dim m_AnzeigeTyp As Integer = 1             'Anzeigetypen (Lieferant/Lieferung 1 oder 2)
    ''' <summary>
    ''' Holds the weighing row from LoadData; the apply and cancel handlers take the old material,
    ''' container and net weight from it, so it must be loaded before either runs.
    ''' </summary>
    Dim m_ds As New DataSet
    ''' <summary>
    ''' Supplies the scale coupling passed to the scale view and the statistics views refreshed
    ''' after apply or cancel.
    ''' </summary>
    Dim m_mcm As MenuControlManager
    ''' <summary>
    ''' Set from the constructor's Mode: 1 refreshes the daily statistics after apply or cancel, any
    ''' other value refreshes the yearly statistics.
    ''' </summary>
    Dim i_mode As Integer = 0
    ''' <summary>
    ''' Only stores its arguments; nothing is read from the database until the form loads.
    ''' </summary>
    Public Sub New(ByVal iproject As Winscale_Connect.Project, ByVal iGuid As String, ByVal iMcm As MenuControlManager, ByVal Mode As Integer)

        ' Dieser Aufruf ist für den Elementdesigner erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Project = iproject
        m_guid = iGuid
        m_mcm = iMcm
        i_mode = Mode
    End Sub

    Private Sub Waegung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Docking must come first, because LoadData writes into the views that ControlDocking
        ' creates.
        ControlDocking()
        LoadData()
        ' The apply button stays hidden after a load until a field of the standard view is edited.
        btn_uebernehmen.Visible = False
    End Sub

    ''' <summary>
    ''' Treats each view as a toggle, in the order standard, scale, details. A missing view is
    ''' created and docked, and a hidden one is shown and docked again. A visible one is hidden,
    ''' which ends the method, so the views after it are left as they are. On a first call all three
    ''' are missing, so all three are created and docked.
    ''' </summary>
    Private Sub ControlDocking()
        If WaegungStandartControl Is Nothing Then   'child form is closed
            WaegungStandartControl = New Waegung_standart_NB(m_Project, m_AnzeigeTyp, Me)
        Else 'child form is already open
            If WaegungStandartControl.Visible = True Then
                WaegungStandartControl.Hide()
                Exit Sub
            Else
                WaegungStandartControl.Show()
            End If

        End If
        ' SuspendLayout defers layout until ResumeLayout, so the Fill docking and the insertion
        ' into the panel are laid out once.
        Me.SuspendLayout()
        WaegungStandartControl.Enabled = True
        WaegungStandartControl.Show()
        WaegungStandartControl.Dock = DockStyle.Fill
        SplitContainer2.Panel1.Controls.Add(WaegungStandartControl)
        Me.ResumeLayout()

        If WaegungWaageControl Is Nothing Then
            ' The scale view gets the fixed rights level in m_BenutzerRechte and the scale
            ' coupling held by the menu manager.
            WaegungWaageControl = New Waegung_waage(m_Project, m_BenutzerRechte, m_mcm.Waagenkopplung)
        Else
            If WaegungWaageControl.Visible = True Then
                WaegungWaageControl.Hide()
                Exit Sub
            Else
                WaegungWaageControl.Show()
            End If
        End If

        Me.SuspendLayout()
        WaegungWaageControl.Enabled = True
        WaegungWaageControl.Show()
        WaegungWaageControl.Dock = DockStyle.Fill
        SplitContainer2.Panel2.Controls.Add(WaegungWaageControl)
        Me.ResumeLayout()

        If WaegungDetailsControl Is Nothing Then
            WaegungDetailsControl = New Waegung_details_NB(m_Project)
        Else
            If WaegungDetailsControl.Visible = True Then
                WaegungDetailsControl.Hide()
                Exit Sub
            Else
                WaegungDetailsControl.Show()
            End If
        End If
        Me.SuspendLayout()
        WaegungDetailsControl.Enabled = True
        WaegungDetailsControl.Show()
        WaegungDetailsControl.Dock = DockStyle.Fill
        SplitContainer1.Panel2.Controls.Add(WaegungDetailsControl)
        Me.ResumeLayout()
    End Sub

    Private Sub m_btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnClose.Click

        CloseForm()

    End Sub
    ''' <summary>
    ''' Precondition: all three views exist, since they are disposed without a Nothing check.
    ''' </summary>
    Private Sub CloseForm()
        'Controls removen
        Me.Controls.Remove(WaegungDetailsControl)
        Me.Controls.Remove(WaegungStandartControl)
        Me.Controls.Remove(WaegungWaageControl)
        'Objekte disposen
        WaegungDetailsControl.Dispose()
        WaegungStandartControl.Dispose()
        WaegungWaageControl.Dispose()
        'Setzen auf Nothing
        WaegungDetailsControl = Nothing
        WaegungStandartControl = Nothing
        WaegungWaageControl = Nothing


        ' Leaves three new, empty views docked in the form that is hidden next.
        ControlDocking()

        ' The form is hidden, not closed, so this instance and its fields stay alive.
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Expects the GUID to match at least one row; only Rows(0) of the first table is used, and
    ''' with no match that indexing fails.
    ''' </summary>
    Private Sub LoadData()
        ' Doubling single quotes keeps the GUID inside the SQL literal; a value a'b becomes a''b.
        m_ds = m_Project.Database.getdata("wägungen", "WHERE ID_GUID = '" & Replace(m_guid, "'", "''") & "'")
        ' Datum, Zeit and Lieferscheinnummer are assigned without ToString, so a NULL in them raises
        ' a conversion error. The other fields show NULL as an empty string.
        WaegungDetailsControl.m_Date.Text = m_ds.Tables(0).Rows(0).Item("Datum")
        WaegungDetailsControl.m_time.Text = m_ds.Tables(0).Rows(0).Item("Zeit")
        WaegungDetailsControl.m_wiegescheinnummer.Text = m_ds.Tables(0).Rows(0).Item("Lieferscheinnummer")

        ' The details view shows BehaelterNr1 while the standard view shows BehaelterNr; the
        ' cancel handler falls back to the former for container 9999.
        WaegungDetailsControl.TxtBehaelterNr.Text = m_ds.Tables(0).Rows(0).Item("BehaelterNr1").ToString
        WaegungDetailsControl.TxtKundenName.Text = m_ds.Tables(0).Rows(0).Item("Kundenname").ToString
        WaegungDetailsControl.TxtFirma.Text = m_ds.Tables(0).Rows(0).Item("Firmenbezeichnung").ToString
        WaegungDetailsControl.TxtStrasse.Text = m_ds.Tables(0).Rows(0).Item("Strasse").ToString
        WaegungDetailsControl.TxtPLZ.Text = m_ds.Tables(0).Rows(0).Item("PLZ").ToString
        WaegungDetailsControl.TxtOrt.Text = m_ds.Tables(0).Rows(0).Item("Ort").ToString

        WaegungStandartControl.TxtKundenNr.Text = m_ds.Tables(0).Rows(0).Item("KundenNr").ToString
        ' Kundenname goes into both views; apply overwrites it only from the customer table, not
        ' from these text boxes.
        WaegungStandartControl.TxtKundenname.Text = m_ds.Tables(0).Rows(0).Item("Kundenname").ToString
        WaegungStandartControl.TxtMaterialNr.Text = m_ds.Tables(0).Rows(0).Item("MaterialNr").ToString
        WaegungStandartControl.TxtMaterialname.Text = m_ds.Tables(0).Rows(0).Item("Materialbezeichnung").ToString
        WaegungStandartControl.TxtAVVNr.Text = m_ds.Tables(0).Rows(0).Item("AVV_Nr").ToString
        WaegungStandartControl.TxtBehaelterNr.Text = m_ds.Tables(0).Rows(0).Item("BehaelterNr").ToString
        WaegungStandartControl.TxtBehaeltername.Text = m_ds.Tables(0).Rows(0).Item("Behaelterbezeichnung").ToString
        WaegungStandartControl.TxtBemerkung.Text = m_ds.Tables(0).Rows(0).Item("Bemerkung1").ToString
        WaegungStandartControl.TxtErstgewicht.Text = m_ds.Tables(0).Rows(0).Item("Erstgewicht").ToString
        WaegungStandartControl.TxtZweitgewicht.Text = m_ds.Tables(0).Rows(0).Item("Zweitgewicht").ToString
        WaegungStandartControl.TxtNettogewicht.Text = m_ds.Tables(0).Rows(0).Item("Nettogewicht").ToString
        WaegungStandartControl.TxtAlibiDatumEW.Text = m_ds.Tables(0).Rows(0).Item("AlibiDatumEW").ToString
        WaegungStandartControl.TxtAlibiNrEW.Text = m_ds.Tables(0).Rows(0).Item("AlibiNrEW").ToString
        WaegungStandartControl.TxtAlibidatumZW.Text = m_ds.Tables(0).Rows(0).Item("AlibiDatumZW").ToString
        WaegungStandartControl.TxtAlibiNrZW.Text = m_ds.Tables(0).Rows(0).Item("AlibiNrZW").ToString
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, so only one message appears per click.
    ''' </summary>
    Private Sub btn_uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uebernehmen.Click
        ' Each number is checked for empty text before the comparison on the next branch, which
        ' converts the text to a number and needs text that converts.
        If WaegungStandartControl.TxtKundenNr.Text = "" Then
            MsgBox("Bitte wählen Sie einen Mandanten aus !", , "Information")
        ElseIf WaegungStandartControl.TxtKundenNr.Text = 0 Then
            MsgBox("Bitte wählen Sie einen Mandanten aus !", , "Information")
        ElseIf WaegungStandartControl.TxtMaterialNr.Text = "" Then
            MsgBox("Bitte wählen Sie ein Material aus !", , "Information")
        ElseIf WaegungStandartControl.TxtMaterialNr.Text = 0 Then
            MsgBox("Bitte wählen Sie ein Material aus !", , "Information")
        ElseIf WaegungStandartControl.TxtBehaelterNr.Text = "" Then
            MsgBox("Bitte wählen Sie einen Behälter aus !", , "Information")
        ElseIf WaegungStandartControl.TxtBehaelterNr.Text = 0 Then
            MsgBox("Bitte wählen Sie einen Behälter aus !", , "Information")
        ElseIf WaegungStandartControl.TxtZweitgewicht.Text <= 0 Then
            MsgBox("Es wurde noch kein Gewicht eingegeben !", , "Information")
        Else

            ' Int drops any fractional part, so the delivery note number is stored as a whole
            ' number.
            m_ds.Tables(0).Rows(0).Item("Lieferscheinnummer") = Int(WaegungDetailsControl.m_wiegescheinnummer.Text.ToString)
            m_ds.Tables(0).Rows(0).Item("Datum") = WaegungDetailsControl.m_Date.Text
            m_ds.Tables(0).Rows(0).Item("Zeit") = WaegungDetailsControl.m_time.Text

            ' Reversal step: the row still holds the numbers and net weight saved before this
            ' edit, so this block and the container block must run before the row is overwritten
            ' below.
            Dim dsDatenMaterial As New DataSet
            ' Val reads the leading digits of the stored number; an empty or non-numeric value
            ' yields 0 and so looks up MaterialNr 0.
            dsDatenMaterial = m_Project.Database.getdata("T_Material", String.Format("where MaterialNr = {0}", Val(m_ds.Tables(0).Rows(0).Item("MaterialNr").ToString)))
            If dsDatenMaterial.Tables(0).Rows.Count > 0 Then
                If dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                ' Example: a stock of 2000 and a stored net weight of 500 leave 1500.
                Dim dgesamtwert As Double = dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") - m_ds.Tables(0).Rows(0).Item("Nettogewicht")    'alten Gesamtbestand holen und rechnen
                dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                m_Project.Database.writeData(dsDatenMaterial, "T_Material") 'schreiben
            End If


            Dim dsDatensatzBehaelter As New DataSet
            dsDatensatzBehaelter = m_Project.Database.getdata("T_Behaelter", String.Format("where BehaelterNr = {0}", Val(m_ds.Tables(0).Rows(0).Item("BehaelterNr").ToString)))
            If dsDatensatzBehaelter.Tables(0).Rows.Count > 0 Then
                If dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                Dim dgesamtwert As Double
                dgesamtwert = dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") - m_ds.Tables(0).Rows(0).Item("Nettogewicht")    'alten Gesamtbestand holen und rechnen
                dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                If dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr") Is DBNull.Value Then dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                ' A positive LagerNr links the container to a storage location whose total is
                ' reduced too; 0, including a former NULL, skips it.
                If dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr") > 0 Then 'Lagerplatz anpassen
                    Dim dsLagerplatz As New DataSet
                    dsLagerplatz = m_Project.Database.getdata("T_Lagerplatz", String.Format("where LagerNr = {0}", dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr"))) 'Daten für von Lager zu Lager
                    If dsLagerplatz.Tables(0).Rows.Count > 0 Then
                        If dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                        dgesamtwert = dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") - m_ds.Tables(0).Rows(0).Item("Nettogewicht")    'alten Gesamtbestand holen und rechnen
                        dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                    End If
                    ' The location is written whenever the container has a positive LagerNr, also
                    ' when no location row matched.
                    m_Project.Database.writeData(dsLagerplatz, "T_Lagerplatz") 'schreiben
                End If
                m_Project.Database.writeData(dsDatensatzBehaelter, "T_Behaelter") 'schreiben
            End If

            Dim dsDaten As New DataSet
            ' The new customer, material and container are looked up from the numbers now in the
            ' standard view. The material and container reads come after the reversal writes, so a
            ' material or container that stays the same is read with its reduced total.
            dsDaten = m_Project.Database.getdata("T_Kunden", String.Format("where KundenNr = {0}", Val(WaegungStandartControl.TxtKundenNr.Text)))
            Dim dsDatenMaterialNeu As New DataSet
            ' Example: material kept, stock 2000, old net 500, new net 600. The reversal stores
            ' 1500, this read sees 1500, and the booking below stores 2100, a net change of 100.
            dsDatenMaterialNeu = m_Project.Database.getdata("T_Material", String.Format("where MaterialNr = {0}", Val(WaegungStandartControl.TxtMaterialNr.Text)))
            Dim dsDatensatzBehaelterNeu As New DataSet
            dsDatensatzBehaelterNeu = m_Project.Database.getdata("T_Behaelter", String.Format("where BehaelterNr = {0}", Val(WaegungStandartControl.TxtBehaelterNr.Text)))

            ' With no matching customer, the row keeps its previous customer fields.
            If dsDaten.Tables(0).Rows.Count > 0 Then
                m_ds.Tables(0).Rows(0).Item("KundenNr") = dsDaten.Tables(0).Rows(0).Item("KundenNr")
                m_ds.Tables(0).Rows(0).Item("Kundenname") = dsDaten.Tables(0).Rows(0).Item("Kundenname")
                m_ds.Tables(0).Rows(0).Item("Firmenbezeichnung") = dsDaten.Tables(0).Rows(0).Item("Firmenbezeichnung")
                m_ds.Tables(0).Rows(0).Item("Strasse") = dsDaten.Tables(0).Rows(0).Item("Strasse")
                m_ds.Tables(0).Rows(0).Item("PLZ") = dsDaten.Tables(0).Rows(0).Item("PLZ")
                m_ds.Tables(0).Rows(0).Item("Ort") = dsDaten.Tables(0).Rows(0).Item("Ort")
            End If
            ' Weights and Alibi fields are copied as typed; the new net weight must be in the row
            ' before the additions below read it.
            m_ds.Tables(0).Rows(0).Item("Erstgewicht") = WaegungStandartControl.TxtErstgewicht.Text.ToString
            m_ds.Tables(0).Rows(0).Item("Zweitgewicht") = WaegungStandartControl.TxtZweitgewicht.Text.ToString
            m_ds.Tables(0).Rows(0).Item("Nettogewicht") = WaegungStandartControl.TxtNettogewicht.Text.ToString
            m_ds.Tables(0).Rows(0).Item("Bemerkung1") = WaegungStandartControl.TxtBemerkung.Text.ToString
            m_ds.Tables(0).Rows(0).Item("AlibiDatumEW") = WaegungStandartControl.TxtAlibiDatumEW.Text.ToString
            m_ds.Tables(0).Rows(0).Item("AlibiNrEW") = WaegungStandartControl.TxtAlibiNrEW.Text.ToString
            m_ds.Tables(0).Rows(0).Item("AlibiDatumZW") = WaegungStandartControl.TxtAlibidatumZW.Text.ToString
            m_ds.Tables(0).Rows(0).Item("AlibiNrZW") = WaegungStandartControl.TxtAlibiNrZW.Text.ToString
            ' With no matching material, the row keeps the material it had and no quantity is
            ' added to any material.
            If dsDatenMaterialNeu.Tables(0).Rows.Count > 0 Then
                Dim dgesamtwert As Double
                m_ds.Tables(0).Rows(0).Item("MaterialNr") = dsDatenMaterialNeu.Tables(0).Rows(0).Item("MaterialNr")
                m_ds.Tables(0).Rows(0).Item("Materialbezeichnung") = dsDatenMaterialNeu.Tables(0).Rows(0).Item("Materialbezeichnung")
                m_ds.Tables(0).Rows(0).Item("AVV_Nr") = dsDatenMaterialNeu.Tables(0).Rows(0).Item("AVV_Nr")
                If dsDatenMaterialNeu.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsDatenMaterialNeu.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                ' Adds the new net weight to the new material's total, the counterpart of the
                ' subtraction done for the old material.
                dgesamtwert = dsDatenMaterialNeu.Tables(0).Rows(0).Item("Gesamtmenge") + m_ds.Tables(0).Rows(0).Item("Nettogewicht")   'alten Gesamtbestand holen und rechnen
                dsDatenMaterialNeu.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                m_Project.Database.writeData(dsDatenMaterialNeu, "T_Material") 'schreiben
            End If

            If dsDatensatzBehaelterNeu.Tables(0).Rows.Count > 0 Then
                m_ds.Tables(0).Rows(0).Item("BehaelterNr") = dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("BehaelterNr")
                ' The container's name comes from its Bezeichnung column.
                m_ds.Tables(0).Rows(0).Item("BehaelterBezeichnung") = dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("Bezeichnung")

                If dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                Dim dgesamtwert As Double = dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("Gesamtmenge") + m_ds.Tables(0).Rows(0).Item("Nettogewicht")   'alten Gesamtbestand holen und rechnen
                dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                If dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("MaterialNr") Is DBNull.Value Then dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("MaterialNr") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                ' A container holding material 0, including a former NULL, takes the material now
                ' in the row, which is the new material when one was found above.
                If dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("MaterialNr") = 0 Then                'wenn dort kein Material mehr drin ist
                    dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("MaterialNr") = m_ds.Tables(0).Rows(0).Item("MaterialNr")        'kann dieses Material gleich mit neuem Material belegt werden
                    dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("Materialbezeichnung") = m_ds.Tables(0).Rows(0).Item("Materialbezeichnung")
                End If
                If dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("LagerNr") Is DBNull.Value Then dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("LagerNr") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                ' Only a positive LagerNr books the weight into a storage location; the weighing
                ' then also takes that location's number and name.
                If dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("LagerNr") > 0 Then 'Lagernummer neu eintragen
                    Dim dsLagerDaten As New DataSet
                    dsLagerDaten = m_Project.Database.getdata("T_Lagerplatz", String.Format("where LagerNr = {0}", dsDatensatzBehaelterNeu.Tables(0).Rows(0).Item("LagerNr"))) 'Lagerdaten holen
                    If dsLagerDaten.Tables(0).Rows.Count > 0 Then
                        m_ds.Tables(0).Rows(0).Item("LagerNr") = dsLagerDaten.Tables(0).Rows(0).Item("LagerNr")
                        m_ds.Tables(0).Rows(0).Item("Lagerbezeichnung") = dsLagerDaten.Tables(0).Rows(0).Item("Bezeichnung")
                        If dsLagerDaten.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsLagerDaten.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                        dgesamtwert = dsLagerDaten.Tables(0).Rows(0).Item("Gesamtmenge") + m_ds.Tables(0).Rows(0).Item("Nettogewicht")   'neue Gesamtmenge eintragen
                        dsLagerDaten.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert
                    End If
                    m_Project.Database.writeData(dsLagerDaten, "T_Lagerplatz") 'schreiben
                End If
                m_Project.Database.writeData(dsDatensatzBehaelterNeu, "T_Behaelter") 'schreiben
            End If



            ' The current login is recorded as the weigher, and Storniert is reset to 0, so
            ' applying also marks a cancelled row as active again.
            m_ds.Tables(0).Rows(0).Item("Wieger") = m_Project.LoginFullname
            m_ds.Tables(0).Rows(0).Item("Storniert") = 0

            ' The whole weighing row, with every field set above, is written in one call.
            m_Project.Database.writeData(m_ds, "wägungen")
            ' Mode 1 refreshes the daily grid; any other mode refreshes the yearly grid, each only
            ' when its view exists.
            If i_mode = 1 Then
                If m_mcm.TagesstatistikControl IsNot Nothing Then m_mcm.TagesstatistikControl.refreshGrid()
            ElseIf m_mcm.JahresstatistikControl IsNot Nothing Then
                m_mcm.JahresstatistikControl.refreshGrid()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Prints from the stored record found by delivery note number, so edits not yet applied do not
    ''' appear; every matching row is passed to the report.
    ''' </summary>
    Private Sub m_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_print.Click
        Dim ds As New DataSet
        ds = m_Project.Database.getdata("T_Waegungen", "where Lieferscheinnummer = " & Int(WaegungDetailsControl.m_wiegescheinnummer.Text.ToString))

        Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim dt As DataTable

        r = New Winscale_Report.Rep_Lieferschein
        dt = New DataTable

        dt = ds.Tables(0)
        ' The report takes the first result table as its data source.
        r.SetDataSource(dt)


        m_Project.ReportViewer.Source = r
        ' ShowDialog blocks until the viewer closes, so the report is disposed only after viewing.
        m_Project.ReportViewer.ShowDialog()
        r.Dispose()


    End Sub

    ''' <summary>
    ''' Cancelling only removes the net weight from the material, container and location totals; the
    ''' row's other fields are left as stored.
    ''' </summary>
    Private Sub BtnStorno_Click(sender As System.Object, e As System.EventArgs) Handles BtnStorno.Click
        ' Any answer other than Yes leaves everything unchanged.
        Dim iRes As DialogResult = MsgBox("Diesen Datensatz wirklich stornieren ?", MsgBoxStyle.YesNo, "Wiegung stornieren")

        If iRes = DialogResult.Yes Then
            Dim dsDatenMaterial As New DataSet
            ' Uses the material and net weight held in m_ds, not the text boxes, so edits not yet
            ' applied are ignored here.
            dsDatenMaterial = m_Project.Database.getdata("T_Material", String.Format("where MaterialNr = {0}", Val(m_ds.Tables(0).Rows(0).Item("MaterialNr").ToString)))
            If dsDatenMaterial.Tables(0).Rows.Count > 0 Then
                If dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                Dim dgesamtwert As Double = dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") - m_ds.Tables(0).Rows(0).Item("Nettogewicht")    'alten Gesamtbestand holen und rechnen
                dsDatenMaterial.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                m_Project.Database.writeData(dsDatenMaterial, "T_Material") 'schreiben
            End If

            Dim dsDatensatzBehaelter As New DataSet
            ' When the standard view shows container 9999, the container is found by the details
            ' view's number, which LoadData filled from BehaelterNr1; otherwise it is found by the
            ' stored BehaelterNr.
            If Val(WaegungStandartControl.TxtBehaelterNr.Text) = 9999 Then
                dsDatensatzBehaelter = m_Project.Database.getdata("T_Behaelter", String.Format("where BehaelterNr = {0}", Val(WaegungDetailsControl.TxtBehaelterNr.Text))) 'Behälter finden
            Else
                dsDatensatzBehaelter = m_Project.Database.getdata("T_Behaelter", String.Format("where BehaelterNr = {0}", Val(m_ds.Tables(0).Rows(0).Item("BehaelterNr").ToString))) 'Behälter finden
            End If

            If dsDatensatzBehaelter.Tables(0).Rows.Count > 0 Then
                If dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                Dim dgesamtwert As Double
                dgesamtwert = dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") - m_ds.Tables(0).Rows(0).Item("Nettogewicht")    'alten Gesamtbestand holen und rechnen
                dsDatensatzBehaelter.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                If dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr") Is DBNull.Value Then dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                ' Same location rule as when applying: only a positive LagerNr reduces a location
                ' total.
                If dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr") > 0 Then 'Lagerplatz anpassen
                    Dim dsLagerplatz As New DataSet
                    dsLagerplatz = m_Project.Database.getdata("T_Lagerplatz", String.Format("where LagerNr = {0}", dsDatensatzBehaelter.Tables(0).Rows(0).Item("LagerNr"))) 'Daten für von Lager zu Lager
                    If dsLagerplatz.Tables(0).Rows.Count > 0 Then
                        If dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") Is DBNull.Value Then dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") = 0 'wert manuell auf 0 setzen, weil sonst in der nachfolgenden Berechnung eine Fehlermeldung kommt
                        dgesamtwert = dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") - m_ds.Tables(0).Rows(0).Item("Nettogewicht")    'alten Gesamtbestand holen und rechnen
                        dsLagerplatz.Tables(0).Rows(0).Item("Gesamtmenge") = dgesamtwert 'neue Gesamtmenge eintragen
                    End If
                    m_Project.Database.writeData(dsLagerplatz, "T_Lagerplatz") 'schreiben
                End If
                m_Project.Database.writeData(dsDatensatzBehaelter, "T_Behaelter") 'schreiben
            End If
            ' The flag is set by a direct update on the GUID rather than through m_ds, so the
            ' in-memory row keeps its old Storniert value.
            m_Project.Database.ExecuteNonQuery(String.Format("Update T_Waegungen Set Storniert = 1 Where ID_GUID = '{0}'", Replace(m_guid, "'", "''")))
            ' The grid is refreshed after the form is hidden, by the same mode rule as applying.
            CloseForm()
            If i_mode = 1 Then
                If m_mcm.TagesstatistikControl IsNot Nothing Then m_mcm.TagesstatistikControl.refreshGrid()
            ElseIf m_mcm.JahresstatistikControl IsNot Nothing Then
                m_mcm.JahresstatistikControl.refreshGrid()
            End If
        End If
    End Sub
End Class
