' Waegung_standart is a user control for the master-data part of a weighing: vehicle, contract,
' customer, product, carrier and site, plus the price. Each detail button opens a modal picker
' that is given a number and name text box, then reads the database again to copy related values
' into the parent's details and scale controls. TextChanged handlers on the customer, carrier and
' site numbers clear and refill the matching address fields on m_parent.WaegungDetailsControl.
' CalculatePrice gathers discount percentages, price level and unit price from the customer,
' product and site price list, and SetPrice turns the net weight and those fields into the totals.
Imports MisaRo
Imports Winscale_CustomControls
Imports Winscale_Connect

Public Class Waegung_standart
    Inherits System.Windows.Forms.UserControl

    Private m_Project As Project 'Referenz auf das Projekt
    Private m_AnzeigeTyp As Integer 'keine Funktion, da keine Späteren Ansichtstypen vorgesehen
    Private m_parent As Waegung 'Referenz auf dieses Objekt, um andere Eingabemasken (Fahrzeug, Produkte etc. anzusprechen)

    Private m_kundenNr As Long
    Private m_Kundenname As String
    Private m_firma As String
    Private m_strasse As String
    Private m_plz As String
    Private m_ort As String

    ''' <summary>
    ''' InitializeComponent has to run before SetDefaultFormats, because that method sets properties
    ''' on the designer-created price controls.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal iAnzeigeTyp As Integer, ByVal iparent As Waegung)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Project = iproject
        m_AnzeigeTyp = iAnzeigeTyp
        m_parent = iparent
        SetDefaultFormats()


    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can be placed inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil. Every lookup in this control passes user text through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Gives the three money totals, the tax amount and the weight price the "€" format, and the
    ''' tax rate the "%" format.
    ''' </summary>
    Private Sub SetDefaultFormats()
        m_endpreis.SetFormat = "€"
        m_mehrwertsteuer_DM.SetFormat = "€"
        m_mwst_prozent.SetFormat = "%"
        m_preisplusfracht.SetFormat = "€"
        m_gewichtspreis.SetFormat = "€"
    End Sub

    Private Sub m_FahrzeugDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_FahrzeugDetail.Click
        ' The dialog gets m_fahrzeugNr and m_Fahrzeug. The lookup below reads m_fahrzeugNr.Text,
        ' so the plate left there after the dialog closes decides which vehicle row is used.
        Dim detailFahrzeug As New Detail_Fahrzeug(m_Project, m_fahrzeugNr, m_Fahrzeug)
        detailFahrzeug.LinkedTable = "SELECT Kennzeichen, Kurzkennung, Spediteur from Fahrzeuge"
        detailFahrzeug.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' it is no longer needed.
        detailFahrzeug.Dispose()
        Dim myDataset As New DataSet
        myDataset = m_Project.Database.getdata("Fahrzeuge", "where Kennzeichen = '" & SqlText(m_fahrzeugNr.Text) & "'")
        ' If no vehicle matches the plate, the carrier fields and the second weight keep their
        ' earlier values.
        If myDataset.Tables(0).Rows.Count > 0 Then
            m_spediteurNr.Text = myDataset.Tables(0).Rows(0).Item("spediteurnr").ToString
            m_spediteurName.Text = myDataset.Tables(0).Rows(0).Item("Spediteur").ToString
            ' The vehicle's tare weight is written into the scale control as the second weight.
            m_parent.WaegungWaageControl.TxtZweitgewicht.Text = myDataset.Tables(0).Rows(0).Item("Taragewicht").ToString
        End If
    End Sub

    Private Sub m_detailAuftrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detailAuftrag.Click
        ' After a contract is picked, the customer address is refreshed from kunden by m_kundenr.
        ' Then the contract's product (SortenNr/SortenName) is copied in, and the price is
        ' recalculated.
        Dim detailAuftrag As New Detail_Auftraege(m_Project, m_AuftragNr, m_kundenr)
        detailAuftrag.LinkedTable = "SELECT VertragsNr, Kundennr, kundenname from T_Aufträge"
        detailAuftrag.ShowDialog()
        detailAuftrag.Dispose()
        Dim myDataset As New DataSet
        myDataset = m_Project.Database.getdata("kunden", "where KundenCode = '" & SqlText(m_kundenr.Text) & "'")
        If myDataset.Tables(0).Rows.Count > 0 Then
            m_parent.WaegungDetailsControl.TxtKundenName.Text = myDataset.Tables(0).Rows(0).Item("Nachname").ToString
            m_parent.WaegungDetailsControl.TxtFirma.Text = myDataset.Tables(0).Rows(0).Item("Firmenname").ToString
            m_parent.WaegungDetailsControl.TxtStrasse.Text = myDataset.Tables(0).Rows(0).Item("Straße").ToString
            m_parent.WaegungDetailsControl.TxtPLZ.Text = myDataset.Tables(0).Rows(0).Item("Postleitzahl").ToString
            m_parent.WaegungDetailsControl.TxtOrt.Text = myDataset.Tables(0).Rows(0).Item("Stadt").ToString

        End If
        ' The contract is looked up by its VertragsNr. This has to come before CalculatePrice so
        ' that the product price lookup uses the contract's product.
        myDataset = m_Project.Database.getdata("T_Aufträge", "where VertragsNr = '" & SqlText(m_AuftragNr.Text) & "'")
        If myDataset.Tables(0).Rows.Count > 0 Then
            m_produktnr.Text = myDataset.Tables(0).Rows(0).Item("SortenNr").ToString
            m_produktname.Text = myDataset.Tables(0).Rows(0).Item("SortenName").ToString
        End If
        Call CalculatePrice()
    End Sub

    Private Sub m_kundeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click
        ' While a contract number is entered, the customer is locked because it comes from the
        ' contract. m_deleteauftrag_Click clears the number and so unlocks this button.
        If m_AuftragNr.Text <> "" Then
            MsgBox("Der Kunde kann nicht geändert werden solange ein Auftrag angewählt ist.", MsgBoxStyle.OkOnly, "Hinweis")
        Else
            Dim detailKunde As New Detail_Kunde(m_Project, m_kundenr, m_kundename)
            detailKunde.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
            detailKunde.ShowDialog()
            detailKunde.Dispose()
            ' The price is recalculated because the customer decides the price level and the
            ' minimum discount and cash discount.
            Call CalculatePrice()
        End If
    End Sub

    Private Sub m_produktDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_produktDetails.Click
        ' Same lock as for the customer: a product taken from a contract can't be replaced while
        ' the contract number is set.
        If m_AuftragNr.Text <> "" Then
            MsgBox("Das Produkt kann nicht geändert werden solange ein Auftrag angewählt ist.", MsgBoxStyle.OkOnly, "Hinweis")
        Else
            Dim detailProdukt As New Detail_Produkt(m_Project, m_produktnr, m_produktname)
            detailProdukt.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
            detailProdukt.ShowDialog()
            detailProdukt.Dispose()
            Call CalculatePrice()
        End If

    End Sub

    Private Sub m_spediteurDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_spediteurDetail.Click
        ' No price recalculation follows. A change to m_spediteurNr fires
        ' m_spediteurNr_TextChanged, which fills the carrier address.
        Dim detailSpediteur As New Detail_Spediteur(m_Project, m_spediteurNr, m_spediteurName)
        detailSpediteur.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from Spediteure"
        detailSpediteur.ShowDialog()
        detailSpediteur.Dispose()

    End Sub

    Private Sub m_baustelleDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_baustelleDetail.Click
        Dim detailBaustelle As New Detail_Baustelle(m_Project, m_baustelleNr, m_baustelle)
        detailBaustelle.LinkedTable = "SELECT Nummer, Name from Baustellen"
        detailBaustelle.ShowDialog()
        detailBaustelle.Dispose()
        ' The site number can select a site-specific price in T_Preisliste, so the price is
        ' computed again.
        Call CalculatePrice()

    End Sub

    Private Sub m_kundenr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundenr.TextChanged
        ' An empty customer number leaves the address fields as they were. Otherwise they are
        ' cleared first, so a number with no matching row shows blank fields instead of the
        ' previous customer's data.
        If m_kundenr.Text <> "" Then
            m_parent.WaegungDetailsControl.TxtKundenName.Text = ""
            m_parent.WaegungDetailsControl.TxtFirma.Text = ""
            m_parent.WaegungDetailsControl.TxtStrasse.Text = ""
            m_parent.WaegungDetailsControl.TxtPLZ.Text = ""
            m_parent.WaegungDetailsControl.TxtOrt.Text = ""

            Dim myDataset As New DataSet
            myDataset = m_Project.Database.getdata("kunden", "where KundenCode = '" & SqlText(m_kundenr.Text) & "'")
            If myDataset.Tables(0).Rows.Count > 0 Then
                m_parent.WaegungDetailsControl.TxtKundenName.Text = myDataset.Tables(0).Rows(0).Item("Nachname").ToString
                m_parent.WaegungDetailsControl.TxtFirma.Text = myDataset.Tables(0).Rows(0).Item("Firmenname").ToString
                m_parent.WaegungDetailsControl.TxtStrasse.Text = myDataset.Tables(0).Rows(0).Item("Straße").ToString
                m_parent.WaegungDetailsControl.TxtPLZ.Text = myDataset.Tables(0).Rows(0).Item("Postleitzahl").ToString
                m_parent.WaegungDetailsControl.TxtOrt.Text = myDataset.Tables(0).Rows(0).Item("Stadt").ToString
            End If
        End If
    End Sub

    Private Sub m_spediteurNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_spediteurNr.TextChanged
        ' Same clear-then-fill pattern for the carrier, with Spediteure keyed by KundenCode. Seven
        ' fields are reset so that none keep stale data when no row matches.
        If m_spediteurNr.Text <> "" Then
            m_parent.WaegungDetailsControl.spFirmenname.Text = ""
            m_parent.WaegungDetailsControl.spNachname.Text = ""
            m_parent.WaegungDetailsControl.spBefoerdererNr.Text = ""
            m_parent.WaegungDetailsControl.spPlz.Text = ""
            m_parent.WaegungDetailsControl.spStadt.Text = ""
            m_parent.WaegungDetailsControl.spStrasse.Text = ""
            m_parent.WaegungDetailsControl.spVorname.Text = ""

            Dim myDataset As New DataSet
            myDataset = m_Project.Database.getdata("Spediteure", "where KundenCode = '" & SqlText(m_spediteurNr.Text) & "'")
            If myDataset.Tables(0).Rows.Count > 0 Then
                m_parent.WaegungDetailsControl.spFirmenname.Text = myDataset.Tables(0).Rows(0).Item("Firmenname").ToString
                m_parent.WaegungDetailsControl.spNachname.Text = myDataset.Tables(0).Rows(0).Item("Nachname").ToString
                m_parent.WaegungDetailsControl.spBefoerdererNr.Text = myDataset.Tables(0).Rows(0).Item("Beförderernr").ToString
                m_parent.WaegungDetailsControl.spPlz.Text = myDataset.Tables(0).Rows(0).Item("Postleitzahl").ToString
                m_parent.WaegungDetailsControl.spStadt.Text = myDataset.Tables(0).Rows(0).Item("Stadt").ToString
                m_parent.WaegungDetailsControl.spStrasse.Text = myDataset.Tables(0).Rows(0).Item("Straße").ToString
                m_parent.WaegungDetailsControl.spVorname.Text = myDataset.Tables(0).Rows(0).Item("vorname").ToString
            End If
        End If
    End Sub

    Private Sub m_produktname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_produktname.TextChanged
        ' An empty product name leaves the previous m_bezeichnung2 text in place.
        If m_produktname.Text <> "" Then
            m_parent.WaegungDetailsControl.m_bezeichnung2.Text = m_produktname.Text
        End If

    End Sub

    Private Sub m_baustelleNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_baustelleNr.TextChanged
        ' Same pattern for the site: four fields are cleared, then refilled from Baustellen by
        ' Nummer if a row exists.
        If m_baustelleNr.Text <> "" Then

            m_parent.WaegungDetailsControl.bauName.Text = ""
            m_parent.WaegungDetailsControl.bauPLZ.Text = ""
            m_parent.WaegungDetailsControl.bauStadt.Text = ""
            m_parent.WaegungDetailsControl.bauStrasse.Text = ""

            Dim myDataset As New DataSet
            myDataset = m_Project.Database.getdata("Baustellen", "where Nummer = '" & SqlText(m_baustelleNr.Text) & "'")
            If myDataset.Tables(0).Rows.Count > 0 Then
                m_parent.WaegungDetailsControl.bauName.Text = myDataset.Tables(0).Rows(0).Item("Name").ToString
                m_parent.WaegungDetailsControl.bauPLZ.Text = myDataset.Tables(0).Rows(0).Item("Postleitzahl").ToString
                m_parent.WaegungDetailsControl.bauStadt.Text = myDataset.Tables(0).Rows(0).Item("Stadt").ToString
                m_parent.WaegungDetailsControl.bauStrasse.Text = myDataset.Tables(0).Rows(0).Item("Straße").ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works in three stages that depend on order. Customer values come first, then the product's
    ''' unit price using the customer's price level, then an optional lower site price. Each stage
    ''' runs only when its lookup returns a row.
    ''' </summary>
    Private Sub CalculatePrice()
        Dim myDataset As New DataSet


        myDataset = m_Project.Database.getdata("kunden", "where KundenCode = '" & SqlText(m_kundenr.Text) & "'")
        If myDataset.Tables(0).Rows.Count > 0 Then
            ' Discount and cash discount are only raised, never lowered. For example, an entry of
            ' 2 with a customer value of 3 becomes 3, while an entry of 5 stays 5.
            If m_skonto_prozent.Text < myDataset.Tables(0).Rows(0).Item("Skonto_Prozent") Then
                m_skonto_prozent.Text = myDataset.Tables(0).Rows(0).Item("Skonto_Prozent")
            End If
            If m_rabatt_prozent.Text < myDataset.Tables(0).Rows(0).Item("Rabatt") Then
                m_rabatt_prozent.Text = myDataset.Tables(0).Rows(0).Item("Rabatt")
            End If
            ' The price level is stored in m_preisstufeKunde, and the product stage builds the
            ' price column name from it: level 2 selects PG2.
            m_preisstufeKunde.Text = myDataset.Tables(0).Rows(0).Item("Preisstufe")

            ' An empty VEN_Nummer leaves the value already in the details control unchanged.
            If myDataset.Tables(0).Rows(0).Item("VEN_Nummer") IsNot System.DBNull.Value Then
                m_parent.WaegungDetailsControl.m_VEN_nummer.Text = myDataset.Tables(0).Rows(0).Item("VEN_Nummer")
            End If

        End If

        ' With no product number, m_einzelpreis keeps its previous value.
        If m_produktnr.Text <> "" Then

            myDataset = m_Project.Database.getdata("Produkt", "where Produktnummer = '" & SqlText(m_produktnr.Text) & "'")
            If myDataset.Tables(0).Rows.Count > 0 Then
                ' Cash sales always use PG0. Otherwise the customer's price level picks the
                ' column: level 0 reads PG0 and level 3 reads PG3.
                If m_Lieferrechnung.Text = "Barverkauf" Then
                    m_einzelpreis.Text = myDataset.Tables(0).Rows(0).Item("PG0")
                Else
                    m_einzelpreis.Text = myDataset.Tables(0).Rows(0).Item("PG" & m_preisstufeKunde.Text)
                End If

                ' The product's price basis is passed to the scale control next to the weights.
                m_parent.WaegungWaageControl.m_preisbezug.Text = myDataset.Tables(0).Rows(0).Item("Preisbezug")
                If myDataset.Tables(0).Rows(0).Item("EAK_Nummer") IsNot System.DBNull.Value Then
                    m_parent.WaegungDetailsControl.m_avv.Text = myDataset.Tables(0).Rows(0).Item("EAK_Nummer")
                End If
            End If


        End If
        'Falls Baustellenpreis in Preisliste, dann aufrufen

        If m_baustelleNr.Text <> "" And m_produktnr.Text <> "" Then
            ' The site price list is checked only when both a site and a product are set. The row
            ' must match the customer, the site and the product.
            myDataset = New DataSet
            myDataset = m_Project.Database.GetDatasetBySQLString("Select * from T_Preisliste where (KundenNr = '" & SqlText(m_kundenr.Text) & "' AND BaustellenNr = '" & SqlText(m_baustelleNr.Text) & "' AND SortenNr = '" & SqlText(m_produktnr.Text) & "')")
            If myDataset.Tables(0).Rows.Count > 0 Then

                ' The same raise-only rule as for the customer values applies. A raised value is
                ' then formatted to two decimals, so 2.5 is shown as 2.50.
                If m_skonto_prozent.Text < myDataset.Tables(0).Rows(0).Item("Skonto") Then
                    m_skonto_prozent.Text = myDataset.Tables(0).Rows(0).Item("Skonto")
                    m_skonto_prozent.Text = FormatNumber(m_skonto_prozent.Text, 2)
                End If
                If m_rabatt_prozent.Text < myDataset.Tables(0).Rows(0).Item("Rabatt") Then
                    m_rabatt_prozent.Text = myDataset.Tables(0).Rows(0).Item("Rabatt")
                    m_rabatt_prozent.Text = FormatNumber(m_rabatt_prozent.Text, 2)
                End If
                ' The dialog receives the matching price-list rows and m_baustellenpreis. The text
                ' left in m_baustellenpreis is what gets compared below.
                Dim FormPreiseBaustelle As New Select_PreiseBaustelle(m_Project, myDataset, m_baustellenpreis)
                FormPreiseBaustelle.ShowDialog()
                FormPreiseBaustelle.Dispose()

                Dim baustellenpreis As Double
                Dim einzelpreis As Double
                ' The site price replaces the unit price only if both parse as numbers and the
                ' site price is lower. For example, a unit price of 12.00 with a site price of
                ' 10.50 gives 10.50, while a site price of 13 keeps 12.00. If either value fails
                ' to parse, the unit price is unchanged.
                If Double.TryParse(m_baustellenpreis.Text, baustellenpreis) AndAlso Double.TryParse(m_einzelpreis.Text, einzelpreis) AndAlso baustellenpreis < einzelpreis Then
                    m_einzelpreis.Text = m_baustellenpreis.Text
                    m_einzelpreis.Text = FormatNumber(m_einzelpreis.Text, 2)
                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Each step reads earlier results back from the text boxes, not from local variables, so later
    ''' lines use the text as it was written. Any empty or non-numeric field makes the conversion
    ''' throw. Example: net 2 at 10 gives 20; 5 % discount gives 1; 2 % cash discount gives 0.4; the
    ''' net price is 18.6; 19 % tax gives 3.534; the final price is 22.134.
    ''' </summary>
    Public Sub SetPrice()
        m_gewichtspreis.Text = Convert.ToDouble(m_parent.WaegungWaageControl.TxtNettogewicht.Text) * Convert.ToDouble(m_einzelpreis.Text)
        m_rabatt.Text = Convert.ToDouble(m_gewichtspreis.Text) * (Convert.ToDouble(m_rabatt_prozent.Text) / 100)
        m_skonto.Text = Convert.ToDouble(m_gewichtspreis.Text) * (Convert.ToDouble(m_skonto_prozent.Text) / 100)
        m_preisplusfracht.Text = CDbl(m_gewichtspreis.Text) - CDbl(m_rabatt.Text) - CDbl(m_skonto.Text)
        ' Tax is charged on the price after discount and cash discount, not on the weight price.
        m_mehrwertsteuer_DM.Text = (CDbl(m_gewichtspreis.Text) - CDbl(m_rabatt.Text) - CDbl(m_skonto.Text)) * (Convert.ToDouble(m_mwst_prozent.Text) / 100)
        m_endpreis.Text = CDbl(m_gewichtspreis.Text) - CDbl(m_rabatt.Text) - CDbl(m_skonto.Text) + CDbl(m_mehrwertsteuer_DM.Text)


    End Sub

    Private Sub m_deleteauftrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_deleteauftrag.Click
        ' Clearing the contract number unlocks the customer and product buttons. The customer and
        ' product fields that were copied from the contract stay filled.
        m_AuftragNr.Text = ""

    End Sub
End Class
