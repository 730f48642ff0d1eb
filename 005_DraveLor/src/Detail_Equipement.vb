' Edits one existing equipment record. On load the form fills three pick lists from the type, user
' and station tables, copies the values held by an EquipmentDetailHelper into the controls, and
' loads the matching T_Act_Equipment row into m_ds. A one-second timer copies any barcode from the
' project configuration into the barcode field. Save writes the control values into that same row
' of m_ds and persists it, so Save depends on Load having run and found at least one row.
Imports Winscale_Connect
Imports System.Windows.Forms


Public Class Detail_Equipement
    Inherits MisaRo.NewInputDataTemplate

    Private m_project As Project
    ''' <summary>
    ''' The constructor replaces this default instance only when it is given a non-null helper, so
    ''' Load always has an object to read from.
    ''' </summary>
    Private m_EquipmentDetailHelper As New EquipmentDetailHelper
    ''' <summary>
    ''' Holds the row loaded in Load and is later written back by Save; Save always edits Rows(0).
    ''' </summary>
    Private m_ds As New DataSet
    ''' <summary>
    ''' The parameter has the same name as the field, so the field has to be reached through Me.
    ''' </summary>
    Public Sub New(ByVal iproject As Project, ByVal m_EquipmentDetailHelper As EquipmentDetailHelper)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_project = iproject
        If m_EquipmentDetailHelper IsNot Nothing Then
            Me.m_EquipmentDetailHelper = m_EquipmentDetailHelper
        End If

    End Sub
    ''' <summary>
    ''' Stops the polling timer so that no Tick copies a barcode while the form is closing.
    ''' </summary>
    Private Sub New_Equipement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Timer1.Stop()
        Me.Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' The lists are refilled before any Text is set from the helper. The disabled Station and
    ''' enabled Benutzer states match an unchecked mb_type.
    ''' </summary>
    Private Sub New_Equipement_Type_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim ds As New DataSet
        mf_Station.Enabled = False
        mf_Benutzer.Enabled = True
        mf_bezeichnung.Items.Clear()
        mf_Benutzer.Items.Clear()
        mf_Station.Items.Clear()
        ' The same ds variable is reused for each query, and each result replaces the one before
        ' it.
        ds = m_project.Database.GetDatasetBySQLString("Select * from T_Equipment_Type order by Bezeichnung")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            mf_bezeichnung.Items.Add(ds.Tables(0).Rows(i).Item("Bezeichnung").ToString)
        Next i

        ds = m_project.Database.GetDatasetBySQLString("Select * from T_Benutzer order by Login_ID")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            mf_Benutzer.Items.Add(ds.Tables(0).Rows(i).Item("Login_ID").ToString)
        Next i
        ds = m_project.Database.GetDatasetBySQLString("Select * from T_Stationen order by Bezeichnung")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            mf_Station.Items.Add(ds.Tables(0).Rows(i).Item("Bezeichnung").ToString)
        Next i

        ' If this changes Checked, mb_type_CheckedChanged runs and clears Station and Benutzer.
        ' That is why both values are set only after this line. Example: with Type = 1 the box
        ' becomes checked, the handler clears both fields and enables Station, and then the next
        ' lines put back the stored values.
        Me.mb_type.Checked = (m_EquipmentDetailHelper.Type = 1)
        Me.mf_Nummer.Text = m_EquipmentDetailHelper.Nummer
        Me.mf_bezeichnung.Text = m_EquipmentDetailHelper.Bezeichnung
        Me.mf_Barcode.Text = m_EquipmentDetailHelper.Barcode
        Me.mf_Benutzer.Text = m_EquipmentDetailHelper.Login_ID
        Me.mf_Station.Text = m_EquipmentDetailHelper.Station

        ' Nummer is an Integer, so it is added as plain digits. For example, 42 gives "WHERE
        ' Nummer = 42".
        m_ds = m_project.Database.GetDatasetBySQLString("SELECT ID_GUID,Nummer, Bezeichnung, Barcode, Login_ID, Station, Type FROM T_Act_Equipment WHERE Nummer = " & m_EquipmentDetailHelper.Nummer)

        ' The interval is 1000 ms, so the barcode is polled once per second.
        Me.Timer1.Interval = 1000
        Me.Timer1.Enabled = True
        Me.Timer1.Start()

    End Sub

    ''' <summary>
    ''' Type is written as 1 when the box is checked and 0 when it is not, which matches the "= 1"
    ''' test in Load. The whole dataset is passed to writeData for T_Act_Equipment, and then the
    ''' form closes.
    ''' </summary>
    Private Sub m_btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_btnSave.Click
        m_ds.Tables(0).Rows(0).Item("Bezeichnung") = mf_bezeichnung.Text
        m_ds.Tables(0).Rows(0).Item("Nummer") = mf_Nummer.Text
        m_ds.Tables(0).Rows(0).Item("Barcode") = mf_Barcode.Text
        m_ds.Tables(0).Rows(0).Item("Login_ID") = mf_Benutzer.Text
        m_ds.Tables(0).Rows(0).Item("Station") = mf_Station.Text
        If Me.mb_type.Checked Then
            m_ds.Tables(0).Rows(0).Item("Type") = 1
        Else
            m_ds.Tables(0).Rows(0).Item("Type") = 0
        End If
        m_project.Database.writeData(m_ds, "T_Act_Equipment")
        Me.Close()
    End Sub
    ''' <summary>
    ''' This flag makes a Tick return at once while an earlier Tick is still running.
    ''' </summary>
    Private m_Barcodeinput As Boolean
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_Barcodeinput = True Then
            Exit Sub
        End If
        m_Barcodeinput = True
        Dim tempstring As String
        tempstring = m_project.KonfigurationsDaten.Akt_Barcode
        ' An empty configuration barcode leaves whatever is already in the field unchanged.
        If tempstring <> "" Then
            mf_Barcode.Text = tempstring

        End If
        m_Barcodeinput = False
    End Sub
    ''' <summary>
    ''' Both fields are cleared on every switch. Checked makes only Station editable, and unchecked
    ''' makes only Benutzer editable.
    ''' </summary>
    Private Sub mb_type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mb_type.CheckedChanged
        mf_Station.Text = ""
        mf_Benutzer.Text = ""
        If Me.mb_type.Checked Then
            mf_Station.Enabled = True
            mf_Benutzer.Enabled = False
        Else
            mf_Station.Enabled = False
            mf_Benutzer.Enabled = True
        End If
    End Sub
End Class

''' <summary>
''' Holds equipment values passed into Detail_Equipement. The form reads Type, Nummer, Bezeichnung,
''' Barcode, Login_ID and Station.
''' </summary>
Public Class EquipmentDetailHelper
    Private m_Nummer As Integer
    Private m_Bezeichnung As String
    Private m_Barcode As String
    Private m_Station As String
    Private m_Login_ID As String
    Private m_Status As String
    Private m_Type As String
    Private m_Last_Check_In As Date
    Private m_Last_Check_Out As Date
    Private m_Timestamp As Date



    Public Property Nummer() As Integer
        Set(ByVal value As Integer)
            m_Nummer = value
        End Set
        Get
            Return m_Nummer
        End Get
    End Property
    Public Property Bezeichnung() As String
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
        Get
            Return m_Bezeichnung
        End Get
    End Property
    Public Property Barcode() As String
        Set(ByVal value As String)
            m_Barcode = value
        End Set
        Get
            Return m_Barcode
        End Get
    End Property
    Public Property Station() As String
        Set(ByVal value As String)
            m_Station = value
        End Set
        Get
            Return m_Station
        End Get
    End Property
    Public Property Login_ID() As String
        Set(ByVal value As String)
            m_Login_ID = value
        End Set
        Get
            Return m_Login_ID
        End Get
    End Property
    Public Property Status() As String
        Set(ByVal value As String)
            m_Status = value
        End Set
        Get
            Return m_Status
        End Get
    End Property
    Public Property Type() As Integer
        Set(ByVal value As Integer)
            m_Type = value
        End Set
        Get
            Return m_Type
        End Get
    End Property
    Public Property Last_Check_In() As Date
        Set(ByVal value As Date)
            m_Last_Check_In = value
        End Set
        Get
            Return m_Last_Check_In
        End Get
    End Property
    Public Property Last_Check_Out() As Date
        Set(ByVal value As Date)
            m_Last_Check_Out = value
        End Set
        Get
            Return m_Last_Check_Out
        End Get
    End Property
    Public Property Timestamp() As Date
        Set(ByVal value As Date)
            m_Timestamp = value
        End Set
        Get
            Return m_Timestamp
        End Get
    End Property

End Class
