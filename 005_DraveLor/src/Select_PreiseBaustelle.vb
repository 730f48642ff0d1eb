''' <summary>
''' A dialog that reads six prices (Preis to Preis5) from the first row of the DataSet's first table
''' and lets the user pick one for the caller's TextBox. On load, the prices fill the six fields and
''' then the list in the same order, with the first selected. Accepting copies the chosen text into
''' the caller's box and closes.
''' </summary>
Public Class Select_PreiseBaustelle
    Inherits MisaRo.NewInputDataTemplate

    Private m_project As Winscale_Connect.Project
    Private m_DS As DataSet
    Private m_GuidID As Object
    '....................................................................
    ' TextBox für PreisStufe
    '....................................................................
    Private m_preisstufe As TextBox
    
    '####################################################################
    Sub New(ByVal iproject As Winscale_Connect.Project, ByVal iDS As DataSet, ByVal preisstufe As TextBox)

        InitializeComponent()
        m_project = iproject
        m_DS = iDS
        m_preisstufe = preisstufe
    End Sub
    Private Sub loadData()
        ' Only row zero is read, so an empty table or a missing column throws here.
        m_preis.Text = m_DS.Tables(0).Rows(0)("Preis")
        m_preis1.Text = m_DS.Tables(0).Rows(0)("Preis1")
        m_preis2.Text = m_DS.Tables(0).Rows(0)("Preis2")
        m_preis3.Text = m_DS.Tables(0).Rows(0)("Preis3")
        m_preis4.Text = m_DS.Tables(0).Rows(0)("Preis4")
        m_preis5.Text = m_DS.Tables(0).Rows(0)("Preis5")

    End Sub

   
    Private Sub input_PreiseBaustelle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is built from the fields' text, so loadData must run first.
        loadData()
        m_auswahl.Items.Clear()
        m_auswahl.Items.Add(m_preis.Text)
        m_auswahl.Items.Add(m_preis1.Text)
        m_auswahl.Items.Add(m_preis2.Text)
        m_auswahl.Items.Add(m_preis3.Text)
        m_auswahl.Items.Add(m_preis4.Text)
        m_auswahl.Items.Add(m_preis5.Text)
        ' Preselecting index 0 means accepting without choosing passes Preis.
        m_auswahl.SelectedIndex = 0
    End Sub


    Private Sub m_uebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_uebernehmen.Click
        ' The price of the chosen level goes into the calling form's field.
        m_preisstufe.Text = m_auswahl.Text
        Me.Close()
    End Sub
End Class
