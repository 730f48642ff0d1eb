' Creates one new record in T_Preisliste for the customer passed to the constructor. Loading the
' form proposes the next free Nummer. The two detail buttons open search dialogs that receive the
' sort and construction-site text boxes. Saving copies every text box into a new row, writes it
' and closes the form.
Imports Winscale_Connect

Public Class New_Kundeninformation

    Dim m_project As Project
    Dim m_DS As DataSet

    Sub New(ByVal iproject As Project, ByVal iKundenID As String)

        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject
        m_kunde.Text = iKundenID

    End Sub

    Private Sub New_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The highest stored Nummer plus one, so 41 becomes 42.
        m_nummer.Text = CStr(m_project.Database.GetHighestID("T_Preisliste", "Nummer") + 1)

    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click

        'Datenabfrage
        m_DS = m_project.Database.getdata("T_Preisliste", "where Nummer = 9999999999")
        ' Rows(0) below is this added row only if the query returned no rows.
        m_DS.Tables(0).Rows.Add()

        'Datenweitergabe Masken
        m_DS.Tables(0).Rows(0)("ID_GUID") = System.Guid.NewGuid
        m_DS.Tables(0).Rows(0)("KundenNr") = m_kunde.Text
        m_DS.Tables(0).Rows(0)("Nummer") = m_nummer.Text
        m_DS.Tables(0).Rows(0)("SortenNr") = m_SortenNr.Text
        m_DS.Tables(0).Rows(0)("SortenName") = m_sortenName.Text.ToString
        m_DS.Tables(0).Rows(0)("BaustellenNr") = m_baustellenNr.Text
        m_DS.Tables(0).Rows(0)("Baustellenname") = m_baustellenName.Text
        m_DS.Tables(0).Rows(0)("Preis") = m_preis.Text
        m_DS.Tables(0).Rows(0)("Preis1") = m_preis1.Text
        m_DS.Tables(0).Rows(0)("Preis2") = m_preis2.Text
        m_DS.Tables(0).Rows(0)("Preis3") = m_preis3.Text
        m_DS.Tables(0).Rows(0)("Preis4") = m_preis4.Text
        m_DS.Tables(0).Rows(0)("Preis5") = m_preis5.Text
        m_DS.Tables(0).Rows(0)("Rabatt") = m_rabatt.Text
        m_DS.Tables(0).Rows(0)("Skonto") = m_skonto.Text
        m_DS.Tables(0).Rows(0)("Skonto_Tage") = m_skontoTage.Text
        m_DS.Tables(0).Rows(0)("Netto_Tage") = m_netto_tage.Text

        ' The form closes only after writeData returns.
        m_project.Database.writeData(m_DS, "T_Preisliste")

        Me.Close()

    End Sub

    Private Sub m_detail_sorte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detail_sorte.Click
        'Neuer Dialog: Suche Sorte
        Dim dlg As New Detail_Produkt(m_project, m_SortenNr, m_sortenName)
        dlg.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"
        dlg.ShowDialog()
        ' Dispose is needed because a form shown with ShowDialog is not disposed when it closes.
        dlg.Dispose()

    End Sub

    Private Sub m_detail_baustelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detail_baustelle.Click
        'Neuer Dialog: Suche Baustelle
        Dim dlg As New Detail_Baustelle(m_project, m_baustellenNr, m_baustellenName)
        dlg.LinkedTable = "SELECT Nummer, Name from Baustellen"
        dlg.ShowDialog()
        dlg.Dispose()

    End Sub


End Class
