' Collects a new customer's data in a form and saves it. The constructor keeps the project and the
' DataSet, and the save click needs both. The click copies every input box into row 0 of the
' DataSet's first table and adds that row only when the table is empty. It then fills in defaults,
' passes the DataSet to the project's database write under "Kunden" and closes the form.
Imports Drasania_Connect
Public Class New_Kunden
    Inherits DraveLor_Template.NewInputDataTemplate

    Private m_project As Project
    Private m_DS As DataSet

    ''' <summary>
    ''' The first table of iDS must have every column the save click names, because each value is
    ''' written by column name.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)
        MyBase.New()
        InitializeComponent()
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_Kunden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' Only row 0 is used, so one form saves one customer.
        Dim zeile As Integer = 0

        ' A later click after a failed write fills the same row again.
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        ' Each click gets a new GUID, so a second try after a failed write gives the row a
        ' different ID.
        m_DS.Tables(0).Rows(zeile)("ID_GUID") = System.Guid.NewGuid
        m_DS.Tables(0).Rows(zeile)("KundenCode") = Me.m_KundenCode.Text.ToString
        m_DS.Tables(0).Rows(zeile)("Straße") = m_strasse.Text.ToString
        m_DS.Tables(0).Rows(zeile)("telefonnummer") = m_telefon.Text.ToString
        m_DS.Tables(0).Rows(zeile)("firmenname") = m_firmenbezeichnung.Text.ToString
        m_DS.Tables(0).Rows(zeile)("stadt") = m_ort.Text.ToString
        m_DS.Tables(0).Rows(zeile)("postleitzahl") = m_plz.Text
        m_DS.Tables(0).Rows(zeile)("nachname") = m_nachname.Text.ToString
        m_DS.Tables(0).Rows(zeile)("vorname") = m_vorname.Text.ToString
        m_DS.Tables(0).Rows(zeile)("telefax") = m_telefax.Text.ToString
        m_DS.Tables(0).Rows(zeile)("preisstufe") = m_preisstufe.Text
        m_DS.Tables(0).Rows(zeile)("rechnungsanschrift") = m_rechnungsanschrift.Text.ToString
        m_DS.Tables(0).Rows(zeile)("rabatt") = m_rabatt.Text
        m_DS.Tables(0).Rows(zeile)("skonto_prozent") = m_skonto_prozent.Text
        m_DS.Tables(0).Rows(zeile)("skonto_tage") = m_skonto_tage.Text
        m_DS.Tables(0).Rows(zeile)("netto_tage") = m_netto_tage.Text
        ' An empty MWST box is set to "0" in the box itself, so the user sees it. Other empty
        ' numeric boxes are stored as they are.
        If m_MWST.Text = "" Then
            m_MWST.Text = 0
        End If
        m_DS.Tables(0).Rows(zeile)("MWST") = m_MWST.Text
        m_DS.Tables(0).Rows(zeile)("freieTageContainer") = m_freieTageContainer.Text
        m_DS.Tables(0).Rows(zeile)("Tagemahnstufe1") = m_Tagemahnstufe1.Text
        m_DS.Tables(0).Rows(zeile)("Tagemahnstufe2") = m_Tagemahnstufe2.Text
        m_DS.Tables(0).Rows(zeile)("Tagemahnstufe3") = m_Tagemahnstufe3.Text
        m_DS.Tables(0).Rows(zeile)("KontoNrLexware") = m_KnotoNrLexware.Text
        m_DS.Tables(0).Rows(zeile)("Anrede") = m_anrede.Text

        ' The checkbox is stored as 1 when checked and 0 when not.
        If m_sammelrechnung.Checked Then
            m_DS.Tables(0).Rows(zeile)("sammelrechnung") = 1
        Else
            m_DS.Tables(0).Rows(zeile)("sammelrechnung") = 0
        End If
        ' The dialog has no Bonität box; the customer views compare it with 1, so it starts at 0.
        m_DS.Tables(0).Rows(zeile)("Bonität") = 0


        ' If writeData throws, Close is skipped and the form stays open with its values.
        m_project.Database.writeData(m_DS, "Kunden")
        Me.Close()
    End Sub


End Class
