' Form for entering a customer unloading site. On load it proposes the next number. Saving copies
' the text boxes into the caller's dataset and writes it to T_Kunde_Baustelle. Two buttons open
' modal lookup dialogs for customer and site.
Imports Winscale_Connect
Imports Winscale_Items

Public Class New_KundenAbladestelle
    Private m_project As Project
    Private m_DS As DataSet

    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_Kunden_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Proposes the highest existing nummer plus one, so a highest value of 41 gives 42.
        m_Nummer.Text = CStr(m_project.Database.GetHighestID("T_Kunde_Baustelle", "nummer") + 1)
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        m_DS.Tables.Item(0).Rows.Add()
        m_DS.Tables.Item(0).Rows.Item(0).Item("ID_GUID") = Guid.NewGuid
        m_DS.Tables.Item(0).Rows.Item(0).Item("Nummer") = m_Nummer.Text
        m_DS.Tables.Item(0).Rows.Item(0).Item("Bauname") = m_Bauname.Text
        m_DS.Tables.Item(0).Rows.Item(0).Item("BaustellenNr") = m_BaustelleNr.Text
        m_DS.Tables.Item(0).Rows.Item(0).Item("kundenName") = m_kundenName.Text
        m_DS.Tables.Item(0).Rows.Item(0).Item("kundenNr") = m_kundenNr.Text

        ' Writes the dataset to the database before closing, so the form closes only after
        ' writeData returns.
        m_project.Database.writeData(m_DS, "T_Kunde_Baustelle")
        Me.Close()
    End Sub

    Private Sub m_kundeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_kundeDetail.Click
        ' The dialog gets the customer number and name text boxes themselves, with a query over
        ' kunden as its source.
        Dim t_detail As New Detail_Kunde(m_project, Me.m_kundenNr, Me.m_kundenName)
        t_detail.LinkedTable = "SELECT [KundenCode], Nachname, Firmenname from kunden"
        t_detail.ShowDialog()
        t_detail.Dispose()
    End Sub

    Private Sub m_bautelleDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_bautelleDetail.Click
        ' Same pattern as the customer lookup, using the site boxes and the Baustellen table.
        Dim t_detail As New Detail_Baustelle(m_project, Me.m_BaustelleNr, Me.m_Bauname)
        t_detail.LinkedTable = "SELECT Nummer, Name from Baustellen"
        t_detail.ShowDialog()
        t_detail.Dispose()
    End Sub
End Class
