' A data-entry form for one vehicle record. The constructor keeps the project and a DataSet. Three
' lookup buttons open dialogs that receive the customer, carrier and product number and name text
' boxes. Save copies the text boxes into the first row of the DataSet's first table, writes it
' through the project's database as "Fahrzeuge", and then closes the form.
Imports System.Data.OleDb
Imports Winscale_Connect
Imports Winscale_Items.Order
Public Class New_Fahrzeuge
    Inherits MisaRo.NewInputDataTemplate
    Private m_project As Project

    Sub New(ByVal iproject As Winscale_Connect.Project, ByVal iDS As DataSet)
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        m_project = iproject
        ' The caller's DataSet reference is stored, not a copy, so the filled row stays visible to
        ' the caller.
        m_DS = iDS
    End Sub
    Private Sub New_Spediteur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Dim m_DS As DataSet

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' Tables(0) arrives empty, so Rows(0) is the row added on the first click; a later click
        ' after a failed write fills it again. Every field below is written to Rows(0).
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()

        ' Each click assigns a new GUID, so a retry after a failed write saves the row under a
        ' different ID.
        m_DS.Tables(0).Rows(0).Item("ID_GUID") = Guid.NewGuid
        m_DS.Tables(0).Rows(0).Item("Kennzeichen") = m_kennzeichen.Text
        m_DS.Tables(0).Rows(0).Item("Kurzkennung") = m_kurzkennung.Text

        m_DS.Tables(0).Rows(0).Item("Taragewicht") = m_Taragewicht.Text
        m_DS.Tables(0).Rows(0).Item("KundenNr") = m_kundeNr.Text
        m_DS.Tables(0).Rows(0).Item("Kunden") = m_kundeName.Text
        m_DS.Tables(0).Rows(0).Item("ProduktNr") = m_ProduktNr.Text
        m_DS.Tables(0).Rows(0).Item("Produkt") = m_ProduktName.Text
        m_DS.Tables(0).Rows(0).Item("SpediteurNr") = m_SpediteurNr.Text
        m_DS.Tables(0).Rows(0).Item("Spediteur") = m_SpediteurName.Text
        m_DS.Tables(0).Rows(0).Item("Wiegedatum") = m_datum.Text

        m_project.Database.writeData(m_DS, "Fahrzeuge")

        ' The form closes only when writeData returns without throwing.
        Me.Close()

    End Sub

    Private Sub m_kundeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click
        Dim k As DraveLor.Detail_Kunde
        ' The dialog is given the text box controls themselves rather than their text.
        k = New DraveLor.Detail_Kunde(m_project, m_kundeNr, m_kundeName)
        ' LinkedTable is set after construction but before ShowDialog.
        k.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        k.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        k.Dispose()
    End Sub

    Private Sub m_spediteurDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_spediteurDetail.Click
        Dim k As DraveLor.Detail_Spediteur
        k = New DraveLor.Detail_Spediteur(m_project, m_SpediteurNr, m_SpediteurName)
        ' The carrier query reads the same column names as the customer query, but from
        ' Spediteure.
        k.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from Spediteure"
        k.ShowDialog()
        k.Dispose()
    End Sub

    Private Sub m_ProduktDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_ProduktDetail.Click
        Dim k As DraveLor.Detail_Produkt
        k = New DraveLor.Detail_Produkt(m_project, m_ProduktNr, m_ProduktName)
        k.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
        k.ShowDialog()
        k.Dispose()
    End Sub
End Class
