' Edits one row of the T_Preisliste table, identified by its ID_GUID, through the text boxes on
' this form. The constructor stores the project and GUID, and the Load event reads the row into
' the fields. Saving copies every field back into the same DataSet row, hands the set to the
' project database and closes the form. Two buttons open modal lookup dialogs that receive the
' Sorte and Baustelle number and name text boxes.
Imports Winscale_Connect

Public Class Edit_Kundeninformation

#Region "Member"

    Private m_project As Project
    Private m_DS As DataSet
    Private m_GuidID

#End Region

#Region "ctor"

    Public Sub New(ByVal iproject As Project, ByVal iKundenID As String, ByVal iGuidID As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_project = iproject

        ' This value is only shown until Load, because loadData then overwrites it with KundenNr
        ' from the stored row.
        m_kunde.Text = iKundenID

        m_GuidID = iGuidID

    End Sub
#End Region

    Private Sub New_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadData()
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' Relies on loadData having filled m_DS; every value is written into the first row only.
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

        ' The write happens before closing, so an exception here leaves the form open.
        m_project.Database.writeData(m_DS, "T_Preisliste")

        Me.Close()

    End Sub

    Private Sub loadData()
        ' Single quotes in the GUID are doubled so it stays one SQL string literal.
        m_DS = m_project.Database.getdata("T_Preisliste", "where ID_GUID = '" & Replace(CStr(m_GuidID), "'", "''") & "'")

        ' An empty result makes Rows(0) throw; only the first matching row is used.
        m_kunde.Text = m_DS.Tables(0).Rows(0)("KundenNr")
        m_nummer.Text = m_DS.Tables(0).Rows(0)("Nummer")
        m_SortenNr.Text = m_DS.Tables(0).Rows(0)("SortenNr")
        ' ToString turns DBNull into an empty string, while the other columns are converted
        ' implicitly and need a value.
        m_sortenName.Text = m_DS.Tables(0).Rows(0)("SortenName").ToString
        m_baustellenNr.Text = m_DS.Tables(0).Rows(0)("BaustellenNr").ToString
        m_baustellenName.Text = m_DS.Tables(0).Rows(0)("Baustellenname").ToString
        m_preis.Text = m_DS.Tables(0).Rows(0)("Preis")
        m_preis1.Text = m_DS.Tables(0).Rows(0)("Preis1")
        m_preis2.Text = m_DS.Tables(0).Rows(0)("Preis2")
        m_preis3.Text = m_DS.Tables(0).Rows(0)("Preis3")
        m_preis4.Text = m_DS.Tables(0).Rows(0)("Preis4")
        m_preis5.Text = m_DS.Tables(0).Rows(0)("Preis5")
        m_rabatt.Text = m_DS.Tables(0).Rows(0)("Rabatt")
        m_skonto.Text = m_DS.Tables(0).Rows(0)("Skonto")
        m_skontoTage.Text = m_DS.Tables(0).Rows(0)("Skonto_Tage")
        m_netto_tage.Text = m_DS.Tables(0).Rows(0)("Netto_Tage")

    End Sub

    Private Sub m_detail_sorte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detail_sorte.Click
        ' The dialog receives the text boxes themselves, not their text.
        Dim detail As New Detail_Produkt(m_project, m_SortenNr, m_sortenName)
        detail.LinkedTable = "SELECT Produktnummer, Name, EAK_Nummer from Produkt"

        detail.ShowDialog()
        ' A form shown with ShowDialog is not disposed on closing, so it is released here.
        detail.Dispose()

    End Sub

    Private Sub m_detail_baustelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_detail_baustelle.Click
        Dim detail As New Detail_Baustelle(m_project, m_baustellenNr, m_baustellenName)
        detail.LinkedTable = "SELECT Nummer, Name from Baustellen"

        detail.ShowDialog()
        detail.Dispose()

    End Sub
End Class
