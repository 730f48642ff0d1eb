Imports Winscale_Connect
Public Class New_Fahrzeuginformation
    ''' <summary>
    ''' Initialisieren des Projekts und des Kunden
    ''' </summary>
    ''' <param name="iproject">Winscale_Connect.Project</param>
    ''' <param name="iKundenID">Kennzeichen im Format string</param>
    Sub New(ByVal iproject As Project, ByVal iKundenID As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject
        m_kennzeichen.Text = iKundenID
        ' Initial value when the dialog opens; taken again from the database when the entry is saved.
        m_nummer = m_project.Database.GetHighestID("T_Wiegen_Leergewichte", "ID") + 1
    End Sub

    ''' <summary>
    ''' Standardeinstellugen für Datumsfelder
    ''' </summary>
    Private Sub New_Entsorger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Replaces the fixed designer dates with the current time.
        m_Datum.Value = Now()
        m_alibidatum.Value = Now()
    End Sub
    Private m_project As Project
    Private m_DS As DataSet
    Private m_nummer As Integer = 0

    ''' <summary>
    ''' Speicherfunktion
    ''' </summary>
    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        m_DS = m_project.Database.getdata("T_Wiegen_Leergewichte", "where ID_GUID = '9999999999'")

        m_DS.Tables(0).Rows.Add()

        ' Rows(0) is the row just added only if the query above returned no rows; otherwise the
        ' values overwrite an existing row.
        m_DS.Tables(0).Rows(0).Item("ID_GUID") = Guid.NewGuid
        m_nummer = m_project.Database.GetHighestID("T_Wiegen_Leergewichte", "ID") + 1
        m_DS.Tables(0).Rows(0).Item("ID") = m_nummer
        m_DS.Tables(0).Rows(0).Item("Kennzeichen") = m_kennzeichen.Text
        ' Both dates are stored as the pickers' displayed text, not their Value.
        m_DS.Tables(0).Rows(0).Item("Datum") = m_Datum.Text
        m_DS.Tables(0).Rows(0).Item("Gewicht") = m_gewicht.Text
        m_DS.Tables(0).Rows(0).Item("AlibiNr") = m_alibinr.Text
        m_DS.Tables(0).Rows(0).Item("AlibiDatum") = m_alibidatum.Text
        m_project.Database.writeData(m_DS, "T_Wiegen_Leergewichte")
        Me.Close()
    End Sub
End Class
