' Collects a new equipment entry and stores it in T_Act_Equipment. Loading fills the type, user
' and station lists from the database, proposes the next number and starts a one-second timer. The
' timer copies the project's current barcode into the barcode field. The type checkbox decides
' whether a station or a user is picked. Saving fills the first row of the caller's dataset and
' writes it.
Imports Winscale_Connect

Public Class New_Equipement
    Inherits MisaRo.NewInputDataTemplate

    Private m_project As Winscale_Connect.Project
    ''' <summary>
    ''' Dataset from the caller; only row 0 of its first table is filled on save.
    ''' </summary>
    Private m_DS As DataSet


    Public Sub New(ByVal iproject As Winscale_Connect.Project, ByVal iDS As DataSet)
        InitializeComponent()
        m_project = iproject
        m_DS = iDS
    End Sub

    Private Sub New_Equipement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops polling so no tick runs after the form closes.
        Timer1.Stop()
        Timer1.Enabled = False
    End Sub

    Private Sub New_Equipement_Type_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lrow As Int32
        Dim lDS As New DataSet


        ' Starting state matches an unchecked type box: user selectable, station not.
        mf_Station.Enabled = False
        mf_Benutzer.Enabled = True

        ' The next number is the highest stored Nummer plus one; for example, 41 gives 42.
        mf_Nummer.Text = m_project.Database.GetHighestID("T_Act_Equipment", "Nummer") + 1
        mf_bezeichnung.Items.Clear()
        mf_Benutzer.Items.Clear()
        mf_Station.Items.Clear()
        lDS = m_project.Database.GetDatasetBySQLString("Select * from T_Equipment_Type order by Bezeichnung")
        For lrow = 0 To lDS.Tables(0).Rows.Count - 1
            mf_bezeichnung.Items.Add(lDS.Tables(0).Rows(lrow).Item("Bezeichnung").ToString)
        Next

        lDS = m_project.Database.GetDatasetBySQLString("Select * from T_Benutzer order by Login_ID")
        For lrow = 0 To lDS.Tables(0).Rows.Count - 1
            mf_Benutzer.Items.Add(lDS.Tables(0).Rows(lrow).Item("Login_ID").ToString)
        Next

        lDS = m_project.Database.GetDatasetBySQLString("Select * from T_Stationen order by Bezeichnung")
        For lrow = 0 To lDS.Tables(0).Rows.Count - 1
            mf_Station.Items.Add(lDS.Tables(0).Rows(lrow).Item("Bezeichnung").ToString)
        Next


        Timer1.Interval = 1000
        Timer1.Enabled = True
        Timer1.Start()

    End Sub

    Private Sub m_btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_btnSave.Click

        ' An empty table gets a blank row, so the assignments below have a target.
        If Me.m_DS.Tables(0).Rows.Count = 0 Then Me.m_DS.Tables(0).Rows.Add()
        Me.m_DS.Tables(0).Rows(0).Item("ID_GUID") = System.Guid.NewGuid
        Me.m_DS.Tables(0).Rows(0).Item("Bezeichnung") = mf_bezeichnung.Text
        Me.m_DS.Tables(0).Rows(0).Item("Nummer") = mf_Nummer.Text
        Me.m_DS.Tables(0).Rows(0).Item("Barcode") = mf_Barcode.Text
        Me.m_DS.Tables(0).Rows(0).Item("Login_ID") = mf_Benutzer.Text
        Me.m_DS.Tables(0).Rows(0).Item("Station") = mf_Station.Text
        ' Checked means the station mode, stored as 1; unchecked, the user mode, is stored as 0.
        If mb_type.Checked Then Me.m_DS.Tables(0).Rows(0).Item("Type") = 1 Else Me.m_DS.Tables(0).Rows(0).Item("Type") = 0
        Me.m_DS.Tables(0).Rows(0).Item("SelectedTo") = 0
        Me.m_DS.Tables(0).Rows(0).Item("SubSet") = 0

        m_project.Database.writeData(Me.m_DS, "T_Act_Equipment")

        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The static flag keeps its value between ticks and skips a tick while one is still
        ' running.
        Static identry As Boolean
        Dim lstr1 As String

        If identry Then Exit Sub
        identry = True
        lstr1 = m_project.KonfigurationsDaten.Akt_Barcode


        ' An empty barcode leaves the field alone; a non-empty one overwrites it on every tick.
        If lstr1 <> "" Then
            mf_Barcode.Text = lstr1
        End If
        identry = False
    End Sub

    Private Sub mb_type_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mb_type.CheckedChanged

        ' Both choices are cleared, so the disabled field's old value is not saved.
        mf_Station.Text = ""
        mf_Benutzer.Text = ""
        If mb_type.Checked Then
            mf_Station.Enabled = True
            mf_Benutzer.Enabled = False
        Else
            mf_Station.Enabled = False
            mf_Benutzer.Enabled = True
        End If

    End Sub
End Class
