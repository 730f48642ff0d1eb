' Creates one equipment type record: loading proposes the next Nummer, and saving fills the first
' row of the supplied DataSet and writes it to T_Equipment_Type before closing the form. Both
' handlers use the project and DataSet kept by the constructor.
Imports Winscale_Connect

Public Class New_Equipement_Type
    Inherits NewInputDataTemplate


    Private m_project As Project
    Private m_DS As DataSet

    Public Sub New(ByVal iproject As Project, ByVal iDS As DataSet)

        MyBase.New()

        InitializeComponent()
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_Equipement_Type_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Proposes the highest stored Nummer plus one; for example, a highest value of 7 shows 8.
        mf_Nummer.Text = CStr(m_project.Database.GetHighestID("T_Equipment_Type", "Nummer") + 1)
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        'add row in DB
        If Me.m_DS.Tables(0).Rows.Count = 0 Then Me.m_DS.Tables(0).Rows.Add()
        Me.m_DS.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
        Me.m_DS.Tables(0).Rows(0).Item("Bezeichnung") = mf_Bezeichnung.Text
        Me.m_DS.Tables(0).Rows(0).Item("Nummer") = mf_Nummer.Text

        'write data
        m_project.Database.writeData(m_DS, "T_Equipment_Type")

        Close()


    End Sub

End Class
