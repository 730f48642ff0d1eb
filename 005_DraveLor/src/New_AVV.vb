Imports MisaRo
Imports Winscale_Connect

Public Class New_AVV

#Region "Properties and Variables"
    Dim m_project As Project
    Dim m_DS As DataSet
#End Region

    Sub New(ByVal iproject As Project, ByVal iDS As DataSet)
        InitializeComponent()
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_VENNummer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' The values land in row 0. The caller passes an empty table, so the row added on the first
        ' click is the one filled, and a later click after a failed write fills it again.
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        m_DS.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
        m_DS.Tables(0).Rows(0)("EAK_Nummer") = m_nummer.Text
        m_DS.Tables(0).Rows(0)("EAK_Bezeichnung") = m_bezeichnung.Text

        m_project.Database.writeData(m_DS, "T_EAK_Nummer")

        ' Not reached if writeData throws, so the dialog stays open.
        Me.Close()
    End Sub
End Class
