''' <summary>
''' Lets the user enter a new product and save it as one row. On load it proposes the next product
''' number and fills the price-basis list. On save it copies the input controls into the first row
''' of the first table of the DataSet passed to the constructor, writes that DataSet to the Produkt
''' table through the project's database, then closes. The constructor must run first, because both
''' handlers read the project and DataSet it stores.
''' </summary>
Public Class New_Produkte
    Inherits MisaRo.NewInputDataTemplate

    Dim m_project As Winscale_Connect.Project
    Dim m_DS As DataSet


    ''' <summary>
    ''' Keeps the project and DataSet for later handlers; the DataSet's first table must hold every
    ''' column named in the save handler, or the assignment to that column throws.
    ''' </summary>
    Public Sub New(ByVal iproject As Winscale_Connect.Project, ByVal iDS As DataSet)
        Me.InitializeComponent()
        Me.m_project = iproject
        Me.m_DS = iDS
    End Sub


    ''' <summary>
    ''' Shows one above the highest Produktnummer in Produkt, so a highest of 41 proposes 42, and
    ''' binds the price-basis list to the Text column of t_preisbezug.
    ''' </summary>
    Private Sub New_Material_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Nummer
        m_produktnummer.Text = (m_project.Database.GetHighestID("Produkt", "Produktnummer") + 1)

        'Preis Bezug
        m_preisbezug.DataSource = m_project.Database.GetListFromTableColumn("t_preisbezug", "Text")

    End Sub



    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click

        ' Values go into Rows(0), so the table is expected to arrive empty, making the added row
        ' the one filled.
        If Me.m_DS.Tables(0).Rows.Count = 0 Then Me.m_DS.Tables(0).Rows.Add()
        ' A new GUID is set on every save, so any ID_GUID the row arrived with is replaced.
        Me.m_DS.Tables(0).Rows(0).Item("ID_GUID") = Guid.NewGuid
        Me.m_DS.Tables(0).Rows(0).Item("Name") = m_name.Text
        Me.m_DS.Tables(0).Rows(0).Item("Produktnummer") = m_produktnummer.Text
        ' Text is converted to each column's type on assignment, so input that cannot convert
        ' throws here before anything is written.
        Me.m_DS.Tables(0).Rows(0).Item("Summe_Ausgang") = m_summe_ausgang.Text
        Me.m_DS.Tables(0).Rows(0).Item("Summe_Eingang") = m_summe_eingang.Text
        Me.m_DS.Tables(0).Rows(0).Item("Bestand") = m_bestand.Text
        Me.m_DS.Tables(0).Rows(0).Item("Preisbezug") = m_preisbezug.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG0") = m_pg0.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG1") = m_pg1.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG2") = m_pg2.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG3") = m_pg3.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG4") = m_pg4.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG5") = m_pg5.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG6") = m_pg6.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG7") = m_pg7.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG8") = m_pg8.Text
        Me.m_DS.Tables(0).Rows(0).Item("PG9") = m_pg9.Text
        ' The certification text is stored in the Festigkeit column.
        Me.m_DS.Tables(0).Rows(0).Item("Festigkeit") = m_zertifiziertnach.Text
        Me.m_DS.Tables(0).Rows(0).Item("Anmerkung") = m_anmerkung.Text
        Me.m_DS.Tables(0).Rows(0).Item("Lieferart") = m_lieferart.Text
        Me.m_DS.Tables(0).Rows(0).Item("EAK_nummer") = m_EAK_Nummer.Text
        Me.m_DS.Tables(0).Rows(0).Item("avv_bezeichnung") = m_avv_bezeichnung.Text


        ' True converts to -1, so the negation yields 1 when checked and 0 when not. The checkbox
        ' is stored in Abgabenpflichtig.
        If -Me.m_ueberwachungspflichtig.Checked = 0 Then
            Me.m_DS.Tables(0).Rows(0).Item("Abgabenpflichtig") = 0
        Else
            Me.m_DS.Tables(0).Rows(0).Item("Abgabenpflichtig") = 1
        End If

        ' Runs only after all columns are set, and Close follows so the form ends once the row is
        ' written.
        Me.m_project.Database.writeData(m_DS, "Produkt")

        Me.Close()

    End Sub


    Private Sub m_avv_detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_avv_detail.Click
        ' Detailfenster zur Feststellung der AVV-Nummer
        Dim formular As DraveLor.Detail_VNN = New DraveLor.Detail_VNN(m_project, Me.m_EAK_Nummer, Me.m_avv_bezeichnung)
        ' The query gives the dialog the EAK_Nummer and EAK_Bezeichnung columns of T_EAK_NUMMER.
        formular.LinkedTable = "SELECT EAK_Nummer, EAK_Bezeichnung from T_EAK_NUMMER"
        formular.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so Dispose runs only afterwards.
        formular.Dispose()
    End Sub


End Class
