' Creates one disposal company record: on load it proposes the next EntsorgerNr, and on save it
' fills row 0 of the supplied DataSet's first table from the text boxes, writes it to T_Entsorger
' and closes.
Imports MisaRo
Imports Winscale_Connect

Public Class New_Entsorger

#Region "Properties and Variables"
    Dim m_project As Project
    Dim m_DS As DataSet
#End Region

    Sub New(ByVal iproject As Project, ByVal iDS As DataSet)
        InitializeComponent()
        m_project = iproject
        m_DS = iDS

    End Sub

    Private Sub New_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The proposal is the highest stored EntsorgerNr plus one (41 gives "42"), and the user
        ' may still overwrite it.
        TxtNummer.Text = CStr(m_project.Database.GetHighestID("T_Entsorger", "EntsorgerNr") + 1)
    End Sub

    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' A row is added only when the table is empty, so a repeated click refills row 0 and gives
        ' it a new GUID.
        If m_DS.Tables(0).Rows.Count = 0 Then m_DS.Tables(0).Rows.Add()
        m_DS.Tables(0).Rows(0)("ID_GUID") = Guid.NewGuid
        m_DS.Tables(0).Rows(0)("EntsorgerNr") = TxtNummer.Text
        m_DS.Tables(0).Rows(0)("Entsorgername") = TxtName.Text
        m_DS.Tables(0).Rows(0)("Firmenbezeichnung") = TxtFirma.Text
        m_DS.Tables(0).Rows(0)("Strasse") = TxtStrasse.Text
        m_DS.Tables(0).Rows(0)("PLZ") = TxtPLZ.Text
        m_DS.Tables(0).Rows(0)("Ort") = TxtOrt.Text

        m_project.Database.writeData(m_DS, "T_Entsorger")

        Me.Close()
    End Sub

End Class
