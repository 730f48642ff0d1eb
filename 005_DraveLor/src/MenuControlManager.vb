' Keeps one SplitContainer, given at construction, and hands it controls for its left panel
' (Panel1) or right panel (Panel2). It also holds detail controls and login values that callers
' assign and read back through plain properties. The class creates none of those controls, so each
' field stays Nothing until a caller sets it. The right panel can be emptied two ways: HideDetails
' hides and disables its controls before clearing, while RemoveControls takes them out one by one
' and leaves their state alone.
Imports Winscale_Connect
Imports Winscale_ControlBuilder
Imports MisaRo
Imports Winscale_CustomControls

Public Class MenuControlManager
  ''' <summary>
  ''' Every panel method reads this field directly, so a Nothing container from the constructor or
  ''' the MainFrame setter makes each of them throw a NullReferenceException.
  ''' </summary>
  Private m_MainFrame As SplitContainer
  ''' <summary>
  ''' Each control field starts as Nothing and changes only through its setter; TryRefresh exists so
  ''' these unset values can be passed without a check.
  ''' </summary>
  Private m_SystemfieldsControl As Systemfields = Nothing
  Private m_TagesstatistikControl As Tagesstatistik = Nothing
  Private m_JahresstatistikControl As Jahresstatistik = Nothing
  Private m_BenutzerControl As User = Nothing
  Private m_BenutzergruppenControl As Usergroups = Nothing
  Private m_loginFullname As String
  Private m_groupName As String
  ''' <summary>
  ''' Stored without validation and defaults to 0 until a caller sets it.
  ''' </summary>
  Private m_SecMask As Integer
  ''' <summary>
  ''' Starts as an empty list; the getter hands out this same instance, so callers change the stored
  ''' list directly, while the setter swaps the reference and may set it to Nothing.
  ''' </summary>
  Private m_SecurityList As New List(Of String)
  Private m_Abladestelle As Abladestelle = Nothing
  Private m_Fahrzeuge As Fahrzeuge = Nothing
  Private m_Spediteur As Spediteur = Nothing
  Private m_Produkt As Produkt = Nothing
  Private m_Auftraege As Auftraege = Nothing
  Private m_KundeAbladestelle As Kunde_abladestelle = Nothing
  Private m_VEN As VEN = Nothing
  Private m_AVV As AVV = Nothing
  Private m_Kunden As Kunden = Nothing
  Private m_WaegungControl As Waegung = Nothing
  Private m_NachbearbeitungControl As Waegung_Nachbearbeitung = Nothing
  Private m_waegungminiControl As Waage_mini = Nothing
  Private m_Waagenkopplung As Waagenkopplung = Nothing
  Private m_TransportstatistikControl As Transportstatistik = Nothing

  ''' <summary>
  ''' Only stores the container; no control is created or added here.
  ''' </summary>
  Public Sub New(ByVal iSplitMain As SplitContainer)
    m_MainFrame = iSplitMain
  End Sub

  Public Property TransportstatistikControl() As Transportstatistik
    Get
      Return Me.m_TransportstatistikControl
    End Get
    Set(ByVal value As Transportstatistik)
      Me.m_TransportstatistikControl = value
    End Set
  End Property

  Public Property Waagenkopplung() As Waagenkopplung
    Get
      Return Me.m_Waagenkopplung
    End Get
    Set(ByVal value As Waagenkopplung)
      Me.m_Waagenkopplung = value
    End Set
  End Property

  Public Property waegungminiControl() As Waage_mini
    Get
      Return Me.m_waegungminiControl
    End Get
    Set(ByVal value As Waage_mini)
      Me.m_waegungminiControl = value
    End Set
  End Property

  Public Property NachbearbeitungControl() As Waegung_Nachbearbeitung
    Get
      Return Me.m_NachbearbeitungControl
    End Get
    Set(ByVal value As Waegung_Nachbearbeitung)
      Me.m_NachbearbeitungControl = value
    End Set
  End Property

  Public Property WaegungControl() As Waegung
    Get
      Return Me.m_WaegungControl
    End Get
    Set(ByVal value As Waegung)
      Me.m_WaegungControl = value
    End Set
  End Property

  Public Property Kunden_Control() As Kunden
    Get
      Return Me.m_Kunden
    End Get
    Set(ByVal value As Kunden)
      Me.m_Kunden = value
    End Set
  End Property

  Public Property Auftraege_Control() As Auftraege
    Get
      Return Me.m_Auftraege
    End Get
    Set(ByVal value As Auftraege)
      Me.m_Auftraege = value
    End Set
  End Property

  Public Property KundenAbladestelle_Control() As Kunde_abladestelle
    Get
      Return Me.m_KundeAbladestelle
    End Get
    Set(ByVal value As Kunde_abladestelle)
      Me.m_KundeAbladestelle = value
    End Set
  End Property

  ''' <summary>
  ''' After this setter runs, all later Add, Hide and Remove calls act on the new container;
  ''' controls already placed stay in the old one.
  ''' </summary>
  Public Property MainFrame() As SplitContainer
    Get
      Return Me.m_MainFrame
    End Get
    Set(ByVal value As SplitContainer)
      Me.m_MainFrame = value
    End Set
  End Property

  Public Property SystemfieldsControl() As Systemfields
    Get
      Return Me.m_SystemfieldsControl
    End Get
    Set(ByVal value As Systemfields)
      Me.m_SystemfieldsControl = value
    End Set
  End Property

  Public Property Spediteur_Control() As Spediteur
    Get
      Return Me.m_Spediteur
    End Get
    Set(ByVal value As Spediteur)
      Me.m_Spediteur = value
    End Set
  End Property

  Public Property Produkt_Control() As Produkt
    Get
      Return Me.m_Produkt
    End Get
    Set(ByVal value As Produkt)
      Me.m_Produkt = value
    End Set
  End Property

  Public Property Fahrzeuge_Control() As Fahrzeuge
    Get
      Return Me.m_Fahrzeuge
    End Get
    Set(ByVal value As Fahrzeuge)
      Me.m_Fahrzeuge = value
    End Set
  End Property

  Public Property VEN_Control() As VEN
    Get
      Return Me.m_VEN
    End Get
    Set(ByVal value As VEN)
      Me.m_VEN = value
    End Set
  End Property

  Public Property AVV_Control() As AVV
    Get
      Return Me.m_AVV
    End Get
    Set(ByVal value As AVV)
      Me.m_AVV = value
    End Set
  End Property

  Public Property Abladestelle_Control() As Abladestelle
    Get
      Return Me.m_Abladestelle
    End Get
    Set(ByVal value As Abladestelle)
      Me.m_Abladestelle = value
    End Set
  End Property

  Public Property TagesstatistikControl() As Tagesstatistik
    Get
      Return Me.m_TagesstatistikControl
    End Get
    Set(ByVal value As Tagesstatistik)
      Me.m_TagesstatistikControl = value
    End Set
  End Property

  Public Property JahresstatistikControl() As Jahresstatistik
    Get
      Return Me.m_JahresstatistikControl
    End Get
    Set(ByVal value As Jahresstatistik)
      Me.m_JahresstatistikControl = value
    End Set
  End Property

  Public Property BenutzerControl() As User
    Get
      Return Me.m_BenutzerControl
    End Get
    Set(ByVal value As User)
      Me.m_BenutzerControl = value
    End Set
  End Property

  Public Property BenutzergruppenControl() As Usergroups
    Get
      Return Me.m_BenutzergruppenControl
    End Get
    Set(ByVal value As Usergroups)
      Me.m_BenutzergruppenControl = value
    End Set
  End Property

  Public Property LoginFullname() As String
    Get
      Return Me.m_loginFullname
    End Get
    Set(ByVal value As String)
      Me.m_loginFullname = value
    End Set
  End Property

  Public Property GroupName() As String
    Get
      Return Me.m_groupName
    End Get
    Set(ByVal value As String)
      Me.m_groupName = value
    End Set
  End Property

  Public Property SecMask() As Integer
    Get
      Return Me.m_SecMask
    End Get
    Set(ByVal value As Integer)
      Me.m_SecMask = value
    End Set
  End Property

  Public Property SecurityList() As List(Of String)
    Get
      Return Me.m_SecurityList
    End Get
    Set(ByVal value As List(Of String))
      Me.m_SecurityList = value
    End Set
  End Property

  ''' <summary>
  ''' Appends to Panel2 without clearing what is already there, so callers should run HideDetails or
  ''' RemoveControls first if only one detail view should show; WinForms moves a control that
  ''' already has a parent into this panel.
  ''' </summary>
  Public Sub AddControlToMainFrameRigth(ByVal iControl As Control)
    Me.MainFrame.Panel2.Controls.Add(iControl)
  End Sub

  ''' <summary>
  ''' Same as the right-side method, but targets Panel1.
  ''' </summary>
  Public Sub AddControlToMainFrameLeft(ByVal iControl As Control)
    Me.MainFrame.Panel1.Controls.Add(iControl)
  End Sub

  ''' <summary>
  ''' Lets callers refresh whatever a property holds, e.g. TryRefresh(WaegungControl) does nothing
  ''' before a Waegung control has been assigned.
  ''' </summary>
  Public Sub TryRefresh(ByVal iControl As Control)
    If iControl IsNot Nothing Then
      Call iControl.Refresh()
    End If

  End Sub

  ''' <summary>
  ''' Removed controls are not disposed and stay reachable through their properties, but they are
  ''' left hidden and disabled, so a caller re-adding one must show and enable it again.
  ''' </summary>
  Public Sub HideDetails()
    Dim ctrl As Control
    ' Only changes control state inside the loop and clears afterwards, because removing items
    ' during For Each would break the enumeration.
    For Each ctrl In m_MainFrame.Panel2.Controls
      ctrl.Hide()
      ctrl.Enabled = False
    Next
    Call m_MainFrame.Panel2.Controls.Clear()

  End Sub

  Public Sub RemoveControls()
    Dim ctrl As Control
    ' Walks backwards so each removal shifts only the already-visited higher indexes. With 3
    ' controls, i runs 2, 1, 0 and all are removed, whereas a forward loop would skip one. With an
    ' empty panel the range is 0 - 1 = -1 down to 0, so the body never runs. Unlike HideDetails,
    ' Visible and Enabled stay as they were.
    For i As Integer = m_MainFrame.Panel2.Controls.Count - 1 To 0 Step -1
      ctrl = m_MainFrame.Panel2.Controls(i)
      m_MainFrame.Panel2.Controls.Remove(ctrl)
    Next

  End Sub

End Class
