''' <summary>
''' Edits one row of T_Wiegen_Leergewichte chosen by its ID_GUID. The constructor puts that ID into
''' m_kennzeichen, and on Load, loaddata looks the row up and fills the controls from it. Save
''' copies the controls back into the same cached m_DS row, writes it through the project database
''' and closes the form. Save therefore depends on Load having filled m_DS.
''' </summary>
Public Class Edit_Fahrzeuginformation
    Inherits MisaRo.NewInputDataTemplate
    Private m_project As Winscale_Connect.Project
    Private m_DS As DataSet

    Public Sub New(ByVal iproject As Winscale_Connect.Project, ByVal iKundenID As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_project = iproject
        m_kennzeichen.Text = iKundenID
    End Sub

    Private Sub New_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both pickers start at the current time, but loaddata then overwrites them with the
        ' stored values.
        m_Datum.Value = Now()
        m_alibidatum.Value = Now()
        loaddata()
    End Sub
    Private Sub loaddata()
        ' The box holds the ID_GUID of the selected row until the row's plate replaces it.
        m_DS = m_project.Database.getdata("T_Wiegen_Leergewichte", "where ID_GUID = '" & m_kennzeichen.Text.Replace("'", "''") & "'")
        m_kennzeichen.Text = CStr(m_DS.Tables(0).Rows(0).Item("Kennzeichen"))
        m_Datum.Text = CStr(m_DS.Tables(0).Rows(0).Item("Datum"))
        m_gewicht.Text = CStr(m_DS.Tables(0).Rows(0).Item("Gewicht"))
        m_alibinr.Text = CStr(m_DS.Tables(0).Rows(0).Item("AlibiNr"))
        m_alibidatum.Text = CStr(m_DS.Tables(0).Rows(0).Item("AlibiDatum"))

    End Sub
    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        ' The edited row came from the same DataSet that loaddata filled, so writeData receives
        ' that row with its changes.
        m_DS.Tables(0).Rows(0).Item("Kennzeichen") = m_kennzeichen.Text
        m_DS.Tables(0).Rows(0).Item("Datum") = m_Datum.Text
        m_DS.Tables(0).Rows(0).Item("Gewicht") = m_gewicht.Text
        m_DS.Tables(0).Rows(0).Item("AlibiNr") = m_alibinr.Text
        m_DS.Tables(0).Rows(0).Item("AlibiDatum") = m_alibidatum.Text
        m_project.Database.writeData(m_DS, "T_Wiegen_Leergewichte")
        Me.Close()
    End Sub
End Class
